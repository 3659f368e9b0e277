Imports MineLor.WellaLor

Friend NotInheritable Class Program
	Private Shared host As ApplicationHost

	''' <summary>
	''' Private so Program is never instantiated; it has only shared members.
	''' </summary>
	Private Sub New()
	End Sub

	''' <summary>
	''' Returns Nothing until Main has created the host.
	''' </summary>
	Public Shared ReadOnly Property GetHost() As ApplicationHost
		Get
			Return host
		End Get
	End Property

	' The main entry point for the application.
	<STAThread()> _
	Public Shared Sub Main(ByVal args() As String)
		host = New ApplicationHost(args, GetType(MainForm), ApplicationName.RegistryBackup)
		''Run the application
		host.Run()
	End Sub
End Class
