Imports System.IO
Imports System.Reflection

''' <summary>
''' The extension's error log, and the checks and list helpers its classes share.
''' </summary>
Friend NotInheritable Class ErrorLog
    Private Sub New()
    End Sub

    Public Enum CheckMode
        CheckAll
        UncheckAll
    End Enum

    ''' <summary>
    ''' Writes the error to Error.log in the suite's data folder; inside Explorer there is no
    ''' window to show it in.
    ''' </summary>
    Public Shared Sub a(ByVal source As Assembly, ByVal ex As Exception)
        Directory.CreateDirectory(AppDataPaths.DataFolder)
        File.AppendAllText(Path.Combine(AppDataPaths.DataFolder, "Error.log"), Date.Now.ToString() & " " & source.GetName().Name & ": " & ex.ToString() & Environment.NewLine)
    End Sub

    ''' <summary>
    ''' Whether the file is a .NET assembly (has a CLR header).
    ''' </summary>
    Public Shared Function IsManagedAssembly(ByVal path As String) As Boolean
        Try
            AssemblyName.GetAssemblyName(path)
            Return True
        Catch ex As Exception When TypeOf ex Is BadImageFormatException OrElse TypeOf ex Is IOException
            Return False
        End Try
    End Function

    Public Shared Sub CheckItems(ByVal list As ListView, ByVal mode As CheckMode)
        For Each item As ListViewItem In list.Items
            item.Checked = (mode = CheckMode.CheckAll)
        Next
    End Sub
End Class
