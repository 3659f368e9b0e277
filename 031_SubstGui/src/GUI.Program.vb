''' <summary>
''' Entry point that creates the shared ApplicationHost exposed through GetContext. When started at
''' logon, it restores the saved virtual drives with no window, using the same split-and-requeue
''' logic as MainForm's load. Otherwise it runs MainForm as a single instance.
''' </summary>
Friend NotInheritable Class Program
    Private Shared _Context As ApplicationHost
    Private Sub New()
    End Sub
    Public Shared ReadOnly Property GetContext() As ApplicationHost
        Get
            Return _Context
        End Get
    End Property
    <STAThread()> _
    Public Shared Sub Main(ByVal se() As String)
        ' Must run first, since MainForm's constructor reads settings through GetContext.
        _Context = New ApplicationHost(se, GetType(MainForm), MineLor.WellaLor.ApplicationName.SubstGUI)
        If _Context.StartedAtLogOn Then 'allow run
            Dim LoadVirtualDriveAtLogon As Boolean = RegistryHelper.GetValue(_Context.Settings.Key, "AutoChooseDrive", False)
            Dim s() As String = RegistryHelper.GetValue(GetContext.Settings.Key, "VirtualDrives", New String() {})
            If s.Length = 0 Then Exit Sub
            Dim availableIdx As List(Of String) = If(LoadVirtualDriveAtLogon, New List(Of String), Nothing)
            For Each item As String In s
                ' Entries use the "X:C:\Data" layout that MainForm saves.
                Dim Drive As String = item.Substring(0, 2)
                Dim path As String = item.Substring(2)
                If IO.Directory.Exists(Drive) Then 'item already assigned
                    If LoadVirtualDriveAtLogon Then availableIdx.Add(path)
                Else
                    SubstCommand.Add(Drive, path, True)
                End If
            Next
            If LoadVirtualDriveAtLogon AndAlso availableIdx.Count > 0 Then
                Dim letters As Char() = DriveLetters.GetAvailable
                For i As Integer = 0 To availableIdx.Count - 1
                    ' Queued folders take free letters in array order.
                    SubstCommand.Add(letters(i) & ":", availableIdx(i), True)
                Next
            End If
        Else
            ' Set before Run.
            _Context.SingleInstance = True
            _Context.Run()
        End If
    End Sub
End Class
