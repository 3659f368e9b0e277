Imports System.ComponentModel
Imports System.Text.RegularExpressions

Namespace MineLor
    ''' <summary>
    ''' Gives controls, column headers and menu items their text from a CommonText value. There is
    ''' no language file in the suite, so a value's text is its own name, split into words.
    ''' </summary>
    <ProvideProperty("CommonText", GetType(Object)), ProvideProperty("ShowText", GetType(Object))> _
    Public Class CommonTextProvider
        Inherits Component
        Implements IExtenderProvider, ISupportInitialize

        Private ReadOnly _texts As New Dictionary(Of Object, CommonText)
        Private ReadOnly _hidden As New HashSet(Of Object)
        Private _loaded As Dictionary(Of CommonText, String)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' "OpenFolder" gives "Open Folder".
        ''' </summary>
        Public Shared Function GetText(ByVal value As [Enum]) As String
            Return Regex.Replace(value.ToString().Replace("_", " "), "(?<=[a-z])(?=[A-Z])", " ")
        End Function

        ''' <summary>
        ''' Gives one control, column header or menu item the text of a value at once.
        ''' </summary>
        Public Shared Sub SetText(ByVal target As Object, ByVal text As CommonText)
            target.Text = GetText(text)
        End Sub

        Public Function CanExtend(ByVal extendee As Object) As Boolean Implements IExtenderProvider.CanExtend
            Return TypeOf extendee Is Control OrElse TypeOf extendee Is ColumnHeader OrElse TypeOf extendee Is ToolStripItem
        End Function

        Public Sub SetCommonText(ByVal target As Object, ByVal text As CommonText)
            _texts(target) = text
        End Sub

        Public Function GetCommonText(ByVal target As Object) As CommonText
            Dim text As CommonText
            _texts.TryGetValue(target, text)
            Return text
        End Function

        ''' <summary>
        ''' False keeps the control's own text: the value is not written to it.
        ''' </summary>
        Public Sub SetShowText(ByVal target As Object, ByVal show As Boolean)
            If show Then _hidden.Remove(target) Else _hidden.Add(target)
        End Sub

        Public Function GetShowText(ByVal target As Object) As Boolean
            Return Not _hidden.Contains(target)
        End Function

        ''' <summary>
        ''' False shows a tool strip button with its text alone, without its image.
        ''' </summary>
        Public Sub SetShowImage(ByVal target As ToolStripItem, ByVal show As Boolean)
            target.DisplayStyle = If(show, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Text)
        End Sub

        ''' <summary>
        ''' Makes the text of every value registered so far.
        ''' </summary>
        Public Sub LoadTexts()
            _loaded = New Dictionary(Of CommonText, String)
            For Each value As CommonText In _texts.Values
                _loaded(value) = GetText(value)
            Next
        End Sub

        ''' <summary>
        ''' False keeps every control's own text: ApplyTexts writes none.
        ''' </summary>
        Public Property Enabled As Boolean = True

        ''' <summary>
        ''' Writes the loaded texts to their controls.
        ''' </summary>
        Public Sub ApplyTexts()
            If Not Enabled Then Return
            If _loaded Is Nothing Then LoadTexts()
            For Each pair As KeyValuePair(Of Object, CommonText) In _texts
                If Not _hidden.Contains(pair.Key) Then pair.Key.Text = _loaded(pair.Value)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
