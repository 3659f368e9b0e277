' Holds the launch settings of one shortcut and moves them to and from a registry key. Load fills
' every field from named values, falling back to defaults when a value is missing. Save writes
' them back, storing the enums as integers.
Imports Microsoft.Win32

Friend NotInheritable Class ShortcutSettings
    Public TargetType As Phase
    Public Target As String
    Public Arguments As String
    Public StartDirectory As String
    Public WindowStyle As Anchor
    ''' <summary>
    ''' Priority uses the fully qualified Global.Shell.Phase, a separate reference from the Phase
    ''' used by TargetType.
    ''' </summary>
    Public Priority As Global.Shell.Phase

    Public Sub New()
    End Sub

    Public Sub New(ByVal newTargetType As Phase, ByVal newTarget As String, ByVal newArguments As String, ByVal newStartDirectory As String, ByVal newWindowStyle As Anchor, ByVal newPriority As Global.Shell.Phase)
        TargetType = newTargetType
        Target = newTarget
        Arguments = newArguments
        StartDirectory = newStartDirectory
        WindowStyle = newWindowStyle
        Priority = newPriority
    End Sub

    Public Shared Function Load(ByVal key As RegistryKey) As ShortcutSettings
        Dim settings As New ShortcutSettings()
        With settings
            ' Registry names differ from the field names: Arguments is stored as Param and
            ' StartDirectory as StartIn.
            .TargetType = RegistryHelper.GetValue(Of Phase)(key, "Type", Phase.Idle)
            .Target = RegistryHelper.GetValue(Of String)(key, "Target", "")
            .StartDirectory = RegistryHelper.GetValue(Of String)(key, "StartIn", "")
            .Arguments = RegistryHelper.GetValue(Of String)(key, "Param", "")
            .WindowStyle = RegistryHelper.GetValue(Of Anchor)(key, "WindowStyle", Anchor.Bottom)
            .Priority = RegistryHelper.GetValue(Of Global.Shell.Phase)(key, "Priority", Global.Shell.Phase.Pause)
        End With
        Return settings
    End Function

    Public Sub Save(ByVal key As RegistryKey)
        With key
            .SetValue("Type", CInt(TargetType))
            ' A Nothing string is skipped, so any value already in the key stays as it was.
            If Target IsNot Nothing Then
                .SetValue("Target", Target)
            End If
            If Arguments IsNot Nothing Then
                .SetValue("Param", Arguments)
            End If
            If StartDirectory IsNot Nothing Then
                .SetValue("StartIn", StartDirectory)
            End If
            .SetValue("WindowStyle", CInt(WindowStyle))
            .SetValue("Priority", CInt(Priority))
        End With
    End Sub
End Class
