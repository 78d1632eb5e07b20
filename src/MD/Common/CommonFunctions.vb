Imports GALRARIX.CommonInterfaces
Imports Microsoft.VisualBasic.PowerPacks

Namespace MD.Common
    ''' <summary>
    ''' Helpers that work on all the controls inside a form or container.
    ''' </summary>
    Public NotInheritable Class CommonFunctions

        Private Sub New()
        End Sub

#Region "   Public Methods"

        ''' <summary>
        ''' Sets the named property on every control of the given type inside Container, at any
        ''' depth. Exclude (with its children) is left alone.
        ''' </summary>
        Public Shared Sub SetProperty(ByVal Container As Control, ByVal ControlType As Type, ByVal PropertyName As String, ByVal Value As Object, Optional ByVal Exclude As Control = Nothing)
            For Each oControl As Control In ControlsInside(Container, Exclude)
                If ControlType.IsInstanceOfType(oControl) Then
                    CallByName(oControl, PropertyName, CallType.Let, Value)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Sets DigitType on every LEDNumber and LEDTime inside Container, at any depth.
        ''' </summary>
        Public Shared Sub SetDigitType(ByVal Container As Control, ByVal DigitType As MD.LED.LEDTypeEnum, Optional ByVal Exclude As Control = Nothing)
            For Each oControl As Control In ControlsInside(Container, Exclude)
                If TypeOf oControl Is MD.LED.LEDControl Then
                    DirectCast(oControl, MD.LED.LEDControl).DigitType = DigitType
                End If
            Next
        End Sub

        ''' <summary>
        ''' Scales the shapes of a ShapeContainer as Control.ScaleControl scales a control: the
        ''' location when X/Y are specified, the size when Width/Height are.
        ''' </summary>
        Public Shared Sub ScaleShapes(ByVal ShapeContainer As ShapeContainer, ByVal Factor As SizeF, ByVal Specified As BoundsSpecified)
            For Each oShape As Shape In ShapeContainer.Shapes
                Dim oLocation As Point = oShape.Location
                Dim oSize As Size = oShape.Size

                If (Specified And BoundsSpecified.X) <> 0 Then oLocation.X = CInt(Math.Round(oLocation.X * Factor.Width))
                If (Specified And BoundsSpecified.Y) <> 0 Then oLocation.Y = CInt(Math.Round(oLocation.Y * Factor.Height))
                If (Specified And BoundsSpecified.Width) <> 0 Then oSize.Width = CInt(Math.Round(oSize.Width * Factor.Width))
                If (Specified And BoundsSpecified.Height) <> 0 Then oSize.Height = CInt(Math.Round(oSize.Height * Factor.Height))

                oShape.Location = oLocation
                oShape.Size = oSize
            Next
        End Sub

#End Region

#Region "   Friend Helpers"

        ''' <summary>
        ''' All controls inside Container, parents before their children. The children of a control
        ''' that implements ISkipChildControls are not included, nor Exclude and its children.
        ''' </summary>
        Friend Shared Function ControlsInside(ByVal Container As Control, Optional ByVal Exclude As Control = Nothing) As List(Of Control)
            Dim oResult As New List(Of Control)
            AddControlsInside(Container, Exclude, oResult)
            Return oResult
        End Function

        Private Shared Sub AddControlsInside(ByVal Container As Control, ByVal Exclude As Control, ByVal Result As List(Of Control))
            For Each oControl As Control In Container.Controls
                If oControl Is Exclude Then Continue For
                Result.Add(oControl)
                If Not TypeOf oControl Is ISkipChildControls Then
                    AddControlsInside(oControl, Exclude, Result)
                End If
            Next
        End Sub

#End Region

    End Class
End Namespace
