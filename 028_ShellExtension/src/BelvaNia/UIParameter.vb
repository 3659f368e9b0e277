' Lists dialog kinds with fixed numbers 0 to 4.
Imports ShellExtension
Namespace Global.BelvaNia
    Friend Enum UIParameter
        ManageGoToFolderList = 0
        SendToShortcut = 1
        StartMenuFolderShortcut = 2
        CopyPath = 3
        CreateHardLink = 4
    End Enum
End Namespace
