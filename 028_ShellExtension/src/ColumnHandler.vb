' Supplies a shell column handler that shows a file's checksum as a single text column, plus
' shared helpers that read and write its settings and its registration in the registry. The shell
' calls GetVolumeInfo first, which caches the size limit and hash method. GetItemDetails describes
' the column, and GetPropertyValue computes each item's checksum from those cached values.
' HandlerKeys opens the per-feature subkeys once, and the Get/Set methods work on the Checksum
' subkey under ColumnHandler.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports MineLor

Friend NotInheritable Class HandlerKeys
    ''' <summary>
    ''' Shared fields initialize in declaration order, so settingsKey must stay above the subkeys
    ''' built from it; CreateSubKey opens each subkey or creates it if absent.
    ''' </summary>
    Private Shared settingsKey As Global.c.f.ApplicationSettings = New Global.c.f.ApplicationSettings(MineLor.WellaLor.ApplicationName.BelvaNia)
    Public Shared ContextMenuHandlerKey As RegistryKey = settingsKey.Key.CreateSubKey("ContextMenuHandler")

    Public Shared ColumnHandlerKey As RegistryKey = settingsKey.Key.CreateSubKey("ColumnHandler")
    Public Shared IconOverlayKey As RegistryKey = settingsKey.Key.CreateSubKey("IconOverlay")
    Public Shared SettingsRoot As RegistryKey = settingsKey.Key
    Private Sub New()
    End Sub
End Class

<ComClass(ColumnHandler.ClassId)> _
Public NotInheritable Class ColumnHandler
    Implements IStorageInfoProvider

    ''' <summary>
    ''' The same GUID appears in ClassIdWithBraces and COLUMN_KEYNAME, so all three must change
    ''' together.
    ''' </summary>
    Public Const ClassId As String = "26121986-0000-0000-0000-000000000021"

    Private Const ERR_CAPTION As String = "WellaLor - Extension"
    Private Const LINK_CAPTION As String = "WellaLor - HardLink"
    Private Const HASH_CAPTION As String = "WellaLor - Checksum"

    Private checksumMaxFileSize As Integer
    Private checksumMethod As HashMethod

    Public Const ClassIdWithBraces As String = "{26121986-0000-0000-0000-000000000021}"
    Private Const COLUMN_KEYNAME As String = "Folder\shellex\ColumnHandlers\{26121986-0000-0000-0000-000000000021}"

    Public Sub New()
        MyBase.New()
    End Sub

    Private Function Initialize(ByRef info As NativePathInfo) As Integer Implements IStorageInfoProvider.GetVolumeInfo
        ' GetItemData reads these cached fields, so changed settings take effect only when this
        ' runs again.
        checksumMaxFileSize = GetMaxFileSize()
        checksumMethod = CType(GetChecksumMethod(), HashMethod)
    End Function

    ''' <summary>
    ''' The one column: a file's checksum, as text.
    ''' </summary>
    Private Function GetColumnInfo(ByVal index As Integer, ByRef info As NativeStreamInfo) As Integer Implements IStorageInfoProvider.GetItemDetails
        ' Only index 0 is described; any higher index returns 1 (S_FALSE), telling the caller
        ' there are no more columns.
        If index > 0 Then Return 1
        info.Column.FormatId = New Guid(ClassId)
        info.ValueType = 8 ' VT_BSTR
        info.Width = 20
        info.State = &H21 ' SHCOLSTATE_TYPE_STR Or SHCOLSTATE_SLOW
        info.Title = "Checksum"
        info.Description = HASH_CAPTION
    End Function

    ''' <summary>
    ''' The checksum of a file no larger than the limit (in MB), by the method chosen; folders
    ''' and larger files have none (S_FALSE).
    ''' </summary>
    Private Function GetItemData(ByRef column As NativeObjectRef, ByRef item As NativePropertyKey, ByRef value As Object) As Integer Implements IStorageInfoProvider.GetPropertyValue
        If column.FormatId <> New Guid(ClassId) OrElse (item.Attributes And 16) <> 0 Then Return 1
        ' The limit is in MB, and multiplying by a Long literal keeps the product from overflowing
        ' Integer. For example, a limit of 10 gives 10,485,760 bytes, so an 11 MB file gets no
        ' value.
        If New IO.FileInfo(item.File).Length > checksumMaxFileSize * 1048576L Then Return 1
        value = FileHash.Compute(item.File, checksumMethod)
    End Function

#Region "COM Registration Functions"

    <ComUnregisterFunction()> _
    Private Shared Sub UnregisterFunction(ByVal t As Type)
        SetColumnHandlerRegistered(False)
    End Sub

#End Region

    Public Shared Function IsColumnHandlerRegistered() As Boolean
        ' ClassesRoot.Name is the hive name, so the result is a full path such as
        ' HKEY_CLASSES_ROOT\Folder\shellex\....
        Return RegistryHelper.KeyExists(Registry.ClassesRoot.Name & "\" & COLUMN_KEYNAME)
    End Function

    Public Shared Sub SetColumnHandlerRegistered(ByVal register As Boolean)
        If register Then
            RegistryHelper.SetSubKeyValue(Registry.ClassesRoot, COLUMN_KEYNAME, "", "BelvaNia.ColumnHandler")
        Else
            ' Passing False makes deleting an absent key a no-op instead of an error.
            Registry.ClassesRoot.DeleteSubKey(COLUMN_KEYNAME, False)
        End If
    End Sub

    Public Shared Function GetMaxFileSize() As Integer
        Return RegistryHelper.GetSubKeyValue(HandlerKeys.ColumnHandlerKey, "Checksum", "MaxFileSize", 10)
    End Function

    Public Shared Sub SetMaxFileSize(ByVal value As Integer)
        RegistryHelper.SetSubKeyValue(HandlerKeys.ColumnHandlerKey, "Checksum", "MaxFileSize", value)
    End Sub

    Public Shared Function GetChecksumMethod() As Integer
        Dim key As RegistryKey = HandlerKeys.ColumnHandlerKey.OpenSubKey("Checksum")
        If key Is Nothing Then
            ' With no Checksum subkey the method falls back to 2, the same default passed to
            ' GetValue.
            Return 2
        End If
        Return RegistryHelper.GetValue(key, "Method", 2, 0, 6)
    End Function

    Public Shared Sub SetChecksumMethod(ByVal value As Integer)
        RegistryHelper.SetSubKeyValue(HandlerKeys.ColumnHandlerKey, "Checksum", "Method", value)
    End Sub

End Class
