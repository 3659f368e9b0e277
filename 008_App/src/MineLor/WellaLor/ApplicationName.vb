Namespace MineLor.WellaLor
	''' <summary>
	''' Tên các ứng dụng
	''' </summary>
	Public Enum ApplicationName As Integer
		''' <summary>
		''' Copy File CRC
		''' </summary>
		Checksum

		''' <summary>
		''' Xóa tập tin ngay khi khởi động
		''' </summary>
		DeleteOnReboot

		''' <summary>
		''' Dọn dẹp đĩa cứng
		''' </summary>
		DiskCleaner

		''' <summary>
		''' Mã hóa tập tin
		''' </summary>
		FileEncryptor

		''' <summary>
		''' Đổi tên hàng loạt
		''' </summary>
		FileRenamer

		''' <summary>
		''' Chia đôi tập tin
		''' </summary>
		FileSplitter

		''' <summary>
		''' Tạo thư mục
		''' </summary>
		FolderListing

		''' <summary>
		''' Biên tập biểu tượng
		''' </summary>
		IconManager

		''' <summary>
		''' Chỉnh sửa tập tin ngôn ngữ
		''' </summary>
		LanguageFileEditor

		''' <summary>
		''' Giản bộ nhớ
		''' </summary>
		MemoryCleaner

		''' <summary>
		''' Thiết lập
		''' </summary>
		Options

		''' <summary>
		''' Dọn dẹp nhanh
		''' </summary>
		QuickCleaner

		''' <summary>
		''' Nối nhanh đến khóa
		''' </summary>
		RegeditJump

		''' <summary>
		''' Sao lưu và phục hồi (Bản sao lưu hoàn toàn của Registry)
		''' </summary>
		RegistryBackup

		''' <summary>
		''' Giản Registry
		''' </summary>
		RegistryCleaner

		''' <summary>
		''' Tìm và thay thế trong nội bộ Registry
		''' </summary>
		RegistrySearchReplace

		''' <summary>
		''' Members are numbered by position, starting with Checksum at 0, so WellaLor is 16. Adding
		''' or reordering any member above this line renumbers every member below it.
		''' </summary>
		WellaLor

		''' <summary>
		''' RenewRegistry is 17. The members after it continue from RunEx at 18 to WindowManager at
		''' 34, giving 35 values in all.
		''' </summary>
		RenewRegistry

		''' <summary>
		''' Chạy.. với..
		''' </summary>
		RunEx

		''' <summary>
		''' Chụp màn hình
		''' </summary>
		ScreenCapture

		''' <summary>
		''' Giao diện Screen Saver ngẫu nhiên
		''' </summary>
		ScreenSaverRandomizer

		''' <summary>
		''' Xóa bảo mật
		''' </summary>
		SecureDelete

		''' <summary>
		''' Quản lý dịch vụ
		''' </summary>
		ServiceManager

		''' <summary>
		''' Bổ sung Shortcut vào ShellNew
		''' </summary>
		ShellExtension

		''' <summary>
		''' Tắt máy hẹn giờ
		''' </summary>
		ShutdownScheduler

		''' <summary>
		''' Tạo thư mục đặc biệt
		''' </summary>
		SpecialFolderCreator

		''' <summary>
		''' Start Center
		''' </summary>
		StartCenter

		''' <summary>
		''' Quản lý khởi động
		''' </summary>
		StartUpManager

		''' <summary>
		''' TemporaryDrive
		''' </summary>
		[SubstGUI]

		''' <summary>
		''' Dọn dẹp bộ đệm hệ thống
		''' </summary>
		SystemCache

		''' <summary>
		''' Đồng bộ thuộc tính
		''' </summary>
		TimeAttributes

		''' <summary>
		''' Quản lý trạng thái
		''' </summary>
		TrayIconManager

		''' <summary>
		''' Quản lý gỡ bỏ
		''' </summary>
		UninstallManager

		''' <summary>
		''' Đổi nền màn hình nền
		''' </summary>
		WallpaperChanger

		''' <summary>
		''' Quản lý cửa sổ
		''' </summary>
		WindowManager

		''' <summary>
		''' Công cụ khác (Misc tools)
		''' </summary>
		MiscTools

		''' <summary>
		''' Phần mở rộng của Explorer (menu ngữ cảnh, biểu tượng phủ, cột)
		''' </summary>
		BelvaNia
	End Enum
End Namespace
