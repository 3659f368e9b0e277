Imports System.ComponentModel
Imports System.Text

Namespace App.Text
    <HideModuleName>
    Public Module TextUtils
        <EditorBrowsable(EditorBrowsableState.Always)>
        Public Function TrimAtNull(Text As String) As String
            ' Returns the text before the first null, or the whole text if there is none.
            Dim Position As Integer = Text.IndexOf(ChrW(0))
            If Position < 0 Then
                Return Text
            End If
            ' Remove keeps only the characters before Position, so "ab" & ChrW(0) & "c" gives
            ' Position 2 and returns "ab".
            Return Text.Remove(Position)
        End Function

        ''' <summary>
        ''' Replaces each run of Character with one occurrence and copies all other characters
        ''' unchanged, so "a---b" with "-" gives "a-b".
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Always)>
        Public Function CollapseRepeats(Text As String, Character As Char) As String
            Dim Index As Integer
            ' For empty text LastIndex is -1, the loop never runs and an empty string is returned.
            Dim LastIndex As Integer = Text.Length - 1
            ' The result is never longer than the input, so this capacity is enough.
            Dim Builder As New StringBuilder(Text.Length)
            Index = 0
            Do While Index <= LastIndex
                Builder.Append(Text(Index))
                ' The first character of a run is already appended; the inner loop skips the rest
                ' of that run.
                If Text(Index) = Character Then
                    Index += 1
                    Do While Index <= LastIndex AndAlso Text(Index) = Character
                        Index += 1
                    Loop
                Else
                    Index += 1
                End If
            Loop
            Return Builder.ToString()
        End Function

        <EditorBrowsable(EditorBrowsableState.Always)>
        Public Function SplitLines(Text As String) As String()
            ' Lines are split on the two-character CR LF sequence only.
            Return ListViewHelper.SplitString(Text, vbCrLf)
        End Function
    End Module
End Namespace
