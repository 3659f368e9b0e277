Imports System.Runtime.InteropServices

''' <summary>
''' One trigger of a task: the first day, the time of day and how it repeats. The values are
''' gathered here and handed to the scheduler by kr.
''' </summary>
Friend NotInheritable Class TriggerDefinition
    Private ReadOnly pTrigger As IItemAccessor
    Private pInfo As LayoutInfo

    Friend Sub New(ByVal trigger As IItemAccessor)
        pTrigger = trigger
    End Sub

    ''' <summary>
    ''' The first day.
    ''' </summary>
    Public Sub b(ByVal begin As Date)
        pInfo.Depth = CUShort(begin.Year)
        pInfo.Order = CUShort(begin.Month)
        pInfo.Level = CUShort(begin.Day)
    End Sub

    Public Sub f(ByVal hour As UShort)
        pInfo.Index = hour
    End Sub

    Public Sub gt(ByVal minute As UShort)
        pInfo.Span = minute
    End Sub

    Public Sub a(ByVal kind As [Step])
        pInfo.Extent = kind
    End Sub

    ''' <summary>
    ''' Daily: every so many days.
    ''' </summary>
    Public Sub b(ByVal days As UShort)
        pInfo.Owner.Value.Id = days
    End Sub

    ''' <summary>
    ''' Weekly: every so many weeks, on the days (1 = Sunday ... 64 = Saturday).
    ''' </summary>
    Public Sub a(ByVal weeks As UShort, ByVal days As UShort)
        pInfo.Owner.Words = New WordPair With {.Low = weeks, .High = days}
    End Sub

    ''' <summary>
    ''' Monthly: on the days of the month (day n as bit n-1) of the months (January as bit 0).
    ''' </summary>
    Public Sub a(ByVal days As UInteger, ByVal months As ControlFlags)
        pInfo.Owner.Block = New ControlStyle With {.Value = days, .Style = months}
    End Sub

    Public Sub kr()
        pInfo.Kind = CUShort(Marshal.SizeOf(GetType(LayoutInfo)))
        Marshal.ThrowExceptionForHR(pTrigger.Get(pInfo))
    End Sub
End Class
