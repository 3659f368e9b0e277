' Names each menu command and submenu as an enum member. The values are implicit and count up from
' 0 in declaration order, so inserting or reordering members renumbers every member after them.
Imports ShellExtension
Namespace Global.BelvaNia
    Friend Enum MenuID
        GoUp
        CopyPath
        CommandPrompt
        SwapName
        RunAsConstrainedUser
        SelectItems
        MapToDrive
        UnmapDrive
        Checksum
        AddToSendTo
        CreateSpecialFolder
        CascadeOnStartMenu
        ExploreRoot
        HardLinkCount
        CreateHardLink
        CreateJunction
        JunctionTarget
        DeleteJunction
        NTFSLink
        Misc
        DeleteOnReboot
        FileRenamer
        FileSplitter
        FilesJoiner
        FileEncryptor
        FileDecryptor
        ExeLocker
        RunEx
        SecureDelete
        TimeAttributes
        Utilities
        ClearSystemCache
        TrimWorkingSet
        ClearClipboard
        FastUtilities
        UpdateCache
        Main
        GoToAddFolder
        GoToManageFolderList
        ''' <summary>
        ''' The brackets let the keyword GoTo be used as a member name.
        ''' </summary>
        [GoTo]
        GoToFolder
        Custom
        CustomExplorer
    End Enum
End Namespace
