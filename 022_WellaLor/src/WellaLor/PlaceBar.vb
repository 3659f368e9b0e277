' Shows and edits five file-dialog place-bar slots stored as values Place0 to Place4 under the
' policies comdlg32\PlacesBar registry key. On load, detect fills one combo box per slot from the
' registry, or from defaults when the key is absent. OK writes each box back, and reset removes
' the comdlg32 tree and rereads.
Imports Microsoft.Win32
Namespace WellaLor
Public Class PlaceBar

    Dim key As RegistryKey
    Private Sub PlaceBar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The array must be filled before detect, which indexes it.
        a = New ComboBox() {CbBpb0, CbBpb1, CbBpb2, CbBpb3, CbBpb4}
        detect()
    End Sub

    ''' <summary>
    ''' Maps a combo index to its stored number; index 9 stores 8, and index 13 holds -1, meaning
    ''' the value is deleted.
    ''' </summary>
    Private int As Integer() = _
    {
        0, 6, 5, 13, 14, _
        17, 18, 34, 39, 8, _
        46, 53, 55, -1 _
    }

    Private s As String() = _
    {
        "Place0", "Place1", "Place2", "Place3", "Place4" _
    }

    Private a As ComboBox()

    Sub detect()
        key = MD.openkey(MD.policies & "\comdlg32\PlacesBar", False)
        Dim d As Integer
        If key Is Nothing Then
            ' These are combo indices, so 9 stores int(9), which is 8.
            Dim defaults As Integer() = {9, 0, 2, 5, 6}
            For d = 0 To 4
                a(d).SelectedIndex = defaults(d)
            Next
        Else
            Dim o As Object
            Dim x As Integer
            For d = 0 To 4
                ' A missing value returns -1, which matches index 13, as does any unknown number.
                o = key.GetValue(s(d), -1)
                If o.GetType().FullName = "System.String" Then
                    a(d).Text = CType(o, String)
                Else
                    x = Array.IndexOf(int, o)
                    If x = -1 Then
                        a(d).SelectedIndex = 13
                    Else
                        a(d).SelectedIndex = x
                    End If
                End If
            Next
            key.Close()
        End If
    End Sub

    Private Sub ButPbOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPbOK.Click
        key = MD.createkey(MD.policies & "\comdlg32\PlacesBar")
        Dim d As Integer
        For d = 0 To 4
            Try
                ' With no item selected, int(-1) throws, so the catch stores the typed text
                ' instead.
                Dim n As Integer = int(a(d).SelectedIndex)
                If n = -1 Then
                    key.DeleteValue(s(d), False)
                Else
                    key.SetValue(s(d), n)
                End If
            Catch
                key.SetValue(s(d), a(d).Text)
            End Try
        Next
        key.Close()
    End Sub

    Private Sub Butreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butreset.Click
        MD.delkeytree(MD.policies & "\comdlg32")
        detect()
    End Sub
End Class
End Namespace
