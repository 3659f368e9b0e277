Namespace BrokenShortcuts
''' <summary>
''' Chứa thông tin như tên file, ngày tạo, ngày sửa đổi, kích thướt...
''' </summary>
Friend NotInheritable Class FileGroup
	''' <summary>
	''' Khởi tạo một nhóm file
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' Danh sách file có giống nhau
	''' </summary>
	Public Entries() As FileInfoEntry
	''' <summary>
	''' Tên file
	''' </summary>
	Public Name As String
	''' <summary>
	''' Ngày tạo file
	''' </summary>
	Public Modified As Date
	''' <summary>
	''' Kích thướt file
	''' </summary>
	Public Size As Long
	''' <summary>
	''' Tên đường dẫn tới file
	''' </summary>
	Public Tag As String

	''' <summary>
	''' Lấy ra file được tạo mới nhất
	''' </summary>
	''' <returns>Index của file trong mảng</returns>
	''' <remarks>Tất cả file phải có cùng ngày &amp; giờ tạo mới có hàm này.
	''' Không truy xuất trong lúc xoá</remarks>
	Public Function IndexOfNewest() As Integer
		' Ties keep the lowest index because the comparison is strict. An empty array returns 0,
		' which is not a valid index.
		Dim kr As Integer = 0
		For i As Integer = 1 To ((Entries.Length - 1))
			If Entries(kr).Modified < Entries(i).Modified Then kr = i
		Next
		Return kr
	End Function
	''' <summary>
	''' Lấy ra file được tạo lâu nhất
	''' </summary>
	''' <returns>Index của file trong mảng</returns>
	''' <remarks>Tất cả file phải có cùng ngày &amp; giờ tạo mới có hàm này.
	''' Không truy xuất trong lúc xoá</remarks>
	Public Function IndexOfOldest() As Integer
		' Same rule as IndexOfNewest, reversed. Ties keep the first entry, and an empty array
		' still returns 0.
		Dim cq As Integer = 0
		For i As Integer = 1 To ((Entries.Length - 1))
			If Entries(cq).Modified > Entries(i).Modified Then cq = i
		Next
		Return cq
	End Function

	''' <summary>
	''' Lấy ra file có kích thướt lớn nhất
	''' </summary>
	''' <returns>Index của file trong mảng</returns>
	''' <remarks>Tất cả file phải có cùng kích thướt mới có hàm này.
	''' Không truy xuất trong lúc xoá</remarks>
	Public Function IndexOfLargest() As Integer
		' Ties keep the first entry. For values 5, 9, 9 the result is 1.
		Dim kr As Integer = 0
		For i As Integer = 1 To ((Entries.Length - 1))
			If Entries(kr).Size < Entries(i).Size Then kr = i
		Next
		Return kr
	End Function
	''' <summary>
	''' Lấy ra file có kích thướt nhỏ nhất
	''' </summary>
	''' <returns>Index của file trong mảng</returns>
	''' <remarks>Tất cả file phải có cùng kích thướt mới có hàm này.
	''' Không truy xuất trong lúc xoá</remarks>
	Public Function IndexOfSmallest() As Integer
		' Ties keep the first entry. For values 7, 3, 3 the result is 1.
		Dim cq As Integer = 0
		For i As Integer = 1 To ((Entries.Length - 1))
			If Entries(cq).Size > Entries(i).Size Then cq = i
		Next
		Return cq
	End Function
End Class

''' <summary>
''' Dùng để sắp xếp và nhóm file
''' </summary>
Friend NotInheritable Class FileGroupComparer
	Implements System.Collections.Generic.IComparer(Of FileGroup)


	''' <summary>
	''' Khởi tạo một đối tượng sắp xếp theo một trình tự nhất định
	''' </summary>
	''' <param name="compareName">So sánh theo tên file</param>
	''' <param name="compareSize">So sánh theo kích thướt file</param>
	''' <param name="compareDate">So sánh theo ngày &amp; giờ tạo file</param>
	Public Sub New(ByVal compareName As Boolean, ByVal compareSize As Boolean, ByVal compareDate As Boolean)
		' Any mix of keys may be enabled. With none enabled, every pair compares equal.
		ByName = compareName
		Me.BySize = compareSize
		Me.ByDate = compareDate
	End Sub

	''' <summary>
	''' True: so sánh theo tên file
	''' </summary>
	Public ByName As Boolean
	''' <summary>
	''' True: so sánh theo kích thướt file
	''' </summary>
	Public BySize As Boolean
	''' <summary>
	''' True: so sánh theo ngày &amp; giờ tạo file
	''' </summary>
	Public ByDate As Boolean


	''' <summary>
	''' Keys are tried in the fixed order name, size, date, and the first non-zero result is
	''' returned. Size therefore only decides between equal names, and date only between equal names
	''' and sizes.
	''' </summary>
	Public Function Compare(ByVal x As FileGroup, ByVal y As FileGroup) As Integer Implements System.Collections.Generic.IComparer(Of FileGroup).Compare
		Dim d As Integer
		Dim kr As Integer
		If ByName = True Then
			' String.CompareTo is culture-sensitive. A Nothing name in x throws.
			kr = x.Name.CompareTo(y.Name)
			If Not kr = 0 Then Return kr
		End If

		If Me.BySize = True Then
			kr = x.Size.CompareTo(y.Size)
			If Not kr = 0 Then Return kr
		End If

		If Me.ByDate = True Then
			kr = x.Modified.CompareTo(y.Modified)
			If Not kr = 0 Then Return kr
		End If
		' d is never assigned, so this returns 0: the groups are equal under every enabled key.
		Return d

	End Function
End Class

Friend Class FileNameHolder
	''' <summary>
	''' Tên tập tin
	''' </summary>
	Public FileName As String

	Public Sub New(ByVal name As String)
		Me.FileName = name
	End Sub

End Class

Friend Class FilePathSize
	''' <summary>
	''' Tên file
	''' </summary>
	Public Path As String
	''' <summary>
	''' Kích thướt file
	''' </summary>
	Public Size As Long

	Public Sub New(ByVal filePath As String, ByVal fileSize As Long)
		Me.Path = filePath
		Size = fileSize
	End Sub

End Class
End Namespace
