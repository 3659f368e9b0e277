Imports System.Runtime.InteropServices

Partial Public NotInheritable Class ListViewHelper
    Private Const LVM_GETITEMTEXTW As Integer = &H1073

    ''' <summary>
    ''' LVITEM: the state of an item as LVM_SETITEMSTATE takes it, or its text to read.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Public Structure ListItemState
        Public Mask As UInteger
        Public Item, SubItem As Integer
        Public State, StateMask As UInteger
        Public Text As IntPtr
        Public TextMax, Image As Integer
        Public Param As IntPtr
    End Structure

    ''' <summary>
    ''' The text of the item (its first column).
    ''' </summary>
    Private Function GetItemText(ByVal index As Integer) As String
        Dim item As New ListItemState With {.TextMax = 260, .Text = Marshal.AllocHGlobal(520)}
        Try
            Dim length As Integer = MessageNative.SendMessage(m_handle, LVM_GETITEMTEXTW, New IntPtr(index), item).ToInt32()
            Return Marshal.PtrToStringUni(item.Text, length)
        Finally
            Marshal.FreeHGlobal(item.Text)
        End Try
    End Function
End Class
