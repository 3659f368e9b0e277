''' <summary>
''' Declares a sealed, assembly-only type with no members, state or behavior.
''' </summary>
Friend NotInheritable Class PriorityOptionPanel

End Class
