Namespace GALRARIX.Options
''' <summary>
''' Links KeySelect controls to key options in an OptionStore, like TimeTransfer does for times.
''' </summary>
Friend Class KeyTransfer

#Region "   Private Structures"

    Private Structure KeyInfo
        Public KeySelect As KeySelect
        Public KeyName As String

        Public Sub New(ByRef KeySelect As KeySelect, _
                        ByRef KeyName As String)
            Me.KeySelect = KeySelect
            Me.KeyName = KeyName
        End Sub
    End Structure

#End Region

#Region "   Private Vars"

    Private m_oOptionStore As OptionStore
    Private m_oKeySelects As Collection

#End Region

#Region "   Constructor"

    Public Sub New(ByRef MyOptionStore As OptionStore)
        m_oKeySelects = New Collection
        m_oOptionStore = MyOptionStore
    End Sub

#End Region

#Region "   Registration"

    ''' <summary>
    ''' Entries are keyed by the control's Name, so the Name must be unique and set before this
    ''' call. The KeySelect is also given the store, so it refuses the store's disallowed keys.
    ''' </summary>
    Public Sub AddKeySelect(ByRef NewKeySelect As KeySelect, ByRef KeyName As String)
        NewKeySelect.OptionStore = m_oOptionStore
        AddHandler NewKeySelect.KeyChanged, AddressOf KeyChanged
        m_oKeySelects.Add(New KeyInfo(NewKeySelect, KeyName), _
                            NewKeySelect.Name)
    End Sub

#End Region

#Region "   Transfer"

    Public Sub LoadFromStore(Optional ByVal GroupName As String = "")
        Dim oKeyInfo As KeyInfo

        For Each oKeyInfo In m_oKeySelects
            If GroupName = "" Or m_oOptionStore.KeyGroupName(oKeyInfo.KeyName) = GroupName Then
                ' Setting KeyCode raises KeyChanged, which writes the same value back.
                oKeyInfo.KeySelect.KeyCode = m_oOptionStore(oKeyInfo.KeyName)
            End If
        Next
    End Sub

    Public Sub LoadFromDefaults(Optional ByVal GroupName As String = "")
        Dim oKeyInfo As KeyInfo

        For Each oKeyInfo In m_oKeySelects
            If GroupName = "" Or m_oOptionStore.KeyGroupName(oKeyInfo.KeyName) = GroupName Then
                m_oOptionStore(oKeyInfo.KeyName) = m_oOptionStore.KeyDefault(oKeyInfo.KeyName)
            End If
        Next
        LoadFromStore(GroupName)
    End Sub

#End Region

#Region "   Changes"

    Private Sub KeyChanged(ByRef sender As KeySelect, ByVal NewKey As Keys)
        Dim oKeyInfo As KeyInfo

        oKeyInfo = CType(m_oKeySelects(sender.Name), KeyInfo)
        m_oOptionStore(oKeyInfo.KeyName) = NewKey
    End Sub

#End Region

End Class
End Namespace
