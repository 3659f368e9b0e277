''' <summary>
''' Modal error window that shows an exception's source, message and full text, reached through one
''' lazily created shared Instance.
''' </summary>
Friend NotInheritable Class ThreadExceptionDialog

    Private _CErrContent As String

    Private Shared _CesForm As ThreadExceptionDialog

    Public Shared ReadOnly Property Instance() As ThreadExceptionDialog
        Get
            If _CesForm Is Nothing Then
                _CesForm = New ThreadExceptionDialog
            End If

            Return _CesForm
        End Get
    End Property

    Public Sub New()
        Me.InitializeComponent()
        ' The designer label text is kept as a template, so each call fills {0} afresh.
        Me._CErrContent = Me.Label1.Text
    End Sub

    Public Sub ShowException(ByVal e As Exception)
        Me.Label1.Text = Me._CErrContent.Replace("{0}", e.Source)
        Me.Text = e.Message
        Me.TB.Text = e.ToString
        Me.ShowDialog()
    End Sub

    Private Sub BOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BOK.Click
        Me.Close()
    End Sub
End Class
