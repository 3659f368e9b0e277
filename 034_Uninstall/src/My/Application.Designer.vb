Namespace My
    ''' <summary>
    ''' The uninstaller's start: the main form opens on the suite's uninstall entry (all users
    ''' first, then this user); with no entry, it offers to remove what is left in its own folder.
    ''' </summary>
    Partial Friend Class MyApplication
        Private Const EntryPath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\WellaLor"

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Dim form As New Global.Uninstall.Main()
            form.Key = Global.Microsoft.Win32.Registry.LocalMachine.OpenSubKey(EntryPath)
            form.AllUser = form.Key IsNot Nothing
            If Not form.AllUser Then form.Key = Global.Microsoft.Win32.Registry.CurrentUser.OpenSubKey(EntryPath)
            form.TryDelAll = form.Key Is Nothing
            If form.TryDelAll Then form.Path = Me.Info.DirectoryPath
            Me.MainForm = form
        End Sub
    End Class
End Namespace
