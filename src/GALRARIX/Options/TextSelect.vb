Imports System.ComponentModel
Namespace GALRARIX.Options
''' <summary>
''' A label and a text box. Text is the box's text, and every change in the box raises
''' TextChanged.
''' </summary>
<Designer(GetType(General.NonResizeableDesigner))> _
Friend Class TextSelect
    Inherits UserControl
    Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "   Private Vars"

    Private WithEvents lblName As Label
    Private WithEvents txtText As TextBox

    Private m_sTextLabel As String = "Text:"
    ''' <summary>
    ''' This is the x position of the text box. The autosized label is neither clipped nor resized
    ''' to it, so a longer label reaches into the box.
    ''' </summary>
    Private m_lLabelWidth As Long = 100
    Private m_lBoxWidth As Long = 100
    Private m_ChangingSize As Boolean
    ''' <summary>
    ''' Right edge of the text box, used as the control's width.
    ''' </summary>
    Private m_lControlWidth As Long

#End Region

#Region "   Public Properties"

    Public Property TextLabel As String
        Get
            Return m_sTextLabel
        End Get
        Set(ByVal value As String)
            ' The layout is not recomputed here; label position and control height change only on
            ' the next UpdateSize.
            m_sTextLabel = value
            lblName.Text = m_sTextLabel
        End Set
    End Property

    ''' <summary>
    ''' UserControl hides Text from the designer and does not serialize it. These attributes make it
    ''' visible and saved again.
    ''' </summary>
    <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overrides Property Text As String
        Get
            ' The text is read straight from the box, with no separate copy that could fall out of
            ' step.
            Return txtText.Text
        End Get
        Set(ByVal value As String)
            ' The box's TextChanged raises this control's TextChanged.
            txtText.Text = value
        End Set
    End Property

    Public Property MaxLength As Integer
        Get
            Return txtText.MaxLength
        End Get
        Set(ByVal value As Integer)
            txtText.MaxLength = value
        End Set
    End Property

    ''' <summary>
    ''' The selection properties act on the inner box, so a caller can place the caret or a
    ''' selection after setting Text.
    ''' </summary>
    Public Property SelectionStart As Integer
        Get
            Return txtText.SelectionStart
        End Get
        Set(ByVal value As Integer)
            txtText.SelectionStart = value
        End Set
    End Property

    Public Property SelectionLength As Integer
        Get
            Return txtText.SelectionLength
        End Get
        Set(ByVal value As Integer)
            txtText.SelectionLength = value
        End Set
    End Property

    Public Property LabelWidth As Long
        Get
            Return m_lLabelWidth
        End Get
        Set(ByVal value As Long)
            ' Moving the box also widens or narrows the control, which is LabelWidth plus BoxWidth
            ' wide.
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
        txtText = New TextBox

        Me.SuspendLayout()
        lblName.AutoSize = True
        lblName.Font = New Font(Me.Font, FontStyle.Bold)
        lblName.TextAlign = ContentAlignment.MiddleLeft
        lblName.Name = "lblName"
        lblName.TabIndex = 0

        txtText.Name = "txtText"
        txtText.TabIndex = 1

        ' As in TimeSelect's designer code; without it Mono scales the parts a second time.
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = Color.Transparent
        Me.Controls.Add(txtText)
        Me.Controls.Add(lblName)
        Me.Name = "TextSelect"
        Me.ResumeLayout(False)

        lblName.Text = m_sTextLabel
        UpdateSize()
    End Sub

#End Region

#Region "   Private Methods"

    Private Sub txtText_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtText.TextChanged
        ' Every edit, typed or set through Text, raises this control's TextChanged, so listeners
        ' never need the inner box.
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub txtText_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtText.Enter
        ' Entering the box selects all of it, so typing replaces the whole value.
        txtText.SelectAll()
    End Sub

    Private Sub TextSelect_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        ' A resize from outside is undone by reapplying the computed size.
        If Not m_ChangingSize Then UpdateControlSize()
    End Sub

    Private Sub UpdateSize()
        ' Only the shorter of label and box is moved down, to centre it. A 20-pixel box and a
        ' 13-pixel label give (20-13)/2 = 3.5, which CInt rounds to 4. The box's offset,
        ' (13-20)/2, is negative, so Math.Max keeps it at 0.
        lblName.Top = CInt(Math.Max((txtText.Height - lblName.Height) / 2.0, 0))
        lblName.Left = 0
        txtText.Bounds = New Rectangle(CInt(m_lLabelWidth), _
                                       CInt(Math.Max((lblName.Height - txtText.Height) / 2.0, 0)), _
                                       CInt(m_lBoxWidth), _
                                       txtText.Height)
        ' The control's width is LabelWidth plus BoxWidth; the defaults give 100 + 100 = 200.
        m_lControlWidth = txtText.Right
        UpdateControlSize()
    End Sub

    Private Sub UpdateControlSize()
        m_ChangingSize = True
        ' The height is the taller of label and box.
        Me.Size = New Size(CInt(m_lControlWidth), Math.Max(lblName.Height, txtText.Height))
        m_ChangingSize = False
    End Sub

    ''' <summary>
    ''' Children are scaled once here, since ScaleChildren is False. Both width fields are scaled
    ''' because UpdateSize sets the box position and width from them. The base call scales only the
    ''' location.
    ''' </summary>
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        lblName.Scale(factor)
        txtText.Scale(factor)
        m_lLabelWidth = CLng(m_lLabelWidth * factor.Width)
        m_lBoxWidth = CLng(m_lBoxWidth * factor.Width)
        MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)
        UpdateSize()
    End Sub

    Protected Overrides ReadOnly Property ScaleChildren() As Boolean
        Get
            Return False
        End Get
    End Property

#End Region

End Class
End Namespace
