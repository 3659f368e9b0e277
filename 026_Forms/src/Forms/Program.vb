Namespace Forms
 Friend NotInheritable Class Program
#Region ""
  ''' <summary>
  ''' Set only in Main before Run, so Host stays Nothing when "/p" is passed.
  ''' </summary>
  Private Shared _host As ApplicationHost

  Public Shared ReadOnly Property Host As ApplicationHost
   Get
    Return _host
   End Get
  End Property

#End Region

#Region ""
  <STAThread()>
  Public Shared Sub Main(ByVal args() As String)
   Dim visible As Boolean
   Dim formType As Type = GetType(MainForm)
   visible = True

   If args.Length > 0 Then
    ' Only the first argument is checked, case-insensitively under the current culture, and "/p"
    ' exits before any host is created.
    If String.Compare(args(0), "/p", StringComparison.CurrentCultureIgnoreCase) = 0 Then
     ' do nothing
     Return
    ElseIf String.Compare(args(0), "/s", StringComparison.CurrentCultureIgnoreCase) = 0 Then
     ' "/s" swaps in ScreenSaverCycleForm and starts the host hidden, while any other argument
     ' keeps the visible MainForm.
     formType = GetType(ScreenSaverCycleForm)
     visible = False
    End If
   End If

   _host = New ApplicationHost(args, formType, MineLor.WellaLor.ApplicationName.ScreenSaverRandomizer)
   _host.WindowBehaviour = DisplayMode.independent_window
   _host.Visible = visible
   _host.Run()
  End Sub

#End Region
 End Class
End Namespace
