' Entry point that builds an ApplicationHost from the command-line arguments, the MainForm type
' and a tray icon manager name, keeps it in a shared field for other code to reach, then runs it.
Imports MineLor.WellaLor
Imports c.f
Imports System.Windows.Forms
Imports System.Threading.Thread

Namespace App
Friend NotInheritable Class Program

    Private Shared _application As c.f.ApplicationHost

    Private Sub New()
    End Sub

    Public Shared ReadOnly Property GetApplication As c.f.ApplicationHost
        Get
            ' Returns Nothing until Main has assigned the host.
            Return _application
        End Get
    End Property

    <STAThread()> _
    Public Shared Sub Main(ByVal args As String())
        ' Turns off the WinForms check that throws when a control is used from a thread other than
        ' the one that created it.
        Control.CheckForIllegalCrossThreadCalls = False

        _application = New c.f.ApplicationHost(args, GetType(MainForm), ApplicationName.TrayIconManager)
        _application.SingleInstance = True
        _application.Run()
    End Sub

End Class
End Namespace
