Imports Microsoft.Win32

''' <summary>
''' What RunEx remembers of one file name, kept in a key of its own: the parameters, programs and
''' commands used, the default command (the key's default value), the priority, the window style
''' and whether it runs constrained.
''' </summary>
Friend NotInheritable Class RunSettings
    Public Parameters As String() = {}
    Public ProgramsList As String() = {}
    Public CMDList As String() = {}
    Public CommandDefault As String = ""
    ''' <summary>
    ''' The list positions: Pause is the normal priority and Bottom the normal window.
    ''' </summary>
    Public ProcessPriority As Phase = Phase.Pause
    Public ProcessStyle As Anchor = Anchor.Bottom
    Public IsConstrained As Boolean

    Public Shared Function LoadRegKey(ByVal key As RegistryKey) As RunSettings
        Dim settings As New RunSettings
        settings.Parameters = RegistryHelper.GetValue(key, "Parameter", New String() {})
        settings.ProgramsList = RegistryHelper.GetValue(key, "Program", New String() {})
        settings.CMDList = RegistryHelper.GetValue(key, "Command", New String() {})
        settings.CommandDefault = RegistryHelper.GetValue(key, "", "")
        settings.ProcessPriority = RegistryHelper.GetValue(key, "Priority", Phase.Pause)
        settings.ProcessStyle = RegistryHelper.GetValue(key, "WindowStyle", Anchor.Bottom)
        settings.IsConstrained = RegistryHelper.GetValue(key, "Constrained", False)
        Return settings
    End Function

    Public Sub AddParams(ByVal text As String)
        AppendTo(Parameters, text)
    End Sub

    Public Sub AddProgram(ByVal text As String)
        AppendTo(ProgramsList, text)
    End Sub

    Public Sub AddCmd(ByVal text As String)
        AppendTo(CMDList, text)
    End Sub

    Public Sub DeleteParams()
        Parameters = New String() {}
    End Sub

    Public Sub DeleteProgram()
        ProgramsList = New String() {}
    End Sub

    Public Sub DeleteCmd()
        CMDList = New String() {}
    End Sub

    ''' <summary>
    ''' A text already in the list is not added twice.
    ''' </summary>
    Private Shared Sub AppendTo(ByRef list As String(), ByVal text As String)
        If Not list.Contains(text) Then
            ReDim Preserve list(list.Length)
            list(list.Length - 1) = text
        End If
    End Sub

    Public Sub SaveKey(ByVal key As RegistryKey)
        key.SetValue("Parameter", Parameters, RegistryValueKind.MultiString)
        key.SetValue("Program", ProgramsList, RegistryValueKind.MultiString)
        key.SetValue("Command", CMDList, RegistryValueKind.MultiString)
        key.SetValue("", CommandDefault, RegistryValueKind.String)
        key.SetValue("Priority", CInt(ProcessPriority))
        key.SetValue("WindowStyle", CInt(ProcessStyle))
        key.SetValue("Constrained", IsConstrained)
    End Sub
End Class
