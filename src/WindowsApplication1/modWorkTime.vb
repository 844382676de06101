' Loads two settings files from the application folder, maps their comma-separated fields into a
' tagSetting record, and prepares ListView rows for a monthly sheet. The usual path is
' myReadSettingData to fill two line arrays, then mySetTagData or mySetListViewParam to copy
' fields by fixed index into the record. myInitListItem builds rows from comma lines.
' myInitMonthlyData colours 31 existing rows by weekday and by MO_CheckHoliday.
Option Strict Off
Option Explicit On
Module modWorkTime

#Region "定数宣言"
#End Region

#Region "構造体宣言"
    Public Structure tagSetting
        Dim strNo As String
        Dim strName As String
        Dim blnFlexTime As Boolean
        Dim blnWorkTime As Boolean
        Dim intWorkTimeHour As Integer
        Dim intWorkTimeMinute As Integer
        Dim strTimeUnit As String
        Dim strBorderTime As String

        ''' <summary>
        ''' These arrays are not sized here. The caller must give strWork, strOver and strNight at
        ''' least two entries and strBreak at least (5, 1) before the parsers write into them.
        ''' </summary>
        Dim strWork() As String
        Dim strOver() As String
        Dim strNight() As String

        Dim strBreak(,) As String
    End Structure
#End Region

#Region "列挙体宣言"
#End Region

