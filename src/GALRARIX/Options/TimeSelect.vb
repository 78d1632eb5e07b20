' Provides a compact time entry control that shows a bold caption followed by hours, minutes and
' seconds spinners laid out left to right, hiding any unit whose maximum is zero and placing
' colons only between visible boxes. The Time property pushes a TimeSpan into the spinners through
' UpdateTime, while each spinner change rebuilds the TimeSpan in RecalcTime and raises
' TimeChanged. Every font, width or maximum setter calls UpdateSize, which positions the children
' and stores the total width that UpdateControlSize applies. The control snaps back to that size
' on any outside resize and rescales its own children when the form scales.
Imports System.ComponentModel
Imports GALRARIX.CommonInterfaces
Namespace GALRARIX.Options
<Designer(GetType(General.NonResizeableDesigner))> _
Partial Friend Class TimeSelect
    Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "   Public Events"

    ''' <summary>
    ''' Raised after a spinner accepts a value within its maximum, carrying the rebuilt total time;
    ''' setting Time also raises it once for each box whose value actually changes.
    ''' </summary>
    Public Event TimeChanged(ByRef sender As TimeSelect, NewTime As TimeSpan)

#End Region

#Region "   Private Vars"

    ''' <summary>
    ''' Bold copy of the control's font, taken when the field initializes; the caption uses it until
    ''' LabelFont is set.
    ''' </summary>
    Private m_oLabelFont As Font = New Font(Me.Font, FontStyle.Bold)
    ''' <summary>
    ''' Shared by all three spinners and both colon labels.
    ''' </summary>
    Private m_oTimeFont As Font = Me.Font
    Private m_oTime As TimeSpan
    Private m_sTimeLabel As String = "Time:"
    ''' <summary>
    ''' Left edge, in pixels, where the first visible spinner is placed; the caption occupies the
    ''' space before it.
    ''' </summary>
    Private m_lLabelWidth As Long = 100
    Private m_lBoxWidthHours As Long = 40
    Private m_lBoxWidthMinutes As Long = 40
    Private m_lBoxWidthSeconds As Long = 40
    ''' <summary>
    ''' A maximum of zero hides that unit entirely, so by default only minutes and seconds show and
    ''' whole hours are expressed as minutes, up to 99.
    ''' </summary>
    Private m_lMaxHours As Long = 0
    Private m_lMaxMinutes As Long = 99
    Private m_lMaxSeconds As Long = 59
    ''' <summary>
    ''' Set while UpdateControlSize assigns Size so the SizeChanged handler does not re-enter it.
    ''' </summary>
    Private m_ChangingSize As Boolean
    ''' <summary>
    ''' Right edge of the last placed element, computed by UpdateSize.
    ''' </summary>
    Private m_lControlWidth As Long

#End Region

#Region "   Public Properties"

    Public Property LabelFont As Font
        Get
            Return m_oLabelFont
        End Get
        Set(value As Font)
            m_oLabelFont = value
            UpdateFontForLabel()
            UpdateSize()
        End Set
    End Property

    Public Property TimeFont As Font
        Get
            Return m_oTimeFont
        End Get
        Set(value As Font)
            m_oTimeFont = value
            UpdateFontForTime()
            UpdateSize()
        End Set
    End Property

    Public Property TimeLabel As String
        Get
            Return m_sTimeLabel
        End Get
        Set(value As String)
            m_sTimeLabel = value
            lblName.Text = m_sTimeLabel
        End Set
    End Property

    Public Property Time As TimeSpan
        Get
            Return m_oTime
        End Get
        Set(value As TimeSpan)
            m_oTime = value
            UpdateTime()
        End Set
    End Property

    Public Property LabelWidth As Long
        Get
            Return m_lLabelWidth
        End Get
        Set(value As Long)
            m_lLabelWidth = value
            UpdateSize()
        End Set
    End Property

    Public Property BoxWidthHours As Long
        Get
            Return m_lBoxWidthHours
        End Get
        Set(value As Long)
            m_lBoxWidthHours = value
            UpdateSize()
        End Set
    End Property

    Public Property BoxWidthMinutes As Long
        Get
            Return m_lBoxWidthMinutes
        End Get
        Set(value As Long)
            m_lBoxWidthMinutes = value
            UpdateSize()
        End Set
    End Property

    Public Property BoxWidthSeconds As Long
        Get
            Return m_lBoxWidthSeconds
        End Get
        Set(value As Long)
            m_lBoxWidthSeconds = value
            UpdateSize()
        End Set
    End Property

    Public Property MaxHours As Long
        Get
            Return m_lMaxHours
        End Get
        Set(value As Long)
            m_lMaxHours = value
            ' The spinner maximum sits one above the allowed value so that stepping up past the
            ' limit reaches a value the ValueChanged handler turns back into zero, wrapping
            ' around.
            nudHours.Maximum = value + 1
            UpdateSize()
            ' Rebuilds the stored time from the current box values; no TimeChanged is raised here.
            RecalcTime()
        End Set
    End Property

    Public Property MaxMinutes As Long
        Get
            Return m_lMaxMinutes
        End Get
        Set(value As Long)
            m_lMaxMinutes = value
            nudMinutes.Maximum = value + 1
            UpdateSize()
            RecalcTime()
        End Set
    End Property

    Public Property MaxSeconds As Long
        Get
            Return m_lMaxSeconds
        End Get
        Set(value As Long)
            m_lMaxSeconds = value
            nudSeconds.Maximum = value + 1
            UpdateSize()
            RecalcTime()
        End Set
    End Property

#End Region

#Region "   Private Properties"

    ''' <summary>
    ''' Splits the stored total seconds across the visible boxes from the largest unit down, each
    ''' box taking what it can, passing the remainder on and clamping to its maximum. For 3725
    ''' seconds with MaxHours 5 the boxes get 1, 2 and 5; with MaxHours 0 hours are skipped and
    ''' minutes get 62 and seconds 5. Each assignment fires that box's ValueChanged, which
    ''' recalculates m_oTime from all boxes.
    ''' </summary>
    Private Sub UpdateTime()
        Dim lTotalSeconds As Long
        Dim lBoxVal As Long

        ' CLng rounds fractional seconds to the nearest whole number.
        lTotalSeconds = CLng(m_oTime.TotalSeconds)

        If m_lMaxHours > 0 Then
            lBoxVal = lTotalSeconds \ 3600
            lTotalSeconds -= (lBoxVal * 3600)
            nudHours.Value = Math.Min(lBoxVal, m_lMaxHours)
        End If

        If m_lMaxMinutes > 0 Then
            lBoxVal = lTotalSeconds \ 60
            lTotalSeconds -= (lBoxVal * 60)
            nudMinutes.Value = Math.Min(lBoxVal, m_lMaxMinutes)
        End If

        If m_lMaxSeconds > 0 Then
            lBoxVal = lTotalSeconds \ 1
            lTotalSeconds -= lBoxVal
            nudSeconds.Value = Math.Min(lBoxVal, m_lMaxSeconds)
        End If
    End Sub

    ''' <summary>
    ''' Sums all three boxes, visible or not, into seconds; for 1, 2 and 5 that is 5 + 120 + 3600 =
    ''' 3725.
    ''' </summary>
    Private Sub RecalcTime()
        Dim dTotalSeconds As Double

        dTotalSeconds = nudSeconds.Value
        dTotalSeconds += nudMinutes.Value * 60
        dTotalSeconds += nudHours.Value * 3600

        m_oTime = TimeSpan.FromSeconds(dTotalSeconds)
    End Sub

    ''' <summary>
    ''' Any resize not made by UpdateControlSize is undone by reapplying the computed size.
    ''' </summary>
    Private Sub TimeSelect_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Not m_ChangingSize Then UpdateControlSize()
    End Sub

    ''' <summary>
    ''' Lays out the caption and visible boxes left to right from LabelWidth, inserting a colon only
    ''' when an earlier box is visible, then sizes the control to the last right edge.
    ''' </summary>
    Private Sub UpdateSize()
        Dim lX As Long
        Dim lTopBump As Long
        Dim lBottomBump As Long
        Dim NeedColon As Boolean

        ' Whichever of caption or spinner is shorter is pushed down by half the height difference
        ' to center them on one row; with a 20 pixel spinner and a 14 pixel caption the caption
        ' drops 3 and the spinners stay at 0.
        lTopBump = CLng(Math.Max((nudHours.Height - lblName.Height) / 2.0, 0))
        lBottomBump = CLng(Math.Max((lblName.Height - nudHours.Height) / 2.0, 0))

        lblName.Top = CInt(lTopBump)

        lX = m_lLabelWidth
        If m_lMaxHours > 0 Then
            nudHours.Bounds = New Rectangle(CInt(lX), _
                                             CInt(lBottomBump), _
                                             CInt(m_lBoxWidthHours), _
                                             nudHours.Height)
            lX = nudHours.Right
            NeedColon = True
            nudHours.Visible = True
        Else
            nudHours.Visible = False
        End If

        If m_lMaxMinutes > 0 Then
            ' NeedColon is true only if the hours box was placed, so no leading colon appears when
            ' hours are hidden.
            lblColonHM.Visible = NeedColon
            If NeedColon Then
                lblColonHM.Location = New Point(CInt(lX), _
                                                CInt(lBottomBump + (nudHours.Height - lblColonHM.Height) / 2.0))
                lX = lblColonHM.Right
                NeedColon = False
            End If
            nudMinutes.Bounds = New Rectangle(CInt(lX), _
                                               CInt(lBottomBump), _
                                               CInt(m_lBoxWidthMinutes), _
                                               nudMinutes.Height)
            lX = nudMinutes.Right
            NeedColon = True
            nudMinutes.Visible = True
        Else
            lblColonHM.Visible = False
            nudMinutes.Visible = False
        End If

        If m_lMaxSeconds > 0 Then
            lblColonMS.Visible = NeedColon
            If NeedColon Then
                lblColonMS.Location = New Point(CInt(lX), _
                                                CInt(lBottomBump + (nudMinutes.Height - lblColonMS.Height) / 2.0))
                lX = lblColonMS.Right
                NeedColon = False
            End If
            nudSeconds.Bounds = New Rectangle(CInt(lX), _
                                               CInt(lBottomBump), _
                                               CInt(m_lBoxWidthSeconds), _
                                               nudSeconds.Height)
            lX = nudSeconds.Right
            NeedColon = True
            nudSeconds.Visible = True
        Else
            lblColonMS.Visible = False
            nudSeconds.Visible = False
        End If

        ' With every unit hidden the width falls back to LabelWidth, leaving only the caption.
        m_lControlWidth = lX

        UpdateControlSize()
    End Sub

    Private Sub UpdateControlSize()
        m_ChangingSize = True

        ' Height is the taller of caption and hours spinner; the hours box height stands for the
        ' whole row even when it is hidden.
        Me.Size = New Size(CInt(m_lControlWidth), Math.Max(lblName.Height, nudHours.Height))

        m_ChangingSize = False
    End Sub

#End Region

#Region "   Public Methods"

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lblName.Text = m_sTimeLabel
        ' Each Maximum is one above the allowed value, matching the wraparound in the ValueChanged
        ' handlers.
        nudHours.Maximum = m_lMaxHours + 1
        nudMinutes.Maximum = m_lMaxMinutes + 1
        nudSeconds.Maximum = m_lMaxSeconds + 1

        ' Fonts are applied before layout because UpdateSize reads the caption and spinner heights
        ' after the fonts are set.
        UpdateFontForLabel()
        UpdateFontForTime()
        UpdateSize()
        UpdateTime()
    End Sub
#End Region

#Region "   Private Methods"

    Private Sub UpdateFontForTime()
        nudHours.Font = m_oTimeFont
        nudMinutes.Font = m_oTimeFont
        nudSeconds.Font = m_oTimeFont

        lblColonHM.Font = m_oTimeFont
        lblColonMS.Font = m_oTimeFont
    End Sub

    Private Sub UpdateFontForLabel()
        lblName.Font = m_oLabelFont
    End Sub

    Private Sub nudHours_Enter(sender As Object, e As EventArgs) Handles nudHours.Enter
        ' Selects the whole text on entry so typing replaces the value instead of inserting into
        ' it.
        nudHours.Select(0, nudHours.Text.Length)
    End Sub

    ''' <summary>
    ''' Values above MaxHours, reachable because Maximum is one higher, wrap to zero, and values
    ''' below zero wrap to MaxHours; those resets re-enter this handler, which then recalculates and
    ''' raises TimeChanged once with the final value.
    ''' </summary>
    Private Sub nudHours_ValueChanged(sender As Object, e As EventArgs) Handles nudHours.ValueChanged
        If nudHours.Value < 0 Then
            nudHours.Value = m_lMaxHours
        ElseIf nudHours.Value > m_lMaxHours Then
            nudHours.Value = 0
        Else
            RecalcTime()
            RaiseEvent TimeChanged(Me, m_oTime)
        End If
    End Sub

    Private Sub nudMinutes_Enter(sender As Object, e As EventArgs) Handles nudMinutes.Enter
        nudMinutes.Select(0, nudMinutes.Text.Length)
    End Sub

    Private Sub nudMinutes_ValueChanged(sender As Object, e As EventArgs) Handles nudMinutes.ValueChanged
        If nudMinutes.Value < 0 Then
            nudMinutes.Value = m_lMaxMinutes
        ElseIf nudMinutes.Value > m_lMaxMinutes Then
            nudMinutes.Value = 0
        Else
            RecalcTime()
            RaiseEvent TimeChanged(Me, m_oTime)
        End If
    End Sub

    Private Sub nudSeconds_Enter(sender As Object, e As EventArgs) Handles nudSeconds.Enter
        nudSeconds.Select(0, nudSeconds.Text.Length)
    End Sub

    Private Sub nudSeconds_ValueChanged(sender As Object, e As EventArgs) Handles nudSeconds.ValueChanged
        If nudSeconds.Value < 0 Then
            nudSeconds.Value = m_lMaxSeconds
        ElseIf nudSeconds.Value > m_lMaxSeconds Then
            nudSeconds.Value = 0
        Else
            RecalcTime()
            RaiseEvent TimeChanged(Me, m_oTime)
        End If
    End Sub

    ''' <summary>
    ''' Forwards key events from the spinners so handlers attached to this control see keys typed
    ''' into any box.
    ''' </summary>
    Private Sub Nuds_KeyDown(sender As Object, e As KeyEventArgs) Handles nudHours.KeyDown, nudMinutes.KeyDown, nudSeconds.KeyDown
        Me.OnKeyDown(e)
    End Sub

    Private Sub Nuds_KeyPress(sender As Object, e As KeyPressEventArgs) Handles nudHours.KeyPress, nudMinutes.KeyPress, nudSeconds.KeyPress
        Me.OnKeyPress(e)
    End Sub

    Private Sub Nuds_KeyUp(sender As Object, e As KeyEventArgs) Handles nudHours.KeyUp, nudMinutes.KeyUp, nudSeconds.KeyUp
        Me.OnKeyUp(e)
    End Sub

    ''' <summary>
    ''' Scales the children and the stored widths itself, passing only the location part to the base
    ''' so the control's own size comes from UpdateSize instead; with factor 1.5 a LabelWidth of 100
    ''' becomes 150.
    ''' </summary>
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)
        lblName.Scale(factor)
        nudHours.Scale(factor)
        nudMinutes.Scale(factor)
        nudSeconds.Scale(factor)

        m_lLabelWidth = CLng(m_lLabelWidth * factor.Width)
        m_lBoxWidthHours = CLng(m_lBoxWidthHours * factor.Width)
        m_lBoxWidthMinutes = CLng(m_lBoxWidthMinutes * factor.Width)
        m_lBoxWidthSeconds = CLng(m_lBoxWidthSeconds * factor.Width)

        MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)
        UpdateSize()
    End Sub

    ''' <summary>
    ''' Returning False stops the base scaling from scaling the children a second time after
    ''' ScaleControl has done it.
    ''' </summary>
    Protected Overrides ReadOnly Property ScaleChildren() As Boolean
        Get
            Return False
        End Get
    End Property
#End Region

End Class
End Namespace
