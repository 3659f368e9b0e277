''' <summary>
''' What separates words: white space, white space and punctuation, or the custom characters and
''' &lt;...&gt; groups of a text box.
''' </summary>
Friend Enum SeparatorKind
    Space
    AllPunctuationMarks
    CustomSeparator
End Enum
