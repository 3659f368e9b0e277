' Hosts a list of scan results for a scan host. The constructor wraps the designer ListView in a
' ListViewPresenter and keeps the host. Through IScanView it exposes that list, the common-path
' checkbox state and a fixed module name. The nested comparer orders shortcut items
' case-insensitively by group text or directory name.
Namespace DiskCleaner
Partial Class BrokenShortcutScannerControl
    Implements IScanView

    Private WithEvents PT As ListViewPresenter
    Private iMain As ScanHost

    Sub New(ByVal iMainForm As ScanHost)
        InitializeComponent()
        ' This runs after InitializeComponent, which creates the designer controls, so LV exists
        ' when the presenter wraps it.
        PT = New ListViewPresenter(LV)
        iMain = iMainForm
    End Sub

    Public ReadOnly Property LList() As ListView Implements IScanView.LList
        Get
            Return LV
        End Get
    End Property

    Public ReadOnly Property lSelected() As Boolean Implements IScanView.lSelected
        Get
            Return CBCommonPath.Checked
        End Get
    End Property


    Public Sub ShowProgress(ByVal desc As ScanProgressArgs) Implements IScanView.ShowProgress
    End Sub

    ''' <summary>
    ''' This is wired through the WithEvents field PT, so it runs whenever the presenter raises
    ''' ResultReady.
    ''' </summary>
    Public Sub ShowResult(ByVal desc As ScanProgressArgs) Handles PT.ResultReady
    End Sub

    Public Function GetModuleName() As String Implements IScanView.GetModuleName
        Return "DiskCleaner.BrokenShortcutScannerControl"
    End Function

    Friend Class ShortcutComparer

        ''' <summary>
        ''' SortOrder multiplies each comparison result. With 1 the order is ascending, with -1 it
        ''' is reversed, and with 0 all items compare equal. For example, comparing "apple" with
        ''' "Banana" gives a negative result, and -1 flips it, so "Banana" sorts first.
        ''' </summary>
        Public SortOrder As Integer

        <System.Diagnostics.DebuggerStepThrough()> _
        Public Function CompareByName(ByVal left As ShortcutItem, ByVal right As ShortcutItem) As Integer
            Return SortOrder * String.Compare(left.GroupItem.Text, right.GroupItem.Text, True)
        End Function

        <System.Diagnostics.DebuggerStepThrough()> _
        Public Function CompareByPath(ByVal left As ShortcutItem, ByVal right As ShortcutItem) As Integer
            Return SortOrder * String.Compare(left.dirName, right.dirName, True)
        End Function

    End Class
End Class
End Namespace
