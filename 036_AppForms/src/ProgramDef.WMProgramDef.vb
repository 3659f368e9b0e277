Imports System.IO

''' <summary>
''' A rule loaded from a settings section; saving writes back into that same section.
''' </summary>
Public NotInheritable Class StoredWindowRule
    Inherits WindowRule

    Private wmDef As c.SkinSource

    Public StoredKey As String

    Private Sub New()

    End Sub
    ''' <summary>
    ''' Defaults equal WindowRule's field defaults, so a missing key reads as a fresh rule would.
    ''' </summary>
    Public Sub New(ByVal section As c.SkinSource)
        StoredKey = section.a()
        Name = StoredKey
        wmDef = section
        Me.Enabled = section.a(Of Boolean)("Enabled", True)
        Me.MatchClassName = section.a(Of Boolean)("MatchClassName", True)
        Me.ClassName = section.a(Of String)("ClassName", "")
        Me.MatchCaption = section.a(Of Boolean)("MatchCaption", False)
        Me.Caption = section.a(Of String)("Caption", "")
        Me.ExactCaption = section.a(Of Boolean)("ExactCaption", True)
        Me.MatchProgram = section.a(Of Boolean)("MatchProgram", True)
        Me.Program = section.a(Of String)("Program", "")
        ExactProgram = section.a(Of Boolean)("ExactProgram", True)

        ' A missing icon or undecodable bytes throw inside the Try and leave Icon as Nothing.
        Dim b() As Byte = DirectCast(section.a("Icon"), Byte())
        Try
            Icon = New Bitmap(New MemoryStream(b))
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Ignores sect: the target is always the section this rule was loaded from.
    ''' </summary>
    Protected Overrides Function GetOrCreateNode(ByVal sect As c.SkinSource) As c.SkinSource
        wmDef.a(Name)
        Return wmDef
    End Function

    Public ReadOnly Property Source() As c.SkinSource
        Get
            Return wmDef
        End Get
    End Property

    Private _def As c.t
    Public ReadOnly Property Definition() As c.t
        Get
            ' Built on first use and cached for the rule's lifetime.
            If _def Is Nothing Then
                _def = New c.t(wmDef)
            End If

            Return _def
        End Get
    End Property


    Public Overrides Function Clone() As Object
        Dim copy As New StoredWindowRule
        copy.Name = Name
        copy.MatchClassName = MatchClassName
        copy.ClassName = ClassName
        copy.MatchCaption = MatchCaption
        copy.Caption = Caption
        copy.ExactCaption = ExactCaption
        copy.MatchProgram = MatchProgram
        copy.Program = Program
        copy.ExactProgram = ExactProgram
        ' Icon and section are shared with the original, not copied.
        copy.Icon = Icon
        copy.wmDef = wmDef
        Return copy
    End Function
End Class
