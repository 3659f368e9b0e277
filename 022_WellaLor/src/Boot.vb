' Startup and shutdown tweaks backed by registry values under the Session Manager and Winlogon
' keys. Most are Boolean flags: the getter reads one value and the setter hands RegistryHelper2
' the Boolean with an on/off pair. AutoChkTimeoutTweak passes an Integer straight through instead.
' BootExecuteTweak reads and rewrites a whole multi-string list, so its setter must read the
' current entries first and change only the one entry it owns.
Imports WellaLor.Tweaks

Friend NotInheritable Class AutoChkTimeoutTweak
    Inherits Tweak(Of Integer)

    Public Overrides Property Value() As Integer
        Get
            ' The stored number goes through CInt, and the setter writes back whatever Integer it
            ' is given.
            Return CInt(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager", "AutoChkTimeOut", 10)) 'HKLM\SYSTEM\CurrentControlSet\Control\Session Manager\AutoChkTimeOut 
        End Get
        Set(ByVal value As Integer)
            RegistryHelper2.SetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager", "AutoChkTimeOut", value, False, Nothing) 'RESET : HKLM\SYSTEM\CurrentControlSet\Control\Session Manager\AutoChkTimeOut = 10
        End Set
    End Property
End Class

Friend NotInheritable Class BootExecuteTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' Returns False as soon as one entry equals the autocheck line exactly. An empty list,
            ' a missing value, or a list holding only other programs yields True.
            For Each s As String In RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager", "BootExecute", New String() {})
                If s = "autocheck autochk *" Then
                    'HKLM\SYSTEM\CurrentControlSet\Control\Session Manager\BootExecute = "autocheck autochk *" 
                    Return False
                End If
            Next

            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Rebuilds the list from the current value so that other boot-time entries survive the
            ' write; blank entries are dropped along the way.
            Dim newval As New List(Of String)

            For Each s As String In RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager", "BootExecute", New String() {})
                If s.Length > 0 Then newval.Add(s)
            Next

            ' Walks backwards so that RemoveAt does not shift an unvisited item into the current
            ' index, and removes every copy, so duplicates collapse. Example: {"autocheck autochk
            ' *", "", "tool"} becomes {"tool"} for True and {"tool", "autocheck autochk *"} for
            ' False.
            For i As Integer = newval.Count - 1 To 0 Step -1
                If newval(i) = "autocheck autochk *" Then newval.RemoveAt(i)
            Next

            If value = False Then
                newval.Add("autocheck autochk *")
            End If

            RegistryHelper2.SetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager", "BootExecute", newval.ToArray, False, Nothing)
            'false: HKLM\SYSTEM\CurrentControlSet\Control\Session Manager\BootExecute = "autocheck autochk *" 
            'true: HKLM\SYSTEM\CurrentControlSet\Control\Session Manager\BootExecute = ""
        End Set
    End Property
End Class

Friend NotInheritable Class ReportBootOkTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' GetBoolValue is reached here through Shell.RegistryHelper, while the setter writes
            ' the strings "1" and "0".
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.WinlogonKey, "ReportBootOk")
        End Get
        Set(ByVal Value As Boolean)
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.WinlogonKey, "ReportBootOk", "1", "0", RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property
End Class

Friend NotInheritable Class ClearPageFileTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            Return RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager\Memory Management", "ClearPageFileAtShutdown", 0) > 0
        End Get
        Set(ByVal Value As Boolean)
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.CurrentControlSetKey & "Control\Session Manager\Memory Management", "ClearPageFileAtShutdown", 1, 0, RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property
End Class

Friend NotInheritable Class PowerdownTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.WinlogonKey, "PowerdownAfterShutdown")
        End Get
        Set(ByVal Value As Boolean)
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.WinlogonKey, "PowerdownAfterShutdown", "1", "0", RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property
End Class
