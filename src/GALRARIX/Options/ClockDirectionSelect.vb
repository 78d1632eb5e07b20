Imports System.ComponentModel
Namespace GALRARIX.Options
''' <summary>
''' A label and a drop-down list with the clock directions (Up, Down).
''' </summary>
<Designer(GetType(General.NonResizeableDesigner))> _
Friend Class ClockDirectionSelect
    Inherits UserControl
    Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "   Public Events"

    ''' <summary>
    ''' The sender is the control itself, so one handler can serve several selectors. The event is
    ''' raised only from the list's SelectedIndexChanged. The selection made in the constructor
    ''' raises it before any handler can be attached, so listeners hear only later changes.
    ''' </summary>
    Public Event ClockDirectionChanged(ByRef sender As ClockDirectionSelect, ByVal NewSetting As MD.Timing.TimeKeeper.CountDirectionEnum)

#End Region

#Region "   Private Vars"

    Private WithEvents lblName As Label
    Private WithEvents cboDirection As ComboBox

    Private m_sClockDirectionLabel As String = "Direction:"
    ''' <summary>
    ''' This mirrors the list's selection and is written only by cboDirection_SelectedIndexChanged,
    ''' so the getter reports what the list shows. Down is the selection made at construction.
    ''' </summary>
    Private m_ClockDirectionSetting As MD.Timing.TimeKeeper.CountDirectionEnum = MD.Timing.TimeKeeper.CountDirectionEnum.Down
    ''' <summary>
    ''' This is the left edge of the list in pixels, so it is the room kept for the label whatever
    ''' the label's real width. ScaleControl multiplies it by the horizontal factor.
    ''' </summary>
    Private m_lLabelWidth As Long = 100
    Private m_lBoxWidth As Long = 70
    ''' <summary>
    ''' This is true while UpdateControlSize sets Me.Size, so the SizeChanged handler does not run
    ''' UpdateControlSize again from inside itself.
    ''' </summary>
    Private m_ChangingSize As Boolean
    ''' <summary>
    ''' UpdateSize computes this width and UpdateControlSize reuses it, so any size set from outside
    ''' is replaced by the same width.
    ''' </summary>
    Private m_lControlWidth As Long

#End Region

#Region "   Public Properties"

    Public Property ClockDirectionLabel As String
        Get
            Return m_sClockDirectionLabel
        End Get
        Set(ByVal value As String)
            m_sClockDirectionLabel = value
            lblName.Text = m_sClockDirectionLabel
        End Set
    End Property

    ''' <summary>
    ''' Setting it selects the direction in the list; a change raises ClockDirectionChanged.
    ''' </summary>
    Public Property ClockDirectionSetting As MD.Timing.TimeKeeper.CountDirectionEnum
        Get
            Return m_ClockDirectionSetting
        End Get
        Set(ByVal value As MD.Timing.TimeKeeper.CountDirectionEnum)
            ' The field is not written here; the list's SelectedIndexChanged does that and raises
            ' the event. Picking the value that is already selected leaves the index as it is, so
            ' nothing is raised.
            cboDirection.SelectedItem = value
        End Set
    End Property

    Public Property LabelWidth As Long
        Get
            Return m_lLabelWidth
        End Get
        Set(ByVal value As Long)
            m_lLabelWidth = value
            UpdateSize()
        End Set
    End Property

    Public Property BoxWidth As Long
        Get
            Return m_lBoxWidth
        End Get
        Set(ByVal value As Long)
            m_lBoxWidth = value
            UpdateSize()
        End Set
    End Property

#End Region

#Region "   Constructor"

    Public Sub New()
        lblName = New Label
        cboDirection = New ComboBox

        Me.SuspendLayout()
        lblName.AutoSize = True
        lblName.Font = New Font(Me.Font, FontStyle.Bold)
        lblName.TextAlign = ContentAlignment.MiddleLeft
        lblName.Name = "lblName"
        lblName.TabIndex = 0

        cboDirection.DropDownStyle = ComboBoxStyle.DropDownList
        cboDirection.Name = "cboDirection"
        cboDirection.TabIndex = 1
        ' The items are the boxed enum values, so SelectedItem casts straight back to
        ' CountDirectionEnum, and the list shows each value's name.
        For Each oDirection As MD.Timing.TimeKeeper.CountDirectionEnum In [Enum].GetValues(GetType(MD.Timing.TimeKeeper.CountDirectionEnum))
            cboDirection.Items.Add(oDirection)
        Next

        ' As in TimeSelect's designer code; without it Mono scales the parts a second time.
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = Color.Transparent
        Me.Controls.Add(cboDirection)
        Me.Controls.Add(lblName)
        Me.Name = "ClockDirectionSelect"
        Me.ResumeLayout(False)

        lblName.Text = m_sClockDirectionLabel
        ' This goes through cboDirection_SelectedIndexChanged, which sets m_ClockDirectionSetting.
        cboDirection.SelectedItem = m_ClockDirectionSetting
        UpdateSize()
    End Sub

#End Region

#Region "   Private Methods"

    Private Sub cboDirection_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboDirection.SelectedIndexChanged
        ' An index of -1 leaves no item, and skipping it keeps the last real direction in the
        ' field.
        If cboDirection.SelectedItem Is Nothing Then Exit Sub
        m_ClockDirectionSetting = CType(cboDirection.SelectedItem, MD.Timing.TimeKeeper.CountDirectionEnum)
        RaiseEvent ClockDirectionChanged(Me, m_ClockDirectionSetting)
    End Sub

    Private Sub ClockDirectionSelect_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        ' Any size set from outside, such as by the designer or docking, is at once replaced by
        ' the computed size, so the control keeps its own size.
        If Not m_ChangingSize Then UpdateControlSize()
    End Sub

    Private Sub UpdateSize()
        ' The shorter of the two parts is centred against the taller one, and Math.Max keeps the
        ' taller one at Top 0. For example, with a list 21 high and a label 13 high, the label
        ' gets Top 4 and the list gets Top 0.
        lblName.Top = CInt(Math.Max((cboDirection.Height - lblName.Height) / 2.0, 0))
        lblName.Left = 0
        cboDirection.Bounds = New Rectangle(CInt(m_lLabelWidth), _
                                            CInt(Math.Max((lblName.Height - cboDirection.Height) / 2.0, 0)), _
                                            CInt(m_lBoxWidth), _
                                            cboDirection.Height)
        ' The width is LabelWidth plus BoxWidth, for example 100 + 70 = 170.
        m_lControlWidth = cboDirection.Right
        UpdateControlSize()
    End Sub

    Private Sub UpdateControlSize()
        m_ChangingSize = True
        Me.Size = New Size(CInt(m_lControlWidth), Math.Max(lblName.Height, cboDirection.Height))
        m_ChangingSize = False
    End Sub

    ''' <summary>
    ''' The children and both widths are scaled here. The base gets only the Location bit, so it
    ''' moves the control but does not resize it, and UpdateSize then lays out from the scaled
    ''' values. For example, a factor of 1.25 gives 100 → 125 and 70 → 88 (87.5 rounds to even).
    ''' </summary>
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        lblName.Scale(factor)
        cboDirection.Scale(factor)
        m_lLabelWidth = CLng(m_lLabelWidth * factor.Width)
        m_lBoxWidth = CLng(m_lBoxWidth * factor.Width)
        MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)
        UpdateSize()
    End Sub

    Protected Overrides ReadOnly Property ScaleChildren() As Boolean
        Get
            ' Returning False stops the base from scaling the children a second time after
            ' ScaleControl has already done so.
            Return False
        End Get
    End Property

#End Region

End Class
End Namespace
