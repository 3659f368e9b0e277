' Represents one context menu entry: its menu id, display flags, icon, registry settings and
' owner-drawn painting state. LoadFromRegistry builds item trees recursively from registry
' subkeys, and SaveToRegistry writes the values it reads back. Sub-items live in a MenuItemList
' supplied by CreateCollection. The pens, brushes and text format are shared by all instances and
' built once by InitializeResources, while each instance keeps its own bounds and selection brush.
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32

Partial Friend NotInheritable Class ShellMenuItem
    Inherits IMenuItem

    Private Shared s_textFormat As StringFormat
    Private Const GradientHeight As Integer = 45
    Private Const MinimumWidth As Integer = 200
    Private Const IconAreaWidth As Integer = 30
    Private Shared s_iconAreaBrush As LinearGradientBrush
    Private Shared s_backgroundBrush As Brush
    Private Shared s_highlightBrush As Brush
    Private Shared s_borderPen As Pen
    ''' <summary>
    ''' Marks the item that MenuItemList treats as its custom item.
    ''' </summary>
    Private m_active As Boolean
    Private m_bounds As Rectangle 'in coordinates of the viewport
    Private m_selectionBrush As LinearGradientBrush
    Public MenuId As BelvaNia.MenuID
    Public DisplayFlags As ShellFlags = ShellFlags.Everything
    Public DefaultFlags As ShellFlags = ShellFlags.None
    Public IconPath As String
    Private m_iconSource As String
    Private m_icon As Bitmap
    Public RootPosition As Level = Level.Medium
    Public RegistryData As ShortcutSettings
    Private Shared ReadOnly s_gradientColor As Color = Color.FromArgb(220, 235, 255)
    Private Shared ReadOnly s_backColor As Color = Color.White
    Private Shared ReadOnly s_resourceLibrary As String = AppPaths.InstallDirectory & "\Win32Resource.dll"

    ''' <summary>
    ''' A Static flag makes this body run once per process. The icon area brush fades from
    ''' s_gradientColor at x 0 to white at x 30, the IconAreaWidth.
    ''' </summary>
    Private Shared Sub InitializeResources()
        Static initialized As Boolean
        If initialized Then Return
        s_textFormat = New StringFormat
        s_textFormat.Trimming = StringTrimming.EllipsisWord
        s_textFormat.LineAlignment = StringAlignment.Center
        Dim blend As ColorBlend
        s_iconAreaBrush = New LinearGradientBrush(New Point(0, 0), New Point(IconAreaWidth, 0), Color.White, Color.White)
        blend = New ColorBlend(3)
        blend.Colors = New Color() {s_gradientColor, s_backColor}
        blend.Positions = New Single() {0.0F, 1.0F}
        s_iconAreaBrush.InterpolationColors = blend
        s_borderPen = New Pen(Color.FromArgb(200, 215, 240))
        s_backgroundBrush = New SolidBrush(s_backColor)
        s_highlightBrush = New SolidBrush(Color.FromArgb(200, 230, 255))
        initialized = True
    End Sub

    Public Sub New()
    End Sub

    Public Sub New(ByVal id As BelvaNia.MenuID, ByVal text As String, ByVal imageIndex As Integer, ByVal flags As ShellFlags)
        MyBase.New(text, imageIndex)
        MenuId = id
        DisplayFlags = flags
    End Sub

    ''' <summary>
    ''' Each subkey becomes one item and is read recursively for its sub-items with isRoot False.
    ''' Enabled defaults to True, and disabled subkeys are left out unless includeDisabled is set. A
    ''' subkey whose MenuID is not a valid MenuID name is skipped. Non-custom ids take their item
    ''' from ContextMenuExtension.GetItem. A key without subkeys returns an empty array, which ends
    ''' the recursion.
    ''' </summary>
    Public Shared Function LoadFromRegistry(ByVal key As RegistryKey, ByVal isRoot As Boolean, ByVal includeDisabled As Boolean) As ShellMenuItem()
        If key.SubKeyCount = 0 Then Return New ShellMenuItem() {}
        Dim result As New List(Of ShellMenuItem)(key.SubKeyCount)
        Dim enabled As Boolean
        Dim subKey As RegistryKey
        Dim id As BelvaNia.MenuID
        Dim item As ShellMenuItem
        Dim ex As ArgumentException
        For Each subKeyName As String In key.GetSubKeyNames()
            subKey = key.OpenSubKey(subKeyName)
            enabled = RegistryHelper.GetValue(Of Boolean)(subKey, "Enabled", True)
            If enabled Or includeDisabled Then
                Try
                    id = CType([Enum].Parse(GetType(BelvaNia.MenuID), CStr(subKey.GetValue("MenuID"))), BelvaNia.MenuID)
                Catch ex
                    subKey.Close()
                    Continue For
                End Try
                If id = BelvaNia.MenuID.Custom Then
                    item = New ShellMenuItem
                    With item
                        .MenuId = id
                        .RegistryData = ShortcutSettings.Load(subKey)
                        ' A custom entry whose target type is Phase.Stopped becomes a separator
                        ' without text or icon; otherwise its icon path is the shortcut target.
                        If .RegistryData.TargetType = Phase.Stopped Then
                            .SetSeparator(True)
                        Else
                            .Text = RegistryHelper.GetValue(Of String)(subKey, "Text", "")
                            .Description = RegistryHelper.GetValue(Of String)(subKey, "Description", "")
                            .IconPath = .RegistryData.Target
                        End If
                        ' Running or Stopped targets, and entries with children, show everywhere;
                        ' other custom entries show only for Read and Temporary.
                        If .RegistryData.TargetType = Phase.Running Or .RegistryData.TargetType = Phase.Stopped Or subKey.SubKeyCount > 0 Then
                            .DisplayFlags = ShellFlags.Everything
                        Else
                            .DisplayFlags = ShellFlags.Read Or ShellFlags.Temporary
                        End If
                    End With
                Else
                    item = ContextMenuExtension.GetItem(id)
                End If
                result.Add(item)
                With item
                    .SetEnabled(enabled)
                    If isRoot Then
                        ' Only top-level items read a root position, which defaults to Medium.
                        .RootPosition = RegistryHelper.GetValue(Of Level)(subKey, "RootMenuItemPosition", Level.Medium)
                    End If
                    .SubItems.AddRange(LoadFromRegistry(subKey, False, includeDisabled))
                End With
            End If
            ' The subkey is closed only after the recursive call, so the children are read through
            ' it while it is still open.
            subKey.Close()
        Next
        Return result.ToArray
    End Function

    ''' <summary>
    ''' Ids below 41 read a per-id Boolean from the MainItems subkey, keyed by the enum name and
    ''' defaulting to True. Any other id falls back to IsEnabled.
    ''' </summary>
    Public Function IsMainItem() As Boolean
        If CInt(MenuId) < 41 Then
            Return RegistryHelper.GetSubKeyValue(HandlerKeys.ContextMenuHandlerKey, "MainItems", MenuId.ToString(), True)
        End If
        Return IsEnabled()
    End Function

    Public Sub SetMainItem(ByVal value As Boolean)
        RegistryHelper.SetSubKeyValue(HandlerKeys.ContextMenuHandlerKey, "MainItems", MenuId.ToString(), value)
    End Sub

    ''' <summary>
    ''' Writes the value names that LoadFromRegistry reads. MenuID is stored as the enum name so
    ''' Enum.Parse can restore it, and a null text, description or settings object is not written.
    ''' </summary>
    Public Sub SaveToRegistry(ByVal key As RegistryKey)
        With key
            .SetValue("MenuID", MenuId.ToString())
            .SetValue("Enabled", IsEnabled())
            If MenuId = BelvaNia.MenuID.Custom Then
                If Not Text Is Nothing Then .SetValue("Text", Text)
                If Not MyBase.Description Is Nothing Then .SetValue("Description", MyBase.Description)
                If Not RegistryData Is Nothing Then RegistryData.Save(key)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sub-item collections are MenuItemList instances, so nested menus get the same custom-item
    ''' handling.
    ''' </summary>
    Protected Overrides Function CreateCollection() As IMenuItemCollection
        Return New MenuItemList
    End Function

    Public Function IsActive() As Boolean
        Return m_active
    End Function

    ''' <summary>
    ''' Only an actual change makes the item visible and disabled.
    ''' </summary>
    Public Sub SetActive(ByVal active As Boolean)
        If m_active <> active Then
            m_active = active
            SetVisible(True)
            Me.SetEnabled(False)
        End If
    End Sub

    Public Sub SetBounds(ByVal bounds As Rectangle)
        m_bounds = bounds
    End Sub

    Public Sub Draw(ByVal canvas As Graphics, ByVal selected As Boolean)
        Me.DrawItem(canvas, m_bounds, selected)
    End Sub

    ''' <summary>
    ''' Rebuilds the cached vertical gradient only when the top edge changes, disposing the old
    ''' brush. For example, top 90 gives white at y 90 fading to s_gradientColor at y 135.
    ''' </summary>
    Private Sub EnsureSelectionBrush(ByVal top As Integer)
        If m_selectionBrush Is Nothing OrElse m_selectionBrush.Rectangle.Y <> top Then
            If m_selectionBrush IsNot Nothing Then m_selectionBrush.Dispose()
            m_selectionBrush = New LinearGradientBrush(New Point(0, top), New Point(0, top + GradientHeight), s_backColor, s_gradientColor)
        End If
    End Sub
End Class
