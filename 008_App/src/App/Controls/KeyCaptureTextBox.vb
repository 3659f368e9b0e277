Imports Shell.a
Imports Shell.a.a

Namespace App.Controls

    Friend Class KeyCaptureTextBox : Inherits TextBox
        Public Sub New()
            MyBase.New()
            ' ReadOnly keeps typed characters out. The text is only set by code.
            MyBase.ReadOnly = True
            MyBase.BackColor = SystemColors.Window
            InitializeComponent()
        End Sub

        Private Ivalue As Keys
        Public ReadOnly Property Value As Keys
            Get
                Return Ivalue
            End Get
        End Property

        Public Sub SetKey(ByVal value0 As Keys)
            If Ivalue <> value0 Then
                Ivalue = value0
                Dim key0 As Integer = NativeMethods.MapVirtualKey(CType(CByte(Ivalue), VirtualKey), KeyMapType.MAPVK_VK_TO_CHAR)
                ' A key with no character mapping shows its Keys name instead, such as F5.
                If key0 > 0 Then
                    MyBase.Text = Char.ConvertFromUtf32(key0)
                Else
                    MyBase.Text = Ivalue.ToString
                End If
            End If
        End Sub

        ''' <summary>
        ''' Returning True keeps arrows, Tab and similar keys from moving focus, so they can be
        ''' captured too.
        ''' </summary>
        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Return True
        End Function

        Public Overrides Function PreProcessMessage(ByRef msg As Message) As Boolean
            If msg.Msg = &H100 Then 'WM_KEYDOWN
                ' This sets the value directly without SetKey, so the text comes from the key name
                ' and not from MapVirtualKey.
                Ivalue = CType(msg.WParam.ToInt32, Keys)
                Dim kc As Integer = msg.LParam.ToInt32
                Dim sb As String = New String(ControlChars.NullChar, 255)
                ' i is the number of characters written. On 0 the previous text stays.
                Dim i As Integer = NativeMethods.GetKeyNameText(kc, sb, 255)
                If i > 0 Then
                    MyBase.Text = sb.Substring(0, i)
                End If
                ' True consumes the key down, so nothing reaches the box as input.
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
