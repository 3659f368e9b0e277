' Writes a settings text file with a header of app version, string count, local time and
' description, then each entry of los on its own line.
Option Strict On
Imports System.Collections.Generic
Imports Microsoft.Win32
Imports System.IO

Namespace WellaLor
Public Module Reg
    Public nos As Integer         'number of strings
    Public Sub savesetting(ByVal file As String, ByVal desc As String)
        ' CreateText overwrites any existing file.
        Dim wf As StreamWriter = System.IO.File.CreateText(file)
        wf.WriteLine(My.Application.Info.Version) 'app version
        wf.WriteLine(nos) 'number of strings
        wf.WriteLine(My.Computer.Clock.LocalTime) 'date/time
        wf.WriteLine(desc) 'description
        Dim l As String
        For Each l In los
            wf.WriteLine(l)
        Next
        ' Closing flushes the buffered lines to disk.
        wf.Close()
    End Sub
End Module
End Namespace
