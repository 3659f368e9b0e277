' Shows an about box whose labels hold fixed product text plus the description and version of the
' program that started the process. A logo can come from a bitmap the caller keeps or from an
' icon, which is turned into a bitmap that this form owns and frees. That owned bitmap is disposed
' either when Logo is set to another image or when the form is disposed. Both link labels share
' one click handler that starts their own text.
Imports System.Reflection

Namespace App.Controls
Public NotInheritable Class AboutForm

	Private m_Logo As Bitmap
	Private m_OwnedLogo As Bitmap

	Public Sub New()
		Me.InitializeComponent()

		Me.LProduct.Text = "WellaLor"
		Me.LCopyright.Text = "©2008 Example Author"
		Me.LLHomepage.Text = "http://homepage.example/"
		Me.LLForum.Text = "http://homepage.example/forum/"

		' The version comes from the file resources of the entry assembly, the program that
		' started the process, not from the assembly holding this form.
		With System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetEntryAssembly().Location)
			Me.LApplication.Text = .FileDescription & " " & .FileVersion
		End With
	End Sub

	Public Sub New(ByVal ico As System.Drawing.Icon)
		Me.New()

		' The owned copy is stored before Logo is set, so the setter sees value equal to it and
		' keeps it rather than disposing it.
		Me.m_OwnedLogo = ico.ToBitmap()
		Me.Logo = Me.m_OwnedLogo
	End Sub

	Public Sub New(ByVal bmp As Bitmap)
		Me.New()

		Me.Logo = bmp
	End Sub

	Public Property Logo() As Bitmap
		Get
			Return Me.m_Logo
		End Get
		Set(ByVal value As Bitmap)
			Me.m_Logo = value
			Me.C.BackgroundImage = Me.m_Logo
			' Only the icon-made copy is ever disposed here; a bitmap passed in by a caller is
			' left to that caller.
			If Me.m_OwnedLogo IsNot Nothing AndAlso Me.m_OwnedLogo IsNot value Then
				Me.m_OwnedLogo.Dispose()
				Me.m_OwnedLogo = Nothing
			End If
		End Set
	End Property

	Private Sub AboutForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
		If Me.m_OwnedLogo IsNot Nothing Then
			Me.m_OwnedLogo.Dispose()
			Me.m_OwnedLogo = Nothing
		End If
	End Sub

	Private Sub LLHomepage_LinkClicked(ByVal sender As Object, _
		ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
		Handles LLHomepage.LinkClicked, LLForum.LinkClicked

		' sender is whichever of the two link labels was clicked, so its displayed text is what
		' gets started.
		Process.Start(DirectCast(sender, Control).Text)
	End Sub
End Class
End Namespace
