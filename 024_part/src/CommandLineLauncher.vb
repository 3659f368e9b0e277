Friend Class CommandLineLauncher
    Private Shared _context As c.f.ApplicationHost

    ''' <summary>
    ''' The host of this process: the one Main makes, or the one of a launcher (002) that opens one
    ''' of these forms as its own window.
    ''' </summary>
    Public Shared ReadOnly Property Context As c.f.ApplicationHost
        Get
            Return c.f.ApplicationHost.Current
        End Get
    End Property

    ''' <summary>
    ''' The first argument picks the window, as GetFormType maps it; the rest are its files. A
    ''' later start (Explorer starts the program per click) hands its command line to this one.
    ''' The name is the one the shell extension starts the program by (TimeAttributes).
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main(ByVal args As String())
        _context = New c.f.ApplicationHost(args, GetFormType(args), MineLor.WellaLor.ApplicationName.TimeAttributes)
        _context.SingleInstance = True
        _context.AddStartupHandler(AddressOf Tasking_AddTask)
        _context.Run()
    End Sub

    Private Shared Sub Tasking_AddTask(ByVal sender As Object, ByVal e As c.StartupEventArgs)
        Dim FormType As Type = GetFormType(e.CommandLine)

        ' GetFormType falls back to MainForm, so an empty or unrecognised switch shows no window
        ' from this handler.
        If FormType IsNot GetType(MainForm) Then
            e.Cancel = True
            CType(Activator.CreateInstance(FormType), Form).Show()
        End If
    End Sub

    ''' <summary>
    ''' Lấy giá trị Type tương ứng với tham số 
    ''' </summary>
    ''' <param name="args">Tham số</param>
    Private Shared Function GetFormType(ByVal args As String()) As Type
        ' Only the first argument picks the form; any further arguments are ignored here.
        If args.Length > 0 Then
            ' Matching is on the whole switch text, including the leading slash.
            Select Case args(0)
                Case "/DateTimeAttributes"
                    Return GetType(DateTimeAttributesForm)
                Case "/ManageGoTo"
                    Return GetType(ManageGoToForm)
                Case "/FastCleanup"
                    Return GetType(FastCleanupForm)
                Case "/FreeMemory"
                    Return GetType(FreeMemoryForm)
                Case "/Misc"
                    Return GetType(MiscForm)
                Case "/DeleteOnReboot"
                    Return GetType(DeleteOnRebootForm)
                Case "/RunEx"
                    Return GetType(RunExForm)
                Case "/CopyPath"
                    Return GetType(CopyPathForm)
                Case "/HardLink"
                    Return GetType(HardLinkForm)
                Case Else
                    Return GetType(MainForm)
            End Select
        Else
            Return GetType(MainForm)
        End If
    End Function
End Class
