Imports System.Runtime.InteropServices

''' <summary>
''' An item of a context menu: a command with its id, a separator, or, when it has sub-items, a
''' submenu. Realize builds it into a native menu.
''' </summary>
Friend MustInherit Class IMenuItem
    Private m_subItems As IMenuItemCollection
    Private m_enabled As Boolean = True
    Private m_visible As Boolean = True
    Private m_separator As Boolean
    Public Property Text As String
    Public Property Description As String
    Public Property ImageIndex As Integer
    Public Overridable Property Checked As Boolean
    ''' <summary>
    ''' The command id the item was given for the menu being built.
    ''' </summary>
    Public Property CommandId As Integer
    Friend Parent As IMenuItemCollection

    Public Sub New()
    End Sub

    Public Sub New(ByVal text As String, ByVal imageIndex As Integer)
        Me.Text = text
        Me.ImageIndex = imageIndex
    End Sub

    Public ReadOnly Property SubItems As IMenuItemCollection
        Get
            If m_subItems Is Nothing Then m_subItems = CreateCollection()
            Return m_subItems
        End Get
    End Property

    Protected Overridable Function CreateCollection() As IMenuItemCollection
        Return New IMenuItemCollection
    End Function

    Public Sub SetEnabled(ByVal enabled As Boolean)
        m_enabled = enabled
    End Sub

    Public Function IsEnabled() As Boolean
        Return m_enabled
    End Function

    Public Sub SetVisible(ByVal visible As Boolean)
        m_visible = visible
    End Sub

    Public Function IsVisible() As Boolean
        Return m_visible
    End Function

    Public Sub SetSeparator(ByVal separator As Boolean)
        m_separator = separator
    End Sub

    Public Function IsSeparator() As Boolean
        Return m_separator
    End Function

    ''' <summary>
    ''' Takes the item out of the menu it is in.
    ''' </summary>
    Public Sub Detach()
        If Parent IsNot Nothing Then Parent.Items.Remove(Me)
        Parent = Nothing
    End Sub

    ''' <summary>
    ''' The item's place in its menu, -1 when it is in none.
    ''' </summary>
    Public Function GetIndex() As Integer
        If Parent Is Nothing Then Return -1
        Return Parent.Items.IndexOf(Me)
    End Function

    ''' <summary>
    ''' A copy of the item in no menu and with no sub-items yet.
    ''' </summary>
    Protected Function CloneItem() As IMenuItem
        Dim copy As IMenuItem = DirectCast(MemberwiseClone(), IMenuItem)
        copy.m_subItems = Nothing
        copy.Parent = Nothing
        Return copy
    End Function

    ''' <summary>
    ''' Paints an owner-drawn item: its text, grey when disabled.
    ''' </summary>
    Public Overridable Sub DrawItem(ByVal canvas As Graphics, ByVal bounds As Rectangle, ByVal selected As Boolean)
        canvas.FillRectangle(If(selected, SystemBrushes.Highlight, SystemBrushes.Menu), bounds)
        TextRenderer.DrawText(canvas, Text, SystemFonts.MenuFont, bounds, If(m_enabled, SystemColors.MenuText, SystemColors.GrayText), TextFormatFlags.VerticalCenter)
    End Sub

    ''' <summary>
    ''' The native description of the item (type, state, id, text); submenu and drawing details
    ''' are added by the menu and the item's class.
    ''' </summary>
    Friend Overridable Function GetItemInfo() As MenuItemInfo
        Dim info As New MenuItemInfo With {.Size = Marshal.SizeOf(GetType(MenuItemInfo)), .Mask = MenuItemInfo.MIIM_FTYPE Or MenuItemInfo.MIIM_STATE Or MenuItemInfo.MIIM_ID Or MenuItemInfo.MIIM_STRING, .Id = CommandId, .Text = Text}
        If m_separator Then info.Type = MenuItemInfo.MFT_SEPARATOR
        If Not m_enabled Then info.State = MenuItemInfo.MFS_DISABLED
        Return info
    End Function
End Class

''' <summary>
''' MENUITEMINFO.
''' </summary>
<StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
Friend Structure MenuItemInfo
    Public Const MIIM_STATE As Integer = &H1, MIIM_ID As Integer = &H2, MIIM_SUBMENU As Integer = &H4, MIIM_DATA As Integer = &H20, MIIM_STRING As Integer = &H40, MIIM_BITMAP As Integer = &H80, MIIM_FTYPE As Integer = &H100
    Public Const MFT_OWNERDRAW As Integer = &H100, MFT_SEPARATOR As Integer = &H800, MFS_DISABLED As Integer = &H3

    Public Size, Mask, Type, State, Id As Integer
    Public SubMenu, CheckedBitmap, UncheckedBitmap, Data As IntPtr
    <MarshalAs(UnmanagedType.LPWStr)> Public Text As String
    Public TextLength As Integer
    Public Bitmap As IntPtr
End Structure
