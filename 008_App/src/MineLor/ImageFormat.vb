Namespace MineLor
	''' <summary>
	''' Các định dạng ảnh hỗ trợ
	''' </summary>
	Public Enum ImageFormat As Integer
		''' <summary>
		''' Bitmap image
		''' </summary>
		bmp = &H0

		''' <summary>
		''' Portable Network Graphics image
		''' </summary>
		png = &H1

		''' <summary>
		''' Joint Photographic Experts Group image
		''' </summary>
		jpg = &H2

		''' <summary>
		''' Graphic Interchange Format image
		''' </summary>
		gif = &H3

		''' <summary>
		''' Windows Metafile Formats image
		''' </summary>
		wmf = &H4

		''' <summary>
		''' Enhanced Metafile Format image
		''' </summary>
		emf = &H5

		''' <summary>
		''' Exchangeable Image File format image
		''' </summary>
		exif = &H6

		''' <summary>
		''' Tag Image File Format image
		''' </summary>
		[tiff] = &H7
	End Enum
End Namespace
