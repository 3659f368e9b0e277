Imports System.CodeDom.Compiler
Imports System.Resources
Imports System.Globalization

Namespace Scanning.Localization

    '''<summary>
    '''  Lớp tài nguyên chuỗi kiểu mạnh, chủ yếu là để tra cứu bản dịch.
    '''</summary>
    <GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     DebuggerNonUserCodeAttribute(), HideModuleNameAttribute()> _
    Friend Module Strings

        ''' <summary>
        ''' Created on first use of ResourceManager and reused for every lookup after that.
        ''' </summary>
        Private resourceMan As System.Resources.ResourceManager

        ''' <summary>
        ''' Stays Nothing unless Culture is set. A Nothing culture makes GetString use the thread's
        ''' CurrentUICulture.
        ''' </summary>
        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Trả về thể hiện ResourceManager được lưu từ bộ nhớ cache được sử dụng bởi lớp này.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    ' "DiskCleaner.Resources" must match the embedded resource base name in this
                    ' assembly. Otherwise lookups throw MissingManifestResourceException.
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DiskCleaner.Resources", GetType(Strings).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Ghi đè thuộc tính CurrentUICulture của luồng hiện tại trên tất cả
        '''  lần tra cứu tài nguyên bằng cách sử dụng lớp tài nguyên chuỗi kiểu mạnh này.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Tra cứu một chuỗi được bản địa hóa chứa danh sách các loại tập tin thông dụng.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property CommonFileTypes() As String
            Get
                ' Returns the raw multi-line text. Each scanner splits it into lines itself.
                Return ResourceManager.GetString("CommonFileTypes", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Tra cứu một chuỗi được bản địa hóa chứa danh sách các loại tập tin rác.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property JunkFileTypes() As String
            Get
                Return ResourceManager.GetString("JunkFileTypes", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
