Imports System.Drawing.Drawing2D

Partial Friend NotInheritable Class ComponentHostControl2
    Implements IActivatable, IContainerEvents

End Class
