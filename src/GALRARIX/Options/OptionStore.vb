Imports System.Globalization
Imports Microsoft.Win32
Namespace GALRARIX.Options
''' <summary>
''' Holds the program's options by kind (keys, colours, texts, pictures, sounds, times, clock
''' directions, digit types), each with a default, and saves them to the current user's registry.
''' Names are looked up without regard to case. Reading a name that was never added gives the
''' empty value of its type.
''' </summary>
Friend Class OptionStore

#Region "   Private Classes"

    ''' <summary>
    ''' One record per option name. Being a class, the table and whoever fetched the entry hold the
    ''' same object, so SetValue and LoadTable can change Value in place without storing it again.
    ''' DefaultValue changes only when the name is added again.
    ''' </summary>
    Private Class OptionEntry(Of T)
        Public Value As T
        Public DefaultValue As T
        Public GroupName As String

        Public Sub New(ByVal Value As T, ByVal DefaultValue As T, ByVal GroupName As String)
            Me.Value = Value
            Me.DefaultValue = DefaultValue
            Me.GroupName = GroupName
        End Sub

        ''' <summary>
        ''' Copy uses this so two stores never share an entry object, and a later write in one store
        ''' does not show up in the other.
        ''' </summary>
        Public Function Clone() As OptionEntry(Of T)
            Return New OptionEntry(Of T)(Value, DefaultValue, GroupName)
        End Function
    End Class

#End Region

#Region "   Private Vars"

    ' Registry subkeys, one per kind of option, under "Software\" & the store name.
    Private Const cRegKeys As String = "Keys"
    ''' <summary>
    ''' These strings are also the subkey names in the registry. Renaming one means earlier saved
    ''' values are no longer found, so LoadTable sets those options back to their defaults.
    ''' </summary>
    Private Const cRegColors As String = "Colors"
    Private Const cRegTexts As String = "Texts"
    Private Const cRegPictures As String = "Pictures"
    Private Const cRegSounds As String = "Sounds"
    Private Const cRegTimes As String = "Times"
    Private Const cRegClockDirections As String = "ClockDirections"
    Private Const cRegDigitTypes As String = "DigitTypes"

    ''' <summary>
    ''' Every table comes from NewTable, so "Buzzer" and "BUZZER" are the same option in every kind.
    ''' </summary>
    Private m_oKeys As Dictionary(Of String, OptionEntry(Of Keys)) = NewTable(Of Keys)()
    Private m_oColors As Dictionary(Of String, OptionEntry(Of Drawing.Color)) = NewTable(Of Drawing.Color)()
    Private m_oTexts As Dictionary(Of String, OptionEntry(Of String)) = NewTable(Of String)()
    Private m_oPictures As Dictionary(Of String, OptionEntry(Of String)) = NewTable(Of String)()
    Private m_oSounds As Dictionary(Of String, OptionEntry(Of String)) = NewTable(Of String)()
    Private m_oTimes As Dictionary(Of String, OptionEntry(Of TimeSpan)) = NewTable(Of TimeSpan)()
    Private m_oClockDirections As Dictionary(Of String, OptionEntry(Of MD.Timing.TimeKeeper.CountDirectionEnum)) = NewTable(Of MD.Timing.TimeKeeper.CountDirectionEnum)()
    Private m_oDigitTypes As Dictionary(Of String, OptionEntry(Of MD.LED.LEDTypeEnum)) = NewTable(Of MD.LED.LEDTypeEnum)()
    ''' <summary>
    ''' Kept free of duplicates by KeyDisallow and read only by KeyDisallowed. SaveToRegistry and
    ''' LoadFromRegistry do not touch it; Copy does.
    ''' </summary>
    Private m_oDisallowedKeys As New List(Of Keys)

#End Region

