' Lets the user pick an ordered list of property names from a catalogue list and hands it back as
' a "prop:"-prefixed, semicolon-terminated string. ShowProperties fills the chosen list
' (DetailList) from an incoming string and then opens the form modally. The add, remove and move
' buttons edit DetailList. OK writes that list to Result, but only when it is non-empty. One
' shared form is created on first use of Instance.
Imports System.Text

Namespace App
Friend NotInheritable Class ShellInfoTipSelectorForm
    Implements IPanelHost

#Region "Singleton"
    Public Shared ReadOnly Property Instance As ShellInfoTipSelectorForm
        Get
            ' The Static local survives between calls, so the form is built on first access and
            ' the same form is returned after that.
            Static m_instance As ShellInfoTipSelectorForm = Nothing
            If m_instance Is Nothing Then
                m_instance = New ShellInfoTipSelectorForm
            End If
            Return m_instance
        End Get
    End Property

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        KCTC1.LoadTexts()
        KCTC1.ApplyTexts()

        Global.Shell.FormRegistry.RegisterVisitor(Me)
        Global.Shell.FormRegistry.FormProcessing(Me)

    End Sub

#End Region

    Public Function ShowProperties(ByVal s As String) As DialogResult

        DetailList.Items.Clear()
        ' Input without the prefix leaves the chosen list empty; "abc" shows nothing.
        If s.StartsWith("prop:", System.StringComparison.CurrentCultureIgnoreCase) Then
            ' Substring(5) strips the five-character "prop:", so "prop:a;b" passes "a;b" to the
            ' split.
            Dim l As String() = Global.Shell.ListViewHelper.Split(s.Substring(5), ";"c)
            For Each item As String In l
                ' A name with no match in LV1 is still kept, shown in red, so unknown names
                ' survive a round trip.
                If Not checklv(item) Then
                    DetailList.Items.Add(item).ForeColor = Color.Red
                End If
            Next
        End If

        Return ShowDialog()
    End Function

    ''' <summary>
    ''' Adds a clone of the first case-insensitive match in LV1, because a ListViewItem can belong
    ''' to only one ListView.
    ''' </summary>
    Private Function checklv(item As String) As Boolean
        For Each lvitem As ListViewItem In LV1.Items
            If String.Compare(lvitem.Text, item, True) = 0 Then
                DetailList.Items.Add(lvitem.Clone())
                Return True
            End If
        Next
        Return False
    End Function

    Public Result As String

    Private Sub doneClick(sender As Object, e As EventArgs) Handles ButOK.Click
        ' With nothing chosen, OK does nothing: the dialog stays open and Result keeps its old
        ' value.
        If DetailList.Items.Count = 0 Then Return

        Dim sb As New StringBuilder
        sb.Append("prop:")
        For Each lvitem As ListViewItem In DetailList.Items
            ' Each name gets a trailing ";", so items a and b give "prop:a;b;".
            sb.Append(lvitem.Text + ";")
        Next
        Result = sb.ToString()
        DialogResult = DialogResult.OK
    End Sub

    Private Sub KCTC1_Cancel(sender As Object, e As EventArgs) Handles ButCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub LV1_DoubleClick(sender As Object, e As EventArgs) Handles LV1.DoubleClick, ButAdd.Click

        For Each lvitem As ListViewItem In LV1.SelectedItems
            ' Items already in DetailList can be added again, so duplicates are possible.
            DetailList.Items.Add(lvitem.Clone())
        Next
    End Sub

    Private Sub LV2_DoubleClick(sender As Object, e As EventArgs) Handles DetailList.DoubleClick, ButDel.Click

        For Each lvitem As ListViewItem In DetailList.SelectedItems
            lvitem.Remove()
        Next
    End Sub


    Private Sub KCTC1_Down(sender As Object, e As EventArgs) Handles DownButton.Click
        ' Only the first selected item moves, one position.
        c.ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(DetailList, c.MoveDirection.Down)
    End Sub

    Private Sub KCTC1_Up(sender As Object, e As EventArgs) Handles UpButton.Click
        c.ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(DetailList, c.MoveDirection.Up)
    End Sub

    Private Sub languhChanged(lang As PanelState) Implements IPanelHost.Leave
    End Sub

    Private Sub beforelanguhChanged(lang As PanelState) Implements IPanelHost.Visit
    End Sub

    Private Function getFormId() As String Implements IPanelHost.GetName
        Return "WellaLor.ShellInfoTipSelectorForm"
    End Function
End Class
End Namespace
