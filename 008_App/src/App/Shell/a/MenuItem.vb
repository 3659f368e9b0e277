Imports App.Menus
Imports App.Shell.a.a

Namespace App.Shell.a
    ''' <summary>
    ''' One item of a PopupMenu: a command with its Id, or, when its SubMenu has items, a submenu.
    ''' </summary>
    Public Class MenuItem
        Implements IDisposable

        Public Property Text As String
        Public Property Id As Integer
        Public Property IsSeparator As Boolean
        Public Property Checked As Boolean
        Public Property RadioCheck As Boolean
        Public Property Enabled As Boolean = True
        ''' <summary>
        ''' What the item stands for, for the code that handles its command.
        ''' </summary>
        Public Property Tag As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal text As String, ByVal id As Integer)
            Me.Text = text
            Me.Id = id
        End Sub
        Public Property Parent As PopupMenu
        Public ReadOnly Property SubMenu As New PopupMenu

        ''' <summary>
        ''' The item's position in its menu, which is also its native position.
        ''' </summary>
        Public ReadOnly Property Index As Integer
            Get
                Return Parent.Items.IndexOf(Me)
            End Get
        End Property

        ''' <summary>
        ''' Adds the native item at the end of the parent's native menu.
        ''' </summary>
        Public Sub Create()
            Me.Create(-1)
        End Sub

        ''' <summary>
        ''' Adds the native item at position in the parent's native menu; -1 adds it at the end.
        ''' </summary>
        Public Sub Create(ByVal position As Integer)
            If IsSeparator Then
                NativeMenuApi.InsertMenu(Parent.Handle, position, MenuFlags.ByPosition Or MenuFlags.Separator, IntPtr.Zero, Nothing)
            ElseIf SubMenu.Items.Count > 0 Then
                SubMenu.Expand()
                NativeMenuApi.InsertMenu(Parent.Handle, position, MenuFlags.ByPosition Or MenuFlags.Popup, SubMenu.Handle, Text)
            Else
                NativeMenuApi.InsertMenu(Parent.Handle, position, MenuFlags.ByPosition Or MenuFlags.String Or If(Checked, MenuFlags.Checked, 0) Or If(Enabled, 0, MenuFlags.Grayed), New IntPtr(Id), Text)
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            SubMenu.Dispose()
        End Sub
    End Class
End Namespace