#Region "変数宣言"
#End Region

    Public Function myReadSettingData(ByRef strData1() As String, ByRef strData2() As String) As Boolean
        Dim blnRet As Boolean
        Dim intRet As Integer
        Dim strErrorInfo(1) As String
        Dim strDataFile As String
        Dim strDataPath As String

        '共通データ部分のデータの読み込み
        blnRet = True
        strDataPath = My.Application.Info.DirectoryPath.ToString()
        strErrorInfo(0) = ""
        strErrorInfo(1) = ""
        ' Adds a backslash only when the path does not already end with one.
        If InStrRev(strDataPath, "\") <> Len(strDataPath) Then strDataPath = strDataPath & "\"
        strDataFile = strDataPath & "Setting1.dat"
        strData1 = Nothing
        intRet = myReadTextData(strDataFile, strData1, strErrorInfo)
        ' Both files are always read. The result is False if either yields zero lines, whether
        ' from an error or an empty file.
        If intRet = 0 Then
            blnRet = False
        End If
        strDataFile = strDataPath & "Setting2.dat"
        strData2 = Nothing
        intRet = myReadTextData(strDataFile, strData2, strErrorInfo)
        If intRet = 0 Then
            blnRet = False
        End If
        myReadSettingData = blnRet
    End Function

    'ListView部分の行の初期化
    Public Sub myInitListItem(ByRef objListView As Object, ByRef iLineNum As Short, ByRef strData() As String)
        Dim i As Short
        Dim strTempArr() As String
        Dim objLV As System.Windows.Forms.ListView
        Dim objListItem As System.Windows.Forms.ListViewItem

        ' Zero lines returns at once without clearing existing items. Otherwise strData must hold
        ' at least iLineNum entries.
        If iLineNum = 0 Then Exit Sub

        objLV = objListView
        With objLV

            '項目の初期化
            .Items.Clear()

            '行の作成
            For i = 0 To iLineNum - 1
                strTempArr = Split(strData(i), ",")
                objListItem = New ListViewItem(strTempArr)
                .Items.Add(objListItem)

            Next
        End With


    End Sub

    '月別勤務時間管理表の行の追加
    Public Sub myInitMonthlyData(ByRef objListView As Object, ByVal intYear As Integer, ByVal intMonth As Integer)
        Dim i As Integer
        Dim objLV As System.Windows.Forms.ListView = objListView
        Dim myDate As Date
        Dim intWeek As Integer

        myDate = DateSerial(intYear, intMonth, 1)
        With objLV
            ' The ListView must already hold 31 rows. Days that spill into the next month are
            ' blanked and painted white; February 2002 hides items 28 to 30. The holiday check
            ' runs before Saturday, and ordinary weekdays keep their current colour.
            For i = 1 To 31
                intWeek = Weekday(myDate)
                If Month(myDate) <> intMonth Then
                    .Items(i - 1).ForeColor = Color.White
                    .Items(i - 1).Text = ""
                ElseIf MO_CheckHoliday(myDate) Then
                    .Items(i - 1).ForeColor = Color.Red
                ElseIf intWeek = vbSaturday Then
                    .Items(i - 1).ForeColor = Color.Blue
                ElseIf intWeek = vbSunday Then
                    .Items(i - 1).ForeColor = Color.Red
                End If
                myDate = DateAdd(DateInterval.Day, 1, myDate)
            Next i
        End With

    End Sub

    Public Function mySetTagData(ByRef tagSetData As tagSetting, ByRef strData1() As String, ByRef strData2() As String) As Boolean
        Dim strSettingData() As String
        Dim strWorkTime As String
        Dim i As Integer

        ' Lines from both files are joined with no separator before splitting. A line must end
        ' with a comma, or its last field merges with the next line's first. Scalar settings are
        ' read from indices 1 to 11.
        strSettingData = Split(Join(strData1, "") & Join(strData2, ""), ",")
        '社員Noの設定
        tagSetData.strNo = strSettingData(1)

        '社員名の設定
        tagSetData.strName = strSettingData(3)

        'フレックス時間の判定
        If strSettingData(5) = "有" Then
            tagSetData.blnFlexTime = True
        Else
            tagSetData.blnFlexTime = False
        End If

        '所定労働時間の設定と取得
        If strSettingData(7) <> "" And strSettingData(7) <> " " Then
            tagSetData.blnWorkTime = True
            strWorkTime = Replace(strSettingData(7), "時間", "時")
            tagSetData.intWorkTimeHour = Hour(CDate(strWorkTime))
            tagSetData.intWorkTimeMinute = Minute(CDate(strWorkTime))
        Else
            tagSetData.blnWorkTime = False
            tagSetData.intWorkTimeHour = 0
            tagSetData.intWorkTimeMinute = 0
        End If

        'n分単位の設定
        tagSetData.strTimeUnit = strSettingData(9)

        '境目の設定
        tagSetData.strBorderTime = strSettingData(11)


        '労働時間帯の初期化
        '無の場合は無のままにしている
        '勤務時間帯の開始時刻と終了時刻はタグデータに直に設定している
        tagSetData.strWork(0) = strSettingData(13)
        tagSetData.strWork(1) = strSettingData(14)


        '残業時間の初期化
        '残業開始時刻の設定と取得
        tagSetData.strOver(0) = strSettingData(16)

        '残業終了時刻の設定と取得
        tagSetData.strOver(1) = strSettingData(17)

        '深夜時間の初期化
        '深夜開始時刻の設定と取得
        tagSetData.strNight(0) = strSettingData(19)

        '深夜終了時刻の設定と取得
        tagSetData.strNight(1) = strSettingData(20)

        '休憩時間のデータ設定
        For i = 0 To 5
            ' The six break rows take start/end pairs at indices 22/23, 25/26 and so on up to
            ' 37/38. The joined data therefore needs at least 39 fields, or an index error is
            ' raised.
            tagSetData.strBreak(i, 0) = strSettingData(i * 3 + 22)
            tagSetData.strBreak(i, 1) = strSettingData(i * 3 + 23)
        Next

        ' There is no failure path: errors surface as exceptions, and a normal finish returns
        ' True.
        mySetTagData = True

    End Function


    'タグデータ部分のリストビュー部分にデータをセットする
    Public Function mySetListViewParam(ByRef tagSetData As tagSetting, ByRef strData1() As String, ByRef strData2() As String) As Boolean
        ' Repeats mySetTagData's parse field for field and writes only to tagSetData, touching no
        ' ListView. Any change to the field layout must be made in both functions.
        Dim strSettingData() As String
        Dim strWorkTime As String
        Dim i As Integer

        strSettingData = Split(Join(strData1, "") & Join(strData2, ""), ",")
        '社員Noの設定
        tagSetData.strNo = strSettingData(1)

        '社員名の設定
        tagSetData.strName = strSettingData(3)

        'フレックス時間の判定
        If strSettingData(5) = "有" Then
            tagSetData.blnFlexTime = True
        Else
            tagSetData.blnFlexTime = False
        End If

        '所定労働時間の設定と取得
        If strSettingData(7) <> "" And strSettingData(7) <> " " Then
            tagSetData.blnWorkTime = True
            strWorkTime = Replace(strSettingData(7), "時間", "時")
            tagSetData.intWorkTimeHour = Hour(CDate(strWorkTime))
            tagSetData.intWorkTimeMinute = Minute(CDate(strWorkTime))
        Else
            tagSetData.blnWorkTime = False
            tagSetData.intWorkTimeHour = 0
            tagSetData.intWorkTimeMinute = 0
        End If

        'n分単位の設定
        tagSetData.strTimeUnit = strSettingData(9)

        '境目の設定
        tagSetData.strBorderTime = strSettingData(11)


        '労働時間帯の初期化
        '無の場合は無のままにしている
        '勤務時間帯の開始時刻と終了時刻はタグデータに直に設定している
        tagSetData.strWork(0) = strSettingData(13)
        tagSetData.strWork(1) = strSettingData(14)


        '残業時間の初期化
        '残業開始時刻の設定と取得
        tagSetData.strOver(0) = strSettingData(16)

        '残業終了時刻の設定と取得
        tagSetData.strOver(1) = strSettingData(17)

        '深夜時間の初期化
        '深夜開始時刻の設定と取得
        tagSetData.strNight(0) = strSettingData(19)

        '深夜終了時刻の設定と取得
        tagSetData.strNight(1) = strSettingData(20)

        '休憩時間のデータ設定
        For i = 0 To 5
            tagSetData.strBreak(i, 0) = strSettingData(i * 3 + 22)
            tagSetData.strBreak(i, 1) = strSettingData(i * 3 + 23)
        Next


        mySetListViewParam = True

    End Function


End Module
