Partial Friend NotInheritable Class ShellMenuItem
    Private m_bitmapHandle As IntPtr

    ''' <summary>
    ''' The item's icon: one of the extension's own, or the icon of IconPath once LoadIcon read it.
    ''' </summary>
    Public Property Icon As Bitmap
        Get
            Return m_icon
        End Get
        Set(ByVal value As Bitmap)
            m_icon = value
            m_iconSource = MenuId.ToString()
        End Set
    End Property

    ''' <summary>
    ''' The icon's key in an image list: the file it came from, or the item's id for its own.
    ''' </summary>
    Public ReadOnly Property IconKey As String
        Get
            Return m_iconSource
        End Get
    End Property

    Public Property ShowIcon As Boolean
    Public Property OwnerDraw As Boolean

    ''' <summary>
    ''' Reads the icon of the file IconPath names, small or large, when the item has none yet.
    ''' </summary>
    Public Sub LoadIcon(ByVal small As Boolean)
        If m_icon IsNot Nothing OrElse String.IsNullOrEmpty(IconPath) Then Return
        Dim fileIcon As Icon = New ShellFileInfo(IconPath).Icon(Not small)
        If fileIcon Is Nothing Then Return
        m_icon = fileIcon.ToBitmap()
        m_iconSource = IconPath
    End Sub

    ''' <summary>
    ''' Whether the user keeps the item in the menu (the simple editor's tick).
    ''' </summary>
    Public Overrides Property Checked As Boolean
        Get
            Return IsMainItem()
        End Get
        Set(ByVal value As Boolean)
            SetMainItem(value)
        End Set
    End Property

    ''' <summary>
    ''' A copy of the item, with copies of its sub-items when deep.
    ''' </summary>
    Public Function Clone(ByVal deep As Boolean) As ShellMenuItem
        Dim copy As ShellMenuItem = DirectCast(CloneItem(), ShellMenuItem)
        If deep Then
            For Each child As ShellMenuItem In SubItems
                copy.SubItems.Add(child.Clone(True))
            Next
        End If
        Return copy
    End Function

    ''' <summary>
    ''' The size an owner-drawn item asks for: a line beside the icon column, at least 200 wide;
    ''' the description panel is 45 high and a separator 5.
    ''' </summary>
    Public Function Measure(ByVal canvas As Graphics) As Size
        If IsActive() Then Return New Size(MinimumWidth, GradientHeight)
        If IsSeparator() Then Return New Size(MinimumWidth, 5)
        Dim width As Integer = CInt(canvas.MeasureString(Text, SystemFonts.MenuFont).Width) + IconAreaWidth + 24
        Return New Size(Math.Max(MinimumWidth, width), Math.Max(SystemInformation.MenuHeight, 22))
    End Function

    ''' <summary>
    ''' Paints the item: the icon column, the icon and the text, the selection framed. The
    ''' description panel shows the description it was last given.
    ''' </summary>
    Public Overrides Sub DrawItem(ByVal canvas As Graphics, ByVal bounds As Rectangle, ByVal selected As Boolean)
        InitializeResources()
        If IsActive() Then
            EnsureSelectionBrush(bounds.Top)
            canvas.FillRectangle(m_selectionBrush, bounds)
            canvas.DrawLine(s_borderPen, bounds.Left, bounds.Top, bounds.Right, bounds.Top)
            canvas.DrawString(Description, SystemFonts.MenuFont, Brushes.DimGray, New RectangleF(bounds.Left + 4, bounds.Top, bounds.Width - 8, bounds.Height), s_textFormat)
            Return
        End If
        canvas.FillRectangle(If(selected AndAlso IsEnabled(), s_highlightBrush, s_backgroundBrush), bounds)
        canvas.FillRectangle(s_iconAreaBrush, bounds.Left, bounds.Top, IconAreaWidth, bounds.Height)
        If IsSeparator() Then
            canvas.DrawLine(s_borderPen, bounds.Left + IconAreaWidth + 2, bounds.Top + bounds.Height \ 2, bounds.Right, bounds.Top + bounds.Height \ 2)
            Return
        End If
        If selected AndAlso IsEnabled() Then canvas.DrawRectangle(s_borderPen, bounds.Left, bounds.Top, bounds.Width - 1, bounds.Height - 1)
        If ShowIcon Then LoadIcon(True)
        If ShowIcon AndAlso m_icon IsNot Nothing Then canvas.DrawImage(m_icon, bounds.Left + (IconAreaWidth - 16) \ 2, bounds.Top + (bounds.Height - 16) \ 2, 16, 16)
        canvas.DrawString(Text, SystemFonts.MenuFont, If(IsEnabled(), SystemBrushes.MenuText, SystemBrushes.GrayText), New RectangleF(bounds.Left + IconAreaWidth + 4, bounds.Top, bounds.Width - IconAreaWidth - 8, bounds.Height), s_textFormat)
    End Sub

    ''' <summary>
    ''' Owner-drawn items are painted by the extension; others carry their icon as the item's
    ''' bitmap.
    ''' </summary>
    Friend Overrides Function GetItemInfo() As MenuItemInfo
        Dim info As MenuItemInfo = MyBase.GetItemInfo()
        If OwnerDraw Then
            info.Type = info.Type Or MenuItemInfo.MFT_OWNERDRAW
        ElseIf ShowIcon Then
            LoadIcon(True)
            If m_icon IsNot Nothing Then
                If m_bitmapHandle = IntPtr.Zero Then m_bitmapHandle = m_icon.GetHbitmap()
                info.Mask = info.Mask Or MenuItemInfo.MIIM_BITMAP
                info.Bitmap = m_bitmapHandle
            End If
        End If
        Return info
    End Function
End Class
