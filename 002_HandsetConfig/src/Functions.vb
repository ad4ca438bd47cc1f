''' <summary>
''' Holds a shared helper that formats the current local time as a fixed-width, sortable timestamp
''' string.
''' </summary>
Public Class Functions
    Public Shared Function MyGetCurrentTimeStamp() As String
        Dim TheDate As DateTime
        Dim MonthString As String
        Dim DayString As String
        Dim YearString As String
        Dim minutes As String
        Dim hours As String
        Dim seconds As String
        TheDate = DateTime.Now
        DayString = TheDate.Day
        ' Each part below 10 gets a leading zero so every field keeps its width; e.g. day 5 gives
        ' "05" and a time of 9:07:03 gives "_090703" after the year, month and day digits.
        If DayString < 10 Then DayString = "0" & DayString
        MonthString = TheDate.Month
        If MonthString < 10 Then MonthString = "0" & MonthString
        YearString = TheDate.Year
        hours = TheDate.Hour
        If hours < 10 Then hours = "0" & hours
        minutes = TheDate.Minute
        If minutes < 10 Then minutes = "0" & minutes
        seconds = TheDate.Second
        If seconds < 10 Then seconds = "0" & seconds
        MyGetCurrentTimeStamp = String.Format("{0}{1}{2}_{3}{4}{5}", YearString, MonthString, DayString, hours, minutes, seconds)
    End Function
End Class
