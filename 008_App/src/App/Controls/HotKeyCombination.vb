Imports Shell.a.a

Namespace App.Controls
    ''' <summary>
    ''' A key with its modifiers. Value holds both in one Integer: the modifiers in the high word
    ''' and the key in the low word.
    ''' </summary>
    Public Class HotKeyCombination
        Public Sub New(ByVal value As Integer)
            Me.New(CType((value >> 16) And &HFFFF, HotKeyModifiers), CType(value And &HFFFF, Keys))
        End Sub

        Public Sub New(ByVal modifiers As HotKeyModifiers, ByVal key As Keys)
            Me.Modifiers = modifiers
            Me.Key = key
        End Sub

        Public ReadOnly Property Modifiers As HotKeyModifiers
        Public ReadOnly Property Key As Keys

        Public ReadOnly Property Value As Integer
            Get
                Return (CInt(Modifiers) << 16) Or (CInt(Key) And &HFFFF)
            End Get
        End Property
    End Class
End Namespace
