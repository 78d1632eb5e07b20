' Stand-in for the maker's registration library (MD.Registration.RegMain). It is a licence check
' that never registers anything: every program code answers unregistered, and the start-up check
' lets the program's own code go on to its own handling of that.
Namespace MD.Registration

    Public Class RegMain

        Public Enum VerifyRegReturn
            Quit
            ContinueUnregistered
        End Enum

#Region "   Private Vars"

        Private m_sProgramName As String

#End Region

        Public Sub New(ByVal ProgramName As String, ByVal ProgramCode As Integer, ByVal Version As String, ByVal Text As String)
            m_sProgramName = ProgramName
        End Sub

#Region "   Public Properties"

        Public Property Icon As Icon

        Public ReadOnly Property UnlicensedNoticeContainers As New List(Of Control)

#End Region

#Region "   Public Methods"

        Public Sub AddLowerProgramCode(ByVal ProgramCode As Integer)
        End Sub

        Public Sub TrialNone()
        End Sub

        Public Function VerifyRegStartUp() As VerifyRegReturn
            NotRegistered()
            Return VerifyRegReturn.ContinueUnregistered
        End Function

        Public Sub VerifyRegDuringRun(ByVal Minutes As Integer, ByVal Seconds As Integer, ByVal Owner As Object, ByVal Text As String)
            NotRegistered()
        End Sub

        Public Function ProgramCodeRegistered(ByVal ProgramCode As Integer) As Boolean
            Return False
        End Function

#End Region

#Region "   Private Methods"

        Private Sub NotRegistered()
            Console.Error.WriteLine(m_sProgramName & ": this copy is not registered.")
        End Sub

#End Region

    End Class

End Namespace
