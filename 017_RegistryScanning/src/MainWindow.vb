Imports Microsoft.Win32

''' <summary>
''' Lists the scanners and their items with checkboxes, as the settings left them (checking a
''' scanner checks its items); Clean runs the checked items. The choices are kept under the
''' program's key, Scanners\(scanner)\(item) value Enabled, where /Auto reads them.
''' </summary>
Public Class MainWindow
    Private ReadOnly _scanners As Scanner()
    Private _filling As Boolean

    Public Sub New()
        InitializeComponent()
        _scanners = Program.LoadScanners()
        _filling = True
        For Each pack As Scanner In _scanners
            Dim packNode As TreeNode = TV.Nodes.Add(pack.GetIdentifier)
            packNode.Tag = pack
            For Each path As ScanItem In pack.GetPaths
                packNode.Nodes.Add(New TreeNode(path.GetIdentifier) With {.Tag = path, .Checked = path.IsEnabled})
            Next
            packNode.Checked = Array.TrueForAll(pack.GetPaths, Function(path) path.IsEnabled)
        Next
        TV.ExpandAll()
        _filling = False
    End Sub

    Private Sub TV_AfterCheck(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TV.AfterCheck
        If _filling Then Return
        If TypeOf e.Node.Tag Is ScanItem Then
            DirectCast(e.Node.Tag, ScanItem).IsEnabled = e.Node.Checked
        Else
            For Each child As TreeNode In e.Node.Nodes
                child.Checked = e.Node.Checked
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs every checked item; a failing item is skipped, as with /Auto.
    ''' </summary>
    Private Sub BClean_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BClean.Click
        SaveStates()
        Program.RunEnabled(_scanners)
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        SaveStates()
        MyBase.OnFormClosed(e)
    End Sub

    Private Sub SaveStates()
        Using options As RegistryKey = Program.Application.Settings.Key.CreateSubKey(ResourceStrings.Scanners)
            For Each pack As Scanner In _scanners
                Using packOptions As RegistryKey = options.CreateSubKey(pack.GetIdentifier)
                    For Each path As ScanItem In pack.GetPaths
                        Using pathOptions As RegistryKey = packOptions.CreateSubKey(path.GetIdentifier)
                            pathOptions.SetValue("Enabled", path.IsEnabled)
                        End Using
                    Next
                End Using
            Next
        End Using
    End Sub
End Class
