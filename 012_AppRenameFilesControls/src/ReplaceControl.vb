' Holds find-and-replace settings and applies them to text: a checkbox picks regular-expression or
' literal matching, and two text boxes hold the pattern and the replacement. Any edit raises
' ContentChanged so listeners can call ApplyReplace again. ApplyReplace reads the current settings
' on every call. It shows an invalid pattern's error next to the find box and returns the input
' unchanged.
Imports System.Text.RegularExpressions

Friend Class ReplaceControl : Implements IRenameView, IMenuVisitor

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub
    Public Event ContentChanged As EventHandler

    Public Property UseRegEx As Boolean
        Get
            Return CBUseRegEx.Checked
        End Get
        Set(ByVal value As Boolean)
            CBUseRegEx.Checked = value
        End Set
    End Property

    Public Property FindText As String
        Get
            Return TBFind.Text
        End Get
        Set(ByVal value As String)
            TBFind.Text = value
        End Set
    End Property

    Public Property ReplaceText As String
        Get
            Return TBReplace.Text
        End Get
        Set(ByVal value As String)
            TBReplace.Text = value
        End Set
    End Property

    Private Sub UseRegEx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBUseRegEx.CheckedChanged
        EB.Enabled = CBUseRegEx.Checked
        ' With an empty find text, ApplyReplace returns the input in both modes, so switching
        ' modes changes nothing and no event is raised.
        If Not String.IsNullOrEmpty(FindText) Then
            RaiseEvent ContentChanged(Me, EventArgs.Empty)
        End If
    End Sub

    Private Sub ReplaceSearchChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBReplace.TextChanged, TBFind.TextChanged
        RaiseEvent ContentChanged(Me, EventArgs.Empty)
    End Sub

    Private ReadOnly _ep As New ErrorProvider()

    Public Function ApplyReplace(ByVal Input As String) As String
        ' Cleared on every call, so an old pattern error disappears once the pattern is valid or
        ' emptied.
        _ep.Clear()
        ' An empty find text means no change, and String.Replace is never reached with an empty
        ' oldValue, which it would reject.
        If FindText.Length = 0 Then Return Input
        If UseRegEx Then
            Try
                ' A malformed pattern such as an unclosed "(" throws ArgumentException here. The
                ' message is shown on TBFind and the name stays as it was.
                Return Regex.Replace(Input, FindText, ReplaceText)
            Catch ex As ArgumentException
                _ep.SetError(TBFind, ex.Message)
                Return Input
            End Try
        Else
            ' Literal, case-sensitive replacement of every occurrence.
            Return Input.Replace(FindText, ReplaceText)
        End If
    End Function

    Private Sub Init(ByVal context As ConfigNode) Implements IMenuVisitor.Visit

    End Sub


    Private Sub Init_NoParent(ByVal context As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    Private Function GetOptionName() As String Implements IMenuVisitor.GetName
        Return "RenameFiles.OtherControls"
    End Function
End Class
