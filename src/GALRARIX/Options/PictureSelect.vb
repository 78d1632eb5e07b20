Imports System.ComponentModel
Namespace GALRARIX.Options
''' <summary>
''' A label above a picture and Change and Clear buttons. Picture is an image file path; ""
''' means no picture.
''' </summary>
<Designer(GetType(General.NonResizeableDesigner))> _
Friend Class PictureSelect
    Inherits UserControl
    Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "   Public Events"

    ''' <summary>
    ''' Raised on every set of Picture, even when the value is unchanged and when Clear sets it to
    ''' "".
    ''' </summary>
    Public Event PictureChanged(ByRef sender As PictureSelect, ByVal NewPicture As String)

#End Region

#Region "   Private Vars"

    ''' <summary>
    ''' The gap in pixels between the label, picture and buttons. ScaleControl does not scale it, so
    ''' it stays 3 at any scale.
    ''' </summary>
    Private Const cGap As Integer = 3

    Private WithEvents lblName As Label
    Private WithEvents picPicture As PictureBox
    Private WithEvents btnChange As Button
    Private WithEvents btnClear As Button

    Private m_sPictureLabel As String = "Picture:"
    Private m_sPicture As String = ""
    ''' <summary>
    ''' True while UpdateControlSize sets Me.Size, so the SizeChanged handler does not snap the size
    ''' back again during that set.
    ''' </summary>
    Private m_ChangingSize As Boolean
    ''' <summary>
    ''' The size worked out by UpdateSize. Any outside resize is reset to it.
    ''' </summary>
    Private m_oControlSize As Size

#End Region

#Region "   Public Properties"

    Public Property PictureLabel As String
        Get
            Return m_sPictureLabel
        End Get
        Set(ByVal value As String)
            m_sPictureLabel = value
            lblName.Text = m_sPictureLabel
            ' The label sizes itself to its text, so a longer label can widen the control.
            UpdateSize()
        End Set
    End Property

    ''' <summary>
    ''' The full path of the image file. Setting it shows the image and raises PictureChanged.
    ''' </summary>
    Public Property Picture As String
        Get
            Return m_sPicture
        End Get
        Set(ByVal value As String)
            ' Nothing is turned into "", so the getter and PictureChanged never give Nothing.
            If value Is Nothing Then value = ""
            m_sPicture = value
            ' Setting ImageLocation to "" leaves the box empty.
            picPicture.ImageLocation = m_sPicture
            RaiseEvent PictureChanged(Me, m_sPicture)
        End Set
    End Property

    Public Property PictureSize As Size
        Get
            Return picPicture.Size
        End Get
        Set(ByVal value As Size)
            ' Resizing the picture moves the buttons and changes the control's size.
            picPicture.Size = value
            UpdateSize()
        End Set
    End Property

    Public Property ChangeButtonText As String
        Get
            Return btnChange.Text
        End Get
        Set(ByVal value As String)
            ' The buttons keep their size when their text changes, and no layout is redone.
            btnChange.Text = value
        End Set
    End Property

    Public Property ClearButtonText As String
        Get
            Return btnClear.Text
        End Get
        Set(ByVal value As String)
            btnClear.Text = value
        End Set
    End Property

#End Region

#Region "   Constructor"

    Public Sub New()
        lblName = New Label
        picPicture = New PictureBox
        btnChange = New Button
        btnClear = New Button

        Me.SuspendLayout()
        lblName.AutoSize = True
        lblName.Font = New Font(Me.Font, FontStyle.Bold)
        lblName.Name = "lblName"
        lblName.TabIndex = 0

        picPicture.BorderStyle = BorderStyle.FixedSingle
        picPicture.SizeMode = PictureBoxSizeMode.Zoom
        ' With Zoom, an image of any shape fits inside this square and keeps its proportions.
        picPicture.Size = New Size(125, 125)
        picPicture.Name = "picPicture"
        picPicture.TabStop = False

        btnChange.Size = New Size(60, 23)
        btnChange.Text = "Change"
        btnChange.UseVisualStyleBackColor = True
        btnChange.Name = "btnChange"
        btnChange.TabIndex = 1

        btnClear.Size = New Size(60, 23)
        btnClear.Text = "Clear"
        btnClear.UseVisualStyleBackColor = True
        btnClear.Name = "btnClear"
        btnClear.TabIndex = 2

        ' As in TimeSelect's designer code; without it Mono scales the parts a second time.
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = Color.Transparent
        Me.Controls.Add(btnClear)
        Me.Controls.Add(btnChange)
        Me.Controls.Add(picPicture)
        Me.Controls.Add(lblName)
        Me.Name = "PictureSelect"
        Me.ResumeLayout(False)

        lblName.Text = m_sPictureLabel
        ' This runs after the label's text is set, so its AutoSize height and width are known when
        ' the layout is computed.
        UpdateSize()
    End Sub

#End Region

#Region "   Private Methods"

    Private Sub btnChange_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChange.Click
        Using dlgOpen As New OpenFileDialog
            dlgOpen.Filter = "Pictures (*.bmp;*.gif;*.jpg;*.jpeg;*.png)|*.bmp;*.gif;*.jpg;*.jpeg;*.png|All files (*.*)|*.*"
            dlgOpen.CheckFileExists = True
            ' Passing Me makes the dialog owned by this control's form. On Cancel, Picture is not
            ' set and no event is raised.
            If dlgOpen.ShowDialog(Me) = DialogResult.OK Then
                Me.Picture = dlgOpen.FileName
            End If
        End Using
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        Me.Picture = ""
    End Sub

    Private Sub PictureSelect_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        ' Any outside resize is snapped back to m_oControlSize.
        If Not m_ChangingSize Then UpdateControlSize()
    End Sub

    Private Sub UpdateSize()
        ' Label on top; the picture below it with the two buttons at its right.
        lblName.Location = New Point(0, 0)
        picPicture.Location = New Point(0, lblName.Bottom + cGap)
        btnChange.Location = New Point(picPicture.Right + cGap, picPicture.Top)
        btnClear.Location = New Point(picPicture.Right + cGap, btnChange.Bottom + cGap)
        ' For example, with a label 13 high and 60 wide, the picture spans 16 to 141 and the
        ' buttons start at 128. The size is then 188 by 141, because the picture's bottom is below
        ' Clear's bottom at 65.
        m_oControlSize = New Size(Math.Max(lblName.Right, btnChange.Right), _
                                  Math.Max(picPicture.Bottom, btnClear.Bottom))
        UpdateControlSize()
    End Sub

    Private Sub UpdateControlSize()
        m_ChangingSize = True
        Me.Size = m_oControlSize
        m_ChangingSize = False
    End Sub

    ''' <summary>
    ''' With ScaleChildren False, the parts are scaled here. The base class gets only the location
    ''' bits, so it does not also scale this control's size. UpdateSize then rebuilds the size from
    ''' the scaled parts.
    ''' </summary>
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        lblName.Scale(factor)
        picPicture.Scale(factor)
        btnChange.Scale(factor)
        btnClear.Scale(factor)
        MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)
        UpdateSize()
    End Sub

    Protected Overrides ReadOnly Property ScaleChildren() As Boolean
        Get
            ' This stops the base class from scaling the children a second time on top of
            ' ScaleControl.
            Return False
        End Get
    End Property

#End Region

End Class
End Namespace
