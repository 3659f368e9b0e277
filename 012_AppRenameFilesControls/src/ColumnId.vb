''' <summary>
''' Declaration order fixes the values, from Name = 0 to DateAccessed = 5.
''' </summary>
Friend Enum ColumnId
    Name
    Size
    Type
    DateModified
    DateCreated
    DateAccessed
End Enum
