''' <summary>
''' Điểm kết nối
''' </summary>
''' <remarks></remarks>
Friend Class Program
    ''' <summary>
    ''' Nothing until Main creates the host. It is never set when Main returns early after a direct
    ''' shutdown.
    ''' </summary>
    Public Shared ReadOnly Property App() As Global.c.f.ApplicationHost
        Get
            Return pApplication
        End Get
    End Property
    Private Shared pApplication As Global.c.f.ApplicationHost
    ''' <summary>
    ''' Created on first access and then reused for the rest of the process.
    ''' </summary>
    Public Shared ReadOnly Property ShutdownApp() As SessionState
        Get
            If pShutdownApp Is Nothing = True Then pShutdownApp = New SessionState
            Return pShutdownApp
        End Get
    End Property
    Private Shared pShutdownApp As SessionState
    <STAThread()> _
    Public Shared Sub Main(ByVal args As String())

        ' Without /Shutdown or /Message, MainForm opens. /Shutdown without /ShowMessage shuts down
        ' at once. Every other combination opens NotifierForm, for example /Message alone or
        ' /Shutdown with /ShowMessage.
        Dim aMode As Type
        ' Kiểm tra tham số truyền vào
        If ArgumentParser.HasSwitch(args, "/Shutdown") = False AndAlso ArgumentParser.HasSwitch(args, "/Message") = False Then
            ' Tiếp tục chương trình bình thường
            aMode = GetType(MainForm)
        Else
            If ArgumentParser.HasSwitch(args, "/Shutdown") = True AndAlso _
                ArgumentParser.HasSwitch(args, "/ShowMessage") = False Then
                ' Chạy thẳng quá trình tắt máy
                ShellHelper.Shutdown(CType(ArgumentParser.GetValue(Of Integer)(args, "/ExitOption", 0), ShutdownFlags))

                ' Returns before any host is created, so no form or application loop runs on this
                ' path.
                Return
            Else
                aMode = GetType(NotifierForm)
            End If
        End If
        Control.CheckForIllegalCrossThreadCalls = False
        ' pApplication is assigned before Run, so App returns the host while it runs.
        pApplication = New Global.c.f.ApplicationHost(args, aMode, MineLor.WellaLor.ApplicationName.ShutdownScheduler)
        pApplication.Run()

    End Sub

End Class
''' <summary>
''' Các hàm tiện ích được chia sẻ
''' </summary>
''' <remarks></remarks>
Friend Module Utilities
    ''' <summary>
    ''' Entries are read by position, so their order must stay fixed. Index 2 holds seven weekday
    ''' names joined by "|", starting with Sunday, ready to be split.
    ''' </summary>
    Public Messages() As String = { _
"Serive Task Scheduler không tồn tại , có thể nó đã bị xóa . Chương trình sẽ không thể tạo tác vụ để chạy theo lịch", _
"Serive Task Scheduler đã bị vô hiệu hoặc bị dừng . Bấm 'Yes' để khởi động service và cho nó chạy lúc khởi động", _
"Chủ nhật|Thứ hai|Thứ ba|Thứ tư|Thứ năm|Thứ sáu|Thứ bảy", _
"Máy tính đang tắt" & ControlChars.NewLine & _
"Hãy lưu những công việc đang làm" & ControlChars.NewLine & _
"Tất cả những thay đổi chưa được lưu sẽ bị mất", _
"Bạn đã chọn kiểu tắt 'Trạng thái chờ Standby' , nhưng không hiện thông báo trước khi tắt , điều này có thể làm bạn không Standby được và hư đĩa cứng" & ControlChars.NewLine & _
"Bạn có muốn tiếp tục ?", _
"Bạn đã chọn tắt máy vào lúc đăng nhập , bạn có thể sẽ không vào được Windows" & ControlChars.NewLine & _
"Bạn có muốn tiếp tục ?", _
"Đã có 1 tác vụ khác mang tên này , bạn hãy chọn 1 tên khác", _
"Bạn cần chọn sẽ làm gì sau khi các tiến trình ngừng chạy"}

    ''' <summary>
    ''' Reads the string and then frees the pointer with FreeCoTaskMem. The pointer must therefore
    ''' come from a CoTaskMem allocation, and the caller must not use it or free it afterwards.
    ''' </summary>
    Public Function ReadUnmanagedString(ByVal pointer As IntPtr) As String
        ' Nhận kết quả
        ReadUnmanagedString = Runtime.InteropServices.Marshal.PtrToStringAuto(pointer)
        Runtime.InteropServices.Marshal.FreeCoTaskMem(pointer)
    End Function
    ''' <summary>
    ''' Each byte becomes two lowercase hex digits. For example, {10, 255} gives "0aff".
    ''' </summary>
    Public Function ToHexString(ByVal bytes() As Byte) As String
        ' Chuỗi rỗng
        If bytes.Length = 0 Then Return ""

        ' Duyệt qua toàn bộ
        With New Text.StringBuilder
            For Each aByte As Byte In bytes
                .Append(aByte.ToString("x").PadLeft(2, "0"c))
            Next
            Return .ToString
        End With

    End Function
    ''' <summary>
    ''' "0aff" gives {10, 255}. An odd-length string such as "0af" makes SplitFixedLength return
    ''' nothing, so the result is empty. A pair that is not hex throws and is also caught as an
    ''' empty array.
    ''' </summary>
    Public Function FromHexString(ByVal hex As String) As Byte()
        Try
            Dim aParts As String() = SplitFixedLength(hex, 2)
            If aParts.Length = 0 Then Return New Byte() {}
            Dim aBytes(aParts.Length - 1) As Byte
            For i As Integer = 0 To aParts.Length - 1
                aBytes(i) = CByte(Convert.ToInt32(aParts(i), 16))
            Next
            Return aBytes
        Catch
            Return New Byte() {}
        End Try

    End Function
    ''' <summary>
    ''' UTF-16 uses two little-endian bytes per character, so each character becomes four hex
    ''' digits. For example, "A" gives "4100".
    ''' </summary>
    Public Function EncodeUnicodeHex(ByVal value As String) As String
        ' Chuỗi rỗng
        If value.Length = 0 Then Return ""

        Return ToHexString(Text.Encoding.Unicode.GetBytes(value))

    End Function
    ''' <summary>
    ''' Reverses EncodeUnicodeHex. Invalid hex gives an empty byte array, which decodes to an empty
    ''' string.
    ''' </summary>
    Public Function DecodeUnicodeHex(ByVal hex As String) As String
        ' Chuỗi rỗng
        If hex.Length = 0 Then Return ""

        Return Text.Encoding.Unicode.GetString(FromHexString(hex))

    End Function

    ''' <summary>
    ''' Without allowShorterLast, a text whose length is not a multiple of length returns an empty
    ''' array. With it, "abcde" split by 2 gives "ab", "cd", "e". Empty text gives an empty array in
    ''' both cases.
    ''' </summary>
    Public Function SplitFixedLength(ByVal text As String, ByVal length As Integer, Optional ByVal allowShorterLast As Boolean = False) As String()
        ' Kiểm tra tính hợp lệ của 1 chuỗi
        If allowShorterLast = False AndAlso text.Length Mod length > 0 Then Return New String() {}

        With New List(Of String)
            For i As Integer = 0 To text.Length - 1 Step length
                .Add(text.Substring(i, Math.Min(length, text.Length - i)))
            Next
            Return .ToArray
        End With

    End Function
    ''' <summary>
    ''' Hashes the UTF-16 bytes of the password with MD5 and returns the 16-byte digest as 32
    ''' lowercase hex digits.
    ''' </summary>
    Public Function HashPassword(ByVal password As String) As String
        ' Dùng thuật toán MD5 để mã hóa
        With New System.Security.Cryptography.MD5CryptoServiceProvider
            Return ToHexString(.ComputeHash(Text.Encoding.Unicode.GetBytes(password)))
        End With
    End Function

End Module
''' <summary>
''' TUỳ chọn tắt máy
''' </summary>
''' <remarks></remarks>
Friend NotInheritable Class ScheduleOptions
    Public _mode As Toggle
    Public _title As String ' Cập nhật title
    Public _password As String
    Public _content As String
    Public _soundFile As String
    Public _time As Integer
    Public _trigger As ShutdownFlags
    Public _silent As Boolean
    ''' <summary>
    ''' The empty constructor leaves the string fields as Nothing and the numeric and Boolean fields
    ''' at zero and False.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
