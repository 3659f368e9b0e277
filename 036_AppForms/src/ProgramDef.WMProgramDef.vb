' StoredWindowRule loads a rule from a SkinSource section, reading each setting with a default,
' and keeps that section. When the base SaveTo runs, the overridden GetOrCreateNode hands back the
' same section renamed to the current Name, so saving updates the node that was loaded instead of
' creating a new one. Definition wraps the section in an OptionReader on first use. Clone gives
' the copy its own recursively copied section.
Imports System.IO

Public NotInheritable Class StoredWindowRule
    Inherits WindowRule

    Private wmDef As SkinSource

    ''' <summary>
    ''' Holds the section name at load time, while Name may change afterwards and is written onto
    ''' the section at save.
    ''' </summary>
    Public StoredKey As String

    Private Sub New()

    End Sub
    Public Sub New(ByVal section As SkinSource)
        StoredKey = section.Name
        Name = StoredKey
        wmDef = section
        ' The Boolean defaults for missing keys equal the WindowRule field initializers. For
        ' example, an absent "MatchCaption" gives False and an absent "ExactProgram" gives True.
        Me.Enabled = section.GetValueAs(Of Boolean)("Enabled", True)
        Me.MatchClassName = section.GetValueAs(Of Boolean)("MatchClassName", True)
        Me.ClassName = section.GetValueAs(Of String)("ClassName", "")
        Me.MatchCaption = section.GetValueAs(Of Boolean)("MatchCaption", False)
        Me.Caption = section.GetValueAs(Of String)("Caption", "")
        Me.ExactCaption = section.GetValueAs(Of Boolean)("ExactCaption", True)
        Me.MatchProgram = section.GetValueAs(Of Boolean)("MatchProgram", True)
        Me.Program = section.GetValueAs(Of String)("Program", "")
        ExactProgram = section.GetValueAs(Of Boolean)("ExactProgram", True)

        Dim b() As Byte = DirectCast(section.GetValue("Icon"), Byte())
        ' A missing Icon value makes MemoryStream throw, and bytes that are not an image make
        ' Bitmap throw. The empty Catch leaves Icon as Nothing in both cases.
        Try
            Icon = New Bitmap(New MemoryStream(b))
        Catch
        End Try
    End Sub
    Protected Overrides Function GetOrCreateNode(ByVal sect As SkinSource) As SkinSource
        ' The sect argument is ignored. SaveTo adds this section to sect only when it is not
        ' already a child.
        wmDef.Name = Name
        Return wmDef
    End Function

    Public ReadOnly Property Source() As SkinSource
        Get
            Return wmDef
        End Get
    End Property

    Private _def As OptionReader
    Public ReadOnly Property Definition() As OptionReader
        Get
            ' Built once and reused. A clone starts with _def empty, so its reader wraps its own
            ' copied section.
            If _def Is Nothing Then
                _def = New OptionReader(wmDef)
            End If

            Return _def
        End Get
    End Property


    Public Overrides Function Clone() As Object
        Dim copy As New StoredWindowRule
        copy.Name = Name
        copy.StoredKey = StoredKey
        copy.Enabled = Enabled
        copy.MatchClassName = MatchClassName
        copy.ClassName = ClassName
        copy.MatchCaption = MatchCaption
        copy.Caption = Caption
        copy.ExactCaption = ExactCaption
        copy.MatchProgram = MatchProgram
        copy.Program = Program
        copy.ExactProgram = ExactProgram
        ' The icon and the section are copied, so the copy keeps its icon when the original is disposed,
        ' saves under its own name, and the original keeps its section.
        If Icon IsNot Nothing Then copy.Icon = DirectCast(Icon.Clone(), Bitmap)
        copy.wmDef = CopySection(wmDef)
        Return copy
    End Function

    Private Shared Function CopySection(ByVal section As SkinSource) As SkinSource
        Dim copy As New SkinSource With {.Name = section.Name}
        ' Settings and child sections go into new nodes, recursing through each child, so the
        ' copied tree shares no nodes with the source.
        For Each setting As SkinSource.Setting In section.Settings
            copy.SetValue(setting.Key, setting.Value)
        Next
        For Each child As SkinSource In section.Childs
            copy.Childs.AddNode(CopySection(child))
        Next
        Return copy
    End Function
End Class
