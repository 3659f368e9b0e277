' Two dialogs edit a list of file names held in a scanner's dv array: on load each form fills its
' list view from dv, the user adds or removes entries, and on close the lowercased entries are
' written back to dv. Both forms behave the same and differ only in the scanner type they hold.
Imports System.Windows.Forms
Imports ComponentFactory.Krypton.Toolkit

Namespace BrokenShortcuts
Friend NotInheritable Class DuplicateSkippedForm
	Inherits KryptonForm

	Private fu As DuplicateFileScanner

	Public Sub New(ByVal lp As DuplicateFileScanner)
		InitializeComponent()

		KryptonAdded.LoadTexts()
		KryptonAdded.ApplyTexts()
		fu = lp
	End Sub

	Protected Overrides Sub OnFormClosed(ByVal e As System.Windows.Forms.FormClosedEventArgs)
		' With an empty list, Count - 1 is -1, so this makes a zero-length array and dv is set to
		' an empty array.
		Dim dx(LV.Items.Count - 1) As String
		For i As Integer = 0 To ((LV.Items.Count - 1))
			' Entries are stored lowercased, so "Setup.EXE" is saved as "setup.exe".
			dx(i) = LV.Items(i).Text.ToLower
		Next

		fu.dv = dx

		MyBase.OnFormClosed(e)
	End Sub

	Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
		LV.Items.Clear()
		' dv must already hold an array here, because For Each over Nothing throws.
		For Each z As String In fu.dv
			LV.Items.Add(z)
		Next

		MyBase.OnLoad(e)
	End Sub

	Private Sub ButAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAdd.Click
		' Adds a placeholder name and opens it for in-place editing so the user can type the real
		' name.
		LV.Items.Add("FileName.ext").BeginEdit()
	End Sub

	Private Sub ButDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDel.Click
		For Each Item As ListViewItem In LV.SelectedItems
			Item.Remove()
		Next
	End Sub

End Class

Friend NotInheritable Class JunkSkippedForm
	Inherits KryptonForm

	Private iv As JunkFileScanner

	Public Sub New(ByVal lp As JunkFileScanner)
		InitializeComponent()

		KryptonAdded.LoadTexts()
		KryptonAdded.ApplyTexts()
		iv = lp
	End Sub

	Protected Overrides Sub OnFormClosed(ByVal e As System.Windows.Forms.FormClosedEventArgs)
		' Same write-back as the duplicate form: an empty list gives a zero-length array, and
		' entries are lowercased.
		Dim dx(LV.Items.Count - 1) As String
		For i As Integer = 0 To ((LV.Items.Count - 1))
			dx(i) = LV.Items(i).Text.ToLower
		Next

		iv.dv = dx

		MyBase.OnFormClosed(e)
	End Sub

	Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
		LV.Items.Clear()
		For Each z As String In iv.dv
			LV.Items.Add(z)
		Next

		MyBase.OnLoad(e)
	End Sub

	Private Sub ButAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAdd.Click
		LV.Items.Add("FileName.ext").BeginEdit()
	End Sub

	Private Sub ButDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDel.Click
		For Each Item As ListViewItem In LV.SelectedItems
			Item.Remove()
		Next
	End Sub

End Class
End Namespace
