' Presents a results list view and a common-path checkbox as a scan item for a scan host, with a
' results binder attached to that list. A nested comparer sorts shortcuts by full path or target
' path, with its direction set by one shared field.
Imports System.Windows.Forms
Imports ComponentFactory.Krypton.Toolkit
Imports System.Drawing
Namespace BrokenShortcuts
Partial Class BrokenShortcutScannerControl
    Implements IScanItem

#Region "Properties"

    Public ReadOnly Property ListView() As ListView
        Get
            Return LV
        End Get
    End Property

    Public ReadOnly Property CommonPath() As Boolean
        Get
            Return CBCommonPath.Checked
        End Get
    End Property

#End Region


    Private ReadOnly host As ScanHost
    Private WithEvents binder As ResultsBinder
    ''' <summary>
    ''' Shared by every instance and multiplied into each comparison, so 1 sorts ascending, -1
    ''' descending, and the default 0 makes every pair compare equal.
    ''' </summary>
    Private Shared ORDER As Integer


    Public Sub New(ByVal host As ScanHost)
        InitializeComponent()
        ' InitializeComponent must run first so that LV exists. ResultsChanged is then routed to
        ' the method that also implements IScanItem.Leave.
        binder = New ResultsBinder(LV)
        AddHandler binder.ResultsChanged, AddressOf OnScanCompleted
        Me.host = host
    End Sub

    Friend Class ShortcutComparer

        Public Sub New()
        End Sub

        <DebuggerStepThrough()> _
        Public Function CompareByName(ByVal x As ShortcutItem, ByVal y As ShortcutItem) As Integer
            Return ORDER * String.Compare(x.FullPath, y.FullPath, True)
        End Function

        <DebuggerStepThrough()> _
        Public Function CompareByDisplayKey(ByVal x As ShortcutItem, ByVal y As ShortcutItem) As Integer
            Return ORDER * String.Compare(x.TargetPath, y.TargetPath, True)
        End Function
    End Class

#Region "Interface Implements"
    Public Sub OnScanStarted(ByVal entry As ScanEntry) Implements IScanItem.Visit

    End Sub

    Public Sub OnScanCompleted(ByVal entry As ScanEntry) Implements IScanItem.Leave

    End Sub

    Public Function ControlId() As String Implements IScanItem.GetName
        Return "DiskCleaner.BrokenShortcutScannerControl"
    End Function
#End Region


End Class
End Namespace
