Imports System.ComponentModel
Namespace GALRARIX.Options
''' <summary>
''' A label above a drop-down list of the LED digit types, with a sample digit DigitSize high at
''' its right.
''' </summary>
<Designer(GetType(General.NonResizeableDesigner))> _
Friend Class DigitTypeSelect
    Inherits UserControl
    Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "   Public Events"

    ''' <summary>
    ''' The sender is the control itself. The selection made in the constructor raises this event
    ''' before any handler can be attached.
    ''' </summary>
    Public Event DigitTypeChanged(ByRef sender As DigitTypeSelect, ByVal NewSetting As MD.LED.LEDTypeEnum)

#End Region

#Region "   Private Vars"

    ''' <summary>
    ''' This is the gap in pixels below the label and to the left of the sample. It is not scaled.
    ''' </summary>
    Private Const cGap As Integer = 3

    Private WithEvents lblName As Label
    Private WithEvents cboDigitType As ComboBox
    Private WithEvents pnlSample As Panel

    Private m_sDigitTypeLabel As String = "Digit type:"
    ''' <summary>
    ''' This mirrors the list's selection. The Paint handler reads it to choose how the sample is
    ''' drawn.
    ''' </summary>
    Private m_DigitTypeSetting As MD.LED.LEDTypeEnum = MD.LED.LEDTypeEnum.Segments
    ''' <summary>
    ''' This is the sample's height in pixels, and its width is six tenths of it: 45 gives a 27 by
    ''' 45 panel. ScaleControl multiplies it by the vertical factor.
    ''' </summary>
    Private m_lDigitSize As Long = 45
    ''' <summary>
    ''' This is the list's width in pixels, and ScaleControl multiplies it by the horizontal factor.
    ''' </summary>
    Private m_lBoxWidth As Long = 120
    Private m_ChangingSize As Boolean
    Private m_oControlSize As Size

#End Region

#Region "   Public Properties"

    Public Property DigitTypeLabel As String
        Get
            Return m_sDigitTypeLabel
        End Get
        Set(ByVal value As String)
            m_sDigitTypeLabel = value
            lblName.Text = m_sDigitTypeLabel
            UpdateSize()
        End Set
    End Property

    ''' <summary>
    ''' Setting it selects the type in the list; a change raises DigitTypeChanged.
    ''' </summary>
    Public Property DigitTypeSetting As MD.LED.LEDTypeEnum
        Get
            Return m_DigitTypeSetting
        End Get
        Set(ByVal value As MD.LED.LEDTypeEnum)
            ' The field, the repaint and the event all come from the list's SelectedIndexChanged.
            ' Picking the value that is already selected changes nothing.
            cboDigitType.SelectedItem = value
        End Set
    End Property

    ''' <summary>
    ''' The height of the sample digit.
    ''' </summary>
    Public Property DigitSize As Long
        Get
            Return m_lDigitSize
        End Get
        Set(ByVal value As Long)
            m_lDigitSize = value
            ' A new size moves only the sample and the control's outer size. The label and the
            ' list stay where they are.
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
        cboDigitType = New ComboBox
        pnlSample = New Panel

        Me.SuspendLayout()
        lblName.AutoSize = True
        lblName.Font = New Font(Me.Font, FontStyle.Bold)
        lblName.Name = "lblName"
        lblName.TabIndex = 0

        cboDigitType.DropDownStyle = ComboBoxStyle.DropDownList
        cboDigitType.Name = "cboDigitType"
        cboDigitType.TabIndex = 1
        ' The items are boxed enum values, so SelectedItem casts straight back to LEDTypeEnum and
        ' the list shows the names.
        For Each oType As MD.LED.LEDTypeEnum In [Enum].GetValues(GetType(MD.LED.LEDTypeEnum))
            cboDigitType.Items.Add(oType)
        Next

        pnlSample.BackColor = Color.Black
        pnlSample.ForeColor = Color.Orange
        pnlSample.Name = "pnlSample"
        pnlSample.TabStop = False

        ' As in TimeSelect's designer code; without it Mono scales the parts a second time.
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = Color.Transparent
        Me.Controls.Add(pnlSample)
        Me.Controls.Add(cboDigitType)
        Me.Controls.Add(lblName)
        Me.Name = "DigitTypeSelect"
        Me.ResumeLayout(False)

        lblName.Text = m_sDigitTypeLabel
        cboDigitType.SelectedItem = m_DigitTypeSetting
        UpdateSize()
    End Sub

#End Region

