' A button that pops up a menu of wildcard or regex building blocks and pastes the chosen one into
' a linked text box. The mode decides which menu Add2Cms builds, and each item's Tag holds the
' text to insert. On a pick, a space in the tag marks where the caret should go. The space is
' removed, the text is pasted over the selection and the caret is set at that spot. The event then
' reports the text and the offset.
Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit

Namespace App.Controls
    ''' <summary>
    ''' 一個用於添加通配符或正則到多行編輯欄中的控件
    ''' </summary>
    <DefaultEvent("ExpressionSeleted")> Public NotInheritable Class PatternInsertButton : Inherits KryptonButton

        ''' <summary>
        ''' 項目被點擊時發生
        ''' </summary>
        Public Event ExpressionSeleted As ExpressionSelectedHandler

        Private WithEvents MyCms As ContextMenuStrip '存儲被使用按鈕的上下文菜單列表
        Private iTMode As PatternMode = PatternMode.Wildcard                          '默認是“Wildcard”模式

        Public Sub New()
            MyCms = New ContextMenuStrip
            Size = New Size(24, 24)
            Add2Cms()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
        End Sub

        Public ReadOnly Property Mode As PatternMode
            Get
                Return iTMode
            End Get
        End Property

        Public Sub SetMode(value As PatternMode)
            ' Rebuilding is skipped when the mode is unchanged, because the menu already matches
            ' it.
            If iTMode = value Then Return
            iTMode = value
            Add2Cms()
        End Sub

        '當前的文本主體
        Public Property TextObject As TextBox

        Private Sub Add2Cms()
            ' Clearing first lets this run again on each mode change without duplicating items.
            MyCms.Items.Clear()
            Select Case iTMode
                Case PatternMode.Wildcard
                    Add2Cms("*  Zero or more", "*")
                    Add2Cms("?  Any single character", "?")
                    Add2Cms("#  Any single digit", "#")
                    Add2Cms("[ ]  Any one character in set", "[ ]")
                    Add2Cms("[! ]  Any one character not in set", "[! ]")
                    Add2Cms("\  Escape special charater", "\")
                Case PatternMode.Regex
                    Add2Cms(".  Any character", ".")
                    Add2Cms("*  Zero or more", "*")
                    Add2Cms("+  One or more", "+")
                    AddSep()
                    Add2Cms("^  Begin of line", "^")
                    Add2Cms("$  End of line", "$")
                    Add2Cms("<  Begin of word", "<")
                    Add2Cms(">  End of word", ">")
                    Add2Cms("\n  Line break", "\n")
                    AddSep()
                    Add2Cms("[ ]  Any one character in set", "[ ]")
                    Add2Cms("[^ ]  Any one character not in set", "[^ ]")
                    Add2Cms("|  Or", "|")
                    Add2Cms("\  Escape special charater", "\")
                    Add2Cms("{ }  Tag expression", "{ }")
                    AddSep()
                    Add2Cms(":q  Quoted string", ":q")
                    Add2Cms(":b  Space or Tab", ":b")
                    Add2Cms(":z  Integer", ":z")
            End Select
        End Sub

        Private Sub AddSep()
            MyCms.Items.Add(New ToolStripSeparator())
        End Sub

        ''' <summary>
        ''' The tag, not the label, is what gets inserted, and a single space in it marks the caret
        ''' spot.
        ''' </summary>
        Private Sub Add2Cms(text As String, tag As String)
            Dim item As ToolStripMenuItem = New ToolStripMenuItem(text)
            item.Tag = tag
            MyCms.Items.Add(item)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            ' Showing the menu at (Width, 0) opens it at the button's top right corner.
            MyCms.Show(Me, Width, 0)
        End Sub

        Private Sub MyCms_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MyCms.ItemClicked
            Dim s As String = CStr(e.ClickedItem.Tag)
            ' Separators and any other items without a tag insert nothing and raise no event.
            If String.IsNullOrEmpty(s) Then Return

            ' i is the caret offset within the inserted text, or -1 when the tag has no space.
            Dim i As Integer = s.IndexOf(" ")
            If i >= -1 Then
                s = s.Replace(" ", "")
            End If

            Dim tmp As Integer
            ' With no TextObject linked, nothing is pasted and only the event reports the choice.
            If TextObject IsNot Nothing Then
                If i > -1 Then
                    tmp = TextObject.SelectionStart
                    TextObject.Paste(s)
                    ' Example: "[! ]" gives i = 2 and pastes "[!]", so the caret lands between "!"
                    ' and "]". The saved start is where the paste began, because Paste replaces
                    ' the selection.
                    TextObject.SelectionStart = tmp + i '挪動游標的位置
                Else
                    TextObject.Paste(s)
                End If
                TextObject.Select()
                TextObject.Focus()
            End If

            ' The event carries the text without its space, with i = -1 meaning there is no caret
            ' offset.
            RaiseEvent ExpressionSeleted(Me, s, i)
        End Sub

        Public Enum PatternMode
            Wildcard = 0
            Regex = 1
        End Enum

        ''' <param name="sender">觸發事件的對象</param>
        ''' <param name="text">添加的通配符或正則塊文本</param>
        ''' <param name="ibstart">模板編輯區文本游標須挪動的位置索引</param>
        Public Delegate Sub ExpressionSelectedHandler(sender As Object, text As String, ibstart As Integer)

    End Class

End Namespace
