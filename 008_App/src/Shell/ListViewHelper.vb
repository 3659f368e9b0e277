Imports System.ComponentModel
Imports Shell.a.b

Namespace Shell
    ''' <summary>
    ''' Small text, list, privilege and launch-option helpers.
    ''' </summary>
    Public NotInheritable Class ListViewHelper
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Turns on a privilege of this process's token, as "SeShutdownPrivilege".
        ''' </summary>
        Public Shared Sub EnablePrivilege(ByVal name As String)
            Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20, TOKEN_QUERY As Integer = &H8, SE_PRIVILEGE_ENABLED As Integer = 2
            Dim token As IntPtr
            If Not NativeRegistry.OpenProcessToken(KernelNative.GetCurrentProcess(), TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY, token) Then Throw New Win32Exception()
            Try
                Dim state As New TokenPrivileges With {.Count = 1, .Attributes = SE_PRIVILEGE_ENABLED}
                If Not NativeRegistry.LookupPrivilegeValue(Nothing, name, state.Luid) Then Throw New Win32Exception()
                If Not NativeRegistry.AdjustTokenPrivileges(token, False, state, 0, IntPtr.Zero, IntPtr.Zero) Then Throw New Win32Exception()
            Finally
                KernelNative.CloseHandle(token)
            End Try
        End Sub

        ''' <summary>
        ''' The index of the n-th (from 1) occurrence of character in text, or -1 when there are
        ''' fewer. "\REGISTRY\MACHINE\SYSTEM" with "\" and 3 gives 17.
        ''' </summary>
        Public Shared Function a(ByVal text As String, ByVal character As Char, ByVal n As Integer) As Integer
            Dim index As Integer = -1
            For i As Integer = 1 To n
                index = text.IndexOf(character, index + 1)
                If index < 0 Then Return -1
            Next
            Return index
        End Function

        Public Shared Function Split(ByVal text As String, ByVal separator As Char) As String()
            Return text.Split(separator)
        End Function

        Public Shared Function SplitString(ByVal text As String, ByVal separator As String) As String()
            Return text.Split(New String() {separator}, StringSplitOptions.None)
        End Function

        ''' <summary>
        ''' The window modes in their order: Top hidden, Bottom normal, Left minimized, Right
        ''' maximized.
        ''' </summary>
        Public Shared Function ToNative(ByVal windowMode As Anchor) As ProcessPriority
            Select Case windowMode
                Case Anchor.Top : Return ProcessPriority.SW_HIDE
                Case Anchor.Left : Return ProcessPriority.SW_SHOWMINIMIZED
                Case Anchor.Right : Return ProcessPriority.SW_SHOWMAXIMIZED
                Case Else : Return ProcessPriority.Normal
            End Select
        End Function

        ''' <summary>
        ''' The priorities from highest to lowest: Init real time, Load high, Run above normal,
        ''' Pause normal, Resume below normal, Stop idle.
        ''' </summary>
        Public Shared Function ToNative(ByVal priorityMode As Phase) As ProcessPriorityClass
            Select Case priorityMode
                Case Phase.Init : Return ProcessPriorityClass.RealTime
                Case Phase.Load : Return ProcessPriorityClass.High
                Case Phase.Run : Return ProcessPriorityClass.AboveNormal
                Case Phase.Resume : Return ProcessPriorityClass.BelowNormal
                Case Phase.Stop : Return ProcessPriorityClass.Idle
                Case Else : Return ProcessPriorityClass.Normal
            End Select
        End Function

        Public Shared Function GetItemTexts(ByVal listView As ListView) As String()
            Dim texts(listView.Items.Count - 1) As String
            For i As Integer = 0 To texts.Length - 1
                texts(i) = listView.Items(i).Text
            Next
            Return texts
        End Function

        ''' <summary>
        ''' The texts of one column (0 is the item's own text) of the rows in scope.
        ''' </summary>
        Public Shared Function GetColumnValues(ByVal listView As ListView, ByVal scope As ListViewScope, ByVal column As Integer) As String()
            Dim rows As IEnumerable = If(scope = ListViewScope.Selected, CType(listView.SelectedItems, IEnumerable), If(scope = ListViewScope.Checked, CType(listView.CheckedItems, IEnumerable), listView.Items))
            Return (From row As ListViewItem In rows Select row.SubItems(column).Text).ToArray()
        End Function

        Public Enum SelectAction
            SelectAll
            DeselectAll
        End Enum

        Public Shared Sub SelectItems(ByVal listView As ListView, ByVal action As SelectAction)
            For Each item As ListViewItem In listView.Items
                item.Selected = action = SelectAction.SelectAll
            Next
        End Sub

        Public Shared Sub CheckAll(ByVal listView As ListView)
            For Each item As ListViewItem In listView.Items
                item.Checked = True
            Next
        End Sub

        ''' <summary>
        ''' Gives the items the source's text, e.g. the status labels of a form's other pages.
        ''' </summary>
        Public Shared Sub CopyText(ByVal source As ToolStripItem, ByVal targets As ToolStripItem())
            For Each target As ToolStripItem In targets
                target.Text = source.Text
            Next
        End Sub
    End Class

    Public Enum ListViewScope
        All
        Selected
        Checked
    End Enum
End Namespace
