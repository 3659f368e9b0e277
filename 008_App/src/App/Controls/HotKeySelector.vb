' Edits a hot key as four modifier check boxes plus a key capture box, and converts it to and from
' the integer form carried by HotKeyCombination. Reading goes from Value through HotKey, which
' builds a combination from the boxes. Writing goes from Accept(Integer) to
' Accept(HotKeyCombination), which sets each box from the flags and hands the key to the capture
' box. Both Shell interfaces route to these same members.
Imports Shell.a.a

Namespace App.Controls
Public NotInheritable Class HotKeySelector : Implements Global.Shell.IValueSetter, Global.Shell.IAcceptor(Of Integer)

    Public Sub New()
        InitializeComponent() '此項為所有 Windows 表單設計工具所必須
        ' An auto-sized selector would shrink its anchored box away: it keeps its designer width.
        TB.MinimumSize = TB.Size
    End Sub

    Private Sub IValueSetter_Accept(ByVal value As Object) Implements Global.Shell.IValueSetter.Accept
        Accept(CInt(value))
    End Sub

    Private ReadOnly Property IValueSetter_Value As Object Implements Global.Shell.IValueSetter.Value
        Get
            Return Value
        End Get
    End Property

    Public ReadOnly Property Value As Integer
        Get
            Return HotKey.Value
        End Get
    End Property

    Public Sub Accept(ByVal value As Integer) Implements Global.Shell.IAcceptor(Of Integer).Accept
        Me.Accept(New HotKeyCombination(value))
    End Sub

    Public ReadOnly Property HotKey As HotKeyCombination
        Get
            ' Nothing is zero here, so when no box is checked the combination carries no
            ' modifiers.
            Dim mod0 As HotKeyModifiers = Nothing
            If CBAlt.Checked Then mod0 = mod0 Or HotKeyModifiers.Alt
            If CBCtrl.Checked Then mod0 = mod0 Or HotKeyModifiers.Ctrl
            If CBShift.Checked Then mod0 = mod0 Or HotKeyModifiers.Shift
            If CBWin.Checked Then mod0 = mod0 Or HotKeyModifiers.Win
            Return New HotKeyCombination(mod0, TB.Value)
        End Get
    End Property

    Public Sub Accept(ByVal value As HotKeyCombination)
        Dim mod0 As HotKeyModifiers = value.Modifiers
        ' Each flag is tested on its own, so Ctrl|Shift checks exactly those two boxes and clears
        ' Alt and Win.
        CBAlt.Checked = (mod0 And HotKeyModifiers.Alt) <> 0
        CBCtrl.Checked = (mod0 And HotKeyModifiers.Ctrl) <> 0
        CBShift.Checked = (mod0 And HotKeyModifiers.Shift) <> 0
        CBWin.Checked = (mod0 And HotKeyModifiers.Win) <> 0
        TB.SetKey(value.Key)
    End Sub
End Class
End Namespace
