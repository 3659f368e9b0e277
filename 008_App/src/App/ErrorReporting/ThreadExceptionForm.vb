' Shows the full text of an exception in a modal dialog titled with the entry assembly's name. One
' shared instance is made on first use of Instance. When built, the form registers itself with
' FormRegistry as a menu visitor and is then processed by it; its visitor callbacks do nothing and
' it only supplies a fixed name. A button opens a bugs.txt file, looking first in the application
' folder and then in the data folder.
Imports System.Reflection
Imports Shell

Namespace App.ErrorReporting
Friend NotInheritable Class ThreadExceptionForm
	Implements IMenuVisitor
	
	#Region " Singleton Pattern "
	''' <summary>
	''' Public New still lets callers build extra forms outside this shared one.
	''' </summary>
	Private Shared Instance_ As ThreadExceptionForm
	
	Public Shared ReadOnly Property Instance() As ThreadExceptionForm
		Get
			If Instance_ Is Nothing Then
				Instance_ = New ThreadExceptionForm()
			End If
			
			Return Instance_
		End Get
	End Property
	#End Region
	
	Public Sub New()
		Me.InitializeComponent()
		
		' Runs after InitializeComponent, so the form's controls already exist when it is
		' registered and processed.
		FormRegistry.RegisterVisitor(Me) : FormRegistry.FormProcessing(Me)
	End Sub
	
	Public Sub ShowException(ByVal ex As System.Exception)
		Me.Text = Assembly.GetEntryAssembly().GetName().Name
		Me.TB.Text = ex.ToString()
		' Blocks the caller until BOK or the window closes the dialog.
		Me.ShowDialog()
	End Sub
	
	Private Sub BBugsFileClick(ByVal sender As Object, ByVal e As EventArgs) Handles BBugsFile.Click
		' If neither folder holds the file, the click does nothing.
		If IO.File.Exists(AppPaths.ApplicationFolder & "\bugs.txt") Then
			FileOpener.Open(New String() {AppPaths.ApplicationFolder & "\bugs.txt"})
		ElseIf IO.File.Exists(AppDataPaths.DataFolder & "\bugs.txt") Then
			FileOpener.Open(New String() {AppDataPaths.DataFolder & "\bugs.txt"})
		End If
	End Sub
	
	Private Sub BOKClick(ByVal sender As Object, ByVal e As EventArgs) Handles BOK.Click
		Me.Close()
	End Sub
	
	Public Sub Leave(ByVal node As ConfigNode) Implements IMenuVisitor.Leave
	End Sub
	
	Public Sub Visit(ByVal node As ConfigNode) Implements IMenuVisitor.Visit
	End Sub
	
	Public Function IntegrationComponenType() As String Implements IMenuVisitor.GetName
		Return "MineLor.ThreadUnhandledExceptionForm"
	End Function
End Class
End Namespace
