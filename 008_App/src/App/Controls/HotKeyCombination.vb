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

        ''' <summary>
        ''' No key and no modifiers: what a free hot key id holds.
        ''' </summary>
        Public Shared ReadOnly None As New HotKeyCombination(0)

        Public Shared Function FromInt32(ByVal value As Integer) As HotKeyCombination
            Return New HotKeyCombination(value)
        End Function

        Public Shared Function AreEqual(ByVal a As HotKeyCombination, ByVal b As HotKeyCombination) As Boolean
            Return a.Value = b.Value
        End Function

        Public Shared Function AreDifferent(ByVal a As HotKeyCombination, ByVal b As HotKeyCombination) As Boolean
            Return a.Value <> b.Value
        End Function

        ''' <summary>
        ''' As "Ctrl, Shift + F9".
        ''' </summary>
        Public Overrides Function ToString() As String
            Return If(Modifiers = 0, "", Modifiers.ToString() & " + ") & Key.ToString()
        End Function

        ''' <summary>
        ''' A global hot key needs a key and at least one modifier, so plain typing is not taken.
        ''' </summary>
        Public Function IsValid() As Boolean
            Return Key <> Keys.None AndAlso Modifiers <> 0
        End Function
    End Class
End Namespace
