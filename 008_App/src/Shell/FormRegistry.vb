Namespace Shell
    ''' <summary>
    ''' The forms of the program that take their texts from the language file. The suite ships no
    ''' language file, so a form's section is empty and its own texts stay.
    ''' </summary>
    Public NotInheritable Class FormRegistry
        Private Shared ReadOnly _visitors As New List(Of IMenuVisitor)

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Keeps the form until it closes.
        ''' </summary>
        Public Shared Sub RegisterVisitor(ByVal visitor As IMenuVisitor)
            _visitors.Add(visitor)
            Dim form As Form = TryCast(visitor, Form)
            If form IsNot Nothing Then AddHandler form.FormClosed, Sub() _visitors.Remove(visitor)
        End Sub

        ''' <summary>
        ''' Hands the form its section of the language file.
        ''' </summary>
        Public Shared Sub FormProcessing(ByVal form As Form)
            Dim visitor As IMenuVisitor = TryCast(form, IMenuVisitor)
            If visitor Is Nothing Then Return
            Dim node As New ConfigNode With {.Name = visitor.GetName()}
            visitor.Visit(node)
            visitor.Leave(node)
        End Sub

        ''' <summary>
        ''' Gives a form's own list of strings their texts from the language file's section: the
        ''' value named by a string's index, or the string itself when the section has none.
        ''' </summary>
        Public Shared Sub RegisterStrings(ByVal strings As String(), ByVal section As String)
            Dim node As New ConfigNode With {.Name = section}
            For i As Integer = 0 To strings.Length - 1
                strings(i) = node.GetValueAs(Of String)(CStr(i), strings(i))
            Next
        End Sub

        ''' <summary>
        ''' Gives a control the texts of several values joined by the separator, e.g. Folder and
        ''' File with two line breaks between them.
        ''' </summary>
        Public Shared Sub SetCommonText(ByVal control As Control, ByVal separator As String, ByVal texts As MineLor.CommonText())
            control.Text = String.Join(separator, texts.Select(Function(t) MineLor.CommonTextProvider.GetText(t)))
        End Sub

        ''' <summary>
        ''' Gives the items of a form's lists their texts from its section: the value named by
        ''' the list's name and the item's index, as "CbB.2", or the item itself when the section
        ''' has none.
        ''' </summary>
        Public Shared Sub ApplyTexts(ByVal node As ConfigNode, ByVal controls As Control())
            For Each list As ComboBox In controls.OfType(Of ComboBox)()
                For i As Integer = 0 To list.Items.Count - 1
                    list.Items(i) = node.GetValueAs(Of String)(list.Name & "." & i, list.Items(i).ToString())
                Next
            Next
        End Sub
    End Class
End Namespace
