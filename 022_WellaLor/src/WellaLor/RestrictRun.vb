' Shows and edits Explorer policy switches that block or allow programs, plus the list of approved
' shell extensions, as a form over the registry. Load reads the three switches into CB1 to CB3 and
' fills LV1, LV2 and LV3 from their registry keys. The DisallowRun and RestrictRun lists change
' only in the list views until their OK button rewrites the key, while the shell-extension list
' and CB3 write to the registry at once. The loadedshell flag keeps LV3's check handler from
' renaming values while the list is being filled.
Imports Microsoft.Win32
Namespace WellaLor
Public Class RestrictRun
    ''' <summary>
    ''' Copies the old value's data under the new name before deleting the old one, so the data is
    ''' not lost; if the old value is absent, an empty string is written under the new name.
    ''' </summary>
    Public Sub renamevalue(ByVal key As String, ByVal old As String, ByVal newname As String)
        Registry.SetValue(key, newname, MD.getvalue(key, old, ""))
        MD.delvalue(key, old)
    End Sub
    ''' <summary>
    ''' True only when the DisallowRun value reads as 1. Setting False deletes the value rather than
    ''' writing 0.
    ''' </summary>
    Public Property dr() As Boolean
        Get
            If (MD.getvalue(MD.policiesexplorer, "DisallowRun", 0) = 1) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(MD.policiesexplorer, "DisallowRun", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "DisallowRun")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as dr, for the RestrictRun value.
    ''' </summary>
    Public Property rr() As Boolean
        Get
            If (MD.getvalue(MD.policiesexplorer, "RestrictRun", 0) = 1) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(MD.policiesexplorer, "RestrictRun", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "RestrictRun")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as dr, for the EnforceShellExtensionSecurity value.
    ''' </summary>
    Public Property eses() As Boolean
        Get
            If (MD.getvalue(MD.policiesexplorer, "EnforceShellExtensionSecurity", 0) = 1) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(MD.policiesexplorer, "EnforceShellExtensionSecurity", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "EnforceShellExtensionSecurity")
            End If
        End Set
    End Property
    Private Sub RestrictRun_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub RunFileSecurity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CB1.Checked = dr
        CB2.Checked = rr
        CB3.Checked = eses
        LV1.Items.Clear()
        LV2.Items.Clear()
        LV3.Items.Clear()
        loadlv1()
        loadlv2()
        loadlv3()
        ' The texts set in the designer are kept when the language is this value; any other
        ' language replaces them.
        If Reg.language <> "Việt Nam" Then
            loadlanguage()
        End If
    End Sub
    Sub loadlanguage()
        ' Array order must match the order of the strings in Main.pSecurity.restrictrun, since
        ' element i gets string i.
        Dim listlb() As Object = {Lb1, CB1, Lb2, CB2, Lb3, CB3}
        For i = 0 To listlb.Length - 1
            listlb(i).text = Main.pSecurity.restrictrun(i)
        Next
    End Sub
    Private Sub loadlv1()
        Dim dis As RegistryKey = MD.openkey(MD.policiesexplorer & "\DisallowRun", False)
        Dim temp As String
        If Not dis Is Nothing Then
            ' Only each value's data is shown; the value names are not kept, because Butok1
            ' rewrites every entry from the item text.
            For Each temp In dis.GetValueNames
                LV1.Items.Add(dis.GetValue(temp))
            Next
            dis.Close()
        End If
    End Sub
    Private Sub loadlv2()
        Dim res As RegistryKey = MD.openkey(MD.policiesexplorer & "\RestrictRun", False)
        Dim temp As String
        If Not res Is Nothing Then
            For Each temp In res.GetValueNames
                LV2.Items.Add(res.GetValue(temp))
            Next
            res.Close()
        End If
    End Sub
    Dim loadedshell As Boolean
    Private Sub loadlv3()
        ' Cleared first so that setting Checked on new items below does not reach LV3_ItemChecked
        ' and rename values during the fill.
        loadedshell = False
        Dim eses As RegistryKey = MD.openkey(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Shell Extensions\Approved", False)
        Dim lvi As ListViewItem
        Dim temp As String
        If Not eses Is Nothing Then
            For Each temp In eses.GetValueNames
                lvi = LV3.Items.Add(eses.GetValue(temp))
                ' The value name goes in the second column, where Butdel3 and LV3_ItemChecked read
                ' it back.
                lvi.SubItems.Add(temp)
                ' A leading "-" marks an entry shown unchecked; for example "-X" loads unchecked
                ' and "X" loads checked.
                If temp(0) <> "-" Then
                    lvi.Checked = True
                End If
            Next
            eses.Close()
        End If
        loadedshell = True
    End Sub
#Region "Dislallowrun"
    Private Sub Butadd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butadd1.Click
        LV1.Items.Add("").BeginEdit()
    End Sub

    Private Sub Butrename1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butrename1.Click
        If LV1.SelectedItems.Count > 0 Then
            LV1.SelectedItems(0).BeginEdit()
        End If
    End Sub

    Private Sub Butdel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdel1.Click
        Dim lvi As ListViewItem
        For Each lvi In LV1.SelectedItems
            lvi.Remove()
        Next
    End Sub

    Private Sub Butok1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butok1.Click
        ' The whole DisallowRun subkey is deleted and rebuilt, so items removed from LV1 disappear
        ' from the registry; each entry uses its text as both name and data, so duplicate texts
        ' collapse into one value.
        dr = CB1.Checked
        MD.delkeytree(MD.policiesexplorer & "\DisallowRun")
        Dim lvi As ListViewItem
        For Each lvi In LV1.Items
            Registry.SetValue(MD.policiesexplorer & "\DisallowRun", lvi.Text, lvi.Text)
        Next
    End Sub
#End Region
#Region "RestrictRun"
    Private Sub Butadd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butadd2.Click
        LV2.Items.Add("").BeginEdit()
    End Sub

    Private Sub Butrename2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butrename2.Click
        If LV2.SelectedItems.Count > 0 Then
            LV2.SelectedItems(0).BeginEdit()
        End If
    End Sub

    Private Sub Butdel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdel2.Click
        Dim lvi As ListViewItem
        For Each lvi In LV2.SelectedItems
            lvi.Remove()
        Next
    End Sub

    Private Sub Butok2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butok2.Click
        ' Same rebuild as Butok1, for the RestrictRun subkey and LV2.
        rr = CB2.Checked
        MD.delkeytree(MD.policiesexplorer & "\RestrictRun")
        Dim lvi As ListViewItem
        For Each lvi In LV2.Items
            Registry.SetValue(MD.policiesexplorer & "\RestrictRun", lvi.Text, lvi.Text)
        Next
    End Sub
#End Region
#Region "enforcesheelextensionsecurity"

    Private Sub CB3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB3.CheckedChanged
        ' Writes immediately, unlike CB1 and CB2, which are applied only by their OK buttons.
        eses = CB3.Checked
    End Sub

    Private Sub Butdel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdel3.Click
        Dim lvi As ListViewItem
        For Each lvi In LV3.SelectedItems
            ' Deletes the registry value right away, using the name kept in the second column, not
            ' the displayed data.
            MD.delvalue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Shell Extensions\Approved", lvi.SubItems(1).Text)
            lvi.Remove()
        Next
    End Sub

    Private Sub LV3_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LV3.ItemChecked
        ' Ignored while loadlv3 is running.
        If loadedshell Then
            Dim index As Integer = e.Item.Index
            Dim old As String = e.Item.SubItems(1).Text
            If e.Item.Checked = True Then
                ' Checking strips the first character: "-X" becomes "X". The column text is
                ' updated too, so a later toggle starts from the new name.
                renamevalue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Shell Extensions\Approved", old, old.Remove(0, 1))
                e.Item.SubItems(1).Text = old.Remove(0, 1)
            Else
                ' Unchecking prefixes "-": "X" becomes "-X".
                renamevalue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Shell Extensions\Approved", old, "-" & old)
                e.Item.SubItems(1).Text = "-" & old
            End If
        End If
    End Sub

#End Region
End Class
End Namespace
