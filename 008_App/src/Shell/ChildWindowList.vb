' Gathers the child windows of one parent handle into a list of IconLoader wrappers and then
' searches or trims that list. Refresh empties the list and calls EnumChildWindows, which calls
' EnumWindowsCallBack synchronously for each child. The callback applies the OnlyVisible and
' OnlyEnabled filters, so the filters must be set before Refresh runs.
Namespace Shell

Public NotInheritable Class ChildWindowList
Inherits List(Of IconLoader)

    Private m_hwndLV As IntPtr
    ''' <summary>
    ''' Read only inside the callback, so a change takes effect at the next Refresh.
    ''' </summary>
    Public OnlyVisible, OnlyEnabled As Boolean

    ''' <summary>
    ''' Does not enumerate, so the list stays empty until Refresh is called.
    ''' </summary>
    Sub New(ByVal hwndLV As IntPtr)
        m_hwndLV = hwndLV
    End Sub

    Sub New(ByVal hwndLV As IntPtr, ByVal topLevelOnly As Boolean, ByVal canFocusOnly As Boolean, ByVal _AutomaticallyBuild As Boolean)
        Me.m_hwndLV = hwndLV
        Me.OnlyVisible = topLevelOnly
        Me.OnlyEnabled = canFocusOnly
        If _AutomaticallyBuild Then Refresh()
    End Sub

    Public Sub Refresh()
        ' Clearing first keeps a repeated Refresh from adding the same windows twice.
        Me.Clear()
        Interop.NativeMethods.EnumChildWindows(m_hwndLV, New Interop.NativeMethods.EnumChildProc(AddressOf EnumWindowsCallBack), IntPtr.Zero)
    End Sub

    Private Function EnumWindowsCallBack(ByVal hwnd As IntPtr, ByVal lParam As IntPtr) As Boolean
        Dim include As Boolean
        Dim window As New IconLoader(hwnd)
        include = True
        ' The flags are independent, so with both set a window must be top-level and also
        ' focusable to be added.
        If OnlyVisible And Not window.IsTopLevel Then include = False
        If OnlyEnabled And Not window.CanFocus Then include = False
        If include Then Me.Add(window)
        ' Returning True tells EnumChildWindows to continue with the next window.
        Return True
    End Function

    Public Function FindByHandle(ByVal hWnd As IntPtr) As IconLoader
        For i As Integer = 0 To Me.Count - 1
            If Me(i).Handle = hWnd Then
                Return Me(i)
            End If
        Next
        Return Nothing
    End Function

    Public Function FindByNames(ByVal text As String, ByVal name As String) As IconLoader
        ' A null or empty argument acts as a wildcard: with text "OK" and name "", the first
        ' window whose Text is "OK" matches, and with both empty the first item is returned.
        Dim bText As Boolean = Not String.IsNullOrEmpty(text)
        Dim bName As Boolean = Not String.IsNullOrEmpty(name)
        For i As Integer = 0 To Me.Count - 1
            Dim window As IconLoader = Me(i)
            If bText AndAlso window.Text <> text Then Continue For
            If bName AndAlso window.Name <> name Then Continue For
            Return Me(i)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Exit For matters because the loop bound was fixed at the old Count, and after RemoveAt a
    ''' later Me(i) could index past the end.
    ''' </summary>
    Public Sub RemoveByHandle(ByVal hwnd As IntPtr)
        For i As Integer = 0 To Me.Count - 1
            If Me(i).Handle = hwnd Then
                Me.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

End Class
End Namespace
