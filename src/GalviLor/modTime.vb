' Time arithmetic for work records: net minutes after removing break overlaps, snapping a clock
' time to a minute unit, and a month-by-month holiday test. The functions share no state and need
' no call order; each works from its arguments alone.
Option Strict Off
Option Explicit On 
Module modTime
	
	
	''' <summary>
	''' Takes the whole span in minutes, then subtracts each break's overlap with it; e.g. work
	''' 9:00–18:00 is 540, and a 12:00–13:00 break leaves 480.
	''' </summary>
	Public Function MO_GetActualTime(ByVal vntWKBegin As Object, ByVal vntWKEnd As Object, ByVal BreakTime(,) As Object) As Long
		' **********************************************************
		' 関 数 名 | MO_GetActualTime
		' 機    能 |
		' 引    数 |
		' 戻 り 値 |
		' 補    足 |
		
		
		Dim i As Integer
		Dim date1 As Object
		Dim date2 As Object
		
		'---	（１）総実働
		'       総実働 ＝　就業時刻　ー　休憩時間
		'      始まり時間　－　終わり時間　ー　休憩時間I　ー　休憩時間II
		MO_GetActualTime = DateDiff("n", vntWKBegin, vntWKEnd)
		
		For i = 0 To UBound(BreakTime, 1)
			' Rows hold a start in column 0 and an end in column 1; a row with either blank is
			' skipped.
			If Len(BreakTime(i, 0)) <> 0 And Len(BreakTime(i, 1)) <> 0 Then
				' Strict tests, so a break that only touches the span subtracts nothing.
				If DateDiff("n", BreakTime(i, 0), vntWKEnd) > 0 And _
					(DateDiff("n", BreakTime(i, 1), vntWKBegin) < 0) Then
					
					' Clamp to the span: work from 12:30 with a 12:00–13:00 break subtracts 30.
					If DateDiff("n", vntWKBegin, BreakTime(i, 0)) >= 0 Then
						date1 = BreakTime(i, 0)
					Else
						date1 = vntWKBegin
					End If
					
					If DateDiff("n", BreakTime(i, 1), vntWKEnd) >= 0 Then
						date2 = BreakTime(i, 1)
					Else
						date2 = vntWKEnd
					End If
					
					MO_GetActualTime = MO_GetActualTime - DateDiff("n", date1, date2)
				End If
			End If
		Next 
		
	End Function
	
	
	''' <summary>
	''' Rounds minutes down to a multiple of intTimeUnit, or to the next one when blnUp; e.g. 9:07
	''' with unit 15 gives 9:00, or 9:15 upward.
	''' </summary>
	Public Function MO_GetAdjustTime(ByVal strTime As String, ByVal intTimeUnit As Integer, ByVal blnUp As Boolean) As String
		' **********************************************************
		' 関 数 名 | MO_GetAdjustTime
		' 機    能 | 時間単位で時刻を調整
		' 引    数 |
		' 戻 り 値 |
		' 補    足 |
		
		
		
		Dim objDate As Date
		Dim intHour As Integer
		Dim intMinute As Integer
		
		objDate = TimeValue(strTime)
		intHour = Hour(objDate)
		intMinute = Minute(objDate)
		
		' And does not short-circuit, so a zero intTimeUnit makes Mod throw.
		If intMinute <> 0 And intTimeUnit <> 1 And intMinute Mod intTimeUnit <> 0 Then
			intMinute = intMinute - (intMinute Mod intTimeUnit)
			If blnUp Then
				intMinute = intMinute + intTimeUnit
				' 23:50, unit 15, upward reaches 60 minutes and wraps to 0:00.
				If intMinute >= 60 Then
					intHour = intHour + (intMinute \ 60)
					intMinute = intMinute Mod 60
					If intHour >= 24 Then
						intHour = intHour Mod 24
					End If
				End If
			End If
		End If
		MO_GetAdjustTime = CStr(intHour) & ":" & Format(intMinute, "00")
		
	End Function
	
	
	Public Function MO_CheckHoliday(ByVal myDate As Object) As Boolean
		' **********************************************************
		' 関 数 名 | MO_CheckHoliday
		' 機    能 | 土曜日か日曜日か もしくは　祝日か　今では第１　第３土曜日とか
		' 引    数 |
		' 戻 り 値 |
		' 補    足 |
		Dim myMonth As Integer
		Dim myDay As Integer
		Dim myDayOfWeek As Integer
		
		
		MO_CheckHoliday = False
		myMonth = Month(myDate)
		myDay = Day(myDate)
		myDayOfWeek = Weekday(myDate)
		
		Select Case myMonth
			Case 1
				' And binds tighter than Or: day 1 always counts, day 2 only on a Monday.
				If myDay = 1 Or myDay = 2 And myDayOfWeek = vbMonday Then _
					MO_CheckHoliday = True
				
				' (myDay + 6) \ 7 is the weekday's ordinal in the month: day 10 gives 2, the
				' second Monday.
				If myDayOfWeek = vbMonday And (myDay + 6) \ 7 = 2 Then _
					MO_CheckHoliday = True
				
			Case 2
				If myDay = 11 Or myDay = 12 And myDayOfWeek = vbMonday Then _
					MO_CheckHoliday = True
			Case 3
				If myDay = 21 Or myDay = 22 And myDayOfWeek = vbMonday Then _
					MO_CheckHoliday = True
			Case 4
				If myDay = 29 Or myDay = 30 And myDayOfWeek = vbMonday Then _
					MO_CheckHoliday = True
			Case 5
				'GW
				If myDay = 3 Then MO_CheckHoliday = True
				If myDay = 4 Then MO_CheckHoliday = True
				If myDay = 5 Or myDay = 6 And myDayOfWeek = vbMonday Then _
					MO_CheckHoliday = True
			Case 6
			Case 7
				If myDayOfWeek = vbMonday And (myDay + 6) \ 7 = 3 Then _
					MO_CheckHoliday = True
			Case 8
			Case 9
				If myDayOfWeek = vbMonday And (myDay + 6) \ 7 = 3 Then _
					MO_CheckHoliday = True
				If myDay = 23 Or myDay = 24 And myDayOfWeek = vbMonday Then _
					MO_CheckHoliday = True
				If myDay = 22 And myDayOfWeek = vbTuesday Then _
					MO_CheckHoliday = True
			Case 10
				If myDayOfWeek = vbMonday And (myDay + 6) \ 7 = 2 Then _
					MO_CheckHoliday = True
				
			Case 11
				If myDay = 3 Or myDay = 4 And myDayOfWeek = vbMonday Then _
					MO_CheckHoliday = True
				If myDay = 23 Or myDay = 24 And myDayOfWeek = vbMonday Then _
					MO_CheckHoliday = True
			Case 12
				If myDay = 23 Or myDay = 24 And myDayOfWeek = vbMonday Then _
					MO_CheckHoliday = True
				
				
		End Select
		
	End Function
End Module
