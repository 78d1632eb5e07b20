Namespace General
    ''' <summary>
    ''' Control designer that offers no resizing: the control sizes itself.
    ''' </summary>
    Friend Class NonResizeableDesigner
        Inherits System.Windows.Forms.Design.ControlDesigner

        Public Overrides ReadOnly Property SelectionRules() As System.Windows.Forms.Design.SelectionRules
            Get
                Return MyBase.SelectionRules And Not System.Windows.Forms.Design.SelectionRules.AllSizeable
            End Get
        End Property
    End Class
End Namespace
