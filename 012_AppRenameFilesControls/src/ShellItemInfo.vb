' Wraps one file-system path so shell detail values can be read for it. The constructor records
' existence, the directory flag and the parent folder. It then builds an absolute item ID list and
' binds to the parent's IShellFolder2, keeping the item's ID relative to that parent. Each
' property reads its value lazily with GetDetailsEx through a CheckColumnValue overload, keyed by
' a PropertyKeys entry, and caches it in a backing field whose sentinel (-1 or Nothing) means not
' yet read. GetColumnTitle caches column text per index, and Dispose frees the ID list and the
' folder, so all reads must come before Dispose.
Imports System.IO.Path
Imports System.Runtime.InteropServices

''' <summary>
''' Represents the Information we need for use the ShellFolder detail
''' methods to request extended properties from the OS
''' </summary>
''' <remarks>
''' Required so we can extract out the data associated with the BindToParent method
''' </remarks>
Partial Friend NotInheritable Class ShellItemInfo
    Implements IDisposable

    ''' <summary>
    ''' Parent folder from SHBindToParent; every query below checks it for Nothing first and
    ''' otherwise leaves the cached default.
    ''' </summary>
    Private shellFolder2 As ShellFolderInterface
    ''' <summary>
    ''' Absolute item ID list from ILCreateFromPath, owned by this object and freed in
    ''' ReleaseResources.
    ''' </summary>
    Private Reference As IntPtr
    ''' <summary>
    ''' Points into Reference, so it is usable only while Reference has not been freed.
    ''' </summary>
    Private shellFolder_pidl As IntPtr
    Public FullPath As String
    Public ParentFolder As String
    Public IsDirectory As Boolean
    Public Exists As Boolean


    Public Sub New(ByVal Path As String)
        FullPath = Path
        Exists = PathNative.PathFileExists(Path)
        IsDirectory = PathNative.PathIsDirectory(Path)
        Try
            ' GetDirectoryName can throw on a malformed path; ParentFolder then stays Nothing
            ' instead of failing the constructor.
            ParentFolder = GetDirectoryName(Path)
        Catch
        End Try

        ' The absolute list must exist first, because SHBindToParent splits it into the parent
        ' folder and the last, relative ID.
        Reference = ShellNative.ILCreateFromPath(Path)
        ' shellFolder_pidl - relative pidl for the file/folder, relative the the parent folder, 
        ShellNative.SHBindToParent(Reference, Global.Shell.Interop.NativeGuids.IID_IShellFolder2, shellFolder2, shellFolder_pidl)
    End Sub
