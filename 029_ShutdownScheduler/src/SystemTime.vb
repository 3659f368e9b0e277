Imports System.Runtime.InteropServices

''' <summary>
''' A date and time as the scheduler hands it over (SYSTEMTIME): eight 2-byte fields.
''' </summary>
<StructLayout(LayoutKind.Sequential)>
Friend Structure SystemTime
    Public Year As UShort
    Public Month As UShort
    Public DayOfWeek As UShort
    Public Day As UShort
    Public Hour As UShort
    Public Minute As UShort
    Public Second As UShort
    Public Milliseconds As UShort

    Public Shared Function FromDate(ByVal value As Date) As SystemTime
        Return New SystemTime With {.Year = CUShort(value.Year), .Month = CUShort(value.Month), .DayOfWeek = CUShort(value.DayOfWeek), .Day = CUShort(value.Day),
                                    .Hour = CUShort(value.Hour), .Minute = CUShort(value.Minute), .Second = CUShort(value.Second), .Milliseconds = CUShort(value.Millisecond)}
    End Function

    Public Function ToDate() As Date
        Return New Date(Year, Month, Day, Hour, Minute, Second, Milliseconds)
    End Function
End Structure
