Imports System.Reflection

Namespace App.Controls
Public NotInheritable Class AboutForm

	Private m_Logo As Bitmap

	Public Sub New()
		Me.InitializeComponent()

		Me.LProduct.Text = "WellaLor"
		Me.LCopyright.Text = "©2008 Example Author"
		Me.LLHomepage.Text = "http://homepage.example/"
		Me.LLForum.Text = "http://homepage.example/forum/"

		' The version line comes from the entry assembly's file version resource, not from this
		' class's assembly.
		With System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetEntryAssembly().Location)
			Me.LApplication.Text = .FileDescription & " " & .FileVersion
		End With
	End Sub

	Public Sub New(ByVal ico As System.Drawing.Icon)
		Me.New()

		Me.Logo = ico.ToBitmap()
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
		End Set
	End Property

	Private Sub LLHomepage_LinkClicked(ByVal sender As Object, _
		ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
		Handles LLHomepage.LinkClicked, LLForum.LinkClicked

		' Both links share this handler, so each LinkLabel's Text must stay the full URL that gets
		' opened.
		Process.Start(DirectCast(sender, Control).Text)
	End Sub
End Class
End Namespace
