' Holds one event's time, description and settings; loadEvent copies those settings into the
' current JR, om, jet and dipsat_active values, and isBiggerThan orders events by time.
Option Strict Off
Option Explicit On

Friend Class CEvent


    Public EventName As String
    Public EventTime As Double
    Public EventDescription As String

    Public EventJR(2) As Double
    Public Eventom(2) As Double
    Public Eventdipsat_active As vector
    Public Eventjet(2) As Double

    Friend Sub loadEvent()
        Dim i As Integer

        For i = 0 To 2
            JR(i) = EventJR(i)
            om(i) = Eventom(i)
            jet(i) = Eventjet(i)
        Next i

        dipsat_active.X = Eventdipsat_active.X
        dipsat_active.Y = Eventdipsat_active.Y
        dipsat_active.Z = Eventdipsat_active.Z

    End Sub

    ''' <summary>
    ''' The comparison is strict, so two events at the same time compare False both ways.
    ''' </summary>
    Friend Function isBiggerThan(ByRef otherEvent As CEvent) As Boolean
        isBiggerThan = EventTime > otherEvent.EventTime
    End Function

End Class
