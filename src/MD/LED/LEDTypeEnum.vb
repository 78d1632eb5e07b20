Namespace MD.LED
    ''' <summary>
    ''' How the LED controls draw their digits: as seven segments or as text in their digit font.
    ''' </summary>
    Public Enum LEDTypeEnum
        Segments = 0
        Font = 1
    End Enum
End Namespace
