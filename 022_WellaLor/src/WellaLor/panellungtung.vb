' Holds the designer-generated half of the PanelLungtung user control. It declares the check box,
' buttons, text boxes, labels, group box, two NumberBox fields and the open-file and folder
' dialogs, plus two arrays of Vietnamese message texts and four extra buttons. The field
' initializers run first, then the constructor calls InitializeComponent. Dispose releases the
' designer's component container together with the control.
Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PanelLungtung
    Inherits System.Windows.Forms.UserControl

    'PanelLungtung overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only on an explicit Dispose call, so the container is
        ' released there and not from a finalizer. The Nothing check covers the case where the
        ' designer created no container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call is made whether or not disposing is True, so the UserControl still
        ' releases its own handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the rest of this partial class attach to these controls.
    ''' Assigning a new instance to a field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents CBallpath As System.Windows.Forms.CheckBox
    Friend WithEvents Buti386 As System.Windows.Forms.Button
    Friend WithEvents TBi386 As System.Windows.Forms.TextBox
    Friend WithEvents Butrecoveryconsole As System.Windows.Forms.Button
    Friend WithEvents Lbwrc As System.Windows.Forms.Label
    Friend WithEvents Lbwc As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TBcmd As System.Windows.Forms.TextBox
    Friend WithEvents Butpfd As System.Windows.Forms.Button
    Friend WithEvents Butcmd As System.Windows.Forms.Button
    Friend WithEvents TBpfd As System.Windows.Forms.TextBox
    Friend WithEvents Butpgfok As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Buttemprt As System.Windows.Forms.Button
    ''' <summary>
    ''' Both numeric inputs use the NumberBox type from this namespace rather than a standard
    ''' Windows Forms control.
    ''' </summary>
    Friend WithEvents NUDbmrus As WellaLor.NumberBox
    Friend WithEvents NUDSFCq As WellaLor.NumberBox
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FBD As System.Windows.Forms.FolderBrowserDialog

    ''' <summary>
    ''' Vietnamese help and error texts picked by array index. Chr(13) breaks lines inside a
    ''' message, so inserting or reordering entries changes which text each index refers to.
    ''' </summary>
    Dim str() As String = {"Khi bạn mở một thư mục có chứa tập tin Video và bạn chọn chế độ xem hình thu nhỏ , Windows Explorer sẽ tự mở những file Video để chụp lấy 1 hình thu nhỏ của mỗi file . Việc này sẽ làm chậm việc duyệt thư mục", _
                           "Windows có sẵn tiện ích nén , giải nén , và mở dữ liệu kiểu ZIP , nếu không thích bạn có thể bỏ không dùng", _
                           "SHELL là giao diện của hđh Windows giúp người dùng thao tác với Windows . Mặc định Windows dùng Explorer.exe như là Shell , bạn có thể dùng bất cứ chương trình nào mà giúp bạn dùng Windows tiện hơn . VD : Talisman , Stardock ObjectDock", _
                           "Của Windows là Logonui.exe . Bạn có thể dùng bất cứ tập tin nào mà có thể thay thế logonui.exe . Trên NET có nhiều file như vậy và nó chứa 1 giao diện khác ( ảnh nền ) đẹp hơn , dùng nó bạn sẽ thấy 1 khung cảnh khác khi Logon / Logoff", _
                           "Của Windows là MSGINA.DLL . Tui chẳng biết nó để làm gì . Tốt nhất bạn nên để trống , nếu trục trặc bạn sẽ không khởi động được . Nếu thấy phần này có chữ , bạn nên hỏi Admin khác nếu có", _
                           "Recovery Console là môi trường dòng lệnh với nhiều command giúp bạn phục hồi lại hệ thống nếu nó không khởi động được" + Chr(13) + "Lẽ ra bạn phải chạy nó từ CD WindowsXP", _
                           "Thư mục này không phải" + Chr(13) + "Hoặc nó không chứa những tập tin cần thiết" + Chr(13) + "Bạn thử dùng nguồn khác", _
                           "Bình thường thì chỉ được thực hiện command trong thư mục Windows" + Chr(13) + "Chẳng hạn có thể : delete C:\windows\explorer.exe" + Chr(13) + "Không được : delete C:\boot.ini , hay là : copy system32\config\software software"
                           }
    ''' <summary>
    ''' Prompts and results for patching sfc_os.dll, which keeps a backup named sfc_os_RTbak.dll.
    ''' Entries mix vbLf and Chr(13) for line breaks, and callers depend on the index order.
    ''' </summary>
    Dim sfcs() As String = {"Cái này chỉ mới được kiểm tra trên WindowsXP SP2 và MCE SP2 . Nếu Windows của bạn không được , chương trình sẽ 0 làm gì cả . Đừng xóa tập tin 'sfc_os_RTbak.dll' . Click 'Yes' để tiếp tục", _
             "Chắc bạn đã patch tập tin này rồi" + vbLf + Chr(13) + "Nếu bạn muốn làm lại , click 'YES'", _
             "Xong rồi", _
             "Không có thay đổi nào xảy ra", _
             "Tập tin 'sfc_os.dll' chưa được patch" + vbLf + Chr(13) + "Hoặc bạn đã xóa mất tập tin sfc_os_RTbak.dll"
            }
    ''' <summary>
    ''' These four buttons are created as field initializers, which run before the constructor calls
    ''' InitializeComponent.
    ''' </summary>
    Dim but1 As New Button
    Dim but2 As New Button
    Dim but3 As New Button
    Dim but4 As New Button

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace
