Option Strict Off
Option Explicit On

'''<summary>
'''  Lớp tài nguyên chuỗi được định kiểu mạnh, dùng để tra cứu bản địa hóa, vv...
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
Friend Module ShellUiResources
    
    Private resourceMan As Global.System.Resources.ResourceManager
    
    Private resourceCulture As Global.System.Globalization.CultureInfo
    
    '''<summary>
    '''  Trả về thực thể ResourceManager đã được lưu vào bộ nhớ đệm được sử dụng bởi lớp này.
    '''</summary>
    Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            ' Created on first access and reused afterwards. There is no lock, so concurrent first
            ' calls may each build one and the last assignment is kept.
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                ' The base name must match the embedded resource name, or lookups throw
                ' MissingManifestResourceException.
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("RTShellExtUI.Resources", GetType(ShellUiResources).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property
    
    '''<summary>
    '''  Ghi đè thuộc tính CurrentUICulture của thread hiện tại cho tất cả
    '''  các tra cứu tài nguyên sử dụng lớp tài nguyên chuỗi được định kiểu mạnh này.
    '''</summary>
    Friend Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            ' Applies to every later lookup in this module. Nothing means the current thread's
            ' CurrentUICulture is used.
            resourceCulture = value
        End Set
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GoodBitmap() As System.Drawing.Bitmap
        Get
            ' Keys are case-sensitive. A missing key yields Nothing, while a resource of another
            ' type makes CType throw InvalidCastException.
            Dim obj As Object = ResourceManager.GetObject("Good", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
    '''</summary>
    Friend ReadOnly Property ShellCM() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("ShellCM", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property waiting() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("waiting", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property AppIcon() As System.Drawing.Icon
        Get
            Return CType(ResourceManager.GetObject("AppIcon", resourceCulture),System.Drawing.Icon)
        End Get
    End Property
    
    Friend ReadOnly Property AppImage() As System.Drawing.Bitmap
        Get
            Return CType(ResourceManager.GetObject("AppImage", resourceCulture),System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property HardLinkIcon() As System.Drawing.Icon
        Get
            Return CType(ResourceManager.GetObject("HardLinkIcon", resourceCulture),System.Drawing.Icon)
        End Get
    End Property
    
    Friend ReadOnly Property HardLinkBitmap() As System.Drawing.Bitmap
        Get
            Return CType(ResourceManager.GetObject("HardLinkBitmap", resourceCulture),System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend ReadOnly Property DeleteOnReboot_Col() As System.Drawing.Bitmap
        Get
            Return CType(ResourceManager.GetObject("DeleteOnReboot_Col", resourceCulture),System.Drawing.Bitmap)
        End Get
    End Property
End Module
