Namespace MineLor
	''' <summary>
	''' Danh sách hàm băm hỗ trợ
	''' </summary>
	Public Enum [HashAlgorithm] As Integer
		''' <summary>
		''' Cyclic Redundancy Check
		''' </summary>
		[CRC32]

		''' <summary>
		''' Message Digest Algorithm 5
		''' </summary>
		MD5

		''' <summary>
		''' Secure Hash Algorithm 1
		''' </summary>
		[SHA1]

		''' <summary>
		''' Secure Hash Algorithm 256
		''' </summary>
		SHA256

		''' <summary>
		''' Secure Hash Algorithm 384
		''' </summary>
		SHA384

		''' <summary>
		''' Secure Hash Algorithm 512
		''' </summary>
		SHA512
	End Enum
End Namespace
