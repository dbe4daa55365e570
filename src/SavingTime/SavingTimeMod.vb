' Builds zero-padded, sortable name strings from a date: a full timestamp down to milliseconds for
' files, or only year and month for folders.
Option Explicit On
Option Strict On

Imports System.Math
Imports System

Public Module SavingTimeMod

    Public Enum FormatMethod
        File
        Folder
    End Enum

    Public Function FormatNameDate(ByRef FileDate As Date, ByRef method As FormatMethod) As String
        Dim FormatResult As String
        Dim year As Integer
        Dim month As Integer
        Dim day As Integer
        Dim hour As Integer
        Dim minute As Integer
        Dim second As Integer
        Dim mili As Integer

        Dim ShortDay As String
        Dim ShortHour As String
        Dim ShortMinute As String
        Dim ShortMonth As String
        Dim ShortSecond As String
        Dim ShortYear As String
        Dim ShortMili As String

        'Format the time
        year = DateAndTime.Year(FileDate)
        month = DateAndTime.Month(FileDate)
        day = DateAndTime.Day(FileDate)
        hour = DateAndTime.Hour(FileDate)
        minute = DateAndTime.Minute(FileDate)
        second = DateAndTime.Second(FileDate)
        mili = FileDate.Millisecond

        ' Each part is padded on the left and then cut to its fixed width, so month 3 becomes
        ' "003" and then "03", and 7 ms becomes "0007" and then "007".
        ShortYear = Right("0000" & year.ToString, 4)
        ShortMonth = Right("00" & month.ToString, 2)
        ShortDay = Right("00" & day.ToString, 2)
        ShortHour = Right("00" & hour.ToString, 2)
        ShortMinute = Right("00" & minute.ToString, 2)
        ShortSecond = Right("00" & second.ToString, 2)
        ShortMili = Right("000" & mili.ToString, 3)

        If method = FormatMethod.File Then
            FormatResult = ShortYear & "-" & ShortMonth & "-" & ShortDay & " " & ShortHour & "." & ShortMinute & "." & ShortSecond & "." & ShortMili
        ElseIf method = FormatMethod.Folder Then
            ' Every date in the same month gives the same folder name.
            FormatResult = ShortYear & "-" & ShortMonth
        Else
            ' Reached only for a number outside both enum members, which gives the date's
            ' culture-dependent default text.
            FormatResult = FileDate.ToString
        End If


        Return FormatResult
    End Function

End Module
