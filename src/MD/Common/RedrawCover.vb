Namespace MD.Common
    ''' <summary>
    ''' Holds back a form's layout and redrawing while its controls are moved, then lets it
    ''' redraw once.
    ''' </summary>
    Public Class RedrawCover

        Private m_oForm As Form
        Private m_Covered As Boolean

        Public Sub New(ByVal TheForm As Form)
            m_oForm = TheForm
        End Sub

        Public Sub Cover()
            If m_Covered Then Exit Sub
            m_Covered = True
            m_oForm.SuspendLayout()
        End Sub

        Public Sub Uncover()
            If Not m_Covered Then Exit Sub
            m_Covered = False
            m_oForm.ResumeLayout()
            m_oForm.Invalidate(True)
        End Sub

    End Class
End Namespace
