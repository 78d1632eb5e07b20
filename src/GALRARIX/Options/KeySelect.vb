Imports System.ComponentModel
Namespace GALRARIX.Options
''' <summary>
''' A label and a read-only box that takes the key pressed in it. Keys the OptionStore disallows
''' are refused.
''' </summary>
<Designer(GetType(General.NonResizeableDesigner))> _
Friend Class KeySelect
    Inherits UserControl
    Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "   Public Events"

    Public Event KeyChanged(ByRef sender As KeySelect, ByVal NewKey As Keys)

#End Region

#Region "   Private Vars"

    Private WithEvents lblName As Label
    Private WithEvents txtKey As TextBox

    Private m_sKeyLabel As String = "Key:"
    Private m_sKeyName As String = ""
    Private m_lKeyCode As Keys = Keys.None
    Private m_lLabelWidth As Long = 100
    Private m_lBoxWidth As Long = 100
    Private m_oBackColorActive As Color = Color.Yellow
    Private m_oBackColorInactive As Color = SystemColors.Window
    Private m_oOptionStore As OptionStore
    Private m_ChangingSize As Boolean
    Private m_lControlWidth As Long

#End Region

#Region "   Public Properties"

    Public Property KeyLabel As String
        Get
            Return m_sKeyLabel
        End Get
        Set(ByVal value As String)
            m_sKeyLabel = value
            lblName.Text = m_sKeyLabel
        End Set
    End Property

    ''' <summary>
    ''' A descriptive name of the action, e.g. "Buzzer Sound". Only kept, not shown.
    ''' </summary>
    Public Property KeyName As String
        Get
            Return m_sKeyName
        End Get
        Set(ByVal value As String)
            m_sKeyName = value
        End Set
    End Property

    ''' <summary>
    ''' Setting it shows the key's name in the box and raises KeyChanged.
    ''' </summary>
    Public Property KeyCode As Keys
        Get
            Return m_lKeyCode
        End Get
        Set(ByVal value As Keys)
            m_lKeyCode = value
            txtKey.Text = m_lKeyCode.ToString()
            RaiseEvent KeyChanged(Me, m_lKeyCode)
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

    ''' <summary>
    ''' The box's colour while it has the focus.
    ''' </summary>
    Public Property BackColorActive As Color
        Get
            Return m_oBackColorActive
        End Get
        Set(ByVal value As Color)
            m_oBackColorActive = value
            If txtKey.Focused Then txtKey.BackColor = m_oBackColorActive
        End Set
    End Property

    ''' <summary>
    ''' The store asked whether a pressed key is disallowed; KeyTransfer sets it. With none, every
    ''' key is taken.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property OptionStore As OptionStore
        Get
            Return m_oOptionStore
        End Get
        Set(ByVal value As OptionStore)
            m_oOptionStore = value
        End Set
    End Property

#End Region

#Region "   Constructor"

    Public Sub New()
        lblName = New Label
        txtKey = New TextBox

        Me.SuspendLayout()
        lblName.AutoSize = True
        lblName.Font = New Font(Me.Font, FontStyle.Bold)
        lblName.TextAlign = ContentAlignment.MiddleLeft
        lblName.Name = "lblName"
        lblName.TabIndex = 0

        txtKey.ReadOnly = True
        txtKey.BackColor = m_oBackColorInactive
        txtKey.ShortcutsEnabled = False
        txtKey.Name = "txtKey"
        txtKey.TabIndex = 1

        ' As in TimeSelect's designer code; without it Mono scales the parts a second time.
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = Color.Transparent
        Me.Controls.Add(txtKey)
        Me.Controls.Add(lblName)
        Me.Name = "KeySelect"
        Me.ResumeLayout(False)

        lblName.Text = m_sKeyLabel
        txtKey.Text = m_lKeyCode.ToString()
        UpdateSize()
    End Sub

#End Region

#Region "   Private Methods"

    Private Sub txtKey_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles txtKey.PreviewKeyDown
        ' Tab, arrows, Enter and Escape would otherwise move the focus or press a dialog button
        ' before the box sees them.
        e.IsInputKey = True
    End Sub

    Private Sub txtKey_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtKey.KeyDown
        e.Handled = True
        e.SuppressKeyPress = True

        If m_oOptionStore IsNot Nothing AndAlso m_oOptionStore.KeyDisallowed(e.KeyCode) Then Exit Sub
        Me.KeyCode = e.KeyCode
    End Sub

    Private Sub txtKey_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtKey.Enter
        txtKey.BackColor = m_oBackColorActive
    End Sub

    Private Sub txtKey_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtKey.Leave
        txtKey.BackColor = m_oBackColorInactive
    End Sub

    Private Sub KeySelect_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        ' Any outside resize is snapped back to the size computed from the parts.
        If Not m_ChangingSize Then UpdateControlSize()
    End Sub

    Private Sub UpdateSize()
        lblName.Top = CInt(Math.Max((txtKey.Height - lblName.Height) / 2.0, 0))
        lblName.Left = 0
        txtKey.Bounds = New Rectangle(CInt(m_lLabelWidth), _
                                      CInt(Math.Max((lblName.Height - txtKey.Height) / 2.0, 0)), _
                                      CInt(m_lBoxWidth), _
                                      txtKey.Height)
        m_lControlWidth = txtKey.Right
        UpdateControlSize()
    End Sub

    Private Sub UpdateControlSize()
        m_ChangingSize = True
        Me.Size = New Size(CInt(m_lControlWidth), Math.Max(lblName.Height, txtKey.Height))
        m_ChangingSize = False
    End Sub

    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        lblName.Scale(factor)
        txtKey.Scale(factor)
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
