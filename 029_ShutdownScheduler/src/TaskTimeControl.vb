Imports ShutdownScheduler.c
Imports ShutdownScheduler.c.c

Friend NotInheritable Class TaskTimeControl
    Implements IWizardPage, IMenuVisitor

#Region "Variables"
    Private ReadOnly Validator As New ErrorNotifier
    Private ReadOnly TaskData As TaskSettings
    Public Sub New(Model As TaskSettings)
        InitializeComponent()
        FormRegistry.RegisterVisitor(Me)
        TaskData = Model
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' This runs each time the page is shown, and the empty checks keep the lists from filling
    ''' twice. Setting index 0 raises SelectedIndexChanged, which sets which pickers are enabled.
    ''' </summary>
    Private Sub Focus() Implements IWizardPage.Focus
        'đặt Index mặc định
        If CbBTrigger.SelectedIndex < 0 Then CbBTrigger.SelectedIndex = 0
        'Add những tuần trong tuần vào ListView
        If LVWeek.Items.Count = 0 Then
            ' Item order matters here, because Save uses each item's index as its bit in Week.
            For Each Str As String In Utilities.Messages(2).Split(CChar("|"))
                LVWeek.Items.Add(Str)
            Next
        End If
        'Add những tuần trong tháng vào ListView
        If LVMonth.Items.Count = 0 Then
            ' There are always 31 days. Day n is bit n-1, so day 31 is 2^30 = 1073741824, which
            ' still fits a positive Integer.
            For i As Integer = 1 To 31
                LVMonth.Items.Add(CStr(i))
            Next
        End If
    End Sub

    Private CompletedHandlers As IWizardPage.PageCompletedHandler

    Private Sub AddCompletedHandler(Handler As IWizardPage.PageCompletedHandler) Implements IWizardPage.AddCompletedHandler
        CompletedHandlers = CType([Delegate].Combine(CompletedHandlers, Handler), IWizardPage.PageCompletedHandler)
    End Sub

    Private Sub RemoveCompletedHandler(Handler As IWizardPage.PageCompletedHandler) Implements IWizardPage.RemoveCompletedHandler
        CompletedHandlers = CType([Delegate].Remove(CompletedHandlers, Handler), IWizardPage.PageCompletedHandler)
    End Sub

    ''' <summary>
    ''' Fields are written before the checks below, so they stay changed when this returns False.
    ''' </summary>
    Private Function Save() As Boolean Implements IWizardPage.Save
        With TaskData
            ' đặt ngày thực hiện tác vụ
            .Trigger = CType(CbBTrigger.SelectedIndex, Level)
            'Nếu như chọn tác vụ lịch trình tắt máy vào mỗi khi đăng nhập không thôi thì cảnh báo
            If .Mode = Toggle.Disabled AndAlso .Trigger = Level.Level4 AndAlso MessageBox.Show(Utilities.Messages(5), "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                ' The prompt defaults to No, so only an explicit Yes keeps a logon shutdown.
                Return False
            End If
            .StartTime = DTPTime.Value
            'đặt những tuần khi thực hiện tác vụ
            .Week = 0
            ' Week and Month are cleared first so bits from an earlier Save do not carry over. For
            ' example, checking items 0 and 2 gives 1 Or 4 = 5.
            For Each Item As ListViewItem In LVWeek.CheckedItems
                .Week = CType(.Week Or CUShort(2 ^ Item.Index), Options)
            Next
            'đặt những tháng khi thực hiện tác vụ
            .Month = 0
            For Each Item As ListViewItem In LVMonth.CheckedItems
                .Month = CInt(.Month Or CUInt(2 ^ Item.Index))
            Next
            'Nếu đã chọn hàng tuần nhưng không check ngày thì hiện cảnh báo
            If .Trigger = Level.Level2 AndAlso .Week = 0 Then
                Validator.ShowError(LVWeek, ErrorKind.Empty)
                Return False
            End If
            'Nếu đã chọn hàng tháng nhưng không check ngày thì hiện cảnh báo
            If .Trigger = Level.Level3 AndAlso .Month = 0 Then
                Validator.ShowError(LVMonth, ErrorKind.Empty)
                Return False
            End If
        End With
        Return True
    End Function

    ''' <summary>
    ''' The item order must match Level as Save tests it: index 2 is Level2 (weekly), 3 is Level3
    ''' (monthly) and 4 is Level4 (logon).
    ''' </summary>
    Private Sub CbBTrigger_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbBTrigger.SelectedIndexChanged
        Dim i As Integer = CbBTrigger.SelectedIndex
        'nếu tần suất chạy là mỗi khi đăng nhập thì không cho đặt thời gian
        DTPTime.Enabled = i <> 4
        If i = 0 Then
            DTPTime.CustomFormat = "yyyy-MM-dd , hh:mm tt"
        Else
            DTPTime.CustomFormat = "hh:mm tt"
        End If
        'nếu hàng tuần mới cho phép đặt thời gian vào tuần
        LVWeek.Enabled = i = 2
        'Nếu hàng tháng mới cho đặt thời gian vào tháng
        LVMonth.Enabled = i = 3
    End Sub

    Private Sub RaiseActivated(Message As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Private Sub RaiseDeactivated(Message As ConfigNode) Implements IMenuVisitor.Leave

    End Sub
#End Region

    Public Function GetObjectName() As String Implements IMenuVisitor.GetName
        Return "ShutdownScheduler.TaskTimeControl"
    End Function

End Class
