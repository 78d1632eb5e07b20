' Keeps TimeSelect controls in sync with the option store. Each registered control is keyed by its
' Name, store values are pushed into controls on load, and every TimeChanged from a control writes
' the new time back under its registered option name. LoadFromDefaults resets store entries to
' their defaults and then reloads the controls.
Namespace GALRARIX.Options
Friend Class TimeTransfer

#Region "   Private Structures"

    ''' <summary>
    ''' Pairs a control with the option name it reads and writes in the store.
    ''' </summary>
    Private Structure TimeInfo
        Public TimeSelect As TimeSelect
        Public TimeName As String

        Public Sub New(ByRef TimeSelect As TimeSelect, _
                        ByRef TimeName As String)
            Me.TimeSelect = TimeSelect
            Me.TimeName = TimeName
        End Sub
    End Structure

#End Region

#Region "   Private Vars"

    Private m_oOptionStore As OptionStore
    Private m_oTimeSelects As Collection

#End Region

#Region "   Constructor"

    Public Sub New(ByRef MyOptionStore As OptionStore)
        'Always need it to start
        m_oTimeSelects = New Collection
        m_oOptionStore = MyOptionStore
    End Sub

#End Region

#Region "   Registration"

    Public Sub AddTimeSelect(ByRef NewTimeSelect As TimeSelect, ByRef TimeName As String)
        AddHandler NewTimeSelect.TimeChanged, AddressOf TimeChanged
        ' Keyed by control Name, so names must be unique among registered controls and must not
        ' change afterward, since TimeChanged finds the entry by that key.
        m_oTimeSelects.Add(New TimeInfo(NewTimeSelect, TimeName), _
                            NewTimeSelect.Name)
    End Sub

#End Region

#Region "   Transfer"
    ''' <summary>
    ''' An empty GroupName loads every registered time; otherwise only those whose store group
    ''' matches.
    ''' </summary>
    Public Sub LoadFromStore(Optional ByVal GroupName As String = "")
        Dim oTimeInfo As TimeInfo

        For Each oTimeInfo In m_oTimeSelects
            'This will try every one in case one gets deleted but will overhead on defaults
            If GroupName = "" Or m_oOptionStore.TimeGroupName(oTimeInfo.TimeName) = GroupName Then
                ' Setting Time makes the control raise TimeChanged for each changed box, which
                ' writes the value back to the store through TimeChanged below.
                oTimeInfo.TimeSelect.Time = m_oOptionStore.Time(oTimeInfo.TimeName)
            End If
        Next
    End Sub

    Public Sub LoadFromDefaults(Optional ByVal GroupName As String = "")
        Dim oTimeInfo As TimeInfo

        For Each oTimeInfo In m_oTimeSelects
            'This will try every one in case one gets deleted but will overhead on defaults
            If GroupName = "" Or m_oOptionStore.TimeGroupName(oTimeInfo.TimeName) = GroupName Then
                m_oOptionStore.Time(oTimeInfo.TimeName) = m_oOptionStore.TimeDefault(oTimeInfo.TimeName)
            End If
        Next
        LoadFromStore(GroupName)
    End Sub

#End Region

#Region "   Changes"

    Private Sub TimeChanged(ByRef sender As TimeSelect, NewTime As TimeSpan)
        Dim oTimeInfo As TimeInfo
        Dim sTimeName As String

        ' Looks up the entry by the sender's Name, the key used at registration.
        oTimeInfo = CType(m_oTimeSelects(sender.Name), TimeInfo)
        sTimeName = oTimeInfo.TimeName
        m_oOptionStore.Time(sTimeName) = sender.Time
    End Sub

#End Region

#Region "   Removal"

    Public Sub Destroy()
        'Make sure that we dont hold any pointers
        m_oOptionStore = Nothing
        m_oTimeSelects = Nothing
    End Sub

#End Region

End Class
End Namespace