#Region "RowColumn"

    ''' <summary>
    ''' Nothing means not yet read. A String result is used as is, and for a String array the first
    ''' element is taken, e.g. {"Ann", "Bob"} gives "Ann". Any other type, an empty array (its
    ''' exception is swallowed) or a missing folder leaves Nothing. That Nothing is then turned into
    ''' "", so the shell is not asked again on later reads.
    ''' </summary>
    Private Sub CheckColumnValue(ByRef newkey As PropertyKey, ByRef mystring As String)
        If mystring Is Nothing Then
            Dim result_obj As New Object()
            If shellFolder2 IsNot Nothing Then shellFolder2.GetDetailsEx(shellFolder_pidl, newkey, result_obj)

            Try
                If Not TypeOf result_obj Is String Then
                    If TypeOf result_obj Is String() Then
                        mystring = DirectCast(result_obj, String())(0)
                    End If
                Else
                    mystring = DirectCast(result_obj, String)
                End If
            Catch
            End Try

            If mystring Is Nothing Then
                mystring = ""
            End If
        End If
    End Sub

    Private Sub CheckColumnValue(ByRef newkey As PropertyKey, ByRef mylong As Long)
        ' result_obj is seeded with the current value, and whatever GetDetailsEx leaves in it goes
        ' through CLng. This overload has no Try, so a value CLng cannot convert raises an
        ' exception in the property getter.
        If mylong = -1 AndAlso shellFolder2 IsNot Nothing Then
            Dim result_obj As Object = mylong
            shellFolder2.GetDetailsEx(shellFolder_pidl, newkey, result_obj)
            mylong = CLng(result_obj)
        End If
    End Sub

    Private Sub CheckColumnValue(ByRef newkey As PropertyKey, ByRef myint As Integer)
        If myint = -1 AndAlso shellFolder2 IsNot Nothing Then
            Dim result_obj As Object = myint
            shellFolder2.GetDetailsEx(shellFolder_pidl, newkey, result_obj)
            myint = CInt(result_obj)
        End If
    End Sub

    Private Sub CheckColumnValue(ByRef newkey As PropertyKey, ByRef mydate As Date)
        ' For Date, Nothing is Date.MinValue, so this compares against the default date to decide
        ' whether to query.
        If mydate = Nothing AndAlso shellFolder2 IsNot Nothing Then
            Dim result_obj As Object = mydate
            shellFolder2.GetDetailsEx(shellFolder_pidl, newkey, result_obj)
            mydate = CDate(result_obj)
        End If
    End Sub

    Public ReadOnly Property Size() As Long
        Get
            CheckColumnValue(PropertyKeys.SizeKey, _size)
            Return _size
        End Get
    End Property
    ''' <summary>
    ''' Starts at -1, the marker the Long and Integer overloads treat as not yet read; the other
    ''' numeric backing fields follow the same rule.
    ''' </summary>
    Private _size As Long = -1


    Public ReadOnly Property DateModified() As Date
        Get
            CheckColumnValue(PropertyKeys.ModifiedKey, _date_modified)
            Return _date_modified
        End Get
    End Property
    Private _date_modified As Date = Nothing


    Public ReadOnly Property DateCreated() As Date
        Get
            CheckColumnValue(PropertyKeys.CreatedKey, _date_created)
            Return _date_created
        End Get
    End Property
    Private _date_created As Date = Nothing


    Public ReadOnly Property DateAccessed() As Date
        Get
            CheckColumnValue(PropertyKeys.AccessedKey, _date_accessed)
            Return _date_accessed
        End Get
    End Property
    Private _date_accessed As Date = Nothing


    Public ReadOnly Property Name() As String
        Get
            CheckColumnValue(PropertyKeys.NameKey, _name)
            Return _name
        End Get
    End Property
    ''' <summary>
    ''' String fields start as Nothing; after one read they hold at least "" and are not queried
    ''' again.
    ''' </summary>
    Private _name As String = Nothing


    Public ReadOnly Property ItemType() As String
        Get
            CheckColumnValue(PropertyKeys.TypeNameKey, _type)
            Return _type
        End Get
    End Property
    Private _type As String = Nothing


    Public ReadOnly Property OwnerName() As String
        Get
            CheckColumnValue(PropertyKeys.OwnerKey, _owner)
            Return _owner
        End Get
    End Property
    Private _owner As String = Nothing


    Public ReadOnly Property Comment() As String
        Get
            CheckColumnValue(PropertyKeys.CommentKey, _comment)
            Return _comment
        End Get
    End Property
    Private _comment As String = Nothing


    Public ReadOnly Property Author() As String
        Get
            CheckColumnValue(PropertyKeys.AuthorKey, _author)
            Return _author
        End Get
    End Property
    Private _author As String = Nothing


    Public ReadOnly Property Title() As String
        Get
            CheckColumnValue(PropertyKeys.TitleKey, _title)
            Return _title
        End Get
    End Property
    Private _title As String = Nothing


    Public ReadOnly Property Copyright() As String
        Get
            CheckColumnValue(PropertyKeys.CopyrightKey, _copyright)
            Return _copyright
        End Get
    End Property
    Private _copyright As String = Nothing


    Public ReadOnly Property Keywords() As String
        Get
            CheckColumnValue(PropertyKeys.KeywordsKey, _keywords)
            Return _keywords
        End Get
    End Property
    Private _keywords As String = Nothing


    Public ReadOnly Property Company() As String
        Get
            CheckColumnValue(PropertyKeys.CompanyKey, _company)
            Return _company
        End Get
    End Property
    Private _company As String = Nothing


    Public ReadOnly Property Subject() As String
        Get
            CheckColumnValue(PropertyKeys.SubjectKey, _subject)
            Return _subject
        End Get
    End Property
    Private _subject As String = Nothing


    Public ReadOnly Property Category() As String
        Get
            CheckColumnValue(PropertyKeys.CategoryKey, _category)
            Return _category
        End Get
    End Property
    Private _category As String = Nothing


    Public ReadOnly Property Rating() As Integer
        Get
            CheckColumnValue(PropertyKeys.RatingKey, _rating)
            Return _rating
        End Get
    End Property
    Private _rating As Integer = -1


    Public ReadOnly Property Duration() As Long
        Get
            CheckColumnValue(PropertyKeys.DurationKey, _duration)
            ' Integer division turns 100-nanosecond units into whole seconds, e.g. 1,234,567,890
            ' becomes 123; an unread -1 yields 0.
            Return _duration \ 10000000 ' TimeSpan ticks in 100-nanosecond intervals (1 ms = 10,000 ticks and 1e9 ns = 1 sec) 
        End Get
    End Property
    Private _duration As Long = -1


    Public ReadOnly Property SizeOnDisk() As Long
        Get
            CheckColumnValue(PropertyKeys.SizeOnDiskKey, _size_on_disk)
            Return _size_on_disk
        End Get
    End Property
    Private _size_on_disk As Long = -1