#Region "   Private Methods"

    Private Sub cboDigitType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboDigitType.SelectedIndexChanged
        ' An index of -1 leaves no item, and skipping it keeps the last real type and the sample
        ' as they were.
        If cboDigitType.SelectedItem Is Nothing Then Exit Sub
        m_DigitTypeSetting = CType(cboDigitType.SelectedItem, MD.LED.LEDTypeEnum)
        ' The sample is redrawn so it shows the newly chosen type.
        pnlSample.Invalidate()
        RaiseEvent DigitTypeChanged(Me, m_DigitTypeSetting)
    End Sub

    Private Sub pnlSample_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pnlSample.Paint
        Dim oArea As Rectangle = pnlSample.ClientRectangle
        Dim lThick As Integer
        Dim lHalf As Integer

        ' A margin is taken off each side: an eighth of the width and a tenth of the height, at
        ' least 1 pixel each. For example, a 27 by 45 panel leaves an area of 21 by 37 at (3, 4).
        oArea.Inflate(-Math.Max(oArea.Width \ 8, 1), -Math.Max(oArea.Height \ 10, 1))
        ' Below 3 by 5 pixels there is no room for the bars, so nothing is drawn and the black
        ' panel stays empty.
        If oArea.Width < 3 OrElse oArea.Height < 5 Then Exit Sub

        Using oBrush As New SolidBrush(pnlSample.ForeColor)
            If m_DigitTypeSetting = MD.LED.LEDTypeEnum.Segments Then
                ' An "8" of seven bars.
                lThick = Math.Max(oArea.Width \ 5, 1)
                ' This is the top of the middle bar, centred in the area: 4 + (37 - 4) \ 2 = 20.
                lHalf = oArea.Top + (oArea.Height - lThick) \ 2
                ' The horizontal bars sit between the side bars, so they are the width less two
                ' thicknesses: 21 - 8 = 13.
                e.Graphics.FillRectangle(oBrush, oArea.Left + lThick, oArea.Top, oArea.Width - 2 * lThick, lThick)
                e.Graphics.FillRectangle(oBrush, oArea.Left + lThick, lHalf, oArea.Width - 2 * lThick, lThick)
                e.Graphics.FillRectangle(oBrush, oArea.Left + lThick, oArea.Bottom - lThick, oArea.Width - 2 * lThick, lThick)
                ' The upper side bars run from below the top bar down to the middle bar: 20 - 4 -
                ' 4 = 12 high.
                e.Graphics.FillRectangle(oBrush, oArea.Left, oArea.Top + lThick, lThick, lHalf - oArea.Top - lThick)
                e.Graphics.FillRectangle(oBrush, oArea.Right - lThick, oArea.Top + lThick, lThick, lHalf - oArea.Top - lThick)
                ' The lower side bars run from below the middle bar to above the bottom bar: with
                ' the area's bottom at 41, that is 41 - 4 - 20 - 4 = 13 high.
                e.Graphics.FillRectangle(oBrush, oArea.Left, lHalf + lThick, lThick, oArea.Bottom - lThick - lHalf - lThick)
                e.Graphics.FillRectangle(oBrush, oArea.Right - lThick, lHalf + lThick, lThick, oArea.Bottom - lThick - lHalf - lThick)
            Else
                ' An "8" in a plain bold font.
                Using oFont As New Font(FontFamily.GenericSansSerif, CSng(Math.Max(oArea.Height * 0.8, 1)), FontStyle.Bold, GraphicsUnit.Pixel)
                    Using oFormat As New StringFormat
                        oFormat.Alignment = StringAlignment.Center
                        oFormat.LineAlignment = StringAlignment.Center
                        ' The text is centred in the whole client rectangle, not in the inset
                        ' area, so the margins only shape the font size.
                        e.Graphics.DrawString("8", oFont, oBrush, pnlSample.ClientRectangle, oFormat)
                    End Using
                End Using
            End If
        End Using
    End Sub

    Private Sub DigitTypeSelect_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        If Not m_ChangingSize Then UpdateControlSize()
    End Sub

    Private Sub UpdateSize()
        ' Label on top, the list below it, and the sample digit at the right of both.
        lblName.Location = New Point(0, 0)
        cboDigitType.Bounds = New Rectangle(0, lblName.Bottom + cGap, CInt(m_lBoxWidth), cboDigitType.Height)
        ' The sample sits right of whichever is wider, the list or the label. For example, with a
        ' list 120 wide the sample starts at x 123 and ends at 150, which becomes the control's
        ' width.
        pnlSample.Bounds = New Rectangle(Math.Max(cboDigitType.Right, lblName.Right) + cGap, 0, _
                                         CInt(m_lDigitSize * 0.6), CInt(m_lDigitSize))
        m_oControlSize = New Size(pnlSample.Right, Math.Max(cboDigitType.Bottom, pnlSample.Bottom))
        ' The panel's size may have changed, and a redraw fits the sample to the new area.
        pnlSample.Invalidate()
        UpdateControlSize()
    End Sub

    Private Sub UpdateControlSize()
        m_ChangingSize = True
        Me.Size = m_oControlSize
        m_ChangingSize = False
    End Sub

    ''' <summary>
    ''' Scale is not called on the sample panel; its size comes from m_lDigitSize, which takes the
    ''' vertical factor, while the list width takes the horizontal factor. The base gets only the
    ''' Location bit so UpdateSize sets the size.
    ''' </summary>
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        lblName.Scale(factor)
        cboDigitType.Scale(factor)
        m_lBoxWidth = CLng(m_lBoxWidth * factor.Width)
        m_lDigitSize = CLng(m_lDigitSize * factor.Height)
        MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)
        UpdateSize()
    End Sub

    Protected Overrides ReadOnly Property ScaleChildren() As Boolean
        Get
            ' Returning False stops the base from scaling the children a second time after
            ' ScaleControl has done so.
            Return False
        End Get
    End Property

#End Region

End Class
End Namespace
