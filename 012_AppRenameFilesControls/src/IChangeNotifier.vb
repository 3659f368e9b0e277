''' <summary>
''' Declares one Apply event for types that signal an applied change.
''' </summary>
Friend Interface IChangeNotifier
    Event Apply As EventHandler

End Interface
