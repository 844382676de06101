' Computes working minutes, snaps clock times to minute units, and classifies calendar days as
' holidays. MO_GetActualTime subtracts each break's overlap from the gross span. MO_GetAdjustTime
' floors or raises an "h:mm" string to a unit. MO_CheckHoliday applies fixed-day and nth-Monday
' rules and ignores the year. The functions share no state.
Option Strict Off
Option Explicit On

Module modTime
    '*************************************************************************
    '勤務時間算出
    '（休憩時間も差し引く)(起算分までの時間とする)（１時間単位の場合は１２０で計算)
    '**************************************************************************
    Public Function MO_GetActualTime(ByVal vntWKBegin As Object, ByVal vntWKEnd As Object, ByVal BreakTime(,) As Object) As Long
        Dim i As Integer
        Dim lngWKT As Long
        Dim vntBreakStart As Object, vntBreakEnd As Object

        ' Gross span in minutes. Each break then removes only the part inside begin..end:
        ' 9:00-18:00 gives 540, a 12:00-13:00 break leaves 480, and an 8:30-9:30 break is clipped
        ' to 9:00-9:30 and removes 30.
        lngWKT = DateDiff("n", vntWKBegin, vntWKEnd)
        For i = 0 To UBound(BreakTime)
            ' Rows with an empty start or end are skipped. UBound reads the first dimension, so
            ' every row is tried.
            If Len(BreakTime(i, 0)) <> 0 And Len(BreakTime(i, 1)) <> 0 Then
                ' Overlap test: the break starts before work ends and ends after work begins.
                ' Intervals that only touch remove nothing.
                If DateDiff("n", BreakTime(i, 0), vntWKEnd) > 0 And DateDiff("n", BreakTime(i, 1), vntWKBegin) < 0 Then
                    If DateDiff("n", vntWKBegin, BreakTime(i, 0)) >= 0 Then
                        vntBreakStart = BreakTime(i, 0)
                    Else
                        vntBreakStart = vntWKBegin
                    End If
                    If DateDiff("n", BreakTime(i, 1), vntWKEnd) >= 0 Then
                        vntBreakEnd = BreakTime(i, 1)
                    Else
                        vntBreakEnd = vntWKEnd
                    End If
                    lngWKT = lngWKT - DateDiff("n", vntBreakStart, vntBreakEnd)
                End If
            End If
        Next i
        MO_GetActualTime = lngWKT
    End Function

    '**************************************************************************
    '起算分の繰り上げ処理
    '（ｎ時間単位と２時間単位のもの）
    Public Function MO_GetAdjustTime(ByVal strTime As String, ByVal intTimeUnit As Integer, ByVal blnUp As Boolean) As String
        Dim dtTime As Date
        Dim intHour As Integer, intMinute As Integer

        dtTime = TimeValue(strTime)
        intHour = Hour(dtTime)
        intMinute = Minute(dtTime)
        ' Minutes already on a unit boundary, or a unit of 1, pass through unchanged. Otherwise
        ' the minute is floored, then raised one unit if blnUp: "9:07" with unit 15 gives "9:00"
        ' down and "9:15" up, and "23:50" up wraps to "0:00".
        If intMinute <> 0 And intTimeUnit <> 1 And intMinute Mod intTimeUnit <> 0 Then
            intMinute = intMinute - intMinute Mod intTimeUnit
            If blnUp = True Then
                intMinute = intMinute + intTimeUnit
                If intMinute >= 60 Then
                    intHour = intHour + intMinute \ 60
                    intMinute = intMinute Mod 60
                    If intHour >= 24 Then intHour = intHour Mod 24
                End If
            End If
        End If
        ' The hour is not zero-padded, so results look like "9:05".
        MO_GetAdjustTime = intHour & ":" & Format(intMinute, "00")

    End Function

    '*************************************************************************
    '休日の定義（２００２年度）
    '*************************************************************************
    Public Function MO_CheckHoliday(ByVal myDate) As Boolean
        Dim intMonth, intDay, intWeek As Integer
        Dim blnHoliday As Boolean

        blnHoliday = False
        intMonth = Month(CDate(myDate))
        intDay = Day(CDate(myDate))
        intWeek = Weekday(CDate(myDate))
        Select Case intMonth
            Case 1
                ' A fixed-date holiday also marks the next day when that day is a Monday, that is,
                ' when the holiday fell on a Sunday.
                If intDay = 1 Or (intDay = 2 And intWeek = vbMonday) Then
                    blnHoliday = True
                ElseIf intWeek = vbMonday And ((intDay + 6) \ 7) = 2 Then
                    blnHoliday = True
                End If
            Case 2
                If intDay = 11 Or (intDay = 12 And intWeek = vbMonday) Then
                    blnHoliday = True
                End If
            Case 3
                If intDay = 21 Or (intDay = 22 And intWeek = vbMonday) Then
                    blnHoliday = True
                End If
            Case 4
                If intDay = 29 Or (intDay = 30 And intWeek = vbMonday) Then
                    blnHoliday = True
                End If
            Case 5
                If intDay = 3 Then
                    blnHoliday = True
                ElseIf intDay = 4 Then
                    blnHoliday = True
                ElseIf intDay = 5 Or (intDay = 6 And intWeek = vbMonday) Then
                    blnHoliday = True
                End If
            Case 6
            Case 7
                If intWeek = vbMonday And ((intDay + 6) \ 7) = 3 Then
                    blnHoliday = True
                End If
            Case 8
            Case 9
                If intWeek = vbMonday And ((intDay + 6) \ 7) = 3 Then
                    blnHoliday = True
                ElseIf intDay = 23 Or (intDay = 24 And intWeek = vbMonday) Then
                    blnHoliday = True
                ElseIf intDay = 22 And intWeek = vbTuesday Then
                    blnHoliday = True
                End If
            Case 10
                If intWeek = vbMonday And ((intDay + 6) \ 7) = 2 Then
                    blnHoliday = True
                End If
            Case 11
                If intDay = 3 Or (intDay = 4 And intWeek = vbMonday) Then
                    blnHoliday = True
                ElseIf intDay = 23 Or (intDay = 24 And intWeek = vbMonday) Then
                    blnHoliday = True
                End If
            Case 12
                If intDay = 23 Or (intDay = 24 And intWeek = vbMonday) Then
                    blnHoliday = True
                End If
        End Select
        MO_CheckHoliday = blnHoliday

    End Function

End Module
