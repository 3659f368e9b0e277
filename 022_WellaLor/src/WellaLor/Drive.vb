Namespace WellaLor
''' <summary>
''' Hides drives in My Computer (NoDrives) and blocks access to drives (NoViewOnDrive): one box
''' per letter, A to Z, each the bit of its letter in the mask.
''' </summary>
Public Class Drive
    Inherits System.Windows.Forms.Form

    Public GB1 As New GroupBox, Lb1 As New Label, GB2 As New GroupBox, Lb2 As New Label
    Friend WithEvents Butok As New System.Windows.Forms.Button
    Private CB1(25), CB2(25) As CheckBox

    Public Sub New()
        GB1.Text = "Dấu ổ đĩa trong My Computer" : GB1.SetBounds(10, 10, 420, 150)
        Lb1.Text = "Những ổ đĩa được chọn sẽ không hiện trong My Computer" : Lb1.SetBounds(10, 18, 400, 20)
        GB2.Text = "Không cho vào ổ đĩa" : GB2.SetBounds(10, 170, 420, 150)
        Lb2.Text = "Những ổ đĩa được chọn sẽ không mở được" : Lb2.SetBounds(10, 18, 400, 20)
        GB1.Controls.Add(Lb1) : GB2.Controls.Add(Lb2)
        For i As Integer = 0 To 25
            CB1(i) = New CheckBox With {.Name = "CB1" & i, .Text = Chr(65 + i), .Bounds = New Rectangle(10 + (i Mod 9) * 45, 42 + (i \ 9) * 30, 42, 24)}
            CB2(i) = New CheckBox With {.Name = "CB2" & i, .Text = Chr(65 + i), .Bounds = CB1(i).Bounds}
            GB1.Controls.Add(CB1(i)) : GB2.Controls.Add(CB2(i))
        Next
        Butok.Text = "OK" : Butok.SetBounds(355, 330, 75, 23)
        Controls.AddRange(New Control() {GB1, GB2, Butok})
        Text = "Drive" : ClientSize = New Size(440, 363)
        FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog : MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
    End Sub

    Private Sub Drive_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim m1 As Integer = nd, m2 As Integer = nvod
        For i As Integer = 0 To 25
            CB1(i).Checked = (m1 And (1 << i)) <> 0
            CB2(i).Checked = (m2 And (1 << i)) <> 0
        Next
    End Sub

    Private Sub Butok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butok.Click
        Dim m1, m2 As Integer
        For i As Integer = 0 To 25
            If CB1(i).Checked Then m1 = m1 Or (1 << i)
            If CB2(i).Checked Then m2 = m2 Or (1 << i)
        Next
        Try
            nd = m1
            nvod = m2
            Close()
        Catch ex As Exception
            If ex.GetType.Name = "SecurityException" Or ex.GetType.Name = "UnauthorizedAccessException" Then
                MessageBox.Show(exc)
            Else
                reportbug(Name & ",Butok", ex)
                MessageBox.Show(ex.Message)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' NoDrives; 0, no drive hidden, deletes the value.
    ''' </summary>
    Public Property nd() As Integer
        Get
            Return getvalue(policiesexplorer, "NoDrives", 0)
        End Get
        Set(ByVal value As Integer)
            If value = 0 Then
                delvalue(policiesexplorer, "NoDrives")
            Else
                Microsoft.Win32.Registry.SetValue(policiesexplorer, "NoDrives", value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' NoViewOnDrive; 0 deletes the value.
    ''' </summary>
    Public Property nvod() As Integer
        Get
            Return getvalue(policiesexplorer, "NoViewOnDrive", 0)
        End Get
        Set(ByVal value As Integer)
            If value = 0 Then
                delvalue(policiesexplorer, "NoViewOnDrive")
            Else
                Microsoft.Win32.Registry.SetValue(policiesexplorer, "NoViewOnDrive", value)
            End If
        End Set
    End Property
End Class
End Namespace
