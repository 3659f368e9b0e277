Imports System.IO

Namespace Global.c
    ''' <summary>
    ''' A value editor's value in its own type.
    ''' </summary>
    Public Interface ITypedValue(Of T)
        Function [Get]() As T
        Sub [Set](ByVal value As T)
    End Interface
End Namespace

''' <summary>
''' Whether a window style is switched on or off at startup.
''' </summary>
Friend NotInheritable Class StartupIcon
    Inherits UserControl
    Implements IValueSetter

    Private ReadOnly _on As New RadioButton With {.Text = "On", .AutoSize = True, .Checked = True}
    Private ReadOnly _off As New RadioButton With {.Text = "Off", .AutoSize = True, .Left = 50}

    Public Sub New()
        Controls.Add(_on)
        Controls.Add(_off)
    End Sub

    Public Property SwitchOn As Boolean
        Get
            Return _on.Checked
        End Get
        Set(ByVal value As Boolean)
            _on.Checked = value
            _off.Checked = Not value
        End Set
    End Property

    Private Sub Accept(ByVal value As Object) Implements IValueSetter.Accept
        SwitchOn = CBool(value)
    End Sub

    Private ReadOnly Property Value As Object Implements IValueSetter.Value
        Get
            Return SwitchOn
        End Get
    End Property
End Class

''' <summary>
''' The icon of a group or action: shows the chosen image and asks for its file.
''' </summary>
Friend NotInheritable Class SelectIcon
    Inherits Panel
    Implements IValueSetter

    Private _dialog As OpenFileDialog

    Public Property Filter As String

    Public Sub Init()
        BackgroundImageLayout = ImageLayout.Center
        _dialog = New OpenFileDialog With {.Filter = Filter}
    End Sub

    Public Function ShowDialog() As DialogResult
        Return _dialog.ShowDialog()
    End Function

    Public ReadOnly Property FileName As String
        Get
            Return _dialog.FileName
        End Get
    End Property

    Public ReadOnly Property FilterIndex As Integer
        Get
            Return _dialog.FilterIndex
        End Get
    End Property

    ''' <summary>
    ''' The image as PNG bytes, the way the settings keep it.
    ''' </summary>
    Private ReadOnly Property Value As Object Implements IValueSetter.Value
        Get
            If BackgroundImage Is Nothing Then Return New Byte() {}
            Using stream As New MemoryStream()
                BackgroundImage.Save(stream, Imaging.ImageFormat.Png)
                Return stream.ToArray()
            End Using
        End Get
    End Property

    Private Sub Accept(ByVal value As Object) Implements IValueSetter.Accept
        Dim data As Byte() = TryCast(value, Byte())
        BackgroundImage = If(data Is Nothing OrElse data.Length = 0, Nothing, New Bitmap(New MemoryStream(data)))
    End Sub
End Class

''' <summary>
''' A borderless popup window that can host another form and follows its owner.
''' </summary>
Public Class PopupFormBase
    Inherits Form

    Public Enum WindowStyle
        ToolWindow
    End Enum

    Protected Sub SetWindowStyle(ByVal style As WindowStyle)
        FormBorderStyle = FormBorderStyle.None
        ShowInTaskbar = False
    End Sub

    ''' <summary>
    ''' Puts the form inside the popup, which takes its size; it shows with the popup.
    ''' </summary>
    Protected Sub SetContent(ByVal content As Form)
        content.TopLevel = False
        content.Location = Point.Empty
        If Not Controls.Contains(content) Then Controls.Add(content)
        If Visible Then content.Show()
        ClientSize = content.Size
    End Sub

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        If Visible Then
            For Each content As Form In Controls.OfType(Of Form)()
                content.Show()
            Next
        End If
        MyBase.OnVisibleChanged(e)
    End Sub

    ''' <summary>
    ''' Called when the popup loads, after its owner is known.
    ''' </summary>
    Protected Overridable Sub OnOwnerAssigned()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        OnOwnerAssigned()
    End Sub
End Class

''' <summary>
''' What the option lists need beyond ListItemMover: unique names, deleting the selected rows, the
''' list's one column across its width, and the snapshot's image files.
''' </summary>
Friend NotInheritable Class ListViewHelper2
    Private Sub New()
    End Sub

    ''' <summary>
    ''' The name, or the name with the first free number, as "New (2)", so no row of the list has it
    ''' (letter case aside).
    ''' </summary>
    Public Shared Function UniqueName(ByVal list As ListView, ByVal name As String) As String
        Dim result As String = name, number As Integer = 1
        While list.Items.Cast(Of ListViewItem)().Any(Function(item) String.Compare(item.Text, result, True) = 0)
            number += 1
            result = name & " (" & number & ")"
        End While
        Return result
    End Function

    Public Shared Sub DeleteSelected(ByVal list As ListView)
        For Each item As ListViewItem In list.SelectedItems.Cast(Of ListViewItem)().ToArray()
            item.Remove()
        Next
    End Sub

    Public Shared Sub FitColumn(ByVal list As ListView)
        If list.Columns.Count > 0 Then list.Columns(0).Width = list.ClientSize.Width - SystemInformation.VerticalScrollBarWidth
    End Sub

    ''' <summary>
    ''' Writes the error with its time to the window manager's log in the suite's data folder.
    ''' </summary>
    Public Shared Sub LogError(ByVal ex As Exception)
        Try
            Directory.CreateDirectory(AppDataPaths.DataFolder)
            File.AppendAllText(Path.Combine(AppDataPaths.DataFolder, "WindowManager.log"), Date.Now & " " & ex.ToString() & Environment.NewLine)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The save dialog's filter of the image formats, PNG first; withAll adds "All files".
    ''' </summary>
    Public Shared Function ImageFilter(ByVal withAll As Boolean) As String
        Dim filter As String = "PNG (*.png)|*.png|JPEG (*.jpg)|*.jpg|Bitmap (*.bmp)|*.bmp|GIF (*.gif)|*.gif"
        Return If(withAll, filter & "|All files (*.*)|*.*", filter)
    End Function

    ''' <summary>
    ''' Saves in the format the file's extension names; PNG for any other.
    ''' </summary>
    Public Shared Sub SaveImage(ByVal image As Image, ByVal fileName As String)
        Dim format As Imaging.ImageFormat
        Select Case Path.GetExtension(fileName).ToLowerInvariant()
            Case ".jpg", ".jpeg" : format = Imaging.ImageFormat.Jpeg
            Case ".bmp" : format = Imaging.ImageFormat.Bmp
            Case ".gif" : format = Imaging.ImageFormat.Gif
            Case Else : format = Imaging.ImageFormat.Png
        End Select
        image.Save(fileName, format)
    End Sub
End Class
