Namespace WellaLor
Public Class AutoPlay
    ''' <Xet toan bo registry trong cac hien>
    Dim tam As String
    Dim driveTypeBits, driveBits As String
    'Xet thu tu cac phan tu o day
    'Day trang thai cac drive ko tu dong chay
    Dim driveTypeBoxes() As CheckBox
    'Day trang thai cac drive ko tu dong chay o phia huong dan
    Dim driveBoxes() As CheckBox
    Private Sub AutoRun_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load 'loading form
        driveTypeBoxes = New CheckBox() {CBdt0, CBdt1, CBdt2, CBdt3, CBdt4, CBdt5, CBdt6, CBdt7}
        driveBoxes = New CheckBox() {CBd0, CBd1, CBd2, CBd3, CBd4, CBd5, CBd6, CBd7, CBd8, CBd9, CBd10, CBd11, CBd12, CBd13, CBd14, CBd15, CBd16, CBd17, CBd18, CBd19, CBd20, CBd21, CBd22, CBd23, CBd24, CBd25}
        Dim k As Integer
        Try
            driveTypeBits = doi10_2(ndtar, 8)
        Catch
            ' Only the first byte of a binary value is used.
            Dim tample() As Byte = CType(ndtar, Byte())
            driveTypeBits = doi10_2(tample(0), 8)
        End Try
        For k = 0 To 7
            ' A checked box means the bit is 0. A set bit turns autorun off for that drive type,
            ' so driveTypeBits(7 - k) is bit k.
            driveTypeBoxes(k).Checked = (driveTypeBits(7 - k) = "0")
        Next k
        Try
            driveBits = doi10_2(ndar, 26)
        Catch
            Dim tample() As Byte = CType(ndar, Byte())
            ' Binary value read little-endian: the low 2 bits of byte 3, then bytes 2, 1 and 0,
            ' give 26 bits in all.
            driveBits = doi10_2(tample(3), 2) + doi10_2(tample(2), 8) + doi10_2(tample(1), 8) + doi10_2(tample(0), 8)
        End Try
        For k = 0 To 25
            driveBoxes(k).Checked = (driveBits(25 - k) = "0")
        Next k
    End Sub
    Function doi10_2(ByVal n As Integer, ByVal bit As Integer) As String 'doi so n[0,2^5 -1] sang nhi phan
        'n la so can doi [0,2^5 -1}
        tam = "" 'reset bien tam tranh cong chuoi
        cbin(n)
        For i As Integer = 1 To bit - tam.Length
            tam = "0" & tam
        Next i
        Return tam
    End Function
    Private Sub cbin(ByVal n As Integer) 'doi so n[0,2^5 -1] sang nhi phan
        ' For n <= 0 nothing is added, so the result is all zeros.
        If (n > 0) Then ' n:so can doi sang nhi phan kq tra ve bien tam
            tam = (n Mod 2) & tam
            cbin(n \ 2)
        End If
    End Sub
    Function doi2_10(ByVal s As String) As Integer ' Doi chuoi 26 bit sang 1 so 
        'doi 1 so nhi phan thanh nguyen
        Dim nhan As Integer = 1 ' nhan ancher tinh luy thua
        Dim le As Integer = s.Length ' bit dang xet
        Dim dem As Integer
        For i As Integer = 0 To le - 1
            ' The rightmost character is bit 0, so "101" gives 5.
            If (s(le - 1 - i) = "1") Then dem += nhan
            nhan *= 2
        Next i
        Return dem
    End Function
    Private Sub Butdtar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdtar.Click
        driveTypeBits = ""
        For index = 7 To 0 Step -1
            driveTypeBits += (CInt(driveTypeBoxes(index).Checked)).ToString
        Next index
        ' CInt(True) is -1, so each checked box gives "-1" and each unchecked box gives "0". The
        ' replacements must run in this order: unchecked "0" becomes "1" first, then "-1" becomes
        ' "0". For example, checked then unchecked gives "-10", then "-11", then "01".
        driveTypeBits = driveTypeBits.Replace("0", "1").Replace("-1", "0")
        Try
            ndtar = doi2_10(driveTypeBits)
        Catch ex As Exception
            If ex.GetType().Name = "SecurityException" Or ex.GetType().Name = "UnauthorizedAccessException" Then
                MessageBox.Show(exc)
            Else
                reportbug(Me.Name & "," & sender.name, ex)
                MessageBox.Show(ex.Message)
            End If
        End Try
    End Sub
    Private Sub Butdar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdar.Click
        driveBits = ""
        For index = 25 To 0 Step -1
            driveBits += (CInt(driveBoxes(index).Checked)).ToString
        Next index
        driveBits = driveBits.Replace("0", "1").Replace("-1", "0")
        Try : ndar = doi2_10(driveBits)
        Catch ex As Exception
            If ex.GetType().Name = "SecurityException" Or ex.GetType().Name = "UnauthorizedAccessException" Then
                MessageBox.Show(exc)
            Else
                reportbug(Me.Name & "," & sender.name, ex)
                MessageBox.Show(ex.Message)
            End If
        End Try
    End Sub
    Private Sub Butselectall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butselectall.Click
        For l As Integer = 0 To 25 : driveBoxes(l).Checked = True : Next
    End Sub
    Private Sub Butdeselectall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdeselectall.Click
        For l As Integer = 0 To 25 : driveBoxes(l).Checked = False : Next
    End Sub
    Private Sub Butinvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butinvert.Click
        For l As Integer = 0 To 25 : driveBoxes(l).Checked = Not (driveBoxes(l).Checked) : Next
    End Sub
    'NoDriveTypeAutoRun
    Public Property ndtar() As Object
        Get
            Return Microsoft.Win32.Registry.GetValue(policiesexplorer, "NoDriveTypeAutoRun", 149)
        End Get
        Set(ByVal value As Object)
            ' Writing the getter's default deletes the value instead of storing it.
            If CInt(value) = 149 Then
                delvalue(policiesexplorer, "NoDriveTypeAutoRun")
            Else
                Microsoft.Win32.Registry.SetValue(policiesexplorer, "NoDriveTypeAutoRun", CInt(value))
            End If
        End Set
    End Property
    'NoDriveAutoRun'NoDriveAutoRun
    Public Property ndar() As Object
        Get
            Return My.Computer.Registry.GetValue(policiesexplorer, "NoDriveAutoRun", 0)
        End Get
        Set(ByVal value As Object)
            ' Zero, the getter's default, deletes the value.
            If CInt(value) = 0 Then
                delvalue(policiesexplorer, "NoDriveAutoRun")
            Else
                My.Computer.Registry.SetValue(policiesexplorer, "NoDriveAutoRun", CInt(value))
            End If
        End Set
    End Property
End Class
End Namespace
