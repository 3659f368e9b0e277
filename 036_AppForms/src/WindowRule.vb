' WindowRule describes which windows a rule applies to by class name, caption and program path,
' each check switched on by its own flag. Matches applies the enabled checks in turn. SaveTo
' writes every setting and the icon into a SkinSource section, and subclasses choose that section
' through GetOrCreateNode. Clone copies the settings and the icon bitmap, and Dispose releases the
' icon once.
Imports System.IO

Public Class WindowRule
    Implements ICloneable
    Implements IDisposable

    ''' <summary>
    ''' Owned by the rule, which disposes it in ReleaseResources; every Clone therefore makes its
    ''' own bitmap.
    ''' </summary>
    Public Icon As Bitmap

    Public ClassName As String
    Public Caption As String
    Public FilePath As String
    Public Name As String
    Public Program As String

    Public Enabled As Boolean = True
    Public MatchClassName As Boolean = True
    Public MatchCaption As Boolean
    Public ExactCaption As Boolean = True
    Public MatchProgram As Boolean = True
    Public ExactProgram As Boolean = True
    Private blnDisposed As Boolean

    Public Sub SaveTo(ByVal sect As SkinSource)
        Dim section As SkinSource = GetOrCreateNode(sect)

        ' Prevents a section that is already a child of sect from being added a second time.
        If Not sect.Childs.Contains(section) Then
            sect.Childs.AddNode(section)
        End If

        section.SetValue("Enabled", Enabled)
        section.SetValue("MatchClassName", MatchClassName)
        section.SetValue("ClassName", ClassName)
        section.SetValue("MatchCaption", MatchCaption)
        section.SetValue("Caption", Caption)
        section.SetValue("ExactCaption", ExactCaption)
        section.SetValue("MatchProgram", MatchProgram)
        section.SetValue("Program", Program)
        section.SetValue("ExactProgram", ExactProgram)

        ' The icon is stored as PNG bytes, which StoredWindowRule decodes again. With no icon, an
        ' existing "Icon" value in the section is left unchanged.
        If Icon IsNot Nothing Then
            Using ms As New MemoryStream()
                Icon.Save(ms, Imaging.ImageFormat.Png)
                section.SetValue("Icon", ms.ToArray())
                ms.Close()
            End Using
        End If
    End Sub
    Protected Overridable Function GetOrCreateNode(ByVal sect As SkinSource) As SkinSource
        Return sect.Childs.GetOrAddNode(Name)
    End Function

    ''' <summary>
    ''' Uses the file description, falling back to the file name without extension, then adds
    ''' ClassName. Example: C:\Tools\notepad.exe with no description and class "Notepad" gives
    ''' "notepad Notepad".
    ''' </summary>
    Protected Function DisplayName() As String
        Dim fvi As FileVersionInfo = FileVersionInfo.GetVersionInfo(FilePath)
        Dim desc As String = fvi.FileDescription

        If String.IsNullOrEmpty(desc) Then
            desc = Path.GetFileNameWithoutExtension(FilePath)
        End If

        Return desc & " " & ClassName
    End Function

    ''' <summary>
    ''' Each enabled check must pass and all comparisons ignore case. With all three Match flags
    ''' off, an enabled rule matches every window.
    ''' </summary>
    Public Function Matches(ByVal win As WindowInfo) As Boolean
        If Not Enabled Then Return False

        If MatchClassName Then
            If String.Compare(win.Name, ClassName, True) <> 0 Then Return False
        End If

        If MatchCaption Then
            If ExactCaption Then
                If String.Compare(win.Text, Caption, True) <> 0 Then Return False
            Else
                If Not win.Text.ToLower().Contains(Caption.ToLower()) Then Return False
            End If
        End If

        If MatchProgram Then
            If ExactProgram Then
                If String.Compare(win.ProgramPath(), Program, True) <> 0 Then Return False
            Else
                ' Suffix test, so Program "notepad.exe" matches "C:\Windows\notepad.exe".
                If Not win.ProgramPath().EndsWith(Program, StringComparison.CurrentCultureIgnoreCase) Then Return False
            End If
        End If

        Return True
    End Function
    Public Overridable Function Clone() As Object Implements ICloneable.Clone
        Dim copy As New WindowRule()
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

        Return copy
    End Function

    Protected Overridable Sub ReleaseResources(ByVal disposing As Boolean)
        ' The flag makes a repeated Dispose skip the icon. It is set even when disposing is False.
        If Not blnDisposed Then
            If disposing Then
                If Icon IsNot Nothing Then
                    Icon.Dispose()
                End If
            End If
        End If

        blnDisposed = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ReleaseResources(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
