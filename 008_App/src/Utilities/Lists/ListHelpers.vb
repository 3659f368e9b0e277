Imports System.ComponentModel
Imports System.Runtime.CompilerServices

Namespace Utilities.Lists
	<Extension(), HideModuleName()>
	Public Module ListHelpers
		<Extension(),
		 EditorBrowsable(EditorBrowsableState.Always)>
		Public Function ContainsIgnoreCase(ByVal items As IEnumerable(Of String), ByVal value As String) As Boolean
			For Each item In items
				' Compares case-insensitively using the current culture. An empty sequence returns
				' False.
				If Not (String.Compare(item, value, True) <> 0) Then Return True
			Next

			Return False
		End Function

		<Extension(), EditorBrowsable(EditorBrowsableState.Always)>
		Public Function GetPrefixedValue(Of T)(ByVal items As IEnumerable(Of String), ByVal prefix As String, ByVal defaultValue As T) As T
			For Each entry In items

				' Only the first entry starting with "prefix:" is used. With prefix "Width", the
				' entry "Width:120" yields "120".
				If entry.StartsWith(prefix & ":", StringComparison.CurrentCultureIgnoreCase) Then
					Try
						' If the text cannot be converted to T, defaultValue is returned instead
						' of throwing.
						Return CType(CObj(entry.Substring(entry.IndexOf(":"c) + 1)), T)
					Catch
						Return defaultValue
					End Try
				End If
			Next

			Return defaultValue
		End Function

		<Extension(), EditorBrowsable(EditorBrowsableState.Always)>
		Public Sub MoveItem(Of T)(ByVal list As IList(Of T), ByVal item As T, ByVal index As Integer)
			' The item is inserted even if it was not in the list. index counts positions after
			' the removal.
			list.Remove(item)
			list.Insert(index, item)
		End Sub

		<Extension(), EditorBrowsable(EditorBrowsableState.Always)>
		Public Sub MoveItemAt(Of T)(ByVal list As IList(Of T), ByVal fromIndex As Integer, ByVal toIndex As Integer)
			' toIndex counts positions after the removal, so moving 0 to 2 in [a,b,c] gives
			' [b,c,a].
			Dim item = list(fromIndex)
			list.RemoveAt(fromIndex)
			list.Insert(toIndex, item)
		End Sub

	End Module
End Namespace
