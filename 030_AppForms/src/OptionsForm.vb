''' <summary>
''' Options dialog that ties two checkboxes directly to application settings and builds an ordered,
''' checkable list of startup programs. The list comes from a registry multi-string of name=flag
''' entries. When none is stored, it falls back to the program items whose application is installed.
''' Closing the form writes the list back in its current row order and checked states, so the up and
''' down buttons change the saved order. The form registers itself with FormRegistry as a menu
''' visitor, but its visit and leave handlers do nothing.
''' </summary>
Friend NotInheritable Class OptionsForm
    Implements IMenuVisitor

    Public Sub New()
        Me.InitializeComponent()

        Me.Hints.ApplyTexts()
        Me.LVStartup.InitializeStyle()

        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)

        ' The stored value is loaded before the handler is attached, so this assignment does not
        ' write the setting straight back.
        Me.KCBRunAtLogon.Checked = AppSettings.Instance.Properties.RunAtLogon
        AddHandler Me.KCBRunAtLogon.CheckedChanged, AddressOf Me.RunAtLogonCheckChangeRequest

        Me.CBStartupHidden.Checked = AppSettings.Instance.Properties.StartupHidden
        AddHandler Me.CBStartupHidden.CheckedChanged, AddressOf Me.StartupHiddenCheckChangeRequest

        ' Returns an empty array when the value is absent, which selects the fallback branch
        ' below.
        Dim StartupApp() As String = RegistryHelper.GetValue(Of String())(AppSettings.Instance.Properties.KeyStartup, "RunAtStartupUtilities", New String() {})

        If StartupApp.Length = 0 Then
            For Each Item As StartupEntry In AppSettings.ProgramItems
                If Array.IndexOf(AppSettings.InstalledApplications, Item.ApplicationName) >= 0 Then
                    Dim MyListItem As ListViewItem = Me.LVStartup.Items.Add(Item.Name)
                    MyListItem.Tag = Item.ApplicationName
                    If Not Item.ApplicationImage Is Nothing Then
                        Me.IlistOptions.Images.Add(Item.ApplicationImage)
                        ' The image was just appended, so its index is the last one in the image
                        ' list.
                        MyListItem.ImageIndex = Me.IlistOptions.Images.Count - 1
                    End If
                End If
            Next
        Else
            ' Each entry has the form Name=Flag. For "Foo=False", SepIdx is 3, the left part "Foo"
            ' is parsed as the enum name, and "False" sets the checked state.
            For Each StartupKey As String In StartupApp
                Dim SepIdx As Integer = StartupKey.IndexOf("="c)
                Dim NAppKey As MineLor.WellaLor.ApplicationName
                Try
                    NAppKey = CType([Enum].Parse(GetType(MineLor.WellaLor.ApplicationName), StartupKey.Substring(0, SepIdx)), MineLor.WellaLor.ApplicationName)
                Catch eargl As System.ArgumentException
                    ' Entries whose name does not match an enum member are dropped and are not
                    ' saved again on close.
                    Continue For
                End Try

                ' The stored order decides the row order. This branch does not check
                ' InstalledApplications.
                For Each Item As StartupEntry In AppSettings.ProgramItems
                    If Item.ApplicationName = NAppKey Then
                        Dim MyListItem As ListViewItem = Me.LVStartup.Items.Add(Item.Name)
                        MyListItem.Tag = Item.ApplicationName
                        If Not Item.ApplicationImage Is Nothing Then
                            Me.IlistOptions.Images.Add(Item.ApplicationImage)
                            MyListItem.ImageIndex = Me.IlistOptions.Images.Count - 1
                        End If
                        MyListItem.Checked = Boolean.Parse(StartupKey.Substring(SepIdx + 1))
                    End If
                Next
            Next
        End If
    End Sub

    Private Sub RunAtLogonCheckChangeRequest(ByVal sender As Object, ByVal e As System.EventArgs)
        AppSettings.Instance.Properties.RunAtLogon = Me.KCBRunAtLogon.Checked
    End Sub

    Private Sub StartupHiddenCheckChangeRequest(ByVal sender As Object, ByVal e As System.EventArgs)
        AppSettings.Instance.Properties.StartupHidden = Me.CBStartupHidden.Checked
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' When the list is empty the upper bound is -1, so an empty array is saved.
        Dim StartupUtilities(Me.LVStartup.Items.Count - 1) As String
        For I As Integer = 0 To Me.LVStartup.Items.Count - 1
            Dim li As ListViewItem = Me.LVStartup.Items(I)
            ' Saved under the program's ApplicationName, which the start reads back.
            StartupUtilities(I) = li.Tag.ToString() & "=" & If(li.Checked, Boolean.TrueString, Boolean.FalseString)
        Next
        ' Saving the whole list as MultiString means the next constructor reads it through the
        ' stored-entries branch.
        AppSettings.Instance.Properties.KeyStartup.SetValue("RunAtStartupUtilities", StartupUtilities, Microsoft.Win32.RegistryValueKind.MultiString)
        MyBase.OnFormClosed(e)
    End Sub

    Private Sub BUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUp.Click
        ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(Me.LVStartup, MoveDirection.Up)
    End Sub

    Private Sub BDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDown.Click
        ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(Me.LVStartup, MoveDirection.Down)
    End Sub

#Region " IMenuVisitor "

    Private Sub OnLanguageDictionaryCollectionChanged(ByVal args As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Private Sub OnLanguageDictionaryRemoved(ByVal args As ConfigNode) Implements IMenuVisitor.Leave

    End Sub

    Private Function GetLanguageKey() As String Implements IMenuVisitor.GetName
        Return "StartCenter.OptionsForm"
    End Function

#End Region
End Class
