''' <summary>
''' The settings control of a rename rule. Each has members of its own (the find and replace texts,
''' the case mode, the length), so this only marks them.
''' </summary>
Friend Interface IRenameView
End Interface
