' Explorer, recycle-bin, keyboard, Control Panel and printer policies as Tweak classes, most of
' them Boolean switches under RegistryHelper2.bml. Those follow the GetBoolValue and
' RegistryHelper2.a pattern. ScancodeMapPolicy is different: it compares a stored byte array with
' the fixed table cba. When switched on, it first moves an existing different map aside under
' "Scancode Map-" and then writes cba. When switched off, it hands its entry to RegistryHelper2.b
' and renames the saved map back. ForceClassicControlPanel maps its value to three states, using 2
' for an absent value.
Imports Microsoft.Win32
Imports WellaLor.Tweaks

#Region "Recyclebin"

''' <summary>
''' Gelöschte Dateien werden nicht in den Papierkorb verschoben, sondern endgültig gelöscht.
''' </summary>
Friend NotInheritable Class NoRecycleFiles
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoRecycleFiles", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoRecycleFiles", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region

#Region "Windows Schlüsselverbot"

Friend NotInheritable Class NoWinKeys
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoWinKeys", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoWinKeys", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Scancode Map - Beim Einschalten wird ein vorhandener Eintrag nach "Scancode Map-" gesichert, beim Ausschalten wiederhergestellt.
''' </summary>
Friend NotInheritable Class ScancodeMapPolicy
    Inherits Tweak(Of Boolean)
    ''' <summary>
    ''' The getter compares against these exact bytes with SequenceEqual. Changing any byte here
    ''' makes a map written with the old bytes read as off, and switching on would then move that
    ''' map to the backup name.
    ''' </summary>
    Private ReadOnly cba As Byte() = {0, 0, 0, 0, 0, 0, 0, 0, 3, 0, &H0, &H0, 0, 0, &H5B, &HE0, 0, 0, &H5C, &HE0, 0, &H0, 0, 0}

    Public Overrides Property Value As Boolean
        Get
            Dim data As Byte()
            Dim defaultData As Byte() = New Byte() {}
            ' The fallback is an empty array rather than Nothing, so a missing value compares
            ' unequal to cba and yields False. DirectCast throws InvalidCastException if the
            ' helper returns anything other than a Byte array or Nothing.
            data = DirectCast(RegistryHelper2.a(RegistryHelper2.bmi & "Control\Keyboard Layout", "Scancode Map", defaultData), Byte())
            ' Calling SequenceEqual on a Nothing array would throw, so a Nothing result returns
            ' False first.
            If data Is Nothing Then
                Return False
            End If
            ' SequenceEqual checks length and each byte in order, so a map that holds cba plus
            ' extra trailing bytes reads as False.
            Return data.SequenceEqual(cba)
        End Get
        Set(value As Boolean)
            ' Both branches share keyPath and valueName, so the renames and the write all target
            ' the same entry.
            Dim keyPath As String = RegistryHelper2.bmi & "Control\Keyboard Layout"
            Dim valueName As String = "Scancode Map"
            If value Then
                ' The copy has to happen before cba is written below, or the existing map would be
                ' overwritten instead of saved. A map that is cba already is not moved: the saved one stays.
                If Shell.RegistryHelper.ValueExists(keyPath, valueName) AndAlso Not Me.Value Then
                    Shell.RegistryHelper.RenameValue(keyPath, valueName, "Scancode Map-")
                End If
                ' cba is written on each True call, even when the entry already holds it.
                RegistryHelper2.a(keyPath, valueName, cba, False, Nothing)
            Else
                ' This runs before the backup check, so the entry is handled even when no backup
                ' exists.
                RegistryHelper2.b(keyPath, valueName)
                ' Only a saved map is renamed back; with no "Scancode Map-" value, this branch
                ' does nothing further.
                If Shell.RegistryHelper.ValueExists(keyPath, "Scancode Map-") Then
                    ' Registry.GetValue is used here instead of the helper and returns Nothing
                    ' when the value is missing. The Try below catches what DirectCast or
                    ' SequenceEqual then throw.
                    Dim backup As Object = Registry.GetValue(keyPath, "Scancode Map-", Nothing)
                    Try
                        ' A backup equal to cba stays under "Scancode Map-" rather than being
                        ' restored, so switching off does not put the tweak's own table back under
                        ' the live name.
                        If Not DirectCast(backup, Byte()).SequenceEqual(cba) Then
                            Shell.RegistryHelper.RenameValue(keyPath, "Scancode Map-", valueName)
                        End If
                    Catch ex As Exception
                        ' If the backup is not a Byte array, or is Nothing, the cast or comparison
                        ' throws and the backup is renamed anyway. For example, a backup stored as
                        ' a string fails DirectCast and still returns to "Scancode Map".
                        Shell.RegistryHelper.RenameValue(keyPath, "Scancode Map-", valueName)
                    End Try
                End If
            End If
        End Set
    End Property
End Class

#End Region

#Region "Explorer"

''' <summary>
''' The switches in this region use the plain pattern under RegistryHelper2.bml; only the value name
''' changes from class to class.
''' </summary>
Friend NotInheritable Class NoSharedDocuments
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoSharedDocuments", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoSharedDocuments", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class DisablePersonalDirChange
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' This call gives GetBoolValue no fallback, unlike the other switches, so a missing
            ' value reads as whatever default the helper applies on its own.
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "DisablePersonalDirChange")
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "DisablePersonalDirChange", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class EnforceShellExtensionSecurity
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "EnforceShellExtensionSecurity", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "EnforceShellExtensionSecurity", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class NoPropertiesMyComputer
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoPropertiesMyComputer", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoPropertiesMyComputer", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class NoFolderOptions
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoFolderOptions", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoFolderOptions", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class NoFileAssociate
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoFileAssociate", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoFileAssociate", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region

#Region "Systemsteuerung"

Friend NotInheritable Class NoControlPanel
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoControlPanel", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoControlPanel", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' ForceClassicControlPanel - 0: Kategorieansicht, 1: Klassische Ansicht, 2: Nicht gesetzt
''' </summary>
Friend NotInheritable Class ForceClassicControlPanel
    Inherits Tweak(Of Integer)

    ''' <summary>
    ''' A three-state read. An absent value gives 2, a value GetBoolValue reads as true gives 1, and
    ''' anything else present gives 0. For example, a stored 0 exists and reads false, so the result
    ''' is 0; with no value the result is 2.
    ''' </summary>
    Public Overrides Property Value As Integer
        Get
            If Shell.RegistryHelper.ValueExists(RegistryHelper2.bml, "ForceClassicControlPanel") Then
                If Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "ForceClassicControlPanel", False) Then
                    Return 1
                End If
                Return 0
            End If
            Return 2
        End Get
        Set(value As Integer)
            ' The setter passes value and 2 to RegistryHelper2.a. The 2 is the same number the
            ' getter returns for an absent value.
            RegistryHelper2.a(RegistryHelper2.bml, "ForceClassicControlPanel", value, 2)
        End Set
    End Property
End Class

#End Region

#Region "Drucker"

''' <summary>
''' The two printer switches share RegistryHelper2.bml and the 1, 0 pair. They differ only in the
''' value names "NoAddPrinter" and "NoDeletePrinter".
''' </summary>
Friend NotInheritable Class NoAddPrinter
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoAddPrinter", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoAddPrinter", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class NoDeletePrinter
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoDeletePrinter", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoDeletePrinter", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region
