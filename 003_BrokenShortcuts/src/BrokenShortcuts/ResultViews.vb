Namespace BrokenShortcuts
    ''' <summary>
    ''' The duplicate groups: one list group per set of equal files, a box per file.
    ''' </summary>
    Friend NotInheritable Class DuplicateFileView
        Inherits UserControl

        Public ReadOnly ListView As New ListView With {.Name = "LV", .Dock = DockStyle.Fill, .View = View.Details, .CheckBoxes = True, .FullRowSelect = True}

        Public Sub New(ByVal scanner As DuplicateFileScanner)
            Me.ListView.Columns.Add("File", 400)
            Me.ListView.Columns.Add("Size", 80)
            Me.ListView.Columns.Add("Modified", 140)
            Me.Controls.Add(Me.ListView)
        End Sub
    End Class

    ''' <summary>
    ''' The junk files, a box per file.
    ''' </summary>
    Friend NotInheritable Class JunkFileView
        Inherits UserControl

        Public ReadOnly ListView As New ListView With {.Name = "LV", .Dock = DockStyle.Fill, .View = View.Details, .CheckBoxes = True, .FullRowSelect = True}

        Public Sub New(ByVal scanner As JunkFileScanner)
            Me.ListView.Columns.Add("File", 500)
            Me.ListView.Columns.Add("Size", 80)
            Me.Controls.Add(Me.ListView)
        End Sub
    End Class
End Namespace
