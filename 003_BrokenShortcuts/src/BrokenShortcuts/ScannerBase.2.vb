Namespace BrokenShortcuts
    ''' <summary>
    ''' The rest of ScannerBase: its state and the members each scanner fills in.
    ''' </summary>
    Partial Friend MustInherit Class ScannerBase
        Protected skipFile As Boolean
        Protected skippedFiles As String()
        Private titleText As String
        Private descriptionText As String
        Private viewControl As Control
        Private isScanning As Boolean
        Private isChecking As Boolean
        Protected isCancelled As Boolean
        Protected totalSize As Long

        Protected MustOverride ReadOnly Property DisplayTitle As String
        Public MustOverride ReadOnly Property ListView As ListView
        ''' <summary>
        ''' Names the scanner in the error log and its settings key.
        ''' </summary>
        Public MustOverride ReadOnly Property Id As String
        Protected MustOverride Function CreateView() As Control
        Protected MustOverride Sub ClearText()
        Protected MustOverride Function ListViewItems() As ListViewItem()
        ''' <summary>
        ''' Deletes the results of the checked rows and takes them off the list.
        ''' </summary>
        Public MustOverride Sub RemoveChecked(ByVal checkedItems As IEnumerable)
        ''' <summary>
        ''' Searches the folders and keeps the results, in their order.
        ''' </summary>
        Protected MustOverride Sub SortResults(ByVal paths As String())

        ''' <summary>
        ''' The global options, as CleanerHost loads and saves them.
        ''' </summary>
        Protected Shared ReadOnly Property Options As CleanerSettings
            Get
                Return CleanerHost.Settings
            End Get
        End Property

        ''' <summary>
        ''' The skipped-file list, as the skip-list dialogs edit it.
        ''' </summary>
        Friend Property dv As String()
            Get
                Return Me.skippedFiles
            End Get
            Set(ByVal value As String())
                Me.skippedFiles = value
            End Set
        End Property
    End Class
End Namespace
