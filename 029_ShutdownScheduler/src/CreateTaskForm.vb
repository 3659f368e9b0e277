''' <summary>
''' Hiển thị wizard để tạo nhiệm vụ tắt máy
''' </summary>
''' <remarks></remarks>
Partial Friend NotInheritable Class CreateTaskForm
    Inherits BaseForm
    ''' <summary>
    ''' Wizard that holds the four page controls. It is declared WithEvents so that SaveTask can
    ''' handle its Finished event.
    ''' </summary>
    Private WithEvents pUI As WizardNavigator
    ''' <summary>
    ''' A single settings object is created in the constructor and passed to every page. The pages
    ''' fill in this same instance, and SaveTask, ApplyTrigger and BuildArguments later read from
    ''' it.
    ''' </summary>
    Private pOptions As TaskSettings
    ''' <summary>
    ''' Set after the first load so that another OnLoad does not start the wizard again. pUI is also
    ''' built only while it is still Nothing.
    ''' </summary>
    Private pShown As Boolean

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        CommandBar1.LoadTexts()
        CommandBar1.ApplyTexts()

        If pShown = False Then
            ' Tạo giao diện và gắn mấy thứ này vào
            If pUI Is Nothing Then
                ' Pages are added in wizard order: information, time, run-as, then name. The name
                ' page ends up at index 3, which ButNext_Click checks.
                pUI = New WizardNavigator(Me, New Point(0, 10))
                pUI.AddPage(New TaskInformationControl(pOptions))
                pUI.AddPage(New TaskTimeControl(pOptions))
                pUI.AddPage(New RunAsSettingsControl(pOptions))
                pUI.AddPage(New TaskNameControl(pOptions))
            End If
            ' Vẽ các giao diện
            pUI.Start()
            pShown = True
        End If
        ' Runs on every load, after the wizard has started and before the base OnLoad.
        FormRegistry.FormProcessing(Me)

        MyBase.OnLoad(e)
    End Sub
    Private Sub ButNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButNext.Click
        ' The label is chosen from the index reached after moving forward. Index 3, the fourth and
        ' last page added, shows Finish, and any other index shows Next.
        pUI.Next()
        ' The texts come from the common texts, as the other buttons' do.
        If pUI.CurrentIndex = 3 Then
            MineLor.CommonTextProvider.SetText(ButNext, MineLor.CommonText.Finish)
        Else
            MineLor.CommonTextProvider.SetText(ButNext, MineLor.CommonText.[Next])
        End If
    End Sub
    Private Sub ButBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButBack.Click
        ' After moving back there is always a later page, so the label goes back to Next.
        pUI.Previous()

        MineLor.CommonTextProvider.SetText(ButNext, MineLor.CommonText.[Next])
    End Sub
    Private Sub ButCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        ' Cancel only reloads the command bar texts. Nothing in this handler closes the form.
        CommandBar1.LoadTexts()
    End Sub
#Region "   Declare Variable   "
    Public Sub New()
        ' The options are created before InitializeComponent, so they already exist when OnLoad
        ' hands them to the pages.
        pOptions = New TaskSettings
        InitializeComponent()
    End Sub
#End Region
    ' Lưu options vào danh sách tác vụ chạy và tắt wizard
    Private Sub SaveTask() Handles pUI.Finished
        ' Handles the wizard's Finished event. It fills a task from pOptions, adds the option
        ' flags and the trigger, and then closes the form with an OK result.
        Dim aCreator As TaskDefinition
        Dim aOption As OptionFlags

        With pOptions
            aCreator = Program.ShutdownApp.b(.TaskName)
            aCreator.a(CObj("WellaLor"))
            ' The task runs this same executable. The switches from BuildArguments decide which
            ' path Program.Main takes.
            aCreator.e(System.Reflection.Assembly.GetExecutingAssembly.Location)
            aCreator.a(BuildArguments())
            aCreator.b(.TaskComment)
            aCreator.d("WellaLor - Shutdown Scheduler")
            aCreator.c(IO.Path.GetDirectoryName(aCreator.c()))
            aCreator.a(.UserName, .Password)
            aCreator.a(System.Diagnostics.ProcessPriorityClass.High)

            ' Xét các option
            If .Hidden = True Then
                ' aOption starts at its default of zero, so only the settings that are switched on
                ' are ORed into it.
                aOption = aOption Or OptionFlags.Flag512
            End If
            If .IsRunWhenUserLogged = True Then
                aOption = aOption Or OptionFlags.Flag8192
            End If
            aCreator.a(aOption)

            ' Lắp trigger vào
            ApplyTrigger(aCreator)
            aCreator.f(.TaskName)
            If .ShowAfterCreate = True Then
                aCreator.kj()
            End If

        End With
        ' Setting OK before Close lets the caller tell a finished wizard apart from one that was
        ' closed some other way.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub
    Private Sub ApplyTrigger(ByVal task As TaskDefinition)
        ' The time of day comes from the hour and minute of StartTime, converted to UShort. The
        ' Trigger level then chooses the step and any extra values.
        Dim aTrigger As TriggerDefinition = task.kl()

        With pOptions
            ' The run starts on the chosen date (the picker shows it for a single run).
            aTrigger.b(.StartTime)
            aTrigger.f(CUShort(.StartTime.Hour))
            aTrigger.gt(CUShort(.StartTime.Minute))

            ' Xét lần chạy đầu tiên
            Select Case .Trigger
                Case Level.Level0
                    ' Once . Lưu 1 dòng khi đã là 1 lần chạy gần nhất
                    aTrigger.a([Step].Step0)
                Case Level.Level1
                    ' Daily . Cũng có 1 trigger như Once
                    aTrigger.a([Step].Step1)
                    aTrigger.b(1US)
                Case Level.Level2
                    ' Weekly . Lưu từng ngày .
                    aTrigger.a([Step].Step2)
                    aTrigger.a(1US, CUShort(.Week))
                Case Level.Level3
                    ' Monthly . Lưu từng ngày 
                    aTrigger.a([Step].Step3)
                    ' The month value comes from the settings, but the second value is always 4095
                    ' cast to ControlFlags.
                    aTrigger.a(CUInt(.Month), CType(4095US, ControlFlags))
                Case Level.Level4
                    ' Level4 sets only the step. A Trigger value outside Level0 to Level4 sets no
                    ' step at all before the final call.
                    aTrigger.a([Step].Step7)
            End Select
        End With
        aTrigger.kr()

    End Sub

    ''' <summary>
    ''' Every switch is appended with a leading space, so the result starts with a space. For
    ''' example, Enabled mode with RunTime 30 and empty title and content gives " /Message /Title:
    ''' /Content: /Time:30". A Mode other than the two cases adds only the sound switches.
    ''' </summary>
    Private Function BuildArguments() As String
        Dim aResult As New System.Text.StringBuilder

        With pOptions
            Select Case .Mode
                Case Toggle.Disabled
                    aResult.Append(" /Shutdown")
                    ' The Message value is written as its integer. Main reads it back through
                    ' /ExitOption as ShutdownFlags.
                    aResult.Append(" /ExitOption:" & CStr(CInt(.Message)))
                    ' Tắt kèm 1 số option khác
                    If .UseNotifier Then
                        aResult.Append(" /ShowMessage")
                        ' Title and content go through EncodeUnicodeHex, so the command line
                        ' carries only hex digits. The password is stored only as an MD5 hex
                        ' digest.
                        aResult.Append(" /Title:" & Utilities.EncodeUnicodeHex(.ShutdownTitle))
                        aResult.Append(" /Content:" & Utilities.EncodeUnicodeHex(.ShutdownPassword))
                        ' The /Password switch is added only when the text is not empty.
                        If .ShutdownContent.Length > 0 Then
                            aResult.Append(" /Password:" & Utilities.HashPassword(.ShutdownContent))
                        End If
                        aResult.Append(" /Time:" & .ShutdownTime)
                    End If

                Case Toggle.Enabled
                    aResult.Append(" /Message")
                    aResult.Append(" /Title:" & Utilities.EncodeUnicodeHex(.RunTitle))
                    aResult.Append(" /Content:" & Utilities.EncodeUnicodeHex(.RunPassword))
                    aResult.Append(" /Time:" & .RunTime)
            End Select
            If .Silent Then
                aResult.Append(" /Sound")
                If .SoundFile.Length > 0 Then
                    ' The sound file path is wrapped in quotes so that spaces in it stay part of
                    ' one argument.
                    aResult.Append(" /SoundFile:""" & .SoundFile & """")
                End If
            End If

        End With

        Return aResult.ToString

    End Function
End Class
