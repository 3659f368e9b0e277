Imports WellaLor.Tweaks

#Region "Active Desktop"

''' <summary>
''' Deaktiviert alle Desktopelemente.
''' </summary>
Friend NotInheritable Class NoComponents
    Inherits Tweak(Of Boolean)

    ''' <summary>
    ''' Every class in this file reads from bmj plus "\ActiveDesktop" but writes to bmm. A change to
    ''' either expression must keep both naming one key, or a written flag will not read back.
    ''' </summary>
    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmj & "\ActiveDesktop", "NoComponents", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmm, "NoComponents", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Hinzufügen von Desktopelementen untersagen.
''' </summary>
Friend NotInheritable Class NoAddingComponents
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmj & "\ActiveDesktop", "NoAddingComponents", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmm, "NoAddingComponents", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Entfernen
''' </summary>
Friend NotInheritable Class NoDeletingComponents
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmj & "\ActiveDesktop", "NoDeletingComponents", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmm, "NoDeletingComponents", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Bearbeiten von Desktopelementen untersagen. 1 = mit dem Setzen des Wertes 1 wird die Funktion ausgeführt., 0 = Die Funktion wird nicht ausgeführt.
''' </summary>
Friend NotInheritable Class NoEditingComponents
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmj & "\ActiveDesktop", "NoEditingComponents", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmm, "NoEditingComponents", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Schließen von Desktopelementen untersagen. 1 = mit dem Setzen des Wertes 1 wird die Funktion ausgeführt., 0 = Die Funktion wird nicht ausgeführt.
''' </summary>
Friend NotInheritable Class NoClosingComponents
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmj & "\ActiveDesktop", "NoClosingComponents", False)
        End Get
        Set(value As Boolean)
            ' The same read and write key pair applies here as for NoComponents.
            RegistryHelper2.a(value, RegistryHelper2.bmm, "NoClosingComponents", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Platzieren des HTML-Dokuments als Hintergrund untersagen. 1 = mit dem Setzen des Wertes 1 wird die Funktion ausgeführt., 0 = Die Funktion wird nicht ausgeführt.
''' </summary>
Friend NotInheritable Class NoHtmlWallPaper
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' The string keeps the policy spelling NoHTMLWallPaper rather than the class name.
            ' Registry value names ignore case, but the text must otherwise match exactly.
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmj & "\ActiveDesktop", "NoHTMLWallPaper", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmm, "NoHTMLWallPaper", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region
