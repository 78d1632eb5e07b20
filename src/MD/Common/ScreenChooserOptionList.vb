Namespace MD.Common
    ''' <summary>
    ''' The choices offered by ScreenChooser, in the order shown.
    ''' </summary>
    Public Class ScreenChooserOptionList
        Inherits List(Of ScreenChooserOption)
    End Class
End Namespace