#Region "   Keys"

    ''' <summary>
    ''' GroupName lets KeyTransfer load or reset one group of keys at a time. Adding a name again
    ''' resets its value to the new default.
    ''' </summary>
    Public Sub KeyAdd(ByVal Name As String, ByVal DefaultKey As Keys, Optional ByVal GroupName As String = "")
        AddEntry(m_oKeys, Name, DefaultKey, GroupName)
    End Sub

    ''' <summary>
    ''' A disallowed key can't be picked in a KeySelect that is given this store.
    ''' </summary>
    Public Sub KeyDisallow(ByVal DisallowedKey As Keys)
        ' The exact Keys value is compared, so Keys.A and Keys.A Or Keys.Shift are different
        ' entries.
        If Not m_oDisallowedKeys.Contains(DisallowedKey) Then m_oDisallowedKeys.Add(DisallowedKey)
    End Sub

    Public Function KeyDisallowed(ByVal TestKey As Keys) As Boolean
        Return m_oDisallowedKeys.Contains(TestKey)
    End Function

    ''' <summary>
    ''' As the default property, store("Name") reads a key option. An unknown name reads as
    ''' Keys.None. Writing an unknown name adds it with the group "".
    ''' </summary>
    Default Public Property Key(ByVal Name As String) As Keys
        Get
            Return GetValue(m_oKeys, Name)
        End Get
        Set(ByVal value As Keys)
            SetValue(m_oKeys, Name, value)
        End Set
    End Property

    ''' <summary>
    ''' For an unknown name this returns Keys.None, and KeyGroupName below returns "".
    ''' </summary>
    Public ReadOnly Property KeyDefault(ByVal Name As String) As Keys
        Get
            Return GetDefault(m_oKeys, Name)
        End Get
    End Property

    Public ReadOnly Property KeyGroupName(ByVal Name As String) As String
        Get
            Return GetGroupName(m_oKeys, Name)
        End Get
    End Property

#End Region

#Region "   Colors"

    Public Sub ColorAdd(ByVal Name As String, ByVal DefaultColor As Drawing.Color, Optional ByVal GroupName As String = "")
        AddEntry(m_oColors, Name, DefaultColor, GroupName)
    End Sub

    ''' <summary>
    ''' Drawing.Color is written out in full because this property is itself named Color. An unknown
    ''' name gives Color.Empty.
    ''' </summary>
    Public Property Color(ByVal Name As String) As Drawing.Color
        Get
            Return GetValue(m_oColors, Name)
        End Get
        Set(ByVal value As Drawing.Color)
            SetValue(m_oColors, Name, value)
        End Set
    End Property

    Public ReadOnly Property ColorDefault(ByVal Name As String) As Drawing.Color
        Get
            Return GetDefault(m_oColors, Name)
        End Get
    End Property

    Public ReadOnly Property ColorGroupName(ByVal Name As String) As String
        Get
            Return GetGroupName(m_oColors, Name)
        End Get
    End Property

#End Region

#Region "   Texts, Pictures, Sounds"

    ''' <summary>
    ''' Numbers and Booleans given here (Option Strict Off callers) are kept as their text, e.g.
    ''' "1" or "True".
    ''' </summary>
    Public Sub TextAdd(ByVal Name As String, ByVal DefaultText As String)
        ' Texts, pictures and sounds take no group, so their group is always "".
        AddEntry(m_oTexts, Name, NotNothing(DefaultText), "")
    End Sub

    ''' <summary>
    ''' NotNothing is still needed on the getter because GetValue returns Nothing for a name that
    ''' was never added.
    ''' </summary>
    Public Property Text(ByVal Name As String) As String
        Get
            Return NotNothing(GetValue(m_oTexts, Name))
        End Get
        Set(ByVal value As String)
            SetValue(m_oTexts, Name, NotNothing(value))
        End Set
    End Property

    ''' <summary>
    ''' A picture is kept as its file path; "" means no picture.
    ''' </summary>
    Public Sub PictureAdd(ByVal Name As String, ByVal DefaultPicture As String)
        AddEntry(m_oPictures, Name, NotNothing(DefaultPicture), "")
    End Sub

    Public Property Picture(ByVal Name As String) As String
        Get
            Return NotNothing(GetValue(m_oPictures, Name))
        End Get
        Set(ByVal value As String)
            SetValue(m_oPictures, Name, NotNothing(value))
        End Set
    End Property

    ''' <summary>
    ''' A sound is kept as its file path; "" means no sound.
    ''' </summary>
    Public Sub SoundAdd(ByVal Name As String, ByVal DefaultSound As String)
        AddEntry(m_oSounds, Name, NotNothing(DefaultSound), "")
    End Sub

    Public Property Sound(ByVal Name As String) As String
        Get
            Return NotNothing(GetValue(m_oSounds, Name))
        End Get
        Set(ByVal value As String)
            SetValue(m_oSounds, Name, NotNothing(value))
        End Set
    End Property

    ''' <summary>
    ''' For an unknown name this returns "", not Nothing.
    ''' </summary>
    Public ReadOnly Property SoundDefault(ByVal Name As String) As String
        Get
            Return NotNothing(GetDefault(m_oSounds, Name))
        End Get
    End Property

#End Region

#Region "   Times"

    ''' <summary>
    ''' An unknown name reads as TimeSpan.Zero.
    ''' </summary>
    Public Sub TimeAdd(ByVal Name As String, ByVal DefaultTime As TimeSpan, Optional ByVal GroupName As String = "")
        AddEntry(m_oTimes, Name, DefaultTime, GroupName)
    End Sub

    Public Property Time(ByVal Name As String) As TimeSpan
        Get
            Return GetValue(m_oTimes, Name)
        End Get
        Set(ByVal value As TimeSpan)
            SetValue(m_oTimes, Name, value)
        End Set
    End Property

    Public ReadOnly Property TimeDefault(ByVal Name As String) As TimeSpan
        Get
            Return GetDefault(m_oTimes, Name)
        End Get
    End Property

    Public ReadOnly Property TimeGroupName(ByVal Name As String) As String
        Get
            Return GetGroupName(m_oTimes, Name)
        End Get
    End Property

