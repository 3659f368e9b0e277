Imports System.IO

''' <summary>
''' The folders the system's screen savers are found in, and this program as a screen saver.
''' </summary>
Friend NotInheritable Class Constants
    Private Sub New()
    End Sub

    ''' <summary>
    ''' The Windows folder, as the windir variable names it.
    ''' </summary>
    Public Shared ReadOnly Property WindowsFolder As String
        Get
            Return Environment.GetEnvironmentVariable("windir")
        End Get
    End Property

    Public Shared ReadOnly Property SystemFolder As String
        Get
            Return Path.Combine(WindowsFolder, "System32")
        End Get
    End Property

    ''' <summary>
    ''' This program installed as the system's screen saver, in the system folder.
    ''' </summary>
    Public Shared ReadOnly Property DefaultScreenSaverPath As String
        Get
            Return Path.Combine(SystemFolder, "ScreenSaverRandomizer.scr")
        End Get
    End Property
End Class
