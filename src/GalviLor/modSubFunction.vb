Option Strict Off
Option Explicit On 
Module modSubFunction
	
	Public Function Check_Inputdata_Go(ByVal strStart As String, ByVal strEnd As String, ByVal strHoliday As String) As Boolean
		' **********************************************************
		' 関 数 名 | Check_Inputdata_Go
		' 機    能 | フォームがおかしくないか 始まり
		' 引    数 |
		' 戻 り 値 | True False
		' 補    足 |
		
		
		
		Check_Inputdata_Go = True '正常なら
		
	End Function
	
	
	Public Function Check_Inputdata_Holiday(ByVal strHoliday As String) As Boolean
		' **********************************************************
		' 関 数 名 | Check_Inputdata_Holiday
		' 機    能 | フォームがおかしくないか （時間エラー）
		' 引    数 |
		' 戻 り 値 | True False
		' 補    足 |
		
		
		
		Check_Inputdata_Holiday = True '正常なら
		
	End Function
	
	
	Public Function CheckTimeError(ByVal strBegin As String, ByVal strEnd As String) As Boolean
		' **********************************************************
		' 関 数 名 | CheckTimeError
		' 機    能 | 始まり終わりのチェック（時間の重なり、同じ時間）
		' 引    数 |
		' 戻 り 値 | True False
		' 補    足 |   False　=　重なり　同じ時間
		
		
		
		
		Dim objMonTool As MonToolAddin.MonTool
		Dim strDateAndTime1 As String
		Dim strDateAndTime2 As String
		
		CheckTimeError = True
		
		' Both empty means nothing to check; the result stays True.
		If strBegin = "" And strEnd = "" Then
		Else
			' Identical times are rejected before any date is built.
			If strBegin = strEnd Then
				CheckTimeError = False
			Else
				objMonTool = New MonToolAddin.MonTool
				
				With objMonTool
					strDateAndTime1 = MO_MakeDateAndTime(strBegin, True)
					' False lets an end time equal to the boundary roll to the next day.
					strDateAndTime2 = MO_MakeDateAndTime(strEnd, False)
					If .MO_CheckTimeError(strDateAndTime1, strDateAndTime2) = False Then
						'重なっている場合
						CheckTimeError = False
					End If
				End With
			End If
		End If
		
	End Function
	
	
	Public Function MO_MakeDateAndTime(ByRef hmm As String, ByVal blnStart As Boolean) As String
		' **********************************************************
		' 関 数 名 | MO_MakeDateAndTime
		' 機    能 | 日付を作る
		' 引    数 |
		' 戻 り 値 | 日付と時刻の文字列
		' 補    足 | 00:00_  00:00 ＝ 00:00_ 翌00:00
		
		Dim strBorderTime As String
		Dim d As Date
		Dim strYMD As String
		
		' A single space also counts as empty.
		If hmm = "" Or hmm = " " Then
			MO_MakeDateAndTime = ""
		Else
			' 境界とくらべる
			strBorderTime = MO_GetBorderTime
			strYMD = CStr(gl_intCurrentYear) & "/" & CStr(gl_intCurrentMonth) & "/" & CStr(gl_intCurrentDay)
			
			' And binds tighter than Or, so a boundary match moves only end times; earlier times
			' move too: boundary 5:00 and 3:30 gives -90.
			If DateDiff("n", strBorderTime, hmm) < 0 Or strBorderTime = hmm And Not blnStart Then
				' DateAdd carries over month and year ends.
				d = DateAdd("d", 1, strYMD)
				strYMD = Year(d) & "/" & Month(d) & "/" & Day(d)
			End If
			MO_MakeDateAndTime = strYMD & " " & hmm
		End If
		
	End Function
	
	
	''' <summary>
	''' MO_MakeDateAndTime also compares this as a string, so "5:00" and "05:00" differ there.
	''' </summary>
	Private Function MO_GetBorderTime() As String
		' **********************************************************
		' 関 数 名 | MO_GetBorderTime
		' 機    能 | 境界時間を取得する
		' 引    数 |
		' 戻 り 値 | 境界時間
		' 補    足 |
		
		MO_GetBorderTime = gl_strSettingInfo(5)
		
	End Function
End Module
