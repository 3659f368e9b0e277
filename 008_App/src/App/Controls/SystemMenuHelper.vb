Imports App.Shell.a
Imports App.Shell.a.a

Namespace App.Controls
    ''' <summary>
    ''' Adds the items of a form's SpecialContextMenu to the window's system menu, and runs an
    ''' item when it is chosen there. Dispose gives the window its own system menu back.
    ''' </summary>
    Public NotInheritable Class SystemMenuHelper
        Inherits NativeWindow
        Implements IDisposable

        Private Const WM_SYSCOMMAND As Integer = &H112
        ''' <summary>
        ''' Command ids of the added items: multiples of 16, below the system's own commands.
        ''' </summary>
        Private Const FirstCommand As Integer = &H1000
        Private ReadOnly form As Form
        Private ReadOnly commands As New List(Of ToolStripItem)

        Public Property SpecialContextMenu As TitleBarMenu

        Public Sub New(ByVal form As Form)
            Me.form = form
            If form.IsHandleCreated Then Attach(form, EventArgs.Empty)
            AddHandler form.HandleCreated, AddressOf Attach
            AddHandler form.HandleDestroyed, AddressOf Detach
        End Sub

        Private Sub Attach(ByVal sender As Object, ByVal e As EventArgs)
            AssignHandle(form.Handle)
            commands.Clear()
            If SpecialContextMenu Is Nothing OrElse SpecialContextMenu.Items.Count = 0 Then Return
            Dim menu As IntPtr = NativeMenuApi.GetSystemMenu(form.Handle, False)
            NativeMenuApi.AppendMenu(menu, MenuFlags.Separator, IntPtr.Zero, Nothing)
            For Each item As ToolStripItem In SpecialContextMenu.Items
                If TypeOf item Is ToolStripSeparator Then
                    NativeMenuApi.AppendMenu(menu, MenuFlags.Separator, IntPtr.Zero, Nothing)
                Else
                    NativeMenuApi.AppendMenu(menu, MenuFlags.String, New IntPtr(FirstCommand + commands.Count * 16), item.Text)
                    commands.Add(item)
                End If
            Next
        End Sub

        Private Sub Detach(ByVal sender As Object, ByVal e As EventArgs)
            ReleaseHandle()
        End Sub

        Protected Overrides Sub WndProc(ByRef m As Message)
            If m.Msg = WM_SYSCOMMAND Then
                Dim index As Integer = ((m.WParam.ToInt32() And &HFFF0) - FirstCommand) \ 16
                If index >= 0 AndAlso index < commands.Count Then
                    commands(index).PerformClick()
                    Return
                End If
            End If
            MyBase.WndProc(m)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            RemoveHandler form.HandleCreated, AddressOf Attach
            RemoveHandler form.HandleDestroyed, AddressOf Detach
            If Handle <> IntPtr.Zero Then
                NativeMenuApi.GetSystemMenu(Handle, True)
                ReleaseHandle()
            End If
        End Sub
    End Class
End Namespace