#End Region

#Region "   Clock Directions, Digit Types"

    ''' <summary>
    ''' An unknown name reads as the enum's zero value. The same holds for DigitType below.
    ''' </summary>
    Public Sub ClockDirectionAdd(ByVal Name As String, ByVal DefaultDirection As MD.Timing.TimeKeeper.CountDirectionEnum)
        AddEntry(m_oClockDirections, Name, DefaultDirection, "")
    End Sub

    Public Property ClockDirection(ByVal Name As String) As MD.Timing.TimeKeeper.CountDirectionEnum
        Get
            Return GetValue(m_oClockDirections, Name)
        End Get
        Set(ByVal value As MD.Timing.TimeKeeper.CountDirectionEnum)
            SetValue(m_oClockDirections, Name, value)
        End Set
    End Property

    Public Sub DigitTypeAdd(ByVal Name As String, ByVal DefaultDigitType As MD.LED.LEDTypeEnum)
        AddEntry(m_oDigitTypes, Name, DefaultDigitType, "")
    End Sub

    Public Property DigitType(ByVal Name As String) As MD.LED.LEDTypeEnum
        Get
            Return GetValue(m_oDigitTypes, Name)
        End Get
        Set(ByVal value As MD.LED.LEDTypeEnum)
            SetValue(m_oDigitTypes, Name, value)
        End Set
    End Property

#End Region

#Region "   Copy"

    ''' <summary>
    ''' Makes this store an independent copy of OtherStore: everything held here before is dropped,
    ''' then every option (value, default, group) and every disallowed key is copied.
    ''' </summary>
    Public Sub Copy(ByVal OtherStore As OptionStore)
        ' Without this guard, CopyTable would clear the target, which is also the source, and
        ' leave every table empty. The disallowed list would be emptied the same way.
        If OtherStore Is Me Then Exit Sub

        ' Each table is replaced, not merged, so a name that is only in this store is dropped.
        CopyTable(OtherStore.m_oKeys, m_oKeys)
        CopyTable(OtherStore.m_oColors, m_oColors)
        CopyTable(OtherStore.m_oTexts, m_oTexts)
        CopyTable(OtherStore.m_oPictures, m_oPictures)
        CopyTable(OtherStore.m_oSounds, m_oSounds)
        CopyTable(OtherStore.m_oTimes, m_oTimes)
        CopyTable(OtherStore.m_oClockDirections, m_oClockDirections)
        CopyTable(OtherStore.m_oDigitTypes, m_oDigitTypes)

        m_oDisallowedKeys.Clear()
        m_oDisallowedKeys.AddRange(OtherStore.m_oDisallowedKeys)
    End Sub

#End Region

#Region "   Registry"

    ''' <summary>
    ''' Reads every added option from HKCU\Software\StoreName\(kind). An option with no saved value
    ''' is set back to its default.
    ''' </summary>
    Public Sub LoadFromRegistry(ByVal StoreName As String)
        ' OpenSubKey returns Nothing when the store's key has never been saved. LoadTable then
        ' sets every option to its default. The key is opened read-only.
        Using oRoot As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\" & StoreName)
            ' A value that cannot be converted throws out of LoadFromRegistry. Kinds loaded before
            ' it keep their new values and later kinds stay as they were.
            LoadTable(oRoot, cRegKeys, m_oKeys, Function(v) CType(ToInt(v), Keys))
            ' FromArgb gives an unnamed colour, so a saved Color.Red comes back with the same ARGB
            ' value but does not compare equal to Color.Red.
            LoadTable(oRoot, cRegColors, m_oColors, Function(v) Drawing.Color.FromArgb(ToInt(v)))
            LoadTable(oRoot, cRegTexts, m_oTexts, Function(v) CStr(v))
            LoadTable(oRoot, cRegPictures, m_oPictures, Function(v) CStr(v))
            LoadTable(oRoot, cRegSounds, m_oSounds, Function(v) CStr(v))
            ' This reads back the "c" text written by SaveToRegistry. For example, "1.02:00:00"
            ' gives one day and two hours.
            LoadTable(oRoot, cRegTimes, m_oTimes, Function(v) TimeSpan.Parse(CStr(v), CultureInfo.InvariantCulture))
            LoadTable(oRoot, cRegClockDirections, m_oClockDirections, Function(v) CType(ToInt(v), MD.Timing.TimeKeeper.CountDirectionEnum))
            LoadTable(oRoot, cRegDigitTypes, m_oDigitTypes, Function(v) CType(ToInt(v), MD.LED.LEDTypeEnum))
        End Using
    End Sub

    ''' <summary>
    ''' Writes every option's value under HKCU\Software\StoreName: keys, colours (ToArgb) and the
    ''' two enums as DWORD numbers, times as invariant text ("c" format, e.g. "00:20:00"), the rest
    ''' as strings.
    ''' </summary>
    Public Sub SaveToRegistry(ByVal StoreName As String)
        ' CreateSubKey opens the key writable, or creates it if it is missing, so the first save
        ' works too.
        Using oRoot As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\" & StoreName)
            ' CInt keeps any modifier bits in the Keys value, so a combined key round-trips as one
            ' number.
            SaveTable(oRoot, cRegKeys, m_oKeys, Function(v) CInt(v), RegistryValueKind.DWord)
            SaveTable(oRoot, cRegColors, m_oColors, Function(v) v.ToArgb(), RegistryValueKind.DWord)
            ' The NotNothing guard means no Nothing value is ever passed to RegistryKey.SetValue.
            SaveTable(oRoot, cRegTexts, m_oTexts, Function(v) NotNothing(v), RegistryValueKind.String)
            SaveTable(oRoot, cRegPictures, m_oPictures, Function(v) NotNothing(v), RegistryValueKind.String)
            SaveTable(oRoot, cRegSounds, m_oSounds, Function(v) NotNothing(v), RegistryValueKind.String)
            ' The "c" format does not depend on culture, so TimeSpan.Parse with the invariant
            ' culture in LoadFromRegistry reads the same text back.
            SaveTable(oRoot, cRegTimes, m_oTimes, Function(v) v.ToString("c", CultureInfo.InvariantCulture), RegistryValueKind.String)
            SaveTable(oRoot, cRegClockDirections, m_oClockDirections, Function(v) CInt(v), RegistryValueKind.DWord)
            SaveTable(oRoot, cRegDigitTypes, m_oDigitTypes, Function(v) CInt(v), RegistryValueKind.DWord)
        End Using
    End Sub

