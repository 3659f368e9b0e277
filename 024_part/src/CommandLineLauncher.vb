Friend Class CommandLineLauncher
    Private Shared _context As AppState

    Public Shared ReadOnly Property Context As AppState
        Get
            Return _context
        End Get
    End Property

    Private Shared Sub Tasking_AddTask(ByVal sender As Object, ByVal e As CommandLineArgs)
        Dim FormType As Type = GetFormType(e.a())

        ' GetFormType falls back to MainForm, so an empty or unrecognised switch shows no window
        ' from this handler.
        If FormType IsNot GetType(MainForm) Then
            e.a()
            ClipboardHelper.a(Of Form)(FormType).Show()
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
