' A text box that records one key instead of taking typed text. It is read-only and claims every
' key, and on each key-down it stores the key code and shows the key's name. SetKey sets a key
' from code; the two menu handlers use it for Print Screen and the Windows key.
Imports Shell.a
Imports Shell.a.a

Namespace App.Controls

    Friend Class KeyCaptureTextBox : Inherits TextBox
        Public Sub New()
            MyBase.New()
            ' Read-only stops typing from editing the text, and the window colour keeps the box
            ' from looking greyed out.
            MyBase.ReadOnly = True
            MyBase.BackColor = SystemColors.Window
            InitializeComponent()
        End Sub

        Private _value As Keys
        Public ReadOnly Property Value As Keys
            Get
                Return _value
            End Get
        End Property

        Public Sub SetKey(ByVal key As Keys)
            ' An unchanged key leaves the text as it is.
            If _value <> key Then
                _value = key
                ' A zero from the mapping means the key has no character, so the enum name is
                ' shown instead. For example, Keys.F5 shows "F5".
                Dim charCode As Integer = NativeMethods.MapVirtualKey(CType(CByte(_value), VirtualKey), KeyMapType.MAPVK_VK_TO_CHAR)
                If charCode > 0 Then
                    MyBase.Text = Char.ConvertFromUtf32(charCode)
                Else
                    MyBase.Text = _value.ToString
                End If
            End If
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            ' Claiming every key keeps Tab, the arrows and similar keys from moving focus before
            ' they can be captured.
            Return True
        End Function

        Public Overrides Function PreProcessMessage(ByRef msg As Message) As Boolean
            If msg.Msg = &H100 Then 'WM_KEYDOWN
                ' The key code goes straight into the field rather than through SetKey, and the
                ' shown text is the system's key name chosen by the lParam scan code.
                _value = CType(msg.WParam.ToInt32, Keys)
                Dim keyInfo As Integer = msg.LParam.ToInt32
                Dim keyName As String = New String(ControlChars.NullChar, 255)
                Dim i As Integer = NativeMethods.GetKeyNameText(keyInfo, keyName, 255)
                If i > 0 Then
                    MyBase.Text = keyName.Substring(0, i)
                End If
                ' True marks the message as handled, so the key is not processed any further.
                Return True
            End If
            Return MyBase.PreProcessMessage(msg)
        End Function

        Private Sub TSMIPrintScreen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMIPrintScreen.Click
            SetKey(Keys.Snapshot)
        End Sub

        Private Sub TSMIWindows_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMIWindows.Click
            SetKey(Keys.LWin)
        End Sub
    End Class
End Namespace
