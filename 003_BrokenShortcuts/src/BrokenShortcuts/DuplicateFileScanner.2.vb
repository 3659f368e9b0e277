Namespace BrokenShortcuts
    ''' <summary>
    ''' The rest of DuplicateFileScanner: its options and the search that groups the files.
    ''' </summary>
    Partial Friend NotInheritable Class DuplicateFileScanner
        Private Shared ReadOnly fileTypeInfo As ScanEntry.IniParser

        Friend sameName As Boolean
        Friend sameSize As Boolean
        Friend sameDate As Boolean
        Friend scanAllFiles As Boolean
        Private shortcuts As List(Of ShortcutItem)
        Private rootItem As ScanEntry
        Private scanExtensions As String() = New String() {}
        Private fileTypeLines As String()
        Private duplicateView As DuplicateFileView

        ''' <summary>
        ''' Every file, or those of the chosen types, becomes a group of its own; sorted by the
        ''' enabled criteria, the files that match stand side by side and are joined. Each group of
        ''' two or more files is a result.
        ''' </summary>
        Protected Overrides Sub ScanFolders(ByVal paths As String())
            Dim files As New List(Of FileInfoEntry)
            For Each dir As String In paths
                If Me.scanAllFiles Then
                    Me.ScanFolder(dir, files)
                Else
                    Me.ScanFolderByExtension(dir, files)
                End If
            Next
            Dim groups As New List(Of FileGroup)(files.Count)
            For Each f As FileInfoEntry In files
                groups.Add(New FileGroup With {.Entries = New FileInfoEntry() {f}, .Name = f.Name, .Size = f.Size, .Modified = f.Modified})
            Next
            groups.Sort(AddressOf Me.CompareItem)
            Dim i As Integer = 0
            Do While i < groups.Count AndAlso Not Me.isCancelled
                Dim same As New List(Of FileInfoEntry)(groups(i).Entries)
                Dim j As Integer = i + 1
                Do While j < groups.Count AndAlso Me.KiemTraMatGhep(same(0), groups(j).Entries(0))
                    same.Add(groups(j).Entries(0))
                    j += 1
                Loop
                If same.Count > 1 Then
                    groups(i).Entries = same.ToArray()
                    groups(i).Tag = groups(i).Name & " - " & AppUtilities.FormatSize(groups(i).Size) & " - " & groups(i).Modified
                    Me.AddResult(groups(i))
                End If
                i = j
            Loop
        End Sub
    End Class
End Namespace
