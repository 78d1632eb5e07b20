Namespace Football_Scoreboard_Pro
''' <summary>
''' A screen chooser option that also carries the display form it stands for and the program code
''' that must be registered to use it.
''' </summary>
Public Class CustomScreenChooserOption
    Inherits MD.Common.ScreenChooserOption

    Private m_oForm As Form
    Private m_lProgramCode As Integer

    Public Sub New(ByVal Name As String, ByVal Description As String, ByVal Form As Form, ByVal ProgramCode As Integer)
        MyBase.New(Name, Description)
        m_oForm = Form
        m_lProgramCode = ProgramCode
    End Sub

    Public ReadOnly Property Form() As Form
        Get
            Return m_oForm
        End Get
    End Property

    Public ReadOnly Property ProgramCode() As Integer
        Get
            Return m_lProgramCode
        End Get
    End Property

End Class
End Namespace
