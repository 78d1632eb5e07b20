Namespace GALRARIX.Options
''' <summary>
''' Links ColorSelect controls to colour options in an OptionStore, like TimeTransfer does for
''' times.
''' </summary>
Friend Class ColorTransfer

#Region "   Private Structures"

    ''' <summary>
    ''' This pairs a ColorSelect with the name of the option it edits in the OptionStore.
    ''' </summary>
    Private Structure ColorInfo
        Public ColorSelect As ColorSelect
        Public ColorName As String

        Public Sub New(ByRef ColorSelect As ColorSelect, _
                        ByRef ColorName As String)
            Me.ColorSelect = ColorSelect
            Me.ColorName = ColorName
        End Sub
    End Structure

#End Region

#Region "   Private Vars"

    Private m_oOptionStore As OptionStore
    ''' <summary>
    ''' This is a VB Collection keyed by each control's Name. ColorChanged finds an entry by
    ''' sender.Name, and adding a second control with the same Name throws.
    ''' </summary>
    Private m_oColorSelects As Collection

#End Region

#Region "   Constructor"

    Public Sub New(ByRef MyOptionStore As OptionStore)
        m_oColorSelects = New Collection
        m_oOptionStore = MyOptionStore
    End Sub

#End Region

#Region "   Registration"

    ''' <summary>
    ''' Entries are keyed by the control's Name, so the Name must be unique and set before this
    ''' call.
    ''' </summary>
    Public Sub AddColorSelect(ByRef NewColorSelect As ColorSelect, ByRef ColorName As String)
        ' From here on, every change of the control's colour is written straight into the store,
        ' with no separate save step.
        AddHandler NewColorSelect.ColorChanged, AddressOf ColorChanged
        m_oColorSelects.Add(New ColorInfo(NewColorSelect, ColorName), _
                            NewColorSelect.Name)
    End Sub

#End Region

#Region "   Transfer"

    Public Sub LoadFromStore(Optional ByVal GroupName As String = "")
        Dim oColorInfo As ColorInfo

        For Each oColorInfo In m_oColorSelects
            ' An empty GroupName takes every entry. Because Or evaluates both sides,
            ' ColorGroupName is still called for each entry.
            If GroupName = "" Or m_oOptionStore.ColorGroupName(oColorInfo.ColorName) = GroupName Then
                ' Setting SelectedColor raises ColorChanged, which writes the same value back.
                oColorInfo.ColorSelect.SelectedColor = m_oOptionStore.Color(oColorInfo.ColorName)
            End If
        Next
    End Sub

    Public Sub LoadFromDefaults(Optional ByVal GroupName As String = "")
        Dim oColorInfo As ColorInfo

        For Each oColorInfo In m_oColorSelects
            If GroupName = "" Or m_oOptionStore.ColorGroupName(oColorInfo.ColorName) = GroupName Then
                ' Only the store is changed here; LoadFromStore then pushes the defaults to the
                ' controls with the same group filter.
                m_oOptionStore.Color(oColorInfo.ColorName) = m_oOptionStore.ColorDefault(oColorInfo.ColorName)
            End If
        Next
        LoadFromStore(GroupName)
    End Sub

#End Region

#Region "   Changes"

    Private Sub ColorChanged(ByRef sender As ColorSelect, ByVal NewColor As Color)
        Dim oColorInfo As ColorInfo

        ' The Collection returns Object, and CType unboxes a copy of the stored structure to read
        ' its option name.
        oColorInfo = CType(m_oColorSelects(sender.Name), ColorInfo)
        m_oOptionStore.Color(oColorInfo.ColorName) = NewColor
    End Sub

#End Region

End Class
End Namespace
