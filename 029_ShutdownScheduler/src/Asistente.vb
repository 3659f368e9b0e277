''' <summary>
''' Shows one page at a time inside the owner form, in the order the pages were added. Call
''' Start before Next, Previous or Last.
''' </summary>
Friend NotInheritable Class WizardNavigator
    Private pages As New List(Of IWizardPage)()

    Private ownerForm As Form
    Private pageLocation As Point
    ''' <summary>
    ''' -1 means Start has not run yet, so CurrentPage is Nothing.
    ''' </summary>
    Private pageIndex As Integer = -1
    Public Event MovedNext As NextHandler
    Public Event MovedBack As BackHandler
    Public Event Finished As FinishHandler

    Public Delegate Sub BackHandler()
    Public Delegate Sub NextHandler()
    Public Delegate Sub FinishHandler()
    Public Sub New(ByVal formulario As Form, ByVal ubicacion As Point)
        ownerForm = formulario
        pageLocation = ubicacion
    End Sub

    Public ReadOnly Property CurrentPage As IWizardPage
        Get
            If pageIndex = -1 Then Return Nothing
            Return pages(pageIndex)
        End Get
    End Property

    Public ReadOnly Property CurrentIndex As Integer
        Get
            Return pageIndex
        End Get
    End Property
    ''' <summary>
    ''' Every page must be a Control or these casts throw. Pages start hidden so only the
    ''' current page shows.
    ''' </summary>
    Public Sub AddPage(ByVal pagina As IWizardPage)
        CType(pagina, Control).Visible = False
        pages.Add(pagina)

        pagina.AddCompletedHandler(AddressOf OnPageCompleted)
        CType(pagina, Control).Location = pageLocation
        ownerForm.Controls.Add(CType(pagina, Control))
    End Sub

    Public Sub Start()
        pageIndex = 0
        CType(CurrentPage, Control).Visible = True

        ' The call gives the first page a chance to update itself when shown.
        CurrentPage.Focus()
    End Sub

    Public Sub [Next]()
        ' On the last page a passing check raises Finished instead of moving on.
        If pageIndex = (pages.Count - 1) AndAlso CurrentPage.Save() Then
            RaiseEvent Finished()
        ElseIf CurrentPage.Save() Then

            CType(CurrentPage, Control).Visible = False
            pageIndex = pageIndex + 1
            CType(CurrentPage, Control).Visible = True
            RaiseEvent MovedNext()
            ' As in Start, the newly shown page updates itself.
            CurrentPage.Focus()

        End If
    End Sub

    Public Sub Previous()

        ' On the first page, or before Start, nothing happens and MovedBack is not raised.
        If pageIndex > 0 Then
            CType(CurrentPage, Control).Visible = False
            pageIndex = pageIndex - 1
            CType(CurrentPage, Control).Visible = True
            RaiseEvent MovedBack()
        End If

    End Sub

    ''' <summary>
    ''' Needs Start first. Before it, CurrentPage is Nothing and the first line throws. No
    ''' event is raised and no check runs.
    ''' </summary>
    Public Sub Last()
        CType(CurrentPage, Control).Visible = False
        pageIndex = pages.Count - 1
        CType(CurrentPage, Control).Visible = True
    End Sub

    ''' <summary>
    ''' A page that signals Completed goes through the same checks as Next.
    ''' </summary>
    Private Sub OnPageCompleted(ByVal pagina As IWizardPage)
        [Next]()
    End Sub

End Class

Friend Interface IWizardPage
    Sub AddCompletedHandler(ByVal handler As PageCompletedHandler)
    Sub RemoveCompletedHandler(ByVal handler As PageCompletedHandler)
    ''' <summary>
    ''' Checks the page's input and stores it in the task; False keeps the wizard on the page.
    ''' </summary>
    Function Save() As Boolean
    ''' <summary>
    ''' Fills the page's defaults when it is shown.
    ''' </summary>
    Sub Focus()

    Delegate Sub PageCompletedHandler(ByVal pagina As IWizardPage)
End Interface
