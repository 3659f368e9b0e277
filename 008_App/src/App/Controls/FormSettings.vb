Imports Microsoft.Win32

Namespace App.Controls
    ''' <summary>
    ''' Which parts of a form's layout are kept across starts: read when the form loads, written
    ''' when it closes, under the program's settings key in a subkey named after the form.
    ''' </summary>
    Public Class FormSettings
        Public Property RememberLocation As Boolean
        Public Property RememberSize As Boolean
        Public Property RememberState As Boolean
        Public Property RememberTab As Boolean
        Public Property RememberColumns As Boolean
        Public Property RememberSplitter As Boolean

        ''' <summary>
        ''' The window's layout as a whole: location, size and state.
        ''' </summary>
        Public Property Enabled As Boolean
            Get
                Return RememberLocation AndAlso RememberSize AndAlso RememberState
            End Get
            Set(ByVal value As Boolean)
                RememberLocation = value : RememberSize = value : RememberState = value
            End Set
        End Property

        Private ReadOnly Property Any As Boolean
            Get
                Return RememberLocation OrElse RememberSize OrElse RememberState OrElse RememberTab OrElse RememberColumns OrElse RememberSplitter
            End Get
        End Property

        Friend Sub Restore(ByVal form As Form)
            If Not Any Then Return
            Using key As RegistryKey = AppDataPaths.GetSettingsKey().CreateSubKey(form.Name)
                If RememberLocation AndAlso key.GetValue("Left") IsNot Nothing Then
                    form.StartPosition = FormStartPosition.Manual
                    form.Location = New Point(RegistryHelper.GetValue(key, "Left", form.Left), RegistryHelper.GetValue(key, "Top", form.Top))
                End If
                If RememberSize AndAlso key.GetValue("Width") IsNot Nothing Then
                    form.Size = New Size(RegistryHelper.GetValue(key, "Width", form.Width), RegistryHelper.GetValue(key, "Height", form.Height))
                End If
                If RememberState AndAlso RegistryHelper.GetValue(key, "WindowState", 0) = FormWindowState.Maximized Then form.WindowState = FormWindowState.Maximized
                For Each ctl As Control In AllControls(form)
                    If RememberTab AndAlso TypeOf ctl Is TabControl Then
                        Dim tabs As TabControl = DirectCast(ctl, TabControl)
                        Dim index As Integer = RegistryHelper.GetValue(key, "Tab." & ctl.Name, tabs.SelectedIndex)
                        If index >= 0 AndAlso index < tabs.TabCount Then tabs.SelectedIndex = index
                    ElseIf RememberColumns AndAlso TypeOf ctl Is ListView Then
                        Dim widths As String() = RegistryHelper.GetValue(Of String())(key, "Columns." & ctl.Name, New String() {})
                        Dim columns As ListView.ColumnHeaderCollection = DirectCast(ctl, ListView).Columns
                        For i As Integer = 0 To Math.Min(widths.Length, columns.Count) - 1
                            columns(i).Width = CInt(widths(i))
                        Next
                    ElseIf RememberSplitter AndAlso TypeOf ctl Is SplitContainer Then
                        Dim split As SplitContainer = DirectCast(ctl, SplitContainer)
                        split.SplitterDistance = RegistryHelper.GetValue(key, "Splitter." & ctl.Name, split.SplitterDistance)
                    End If
                Next
            End Using
        End Sub

        Friend Sub Save(ByVal form As Form)
            If Not Any Then Return
            Using key As RegistryKey = AppDataPaths.GetSettingsKey().CreateSubKey(form.Name)
                Dim bounds As Rectangle = If(form.WindowState = FormWindowState.Normal, form.Bounds, form.RestoreBounds)
                If RememberLocation Then key.SetValue("Left", bounds.Left) : key.SetValue("Top", bounds.Top)
                If RememberSize Then key.SetValue("Width", bounds.Width) : key.SetValue("Height", bounds.Height)
                If RememberState Then key.SetValue("WindowState", CInt(form.WindowState))
                For Each ctl As Control In AllControls(form)
                    If RememberTab AndAlso TypeOf ctl Is TabControl Then
                        key.SetValue("Tab." & ctl.Name, DirectCast(ctl, TabControl).SelectedIndex)
                    ElseIf RememberColumns AndAlso TypeOf ctl Is ListView Then
                        key.SetValue("Columns." & ctl.Name, (From column As ColumnHeader In DirectCast(ctl, ListView).Columns Select CStr(column.Width)).ToArray())
                    ElseIf RememberSplitter AndAlso TypeOf ctl Is SplitContainer Then
                        key.SetValue("Splitter." & ctl.Name, DirectCast(ctl, SplitContainer).SplitterDistance)
                    End If
                Next
            End Using
        End Sub

        Private Shared Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
            For Each ctl As Control In parent.Controls
                Yield ctl
                For Each child As Control In AllControls(ctl)
                    Yield child
                Next
            Next
        End Function
    End Class
End Namespace
