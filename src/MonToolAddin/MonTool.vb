Option Explicit On


''' <summary>
''' These ComClass GUIDs must match the ClassId, InterfaceId and EventsId constants below.
''' </summary>
<ComClass("1274030f-65d2-4a5c-8a50-cb6736a7bc1e", "3f158512-1224-4912-adf5-1b8206d510dc", "6b1e776f-8556-4f9b-9b79-dd452ff7bc70")> Public Class MonTool

#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class and its COM interfaces.
    ' If you change them, existing clients will no longer be able to access the class.
    Public Const ClassId As String = "1274030f-65d2-4a5c-8a50-cb6736a7bc1e"
    Public Const InterfaceId As String = "3f158512-1224-4912-adf5-1b8206d510dc"
    Public Const EventsId As String = "6b1e776f-8556-4f9b-9b79-dd452ff7bc70"

#End Region

    ''モジュール名：MO_UpDownTime
    ''　機能：時刻の加減処理
    ''戻り値：string:加減後の時刻
    ''　引数：ByVal strTime As string:時間
    ''　　　：ByVal lngUpDown As Long:加減する分の数
    ''　備考：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Function MO_UpDownTime(ByRef strTime As String, ByVal lngUpDown As Long) As String


        Dim intHour As Integer
        Dim intMinute As Integer
        Dim dteUDTime As Date

        ' TimeValue drops any date part and the seconds, so only the hour and minute are adjusted.
        dteUDTime = TimeValue(strTime)          '時刻データに変換
        intHour = Hour(dteUDTime)          '「時」取得
        intMinute = Minute(dteUDTime)      '「分」取得
        ' Example: "23:50" + 20 gives minute 70, which becomes 0:10. "0:10" - 30 gives minute -20,
        ' which becomes 23:40.
        intMinute = intMinute + lngUpDown  '指定時間（分数）を加減する

        '＜＜＜＜条件分岐＞＞＞＞
        If lngUpDown >= 0 Then
            '指定数が0または正数の場合
            '　60以上になる間、60減らしていく
            '　　60減らすたびに1時間ずつ加算
            Do While intMinute >= 60
                intMinute = intMinute - 60
                intHour = intHour + 1
            Loop
            '　24以上になる間、24減らしていく
            Do While intHour >= 24
                intHour = intHour - 24
            Loop
        Else
            '指定数が負の場合
            '　0未満になる間、60加算していく
            '　　60加算するたびに1時間ずつ減算
            Do While intMinute < 0
                intMinute = intMinute + 60
                intHour = intHour - 1
            Loop
            '　0未満になる間、24加算していく
            Do While intHour < 0
                intHour = intHour + 24
            Loop
        End If
        ' The hour is not zero-padded; 9:05 is returned as "9:05".
        MO_UpDownTime = CStr(intHour) & ":" & Format(intMinute, "00") '加減後の時間を返す

    End Function

    ''モジュール名：MO_CheckTimeError
    ''　機能：時刻の前後差チェック
    ''戻り値：boolean:正常・異常の判定結果
    ''　　　：(True：正、False：異常)
    ''　引数：ByVal strBegin As String:開始時間
    ''　　　：ByVal strEnd As String:終了時間
    ''　備考：strEnd-strBegin≧0（分）の場合正となる
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Function MO_CheckTimeError(ByRef strBegin As String, ByRef strEnd As String) As Boolean


        Dim blReturn As Boolean       '戻り値

        ' Starts as True, so empty or unparseable input counts as valid. Only a parseable begin
        ' time later than the end time returns False. Equal times pass.
        blReturn = True
        '＜＜＜＜条件分岐＞＞＞＞
        '　両方に値がある場合
        If (Len(strBegin) <> 0) And (Len(strEnd) <> 0) Then
            '　日付変換可能かどうか
            If (IsDate(strBegin) And IsDate(strEnd)) Then
                '　開始＞終了の場合、エラーを返す
                If (DateDiff("n", strBegin, strEnd) < 0) Then
                    blReturn = False
                End If
            End If
        End If

        MO_CheckTimeError = blReturn


    End Function

    ''モジュール名：MO_GetAdjustTime
    ''　機能：時刻に対する時間単位による補正処理
    ''戻り値：:変換後の文字列
    ''　引数：ByVal strTime as String:時間文字列
    ''　　　：ByVal intTimeUnit as Integer:時間単位（分）
    ''　　　：ByVal blnUp as boolean:１単位内の切上げ（切捨て）処理(True：上限、False：下限)
    ''　備考：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Function MO_GetAdjustTime(ByRef strTime As String, ByVal intTimeUnit As Integer, ByVal blnUp As Boolean) As String


        Dim intHour As Integer
        Dim intMinute As Integer
        Dim dteAdTime As Date

        dteAdTime = TimeValue(strTime)          '時刻データに変換
        intHour = Hour(dteAdTime)          '「時」取得
        intMinute = Minute(dteAdTime)      '「分」取得

        '＜＜＜＜条件分岐＞＞＞＞
        '　0分以外、かつ、単位時間が１分以外、かつ、割り切れない場合
        '　余りを引いて，１単位とする
        If (intMinute <> 0) And (intTimeUnit <> 1) And (intMinute Mod intTimeUnit <> 0) Then
            intMinute = intMinute - (intMinute Mod intTimeUnit)
            If blnUp Then
                intMinute = intMinute + intTimeUnit
                ' Rounding up can cross midnight: "23:50" with unit 15 gives 45 + 15 = 60, which
                ' becomes "0:00".
                If (intMinute >= 60) Then
                    intHour = intHour + intMinute \ 60
                    intMinute = intMinute Mod 60
                    If intHour >= 24 Then
                        intHour = intHour Mod 24
                    End If
                End If
            End If
        End If
        MO_GetAdjustTime = CStr(intHour) & ":" & Format(intMinute, "00")

    End Function

    ''モジュール名：CheckHoliday
    ''　機能：休日判定処理
    ''戻り値：boolean:休日か休日でないか(True:休日、False:休日でない)
    ''　引数：ByVal myDate As Date:日付
    ''　備考：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Function MO_CheckHoliday(ByRef myDate As Date) As Boolean


        Dim blnReturn As Boolean   '戻り値
        Dim intMonth As Integer    '月
        Dim intDay As Integer      '日（日付）
        Dim intWeek As Integer     '曜日
        Dim intDayWeek As Integer  '日（曜日）

        blnReturn = False
        intMonth = Month(myDate)   '月取得
        intDay = Day(myDate)       '日（日付）取得
        intWeek = Weekday(myDate, FirstDayOfWeek.Sunday)    '曜日取得（１：日......７：土）
        ' intDayWeek is which occurrence of the weekday this is in the month: days 1-7 give 1,
        ' 8-14 give 2, and 15-21 give 3. For example, day 15 gives (15+6)\7 = 3.
        intDayWeek = (intDay + 6) \ 7     '日（曜日）取得

        '＜＜＜＜ｓｗｉｔｃｈ分岐＞＞＞＞
        Select Case intMonth
            Case 1      '１月の場合
                '　１日または１日が日曜日の場合、2日が月曜日
                '　または日曜日が第２週の場合、月曜日が休日
                If intDay = 1 Or (intDay = 2 And intWeek = vbMonday) Or (intWeek = vbMonday And intDayWeek = 2) Then
                    blnReturn = True
                End If
            Case 2      '２月の場合
                If intDay = 11 Or (intDay = 12 And intWeek = vbMonday) Then
                    blnReturn = True
                End If
            Case 3      '3月の場合
                If intDay = 21 Or (intDay = 22 And intWeek = vbMonday) Then
                    blnReturn = True
                End If
            Case 4      '4月の場合
                If intDay = 29 Or (intDay = 30 And intWeek = vbMonday) Then
                    blnReturn = True
                End If
            Case 5      '5月の場合
                '　4日または5，6日が月曜日の場合（祝日は月曜日）
                If intDay = 3 Then
                    blnReturn = True
                ElseIf intDay = 4 Then
                    blnReturn = True
                ElseIf intDay = 5 Or (intDay = 6 And intWeek = vbMonday) Then
                    blnReturn = True
                End If
            Case 6      '6月の場合 
                '　なし
            Case 7      '7月の場合 
                '　第３月曜日（15日～21日の月曜日）
                If intWeek = vbMonday And intDayWeek = 3 Then
                    blnReturn = True
                End If
            Case 8      '8月の場合
                '　なし
            Case 9      '9月の場合
                '　第３月曜日、または23日（23日が日曜日の場合、24日の月曜日）、または22日が火曜日の場合
                If (intWeek = vbMonday And intDayWeek = 3) Then
                    blnReturn = True
                ElseIf (intDay = 23) Or (intDay = 24 And intWeek = vbMonday) Then
                    blnReturn = True
                ElseIf (intDay = 22 And intWeek = vbTuesday) Then
                    blnReturn = True
                End If
            Case 10      '10月の場合
                If (intWeek = vbMonday And intDayWeek = 2) Then      '第２月曜日の場合
                    blnReturn = True
                End If
            Case 11      '11月の場合
                If (intDay = 3) Or (intDay = 4 And intWeek = vbMonday) Then
                    blnReturn = True
                ElseIf (intDay = 23) Or (intDay = 24 And intWeek = vbMonday) Then
                    blnReturn = True
                End If
            Case 12     '12月の場合 
                If (intDay = 23) Or (intDay = 24 And intWeek = vbMonday) Then
                    blnReturn = True
                End If
            Case Else
                blnReturn = False

        End Select
        MO_CheckHoliday = blnReturn

    End Function

    ''モジュール名：MO_GetActualTime
    ''　機能：休憩時間を抜いた実質時間を取得する
    ''戻り値：:実質時間（分数）
    ''　引数：ByVal vntWKBegin As Variant:開始時刻
    ''　　　：ByVal vntWKEnd As Variant:終了時刻
    ''　　　：ByVal BreakTime() As Variant:休憩時間
    ''　備考：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Function MO_GetActualTime(ByRef vntWKBegin As Object, ByRef vntWKEnd As Object, ByRef BreakTime(,) As Object) As Long


        Dim lngActual As Long   '　計算後実労働時間
        Dim i As Integer         '　ループ用
        Dim vntWKWork1 As Object    '　計算用時間
        Dim vntWKWork2 As Object    '　計算用時間

        '　実働時間を計算（分単位）
        lngActual = DateDiff("n", vntWKBegin, vntWKEnd, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        '＜＜＜＜条件分岐＞＞＞＞
        '　休憩時間の数だけループ
        For i = 0 To UBound(BreakTime, 1)
            '　休憩開始時刻，休憩終了時刻に値が存在する
            If ((Len(BreakTime(i, 0)) <> 0) And (Len(BreakTime(i, 1)) <> 0)) Then
                '休憩開始時刻が終了時刻より前の時刻の場合
                '　かつ
                '休憩終了時刻が開始時刻より後の時刻の場合
                If ((DateDiff("n", BreakTime(i, 0), vntWKEnd) > 0) And (DateDiff("n", BreakTime(i, 1), vntWKBegin) < 0)) Then
                    '　休憩開始時刻≧開始時刻の場合、vntWKWork1に休憩開始時刻を代入
                    If DateDiff("n", vntWKBegin, BreakTime(i, 0)) >= 0 Then
                        vntWKWork1 = BreakTime(i, 0)
                    Else
                        '　休憩開始時刻＜開始時刻の場合、vntWKBeginを代入
                        vntWKWork1 = vntWKBegin
                    End If
                    '　休憩終了時刻≦終了時刻の場合、vntWKWork2に休憩終了時刻を代入
                    If DateDiff("n", BreakTime(i, 1), vntWKEnd) >= 0 Then
                        vntWKWork2 = BreakTime(i, 1)
                    Else
                        '　休憩終了時刻＞終了時刻の場合、vntWKEndを代入
                        vntWKWork2 = vntWKEnd
                    End If
                    '　実働分数から休憩時間（分）を引く
                    lngActual = lngActual - DateDiff("n", vntWKWork1, vntWKWork2, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                End If
            End If
        Next

        MO_GetActualTime = lngActual

    End Function

    ''モジュール名：MO_ReadTextData
    ''　機能：テキストファイルのデータを読み込む
    ''戻り値：:読み込みレコード数（実データ）
    ''　引数：ByVal strFileName as String:テキストファイル名
    ''　　　：strData() as String:読み込んだ配列
    ''　　　：ByVal iLineNum as Integer:行数
    ''　備考：ファイルが存在しない場合はエラー
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Function MO_ReadTextData(ByRef strFileName As String, ByRef strData() As String, ByVal iLineNum As Integer) As Integer


        Dim iFileNo As Integer             'ファイルハンドル
        Dim iCount As Integer              '読み込みした行数カウンタ
        Dim iReturn As Integer             '戻り値

        On Error GoTo FileError

        ' ReDim discards the caller's contents and gives indexes 0 to iLineNum. A file longer than
        ' iLineNum + 1 lines raises an index error, which jumps to FileError and returns 0.
        ReDim strData(iLineNum)

        iFileNo = FreeFile()
        iReturn = 0

        FileOpen(iFileNo, strFileName, OpenMode.Input)

        iCount = 0
        Do While Not EOF(iFileNo)
            strData(iCount) = LineInput(iFileNo)
            iCount = iCount + 1

        Loop
        FileClose(iFileNo)

        ' Return leaves before the FileError label, so the handler runs only after an error.
        Return iCount

FileError:
        ' Error 53 is "file not found", and only that error shows a message. Every error closes
        ' the file, if it was opened, and returns 0.
        If Err.Number = 53 Then
            MsgBox(strFileName & "が見つかりません。")
        End If
        FileClose(iFileNo)

        MO_ReadTextData = iReturn

    End Function

    ''モジュール名：MO_WriteTextData
    ''　機能：テキストファイルに書き込む
    ''戻り値：:書き込みしたレコード数
    ''　引数：ByVal strFileName  as String :テキストファイル名
    ''　　　：strData() as String:書き込みデータ配列
    ''　　　：ByVal iLineNum as Integer:書き込みレコード数
    ''　備考：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Function MO_WriteTextData(ByRef strFileName As String, ByRef strData() As String, ByVal iLineNum As Integer) As Integer


        Dim iFileNo  As Integer       'ファイルハンドル
        Dim iCount  As Integer        '書き込みカウンタ
        Dim iReturn  As Integer       '戻り値

        iFileNo = FreeFile()
        iReturn = 0

        ' Output mode replaces any existing file. There is no error handler, so failures reach the
        ' caller.
        FileOpen(iFileNo, strFileName, OpenMode.Output)

        For iCount = 0 To iLineNum - 1
            PrintLine(iFileNo, strData(iCount))

        Next

        FileClose(iFileNo)

        ' After the loop, iCount equals iLineNum, or 0 when iLineNum is 0 or less.
        iReturn = iCount
        MO_WriteTextData = iReturn

    End Function

    ''モジュール名：MO_ChangeStringAndYen
    ''　機能：数値データの文字列変換
    ''戻り値：文字列データ
    ''　引数："ByVal strData as Object：Nullの場合がある場合があるため変換を行う"
    ''　　　："ByVal blFlg as Boolean:表示形式変換の有無（True：変換する、False：変換しない）"
    ''　備考：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Function MO_ChangeStringAndYen(ByRef strData As Object, ByVal blFlag As Boolean) As String


        Dim strReturn  As String      'NULL用

        '初期値：空白に設定
        strReturn = ""
        If IsDBNull(strData) OrElse CStr(strData) = "" Then
            MO_ChangeStringAndYen = strReturn
            Exit Function
        End If
        'フラグによる変換処理（false:0が表示なしの場合あり（金額以外））
        If blFlag Then
            ' Example: 1234567 gives "\1,234,567". Non-numeric text raises an error in CDbl.
            MO_ChangeStringAndYen = Format(CDbl(strData), "\\#,##0")
        Else
            ' No thousands separators, and zero gives an empty string.
            MO_ChangeStringAndYen = Format(CDbl(strData), "#########")
        End If

    End Function

    ''モジュール名：mo_InitListItem
    ''　機能：リストビューの初期設定
    ''戻り値：:なし
    ''　引数：ByVal objListView as Control：ListView
    ''　　　：ByVal iLineNum as Integer：行数
    ''　　　：strData() As String：設定するデータ
    ''　　　：strFormat() as String：設定する形式
    ''　備考：：設定するデータは 甲 & "," & 乙 & "," & … の形式をとる
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Sub Mo_InitListItem(ByRef objListView As Object, ByVal iLineNum As Integer, ByRef strData() As String, ByRef strFormat() As String)


        Dim strListData() As String      'ListView設定済みデータ
        Dim i As Integer                   'データループカウント
        Dim j As Integer                   'カラムカウンタ

        For i = 0 To iLineNum - 1
            ' Fields are split on commas, so a value cannot itself contain a comma.
            strListData = Split(strData(i), ",")       'データ分解
            ' Row 0 holds the header texts. The column headers must already exist, because Item is
            ' 1-based.
            If i = 0 Then       'ListViewヘッダー追加
                With objListView.ColumnHeaders
                    For j = 0 To UBound(strListData)
                        .Item(j + 1).Text = (strListData(j))
                    Next
                End With
            Else
                '' ******データのフォーマット（金額等）******
                If strFormat(0) <> "" Then
                    strListData(0) = Format(CDbl(strListData(0)), strFormat(0))
                End If
                'レコード挿入
                objListView.ListItems.Add(, , strListData(0))
                For j = 1 To UBound(strListData)
                    'データフォーマット（あれば）
                    If strFormat(j) <> "" Then
                        strListData(j) = Format(CDbl(strListData(j)), strFormat(j))
                    End If
                    'カラム設定
                    objListView.ListItems(i).ListSubItems.Add(j, , strListData(j))
                Next
            End If
        Next


    End Sub

    ''モジュール名：MO_FindListViewItem
    ''　機能：リストビューに指定のデータが含まれるかを判定する
    ''戻り値：boolean：True：見つかった False：見つからない
    ''　引数：ByVal objListView as Object：ListView
    ''　　　：ByVal strFindItem() As String：検索データ
    ''　備考：：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Function MO_FindListViewItem(ByRef objListView As Object, ByRef strFindItem() As String) As Boolean


        Dim blReturn As Boolean   '戻り値
        Dim i As Integer          'カウンタ
        Dim j As Integer          'カウンタ

        blReturn = False

        If objListView.ListItems.Count > 0 Then
            For i = 1 To objListView.ListItems.Count
                If objListView.ListItems.Item(i).Text = strFindItem(0) Then
                    ' Element 0 is matched against the item text, and elements 1 onward against
                    ' subitems 1 onward.
                    For j = 1 To UBound(strFindItem)
                        If objListView.ListItems.Item(i).ListSubItems(j).Text <> strFindItem(j) Then
                            Exit For
                        End If
                    Next
                    '全項目が一致した場合
                    If j > UBound(strFindItem) Then
                        blReturn = True
                        Exit For
                    End If
                End If
            Next
        End If

        MO_FindListViewItem = blReturn
    End Function


End Class
