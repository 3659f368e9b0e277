''' <summary>
''' LiveWindowRule builds a rule from a running window. The constructor copies the window's class
''' name, caption and icon, takes the executable path of its owning process, and derives Name
''' through DisplayName. The large icon is re-read from the live window on each access while that
''' window is valid and top-level; otherwise the cached bitmap is returned. Clone copies the
''' settings and bitmaps but shares the same LiveWindow.
''' </summary>
Public NotInheritable Class LiveWindowRule
    Inherits WindowRule

    Public LiveWindow As WindowInfo

    Private Sub New()

    End Sub
    Public Sub New(ByVal win As WindowInfo)
        Me.LiveWindow = win
        Me.Icon = DirectCast(win.GetIcon(True).ToBitmap().Clone(), Bitmap)
        Me.ClassName = win.Name
        Me.Caption = win.Text
        ' GetProcessById throws if the window's process has already exited.
        Me.FilePath = Process.GetProcessById(win.ProcessId).MainModule.FileName
        Me.Program = FilePath

        ' DisplayName reads FilePath, so it has to run after FilePath is assigned.
        Name = DisplayName()
        ' The large icon is cached here only when ShellWindow.ExtendedStyles is set; otherwise it
        ' stays Nothing until the getter finds a live top-level window.
        If ShellWindow.ExtendedStyles Then _bmpIconLarge = win.GetIcon(True).ToBitmap()
    End Sub

    Private _bmpIconLarge As Bitmap
    Public ReadOnly Property bmpIconLarge As Bitmap
        Get
            If LiveWindow IsNot Nothing AndAlso LiveWindow.IsValid() AndAlso LiveWindow.IsTopLevel Then
                _bmpIconLarge = LiveWindow.GetIcon(True).ToBitmap()
            End If

            Return _bmpIconLarge
        End Get
    End Property

    Public Overrides Function Clone() As Object
        Dim copy As New LiveWindowRule()
        copy.Name = Name
        copy.Enabled = Enabled
        copy.FilePath = FilePath
        copy.MatchClassName = MatchClassName
        copy.ClassName = ClassName
        copy.MatchCaption = MatchCaption
        copy.Caption = Caption
        copy.ExactCaption = ExactCaption
        copy.MatchProgram = MatchProgram
        copy.Program = Program
        copy.ExactProgram = ExactProgram

        If Icon IsNot Nothing Then
            copy.Icon = DirectCast(Icon.Clone(), Bitmap)
        End If

        copy.LiveWindow = LiveWindow
        If _bmpIconLarge IsNot Nothing Then
            copy._bmpIconLarge = DirectCast(_bmpIconLarge.Clone(), Bitmap)
        End If
        Return copy
    End Function

    Protected Overrides Sub ReleaseResources(ByVal disposing As Boolean)
        MyBase.ReleaseResources(disposing)
        If disposing Then
            If _bmpIconLarge IsNot Nothing Then
                _bmpIconLarge.Dispose()
            End If
        End If
    End Sub
End Class
