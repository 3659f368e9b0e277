Imports Microsoft.Win32
Imports TestKit

''' <summary>
''' The service manager from its start, on service keys (HKLM, which Mono keeps for the whole
''' machine) and a Windows XP version value made for each test.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    Private Const Services As String = "SYSTEM\CurrentControlSet\Services"
    Private Const VersionKey As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion"
    Private Shared ReadOnly StartTypes As New Dictionary(Of String, Integer) From {{"Alerter", 4}, {"ALG", 3}, {"RpcSs", 2}, {"RemoteRegistry", 2}, {"WebClient", 2}}

    Public Sub New()
        For Each service As KeyValuePair(Of String, Integer) In StartTypes
            Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(Services & "\" & service.Key)
                key.SetValue("Start", service.Value)
            End Using
        Next
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(VersionKey)
            key.SetValue("CurrentVersion", "5.1")
        End Using
        For Each profile As String In {"s_primaryStartTypes", "s_secondaryStartTypes"} ' loaded once per process, for the version then set
            GetType(ServiceStartupProfiles).GetField(profile, Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).SetValue(Nothing, Nothing)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each service As String In StartTypes.Keys
            Registry.LocalMachine.DeleteSubKeyTree(Services & "\" & service, False)
        Next
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(VersionKey, True)
            key.DeleteValue("CurrentVersion", False)
        End Using
    End Sub

    Private Shared Function Start() As ProgramRun
        Return New ProgramRun(Sub() Launcher.Main(New String() {}))
    End Function

    Private Shared Function StartType(ByVal service As String) As Integer
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(Services & "\" & service)
            Return key.GetValue("Start")
        End Using
    End Function

    Private Shared Function Row(ByVal form As Form, ByVal name As String) As ListViewItem
        Return DirectCast(form.Controls("LV"), ListView).Items.Cast(Of ListViewItem)().First(Function(item) item.Text = name)
    End Function

    Private Shared Sub Click(ByVal form As Form, ByVal name As String)
        DirectCast(form.Controls(name), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub ListsTheInstalledServicesWithTheirStartType()
        Using run As ProgramRun = Start()
            Dim rows As String() = run.Get(Function(f) DirectCast(f.Controls("LV"), ListView).Items.Cast(Of ListViewItem)().Select(Function(item) item.Text & "=" & item.SubItems(1).Text & "=" & item.Checked).ToArray())
            Assert.Equal({"Alerter=Disabled=False", "Alg=Manual=True", "RemoteRegistry=Automatic=True", "RpcSs=Automatic=True", "WebClient=Automatic=True"}, rows)
        End Using
    End Sub

    <Fact>
    Public Sub ApplyDisablesAnUncheckedServiceAndGivesACheckedOneItsDefault()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Row(f, "WebClient").Checked = False
                       Row(f, "Alerter").Checked = True
                       Click(f, "BApply")
                   End Sub)
            Assert.Equal(4, StartType("WebClient"))
            Assert.Equal("Disabled", run.Get(Function(f) Row(f, "WebClient").SubItems(1).Text))
            Assert.Equal(4, StartType("Alerter")) ' its default is Disabled
            run.Do(Sub(f)
                       Row(f, "WebClient").Checked = True
                       Click(f, "BApply")
                   End Sub)
            Assert.Equal(2, StartType("WebClient"))
        End Using
    End Sub

    <Fact>
    Public Sub ACriticalServiceCannotBeDisabled()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Row(f, "RpcSs").Checked = False
                       Click(f, "BApply")
                   End Sub)
            Assert.True(run.Get(Function(f) Row(f, "RpcSs").Checked))
        End Using
        Assert.Equal(2, StartType("RpcSs"))
    End Sub

    <Fact>
    Public Sub RecommendedAndDefaultProfilesSetTheStartTypes()
        Using run As ProgramRun = Start()
            run.Do(Sub(f) Click(f, "BRecommended"))
            Assert.Equal({4, 3, 3}, {StartType("RemoteRegistry"), StartType("WebClient"), StartType("ALG")})
            Assert.Equal("Disabled", run.Get(Function(f) Row(f, "RemoteRegistry").SubItems(1).Text))
            run.Do(Sub(f) Click(f, "BDefault"))
            Assert.Equal({2, 2, 3}, {StartType("RemoteRegistry"), StartType("WebClient"), StartType("ALG")})
        End Using
    End Sub

    <Fact>
    Public Sub ProfilesChangeNothingOnAVersionTheyHaveNoListFor()
        Registry.SetValue("HKEY_LOCAL_MACHINE\" & VersionKey, "CurrentVersion", "6.0")
        Using run As ProgramRun = Start()
            run.Do(Sub(f) Click(f, "BDefault"))
            run.Do(Sub(f) Click(f, "BRecommended"))
            Assert.Equal(2, StartType("RemoteRegistry"))
            Assert.Equal("Automatic", run.Get(Function(f) Row(f, "RemoteRegistry").SubItems(1).Text))
        End Using
    End Sub
End Class
