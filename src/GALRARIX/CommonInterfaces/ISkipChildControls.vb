Namespace GALRARIX.CommonInterfaces
    ''' <summary>
    ''' Marks a control whose child controls are its own business: passes over a form's controls
    ''' (CommonFunctions.SetProperty, Stretch) leave them alone.
    ''' </summary>
    Public Interface ISkipChildControls
    End Interface
End Namespace
