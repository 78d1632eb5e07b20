Namespace MD.Common
    ''' <summary>
    ''' One choice offered by ScreenChooser.
    ''' </summary>
    Public Class ScreenChooserOption

        Private m_sName As String
        Private m_sDescription As String

        ''' <summary>
        ''' Both strings are stored exactly as passed, with no check, so Nothing or an empty string
        ''' stays as given; nothing else writes these fields, so an option never changes after it is
        ''' created.
        ''' </summary>
        Public Sub New(ByVal Name As String, ByVal Description As String)
            m_sName = Name
            m_sDescription = Description
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return m_sName
            End Get
        End Property

        Public ReadOnly Property Description As String
            Get
                Return m_sDescription
            End Get
        End Property

    End Class
End Namespace