#End Region

#Region "   Private Methods"

    ''' <summary>
    ''' The comparison is ordinal, so matching names ignores case without depending on the current
    ''' culture.
    ''' </summary>
    Private Shared Function NewTable(Of T)() As Dictionary(Of String, OptionEntry(Of T))
        Return New Dictionary(Of String, OptionEntry(Of T))(StringComparer.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Adding a name again replaces its default and resets its value to that default.
    ''' </summary>
    Private Shared Sub AddEntry(Of T)(ByVal Table As Dictionary(Of String, OptionEntry(Of T)), ByVal Name As String, ByVal DefaultValue As T, ByVal GroupName As String)
        ' Assigning through the indexer replaces an existing name instead of throwing on a
        ' duplicate. NotNothing keeps GroupName non-Nothing, so group comparisons against "" work.
        Table(Name) = New OptionEntry(Of T)(DefaultValue, DefaultValue, NotNothing(GroupName))
    End Sub

    ''' <summary>
    ''' Name is checked first because TryGetValue throws on a Nothing key. Return Nothing gives the
    ''' zero value of T: Keys.None, Color.Empty, TimeSpan.Zero, or Nothing for String.
    ''' </summary>
    Private Shared Function GetValue(Of T)(ByVal Table As Dictionary(Of String, OptionEntry(Of T)), ByVal Name As String) As T
        Dim oEntry As OptionEntry(Of T) = Nothing
        If Name IsNot Nothing AndAlso Table.TryGetValue(Name, oEntry) Then Return oEntry.Value
        Return Nothing
    End Function

    Private Shared Function GetDefault(Of T)(ByVal Table As Dictionary(Of String, OptionEntry(Of T)), ByVal Name As String) As T
        Dim oEntry As OptionEntry(Of T) = Nothing
        If Name IsNot Nothing AndAlso Table.TryGetValue(Name, oEntry) Then Return oEntry.DefaultValue
        Return Nothing
    End Function

    ''' <summary>
    ''' This returns "" rather than Nothing, so a name that was never added matches only an empty
    ''' group filter.
    ''' </summary>
    Private Shared Function GetGroupName(Of T)(ByVal Table As Dictionary(Of String, OptionEntry(Of T)), ByVal Name As String) As String
        Dim oEntry As OptionEntry(Of T) = Nothing
        If Name IsNot Nothing AndAlso Table.TryGetValue(Name, oEntry) Then Return oEntry.GroupName
        Return ""
    End Function

    ''' <summary>
    ''' Writing a name that was never added adds it, with the written value as its default too.
    ''' </summary>
    Private Shared Sub SetValue(Of T)(ByVal Table As Dictionary(Of String, OptionEntry(Of T)), ByVal Name As String, ByVal Value As T)
        ' Unlike the getters, this does not check for a Nothing name, so one throws from the
        ' dictionary.
        Dim oEntry As OptionEntry(Of T) = Nothing
        If Table.TryGetValue(Name, oEntry) Then
            oEntry.Value = Value
        Else
            ' A name added here gets group "", so KeyTransfer only reaches it when loading with no
            ' group filter.
            Table(Name) = New OptionEntry(Of T)(Value, Value, "")
        End If
    End Sub

    ''' <summary>
    ''' The target keeps the source's spelling of each name, and every entry is cloned.
    ''' </summary>
    Private Shared Sub CopyTable(Of T)(ByVal Source As Dictionary(Of String, OptionEntry(Of T)), ByVal Target As Dictionary(Of String, OptionEntry(Of T)))
        Target.Clear()
        For Each oPair As KeyValuePair(Of String, OptionEntry(Of T)) In Source
            Target(oPair.Key) = oPair.Value.Clone()
        Next
    End Sub

    ''' <summary>
    ''' Only names already added are read, and other registry values are ignored, so the Add calls
    ''' must come before LoadFromRegistry. Writing to entry fields during For Each is allowed
    ''' because the dictionary itself does not change.
    ''' </summary>
    Private Shared Sub LoadTable(Of T)(ByVal Root As RegistryKey, ByVal SubKeyName As String, ByVal Table As Dictionary(Of String, OptionEntry(Of T)), ByVal Convert As Func(Of Object, T))
        Dim oSub As RegistryKey = Nothing
        Dim oSaved As Object

        ' Root is Nothing when the store's key does not exist. In that case oSub stays Nothing and
        ' every option falls back to its default.
        If Root IsNot Nothing Then oSub = Root.OpenSubKey(SubKeyName)
        Try
            For Each oEntry As KeyValuePair(Of String, OptionEntry(Of T)) In Table
                oSaved = Nothing
                If oSub IsNot Nothing Then oSaved = oSub.GetValue(oEntry.Key)
                ' RegistryKey.GetValue returns Nothing when the value is missing.
                If oSaved Is Nothing Then
                    oEntry.Value.Value = oEntry.Value.DefaultValue
                Else
                    oEntry.Value.Value = Convert(oSaved)
                End If
            Next
        Finally
            ' The subkey is closed in Finally, so it is released even when Convert throws.
            If oSub IsNot Nothing Then oSub.Close()
        End Try
    End Sub

    Private Shared Sub SaveTable(Of T)(ByVal Root As RegistryKey, ByVal SubKeyName As String, ByVal Table As Dictionary(Of String, OptionEntry(Of T)), ByVal Convert As Func(Of T, Object), ByVal Kind As RegistryValueKind)
        ' Every option is written, including those still at their default. Registry values for
        ' names that are no longer added stay where they are.
        Using oSub As RegistryKey = Root.CreateSubKey(SubKeyName)
            For Each oEntry As KeyValuePair(Of String, OptionEntry(Of T)) In Table
                oSub.SetValue(oEntry.Key, Convert(oEntry.Value.Value), Kind)
            Next
        End Using
    End Sub

    Private Shared Function ToInt(ByVal Value As Object) As Integer
        ' This accepts the Integer that a DWORD reads back as, or numeric text such as "65".
        ' Non-numeric text throws FormatException, and values beyond the Integer range throw
        ' OverflowException.
        Return System.Convert.ToInt32(Value, CultureInfo.InvariantCulture)
    End Function

    Private Shared Function NotNothing(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        Return Value
    End Function

#End Region

End Class
End Namespace
