Namespace MineLor
	''' <summary>
	''' Các chuỗi dùng chung
	''' </summary>
	Public Enum CommonText As Integer
		''' <summary>
		''' Values follow declaration order, starting with None = 0. Inserting or reordering members
		''' changes the number of every member after it.
		''' </summary>
		None
		Add
		Advanced
		All
		Apply
		Back
		Browse
		Cancel
		Change
		Check
		Clear
		Command
		Copy
		Custom
		Cut
		[Default]
		Delete
		Description
		[Destination]
		DeselectAll
		Down
		[Exit]
		Explore
		Extension
		[File]
		Finish
		Folder
		General
		GoToFile
		GoToKey
		Help
		Hotkey
		Icon
		IsDirectory
		Information
		Left
		Load
		Main
		Name
		[Next]
		OpenFolder
		OK
		Open
		[Options]
		Others
		Paste
		Path
		Play
		Preview
		Properties
		Recommended
		Redo
		Refresh
		Remove
		Rename
		Reset
		Restore
		Right
		Run
		RunAtLogon
		RunHidden
		Save
		Search
		SelectAll
		Setting
		Simple
		Size
		Start
		[Stop]
		Success
		Tip
		Type
		Undo
		Up
		View
		Wizard
		Warning
		FileName
		FileSize
		Accept
		Create
		DeleteAll
		CopyTextToClipboard
		Remember
		FolderName
		ClearAll
		Backup
		Execute
		SizeKB
		Enable
		BackupFile
		Macro
		RunAll
		ButCheckMark
		ButFileDirectory
		ButDelete
		ButSaveInformation
		ProgramName
		Clipboard
		Quit
		MoveUp
		MoveDown
		SetDefault
		SelectMonitor
	End Enum
End Namespace
