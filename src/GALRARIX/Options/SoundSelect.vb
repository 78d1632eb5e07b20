Imports System.ComponentModel
Namespace GALRARIX.Options
''' <summary>
''' A label above the sound's file name and Change, Clear and Default buttons. Sound is a .wav
''' file path; "" means no sound.
''' </summary>
<Designer(GetType(General.NonResizeableDesigner))> _
Friend Class SoundSelect
    Inherits UserControl
    Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "   Public Events"

    ''' <summary>
    ''' SoundChanged is raised every time Sound is set, even to the same value or to "". NewSound is
    ''' the full path, not the file name shown in the box.
    ''' </summary>
    Public Event SoundChanged(ByRef sender As SoundSelect, ByVal NewSound As String)
    ''' <summary>
    ''' The Default button only raises this; the handler sets Sound to the default.
    ''' </summary>
    Public Event DefaultClicked(ByRef sender As SoundSelect)

#End Region

#Region "   Private Vars"

    ''' <summary>
    ''' Pixel gap between the file-name box and the Change button, and between neighbouring buttons.
    ''' </summary>
    Private Const cGap As Integer = 6

    Private WithEvents lblName As Label
    Private WithEvents txtFileName As TextBox
    Private WithEvents btnChange As Button
    Private WithEvents btnClear As Button
    Private WithEvents btnDefault As Button

    Private m_sSoundLabel As String = "Sound:"
    Private m_sSound As String = ""
    ''' <summary>
    ''' Width of the file-name box. ScaleControl multiplies it by the horizontal factor, because
    ''' UpdateSize always resets the box width from this field.
    ''' </summary>
    Private m_lFileNameWidth As Long = 100
    ''' <summary>
    ''' True only while UpdateControlSize assigns Size, so the SizeChanged handler does not react to
    ''' that assignment.
    ''' </summary>
    Private m_ChangingSize As Boolean
    ''' <summary>
    ''' Size computed by UpdateSize from the child layout. Any other resize is set back to this.
    ''' </summary>
    Private m_oControlSize As Size

#End Region

#Region "   Public Properties"

    Public Property SoundLabel As String
        Get
            Return m_sSoundLabel
        End Get
        Set(ByVal value As String)
            m_sSoundLabel = value
            lblName.Text = m_sSoundLabel
            UpdateSize()
        End Set
    End Property

    ''' <summary>
    ''' The full path of the sound file. Setting it shows the file name and raises SoundChanged.
    ''' </summary>
    Public Property Sound As String
        Get
            Return m_sSound
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = ""
            m_sSound = value
            ' LastSeparator gives -1 when there is no separator, so the whole string is shown.
            ' "C:\Sounds\ding.wav" gives 9 and shows "ding.wav", and "" shows "".
            txtFileName.Text = m_sSound.Substring(LastSeparator(m_sSound) + 1)
            RaiseEvent SoundChanged(Me, m_sSound)
        End Set
    End Property

    Public Property FileNameWidth As Long
        Get
            Return m_lFileNameWidth
        End Get
        Set(ByVal value As Long)
            m_lFileNameWidth = value
            UpdateSize()
        End Set
    End Property

    Public Property ChangeButtonText As String
        Get
            Return btnChange.Text
        End Get
        Set(ByVal value As String)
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

    Public Property DefaultButtonText As String
        Get
            Return btnDefault.Text
        End Get
        Set(ByVal value As String)
            btnDefault.Text = value
        End Set
    End Property

#End Region

#Region "   Constructor"

    Public Sub New()
        lblName = New Label
        txtFileName = New TextBox
        btnChange = New Button
        btnClear = New Button
        btnDefault = New Button

        Me.SuspendLayout()
        lblName.AutoSize = True
        lblName.Font = New Font(Me.Font, FontStyle.Bold)
        lblName.Name = "lblName"
        lblName.TabIndex = 0

        ' The box is read-only and skipped by Tab, so the path changes only through the buttons or
        ' the Sound property.
        txtFileName.ReadOnly = True
        txtFileName.TabStop = False
        txtFileName.Name = "txtFileName"

        btnChange.Size = New Size(75, 23)
        btnChange.Text = "Change"
        btnChange.UseVisualStyleBackColor = True
        btnChange.Name = "btnChange"
        btnChange.TabIndex = 1

        btnClear.Size = New Size(75, 23)
        btnClear.Text = "Clear"
        btnClear.UseVisualStyleBackColor = True
        btnClear.Name = "btnClear"
        btnClear.TabIndex = 2

        btnDefault.Size = New Size(75, 23)
        btnDefault.Text = "Default"
        btnDefault.UseVisualStyleBackColor = True
        btnDefault.Name = "btnDefault"
        btnDefault.TabIndex = 3

        ' As in TimeSelect's designer code; without it Mono scales the parts a second time.
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = Color.Transparent
        Me.Controls.Add(btnDefault)
        Me.Controls.Add(btnClear)
        Me.Controls.Add(btnChange)
        Me.Controls.Add(txtFileName)
        Me.Controls.Add(lblName)
        Me.Name = "SoundSelect"
        Me.ResumeLayout(False)

        ' The label text is set before UpdateSize, which reads the autosized label's Bottom and
        ' Right edges.
        lblName.Text = m_sSoundLabel
        UpdateSize()
    End Sub

