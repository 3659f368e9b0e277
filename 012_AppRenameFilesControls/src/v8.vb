''' <summary>
''' NameSpec pairs a NameAreaKind with a base name and a suffix, and converts them to and from text
''' of the form Name(NameArea=n;Suffix), with the area written as its integer. Example: "Sub",
''' Extension and "X" give "Sub(NameArea=1;X)".
''' </summary>
Public Class NameSpec
    Private _Area As NameAreaKind
    Private _Name As String
    Private _ClassName As String

    Sub New()
    End Sub
    Public Sub New(ByVal Area As NameAreaKind, ByVal Name As String, ByVal ClassName As String)
        _Area = Area
        _Name = Name
        _ClassName = ClassName
    End Sub

    Public ReadOnly Property GetArea() As NameAreaKind
        Get
            Return _Area
        End Get
    End Property
    Public ReadOnly Property GetBaseName() As String
        Get
            Return _Name
        End Get
    End Property
    Public ReadOnly Property GetSuffix() As String
        Get
            Return _ClassName
        End Get
    End Property

    Public Function Serialize() As String
        Return String.Format("{0}(NameArea={1};{2})", _Name, CInt(_Area), _ClassName)
    End Function

    ''' <summary>
    ''' Splits at the first "(" and the last ")", then at the first "=" and the first ";" inside.
    ''' The name must therefore hold no "(", while the suffix may hold ";". Text without these marks
    ''' makes Substring throw.
    ''' </summary>
    Public Shared Function Parse(ByVal Str As String) As NameSpec
        Dim L As Integer, Temp As String
        Dim R As New NameSpec 'result

        Dim FoundPos As Integer = Str.IndexOf("("c)
        L = Str.LastIndexOf(")"c)
        R._Name = Str.Substring(0, FoundPos)
        Temp = Str.Substring(FoundPos + 1, L - FoundPos - 1)
        FoundPos = Temp.IndexOf("="c)
        L = Temp.IndexOf(";"c)
        R._Area = CType(CInt(Temp.Substring(FoundPos + 1, L - FoundPos - 1)), NameAreaKind)
        R._ClassName = Temp.Substring(L + 1)

        Return R
    End Function
End Class

Public Enum NameAreaKind
    FileName
    Extension
    FullName
    Folder
End Enum
