Imports System.ComponentModel

Namespace c
    ''' <summary>
    ''' What a program's start sets and calls on its host before and at the run.
    ''' </summary>
    Public Interface IApplicationHost
        ''' <summary>
        ''' Without SingleInstance the handlers run once at start, before the main form exists, and
        ''' Cancel keeps it from opening. With SingleInstance they run in the first instance, on
        ''' the UI thread, each time a later instance hands its command line on.
        ''' </summary>
        Delegate Sub StartupHandler(ByVal sender As Object, ByVal e As StartupEventArgs)

        ''' <summary>
        ''' A later start hands its command line to the running instance and exits.
        ''' </summary>
        Property SingleInstance As Boolean
        ReadOnly Property CommandLine As String()
        Sub AddStartupHandler(ByVal handler As StartupHandler)
        ''' <summary>
        ''' Creates the main form and runs it until it closes.
        ''' </summary>
        Sub Run()
    End Interface

    Public Class StartupEventArgs
        Inherits CancelEventArgs

        Private ReadOnly _commandLine As String()

        Public Sub New(ByVal commandLine As String())
            _commandLine = commandLine
        End Sub

        Public ReadOnly Property CommandLine As String()
            Get
                Return _commandLine
            End Get
        End Property
    End Class
End Namespace