#End Region

#Region "   Private Methods"

    ''' <summary>
    ''' Paths may use either separator (the defaults are built with "\" even under Mono).
    ''' </summary>
    Private Shared Function LastSeparator(ByVal FullPath As String) As Integer
        ' LastIndexOfAny returns -1 when neither separator is present; callers depend on that
        ' value.
        Return FullPath.LastIndexOfAny(New Char() {"\"c, "/"c})
    End Function

    Private Sub btnChange_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChange.Click
        Using dlgOpen As New OpenFileDialog
            dlgOpen.Filter = "Wave files (*.wav)|*.wav|All files (*.*)|*.*"
            dlgOpen.CheckFileExists = True
            ' Only an index above 0 gives a folder. With no separator (-1), or a separator at
            ' index 0, the dialog opens in its own default folder. "C:\Sounds\ding.wav" opens in
            ' "C:\Sounds".
            If LastSeparator(m_sSound) > 0 Then
                dlgOpen.InitialDirectory = m_sSound.Substring(0, LastSeparator(m_sSound))
            End If
            If dlgOpen.ShowDialog(Me) = DialogResult.OK Then
                ' Assigning through the property updates the shown name and raises SoundChanged.
                ' Cancel leaves Sound unchanged.
                Me.Sound = dlgOpen.FileName
            End If
        End Using
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        ' Going through the property raises SoundChanged with "".
        Me.Sound = ""
    End Sub

    Private Sub btnDefault_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDefault.Click
        ' Sound is not changed here; whoever handles DefaultClicked is expected to set it.
        RaiseEvent DefaultClicked(Me)
    End Sub

    Private Sub SoundSelect_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        ' A resize from outside the control is undone by restoring m_oControlSize.
        If Not m_ChangingSize Then UpdateControlSize()
    End Sub

    Private Sub UpdateSize()
        Dim lTop As Integer

        ' Label on top; the file name and the three buttons in a row below it.
        lblName.Location = New Point(0, 0)
        lTop = lblName.Bottom + 3
        ' Centres the box on the button row. A 23-pixel button and a 20-pixel box give (23-20)/2 =
        ' 1.5, which CInt rounds to 2. If the box is taller than the button, Math.Max keeps the
        ' offset at 0.
        txtFileName.Bounds = New Rectangle(0, _
                                           lTop + CInt(Math.Max((btnChange.Height - txtFileName.Height) / 2.0, 0)), _
                                           CInt(m_lFileNameWidth), _
                                           txtFileName.Height)
        ' The buttons follow one another left to right. With a 100-pixel box and 75-pixel buttons,
        ' Change starts at 106, Clear at 187 and Default at 268, so the row ends at 343.
        btnChange.Location = New Point(txtFileName.Right + cGap, lTop)
        btnClear.Location = New Point(btnChange.Right + cGap, lTop)
        btnDefault.Location = New Point(btnClear.Right + cGap, lTop)
        ' The width is the larger of the label and the button row. The height is the lower bottom
        ' edge of the box and the Default button.
        m_oControlSize = New Size(Math.Max(lblName.Right, btnDefault.Right), _
                                  Math.Max(txtFileName.Bottom, btnDefault.Bottom))
        UpdateControlSize()
    End Sub

    Private Sub UpdateControlSize()
        m_ChangingSize = True
        ' Setting Size raises SizeChanged straight away, and the flag makes that handler skip its
        ' own reset.
        Me.Size = m_oControlSize
        m_ChangingSize = False
    End Sub

    ''' <summary>
    ''' Each child is scaled exactly once here, because ScaleChildren is False. The base call is
    ''' limited to the Location bits, so only the control's position is scaled; UpdateSize then
    ''' rebuilds the size from the scaled children.
    ''' </summary>
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        lblName.Scale(factor)
        txtFileName.Scale(factor)
        btnChange.Scale(factor)
        btnClear.Scale(factor)
        btnDefault.Scale(factor)
        ' CLng rounds to the nearest whole number, so a factor of 1.25 turns 100 into 125.
        m_lFileNameWidth = CLng(m_lFileNameWidth * factor.Width)
        MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)
        UpdateSize()
    End Sub

    ''' <summary>
    ''' Returning False stops the base class from scaling the children, because ScaleControl already
    ''' does it.
    ''' </summary>
    Protected Overrides ReadOnly Property ScaleChildren() As Boolean
        Get
            Return False
        End Get
    End Property

#End Region

End Class
End Namespace