#End Region

    Public ExtraNames As New List(Of String)()

    ''' <summary>
    ''' Returns the text the parent folder shows for this item in the given column, from
    ''' GetDetailsOf converted by StrRetToStr. Each index is queried once, and its text, even an
    ''' empty one, is cached. CUShort throws OverflowException for indexes below 0 or above 65535.
    ''' </summary>
    Public Function GetColumnTitle(ByVal columnIndexNum As Integer) As String
        Dim d As ShellStringBuffer
        Dim tmpstring As String
        Dim pidl As IntPtr
        If Not ColumnText_Frm_ColId.ContainsKey(columnIndexNum) Then
            If shellFolder2 IsNot Nothing Then
                shellFolder2.GetDetailsOf(shellFolder_pidl, CUShort(columnIndexNum), d)
            End If
            ' Preset to empty so the cached entry is not Nothing if StrRetToStr leaves the string
            ' unchanged.
            tmpstring = String.Empty
            PathNative.StrRetToStr(d.str, pidl, tmpstring)

            ColumnText_Frm_ColId.Add(columnIndexNum, tmpstring)
        End If
        Return ColumnText_Frm_ColId(columnIndexNum)
    End Function

    ''' <summary>
    ''' Maps column index to column text; filled only by GetColumnTitle and kept for this object's
    ''' lifetime.
    ''' </summary>
    Private ColumnText_Frm_ColId As New Dictionary(Of Integer, String)()

    ''' <summary>
    ''' Frees the ID list and releases the COM folder only on the first call with disposing True.
    ''' _disposed is set on every call, so later calls do nothing. shellFolder_pidl is not freed on
    ''' its own because it points into Reference.
    ''' </summary>
    Protected Sub ReleaseResources(ByVal disposing As Boolean)
        If Not _disposed AndAlso disposing Then
            ShellNative.ILFree(Reference)
            If shellFolder2 IsNot Nothing AndAlso Marshal.IsComObject(shellFolder2) Then
                Marshal.ReleaseComObject(shellFolder2)
            End If
        End If
        _disposed = True
    End Sub
    Private _disposed As Boolean = False

    Public Sub Dispose() Implements IDisposable.Dispose
        ReleaseResources(True)
        GC.SuppressFinalize(Me)
    End Sub

    Partial Private NotInheritable Class PropertyKeys
        ''' <summary>
        ''' Keys passed to GetDetailsEx by the properties above; the SpareKey entries are read by no
        ''' property in this class.
        ''' </summary>
        Public Shared ReadOnly SizeKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly SpareKeyB As PropertyKey = CreateKey("")
        Public Shared ReadOnly NameKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly CreatedKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly ModifiedKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly SpareKeyF As PropertyKey = CreateKey("")
        Public Shared ReadOnly TypeNameKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly SpareKeyH As PropertyKey = CreateKey("")
        Public Shared ReadOnly SpareKeyI As PropertyKey = CreateKey("")
        Public Shared ReadOnly TitleKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly OwnerKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly CommentKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly KeywordsKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly RatingKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly AuthorKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly DurationKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly SizeOnDiskKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly SpareKeyR As PropertyKey = CreateKey("")
        Public Shared ReadOnly SpareKeyS As PropertyKey = CreateKey("")
        Public Shared ReadOnly SpareKeyT As PropertyKey = CreateKey("")
        Public Shared ReadOnly CopyrightKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly CategoryKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly SubjectKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly AccessedKey As PropertyKey = CreateKey("")
        Public Shared ReadOnly CompanyKey As PropertyKey = CreateKey("")
    End Class
End Class
