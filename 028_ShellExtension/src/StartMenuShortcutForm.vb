Imports System.IO
Imports c

Partial Friend Class StartMenuShortcutForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub CreateShortcut()
        Dim FileName As String
        ' Below LogLevel.Error the folder goes straight in Start Menu; otherwise it goes under its
        ' Programs subfolder.
        If AppPaths.Version < LogLevel.Error Then
            FileName = Environment.GetFolderPath(Environment.SpecialFolder.StartMenu) & "\" & NameTextBox.Text
        Else
            FileName = Environment.GetFolderPath(Environment.SpecialFolder.StartMenu) & "\Programs\" & NameTextBox.Text
        End If

        Dim IniContent As String() = {"[.ShellClassInfo]", "CLSID2={0AFACED1-E828-11D1-9187-B532F1E9575D}", "Flags = 2"}

        Directory.CreateDirectory(FileName)
        File.WriteAllLines(FileName & "\desktop.ini", IniContent)
        Dim sl As New ShellLink(FileName & "\Target.lnk")
        sl.TargetPath = TargetPath
        sl.Create()

        Dim Dir As New IO.DirectoryInfo(FileName)
        ' Assigning replaces all of the folder's existing attributes with System alone.
        Dir.Attributes = IO.FileAttributes.System

    End Sub
End Class
