Partial Class ComponentHostControl
	Implements IActivatable, IOptionsPage

End Class
