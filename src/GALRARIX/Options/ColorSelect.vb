Imports System.ComponentModel
Namespace GALRARIX.Options
''' <summary>
''' A label above a colour swatch and a Change button that opens a ColorDialog.
''' </summary>
<Designer(GetType(General.NonResizeableDesigner))> _
Friend Class ColorSelect
    Inherits UserControl
    Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "   Public Events"

    ''' <summary>
    ''' This is raised on every set of SelectedColor, even to the same colour, and that includes
    ''' loads made by ColorTransfer.
    ''' </summary>
    Public Event ColorChanged(ByRef sender As ColorSelect, ByVal NewColor As Color)

#End Region

#Region "   Private Vars"

    ''' <summary>
    ''' This is the gap in pixels below the label and between the swatch and the button. It is not
    ''' scaled.
    ''' </summary>
    Private Const cGap As Integer = 3

    Private WithEvents lblName As Label
    Private WithEvents pnlSwatch As Panel
    Private WithEvents btnChange As Button

    Private m_sColorLabel As String = "Color:"
    ''' <summary>
    ''' Color.Empty means no colour has been chosen yet. The swatch then shows no colour of its own,
    ''' and the dialog opens on its own default.
    ''' </summary>
    Private m_oSelectedColor As Color = Color.Empty
    Private m_ChangingSize As Boolean
    ''' <summary>
    ''' UpdateSize computes this size and UpdateControlSize applies it, including after outside
    ''' resizes.
    ''' </summary>
    Private m_oControlSize As Size

#End Region

#Region "   Public Properties"

    Public Property ColorLabel As String
        Get
            Return m_sColorLabel
        End Get
        Set(ByVal value As String)
            m_sColorLabel = value
            lblName.Text = m_sColorLabel
            ' The label auto-sizes to its text, so a longer label can widen the control and a
            ' relayout is needed.
            UpdateSize()
        End Set
    End Property

    ''' <summary>
    ''' Setting it shows the colour in the swatch and raises ColorChanged.
    ''' </summary>
    Public Property SelectedColor As Color
        Get
            Return m_oSelectedColor
        End Get
        Set(ByVal value As Color)
            m_oSelectedColor = value
            pnlSwatch.BackColor = m_oSelectedColor
            ' No equality check is made, so listeners hear about every assignment.
            RaiseEvent ColorChanged(Me, m_oSelectedColor)
        End Set
    End Property

    Public Property ChangeButtonText As String
        Get
            Return btnChange.Text
        End Get
        Set(ByVal value As String)
            ' The button keeps its fixed size and the layout is not redone, so the text must fit
            ' the existing width.
            btnChange.Text = value
        End Set
    End Property

#End Region

#Region "   Constructor"

    Public Sub New()
        lblName = New Label
        pnlSwatch = New Panel
        btnChange = New Button

        Me.SuspendLayout()
        lblName.AutoSize = True
        lblName.Font = New Font(Me.Font, FontStyle.Bold)
        lblName.Name = "lblName"
        lblName.TabIndex = 0

        pnlSwatch.BorderStyle = BorderStyle.FixedSingle
        pnlSwatch.Size = New Size(23, 23)
        pnlSwatch.Name = "pnlSwatch"
        pnlSwatch.TabStop = False

        btnChange.Size = New Size(60, 23)
        btnChange.Text = "Change"
        btnChange.UseVisualStyleBackColor = True
        btnChange.Name = "btnChange"
        btnChange.TabIndex = 1

        ' As in TimeSelect's designer code; without it Mono scales the parts a second time.
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = Color.Transparent
        Me.Controls.Add(btnChange)
        Me.Controls.Add(pnlSwatch)
        Me.Controls.Add(lblName)
        Me.Name = "ColorSelect"
        Me.ResumeLayout(False)

        lblName.Text = m_sColorLabel
        UpdateSize()
    End Sub

#End Region

#Region "   Private Methods"

    Private Sub btnChange_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChange.Click
        Using dlgColor As New ColorDialog
            dlgColor.FullOpen = True
            If Not m_oSelectedColor.IsEmpty Then dlgColor.Color = m_oSelectedColor
            ' Cancel changes nothing and raises nothing. OK goes through SelectedColor, so the
            ' field, the swatch and ColorChanged are all updated together.
            If dlgColor.ShowDialog(Me) = DialogResult.OK Then
                Me.SelectedColor = dlgColor.Color
            End If
        End Using
    End Sub

    Private Sub ColorSelect_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        If Not m_ChangingSize Then UpdateControlSize()
    End Sub

    Private Sub UpdateSize()
        ' Label on top, the swatch and the button below it.
        lblName.Location = New Point(0, 0)
        pnlSwatch.Location = New Point(0, lblName.Bottom + cGap)
        btnChange.Location = New Point(pnlSwatch.Right + cGap, pnlSwatch.Top)
        ' For example, with a label 13 high, the swatch covers y 16 to 39 and the button covers x
        ' 26 to 86. The control is then 86 wide unless the label reaches further, and 39 high.
        m_oControlSize = New Size(Math.Max(lblName.Right, btnChange.Right), _
                                  Math.Max(pnlSwatch.Bottom, btnChange.Bottom))
        UpdateControlSize()
    End Sub

    Private Sub UpdateControlSize()
        m_ChangingSize = True
        Me.Size = m_oControlSize
        m_ChangingSize = False
    End Sub

    ''' <summary>
    ''' The children are scaled here and the base gets only the Location bit, so UpdateSize alone
    ''' sets the control's size. The gap itself stays at 3 pixels.
    ''' </summary>
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        lblName.Scale(factor)
        pnlSwatch.Scale(factor)
        btnChange.Scale(factor)
        MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)
        UpdateSize()
    End Sub

    Protected Overrides ReadOnly Property ScaleChildren() As Boolean
        Get
            ' Returning False stops the base from rescaling the children that ScaleControl has
            ' already scaled.
            Return False
        End Get
    End Property

#End Region

End Class
End Namespace
