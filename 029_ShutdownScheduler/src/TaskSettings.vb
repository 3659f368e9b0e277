''' <summary>
''' What the wizard's pages, and the process monitor's options, gather for one task: the action
''' (shut down or show a message) with its window, the schedule, the account and the task's name.
''' </summary>
Friend NotInheritable Class TaskSettings
    ''' <summary>
    ''' Disabled shuts down, Enabled shows a message.
    ''' </summary>
    Public Mode As Toggle
    ''' <summary>
    ''' How Windows is left (log off, shut down, ..., with Force).
    ''' </summary>
    Public Message As ShutdownFlags
    ''' <summary>
    ''' A warning window counts down before the shutdown.
    ''' </summary>
    Public UseNotifier As Boolean
    Public ShutdownTitle As String
    ''' <summary>
    ''' The warning's text.
    ''' </summary>
    Public ShutdownPassword As String
    Public ShutdownTime As Integer
    ''' <summary>
    ''' The password that cancels the shutdown, as typed.
    ''' </summary>
    Public ShutdownContent As String
    Public RunTitle As String
    ''' <summary>
    ''' The message's text.
    ''' </summary>
    Public RunPassword As String
    Public RunTime As Integer
    ''' <summary>
    ''' A sound plays while the window shows: SoundFile, or the built-in alarm when it is empty.
    ''' </summary>
    Public Silent As Boolean
    Public SoundFile As String
    Public TaskName As String
    Public TaskComment As String
    Public Hidden As Boolean
    Public ShowAfterCreate As Boolean
    Public Trigger As Level
    Public StartTime As Date
    Public Week As Options
    ''' <summary>
    ''' The days of the month, day n as bit n-1.
    ''' </summary>
    Public Month As Integer
    Public IsRunWhenUserLogged As Boolean
    Public UserName As String
    Public Password As String
End Class
