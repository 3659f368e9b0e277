' Shows empty-folder scan results in a list view: a ListViewPresenter wraps resultsList, and its
' ResultsChanged event is routed to ApplyOptions. The control gives callers the list and a
' zero-files choice, and answers the IScanView Visit, Leave and GetName calls, the last with a
' fixed name.
Imports c
#Region "Empty Folder"
Namespace DiskCleaner
Partial Friend NotInheritable Class EmptyFolderScannerControl
    Implements IScanView
#Region " Windows Form Designer generated code "

#End Region

    Private host As EmptyFolderScanner
    ''' <summary>
    ''' Shared by every instance and multiplied into each name comparison, so 1 keeps ascending
    ''' order, -1 reverses it, and the default 0 makes all names compare equal.
    ''' </summary>
    Private Shared sortOrder As Integer

    Private WithEvents scanner As ListViewPresenter

    Friend Class NameComparer
        <DebuggerStepThrough()> _
        Public Function CompareNames(ByVal x As FileNameHolder, ByVal y As FileNameHolder) As Integer
            ' Case is ignored, so with sortOrder -1, "apple" against "Banana" compares negative,
            ' becomes positive, and "Banana" sorts first.
            Return sortOrder * String.Compare(x.FileName, y.FileName, True)
        End Function
    End Class

    Public Sub New(ByVal folderScanner As EmptyFolderScanner)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        pathLabel.LoadTexts()
        pathLabel.ApplyTexts()
        scanner = New ListViewPresenter(resultsList)
        AddHandler scanner.ResultsChanged, AddressOf ApplyOptions

        'Add any initialization after the InitializeComponent() call.
        host = folderScanner


    End Sub
    Public ReadOnly Property ResultsView() As System.Windows.Forms.ListView
        Get
            Return resultsList
        End Get
    End Property
    Public ReadOnly Property ZeroFilesOnly() As Boolean
        Get
            Return zeroFilesRadio.Checked
        End Get
    End Property
    Public Sub RemoveOptions(ByVal e As ScanProgressArgs) Implements IScanView.Leave
    End Sub
    Public Sub ApplyOptions(ByVal e As ScanProgressArgs) Implements IScanView.Visit


    End Sub

    Public Function GetViewName() As String Implements IScanView.GetName
        Return "DiskCleaner.EmptyFolderScannerControl"
    End Function

End Class
End Namespace
#End Region
