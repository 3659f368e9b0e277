Imports System.IO

Namespace BrokenShortcuts
    Friend NotInheritable Class AppUtilities
        Private Sub New()
        End Sub

        ''' <summary>
        ''' The error log of the program: (data folder)/(assembly name).log.
        ''' </summary>
        Public Shared Function LogFile(ByVal source As Reflection.Assembly) As String
            Return Path.Combine(AppDataPaths.DataFolder, source.GetName().Name & ".log")
        End Function

        ''' <summary>
        ''' Adds the text, after the time, to the error log.
        ''' </summary>
        Public Shared Sub WriteLog(ByVal source As Reflection.Assembly, ByVal text As String)
            Directory.CreateDirectory(AppDataPaths.DataFolder)
            File.AppendAllText(LogFile(source), Date.Now & Environment.NewLine & text & Environment.NewLine & Environment.NewLine)
        End Sub

        ''' <summary>
        ''' 512 gives "512 bytes", 1536 gives "1.5 KB".
        ''' </summary>
        Public Shared Function FormatSize(ByVal size As Long) As String
            Dim units As String() = {"bytes", "KB", "MB", "GB", "TB"}
            Dim value As Double = size
            Dim unit As Integer = 0
            Do While value >= 1024 AndAlso unit < units.Length - 1
                value /= 1024
                unit += 1
            Loop
            Return value.ToString("0.##") & " " & units(unit)
        End Function
    End Class

    Friend NotInheritable Class FileSystemHelper
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Deletes the file or folder for good; a folder with all it holds when recursive.
        ''' </summary>
        Public Shared Sub Delete(ByVal path As String, Optional ByVal recursive As Boolean = False)
            If Directory.Exists(path) Then
                Directory.Delete(path, recursive)
            Else
                File.Delete(path)
            End If
        End Sub

        Public Shared Function HasFiles(ByVal dir As String) As Boolean
            Return Directory.EnumerateFiles(dir).Any()
        End Function
    End Class

    Friend NotInheritable Class AttributeReader
        Private Sub New()
        End Sub

        ''' <summary>
        ''' False, leaving value as it is, when the entry has no setting of that name.
        ''' </summary>
        Public Shared Function TryGetValue(ByVal entry As ScanEntry, ByVal name As String, ByRef value As String) As Boolean
            If Not entry.HasSetting(name) Then Return False
            value = CStr(entry.GetValue(name))
            Return True
        End Function
    End Class

    Friend NotInheritable Class TextListCodec
        Private Sub New()
        End Sub

        ''' <summary>
        ''' The lines of the text, broken at CR LF or LF, without empty ones: a registry list of
        ''' strings cannot hold an empty string.
        ''' </summary>
        Public Shared Function ToLines(ByVal text As String) As String()
            Return text.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Function
    End Class
End Namespace
