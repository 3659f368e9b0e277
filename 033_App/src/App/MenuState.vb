' Groups visibility and activity flags with an associated HotKeyCombination value.
Namespace App
Friend Class MenuState
    Public IsVisible As Boolean

    Public IsActive As Boolean

    Public OwnerCallback As HotKeyCombination

End Class
End Namespace
