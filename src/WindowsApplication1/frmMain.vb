' Runs a monthly attendance sheet: each ListView row is one day with start and end times or a
' day-off word, computed work, overtime and night hours, leave day counts and a note. The year and
' month being edited are kept in intCurrentYear and intCurrentMonth and persisted in Savedata.dat,
' the settings array is loaded from Setting1.dat and Setting2.dat, and each month's rows are
' stored in a yyyyMM.dat file. Editing a row goes through the input dialog, then
' MO_CalcWorkingTime recomputes the hour columns and GetTotal refreshes the summary boxes.
' blnModify marks unsaved edits and is checked before a month change or close.
Imports TeltaRen_EmpoymentInput

Public Class frmMain
    ''' <summary>
    ''' Six break periods by two columns (from, to), filled by MO_GetBreakTime with full "date time"
    ''' strings, or "" where a break is not set, and passed to MO_GetActualTime on every
    ''' calculation.
    ''' </summary>
    Public BreakTime(5, 1) '休憩時間
    ''' <summary>
    ''' Slots 0 to 5 hold single values read from Setting1.dat, where slot 5 is the day border time.
    ''' Slots 6 to 14 hold "from,to" pairs from Setting2.dat: 6 is working hours, 7 the overtime
    ''' window, 8 the night window and 9 to 14 the six breaks.
    ''' </summary>
    Public strSettingInfo(14) As String
    ''' <summary>
    ''' Set when a row is edited or cleared and reset after a save or a discard, so the close and
    ''' month-change prompts appear only when there are unsaved edits.
    ''' </summary>
    Public blnModify As Boolean '追加・修正の判定
    ''' <summary>
    ''' False until settings have been read or saved; printing, editing and saving refuse to run
    ''' while it is False.
    ''' </summary>
    Public blnSettingData As Boolean '設定データが存在するか？
    Private intCurrentYear As Integer '現在入力されている年月
    Private intCurrentMonth As Integer '現在入力されている年月
    ''' <summary>
    ''' Day of the row being edited, taken from column 0 in ShowInputDialog; MO_MakeDateAndTime
    ''' builds every date from it together with the year and month above.
    ''' </summary>
    Private intCurrentDay As Integer '現在入力されている年月

    ''' <summary>
    ''' Returns False when no settings exist and opens the settings dialog at once, so the calling
    ''' action stops even if the user completes the settings there.
    ''' </summary>
    Private Function CheckInitSetting() As Boolean
        Dim result As Boolean

        result = True
        If Not blnSettingData Then
            MsgBox("基本設定がされていません。" & vbCr & _
                    "基本設定を行ってから入力してください。", MsgBoxStyle.Exclamation)
            result = False
            Call ShowSettingDialog()
        End If

        Return result
    End Function
    ''' <summary>
    ''' Yes saves the current month and No discards the edits; both let the close go ahead, while
    ''' Cancel sets e.Cancel to keep the form open.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim intAnswer As Integer

        If blnModify Then '更新アリの場合
            intAnswer = MsgBox("データが更新されています。" & vbCr & _
                "終了する前に保存しますか？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation)
            Select Case intAnswer
                Case MsgBoxResult.Yes
                    Call SaveMonthlyData(intCurrentYear, intCurrentMonth)
                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
            ' Cleared after Yes or No so the prompt cannot appear a second time during the same
            ' close.
            blnModify = False
        End If
    End Sub

    ''' <summary>
    ''' Startup order matters: the single-instance check and the sample check may close the form,
    ''' then the saved year and month decide which month file SetListData loads, and settings are
    ''' read last to fill strSettingInfo and the status labels.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim result, i As Integer
        Dim ret As Boolean
        Dim strData() As String
        Dim strData2() As String
        Dim strData3() As String

        Dim myProcessName As String
        'プロセス名を取得する
        myProcessName = System.Diagnostics.Process.GetCurrentProcess().ProcessName
        '同名プロセスの数を取得して、2個以上の時は終了する
        If System.Diagnostics.Process.GetProcessesByName(myProcessName).Length > 1 Then
            Me.Close()
            Exit Sub
        End If

        ' When Sample_Check returns False for this data file name, the form closes before any data
        ' is loaded.
        Dim obj As Renmelix_Sample.MO_Call_Sample_Check
        obj = New Renmelix_Sample.MO_Call_Sample_Check
        ret = obj.Sample_Check("mo_kintai_ins.dat")
        If Not ret Then
            Me.Close()
            Exit Sub
        End If

        blnModify = False
        'データ読み込み部分
        'ファイル名を獲得し、総数を返す
        Dim strTempData(1) As String
        Dim strFile, strPath As String
        strPath = My.Application.Info.DirectoryPath.ToString
        strFile = "Savedata.dat"

        '対象データ設定
        strTempData(0) = ""
        strTempData(1) = ""

        ' Adds a trailing backslash so that the file name can simply be appended; the same step is
        ' repeated before every file path built in this form.
        If InStrRev(strPath, "\") <> Len(strPath) Then
            strPath = strPath & "\"
        End If

        strFile = strPath & strFile

        '関数の呼び出し
        result = myReadTextData(strFile, strData, strTempData)

        ' The read count is used as a Boolean here, so any line read counts as success. The first
        ' line has the form "year,month,", so split index 0 is the year and index 1 is the month.
        If result Then        '読み込むデータが存在する場合
            strData2 = Split(strData(0), ",")           '一行目のデータをカンマで区切って配列に格納
            intCurrentYear = CInt(strData2(0))
            intCurrentMonth = CInt(strData2(1))
        Else        ' 存しない場合は本日の日付を書き込む
            intCurrentYear = Year(Now)
            intCurrentMonth = Month(Now)

            '対象データ設定
            ReDim strData(0)                        '配列の領域を再取得する
            ' With no saved position, the current year and month are written out so the next start
            ' reopens this month.
            strData(0) = intCurrentYear & "," & intCurrentMonth & ","      ' 書き込むテキストの内容を設定
            myWriteTextData(strFile, strData, strTempData)          '関数の呼び出し
        End If
        ' リストボックスに内容登録
        Call SetListData(intCurrentYear, intCurrentMonth)

        Dim strSetting1Data(), strSetting2Data() As String
        ' Both arrays are filled only when the call returns True; on failure they stay unassigned
        ' and are never indexed.
        ret = myReadSettingData(strSetting1Data, strSetting2Data)

        If ret Then

            ' Setting1 lines look like "label,value,", so index 1 is the value.
            For i = 0 To 5
                strData3 = Split(strSetting1Data(i), ",")
                strSettingInfo(i) = strData3(1)
            Next

            ' Setting2 lines look like "label,from,to,", and both times are joined back as
            ' "from,to" so MO_GetTimeSetting can split them again.
            For i = 0 To 8
                strData3 = Split(strSetting2Data(i), ",")
                strSettingInfo(i + 6) = strData3(1) & "," & strData3(2)
            Next

            blnSettingData = True
        Else
            For i = 0 To 5
                strSettingInfo(i) = Nothing
            Next

            ' "," rather than Nothing, so that Split in MO_GetTimeSetting still yields two empty
            ' strings and index 1 stays in range.
            For i = 6 To 14
                strSettingInfo(i) = ","
            Next
            blnSettingData = False
        End If

        ' The label prefixes have a fixed length (five characters for the staff number label,
        ' three for the name label) that Create_Print_Data relies on when it strips them with Mid.
        ssStaffNum.Text = "社員番号：" & strSettingInfo(0)
        ssStaffName.Text = "氏名：" & strSettingInfo(1)

    End Sub


    Private Sub miTool_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miTool_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the position file, the settings and the current month file, in that order, then
    ''' clears the modified flag.
    ''' </summary>
    Private Sub miTool_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miTool_Save.Click
        'データを保存する
        Dim strFile, strPath As String
        Dim strData(), strTempData(1) As String

        If Not blnSettingData Then
            MsgBox("保存すべきデータがありません。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        strPath = My.Application.Info.DirectoryPath.ToString
        strFile = "Savedata.dat"

        '対象データ設定
        strTempData(0) = Me.Text
        strTempData(1) = "データファイルが見つかりません。"

        If InStrRev(strPath, "\") <> Len(strPath) Then
            strPath = strPath & "\"
        End If

        strFile = strPath & strFile

        ReDim strData(0)
        strData(0) = intCurrentYear & "," & intCurrentMonth & ","      ' 書き込むテキストの内容を設定
        Call myWriteTextData(strFile, strData, strTempData)

        ' SaveSettingData also writes Savedata.dat again and sets blnSettingData.
        Call SaveSettingData()
        Call SaveMonthlyData(intCurrentYear, intCurrentMonth)

        blnModify = False
        Erase strData
    End Sub

    ''' <summary>
    ''' Removes only the first selected row: once blnFlag is set no more rows are removed, and every
    ''' row after it has column 0 renumbered to its new position plus one.
    ''' </summary>
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim intCount As Integer
        Dim blnFlag As Boolean
        Dim strTitle, strMsg As String

        If lvMain.Items.Count = 0 Then
            Exit Sub
        End If

        strTitle = "データの削除"
        strMsg = "選択した情報が削除されます。よろしいですか？"
        If MsgBox(strMsg, MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, strTitle) = MsgBoxResult.Cancel Then Exit Sub

        blnFlag = False
        intCount = 0
        ' The loop bound is re-read on each pass, so the shorter list after Remove is handled
        ' without going out of range.
        Do Until intCount = lvMain.Items.Count
            If blnFlag Then
                lvMain.Items(intCount).SubItems(0).Text = intCount + 1
            End If

            ' After Remove the next row moves into the same index, so intCount steps back one to
            ' visit it on the next pass; that row is then renumbered, for example old day 6
            ' becomes 5.
            If lvMain.Items(intCount).Selected And Not blnFlag Then
                lvMain.Items(intCount).Remove()
                intCount = intCount - 1
                blnFlag = True
            End If
            intCount = intCount + 1
        Loop

        Call Display_SubtotalAndTotal() '合計時間を表示する
    End Sub

    ''' <summary>
    ''' Blanks columns 1 to 9 of every row while keeping the day numbers in column 0, then
    ''' recomputes the totals.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Dim i, j As Integer
        Dim strTitle, strMsg As String

        strTitle = "データのクリア"
        strMsg = "表示されている情報が全てクリアされます。" & vbCr & "よろしいですか？"
        ' Only Cancel stops the clear.
        If MsgBox(strMsg, MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, strTitle) = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        With lvMain
            For i = 0 To .Items.Count - 1
                For j = 1 To 9
                    ' Marks the sheet modified only if some cell actually held text, so clearing
                    ' an already empty sheet leaves no unsaved state.
                    If blnModify = False AndAlso .Items(i).SubItems(j).Text <> "" Then
                        blnModify = True
                    End If
                    .Items(i).SubItems(j).Text = ""
                Next
            Next
        End With

        Call GetTotal() 'サマリー情報  
    End Sub

    Private Sub txtTemp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Same checks as printing; passes False so the output goes to Preview.html instead of
    ''' Print.html.
    ''' </summary>
    Private Sub miPrint_Preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not CheckInitSetting() Then Exit Sub

        If lvMain.Items.Count = 0 Then
            MsgBox("リストに情報がない為、印刷プレビューを作成できません。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Call Create_Print_Data(False)
    End Sub

    Private Sub miPrint_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrint_Print.Click
        If Not CheckInitSetting() Then Exit Sub

        If lvMain.Items.Count = 0 Then
            MsgBox("リストに情報がない為、印刷を開始できません。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Call Create_Print_Data(True)
    End Sub

    ''' <summary>
    ''' Builds (keyword, replacement) pairs for the HTML template, has myReplaceData write the
    ''' filled page, and opens it with xdg-open. Returns False only when the output path comes back
    ''' as Nothing.
    ''' </summary>
    Private Function Create_Print_Data(ByVal blnPrint As Boolean) As Boolean
        Dim intCount, intPrintDataCount As Integer
        Dim strFileFormat, strBrowseFile As String
        ' Each row needs 9 pairs and the footer needs 9 more, so with 31 rows the last index is
        ' 31*9+8 = 287, which fits exactly in 0..287.
        Dim strPrintData(lvMain.Items.Count * 9 + 8, 1) As String

        Dim strDspData(1) As String

        intPrintDataCount = 0
        For intCount = 0 To (lvMain.Items.Count - 1)
            ' Rows shown in white are printed as dashes instead of their cell values;
            ' ShowInputDialog also refuses to edit these rows.
            If lvMain.Items(intCount).SubItems(0).ForeColor <> System.Drawing.Color.White Then
                strPrintData(intPrintDataCount, 0) = "$MO_Start_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = lvMain.Items(intCount).SubItems(1).Text    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_End_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = lvMain.Items(intCount).SubItems(2).Text    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_Time_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = lvMain.Items(intCount).SubItems(3).Text    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_Over_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = lvMain.Items(intCount).SubItems(4).Text    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_Mid_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = lvMain.Items(intCount).SubItems(5).Text    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_PH_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = lvMain.Items(intCount).SubItems(6).Text    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_SH_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = lvMain.Items(intCount).SubItems(7).Text    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_Abs_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = lvMain.Items(intCount).SubItems(8).Text    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_Note_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = lvMain.Items(intCount).SubItems(9).Text    '対応する置換後データ
            Else
                strPrintData(intPrintDataCount, 0) = "$MO_Start_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = "――"    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_End_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = "――"    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_Time_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = "――"    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_Over_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = "――"    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_Mid_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = "――"    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_PH_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = "―"    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_SH_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = "―"    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_Abs_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = "―"    '対応する置換後データ
                intPrintDataCount = intPrintDataCount + 1

                strPrintData(intPrintDataCount, 0) = "$MO_Note_" & (intCount + 1)          'キーワード
                strPrintData(intPrintDataCount, 1) = ""    '対応する置換後データ
            End If
            ' The note pair in both branches is written without stepping the counter; this shared
            ' increment moves past it.
            intPrintDataCount = intPrintDataCount + 1
        Next
        strPrintData(intPrintDataCount, 0) = "$MO_Date"          'キーワード
        strPrintData(intPrintDataCount, 1) = txtYear.Text & "年" & txtMonth.Text & "月"    '対応する置換後データ
        intPrintDataCount = intPrintDataCount + 1

        strPrintData(intPrintDataCount, 0) = "$MO_NO"          'キーワード
        ' Strips the fixed label prefix set in frmMain_Load and ShowSettingDialog, leaving only
        ' the staff number; the name below is stripped the same way.
        strPrintData(intPrintDataCount, 1) = Mid(ssStaffNum.Text, 6)    '対応する置換後データ
        intPrintDataCount = intPrintDataCount + 1

        strPrintData(intPrintDataCount, 0) = "$MO_Name"          'キーワード
        strPrintData(intPrintDataCount, 1) = Mid(ssStaffName.Text, 4)    '対応する置換後データ
        intPrintDataCount = intPrintDataCount + 1

        strPrintData(intPrintDataCount, 0) = "$MO_Time_Total"          'キーワード
        strPrintData(intPrintDataCount, 1) = txtWorkTotal.Text    '対応する置換後データ
        intPrintDataCount = intPrintDataCount + 1

        strPrintData(intPrintDataCount, 0) = "$MO_Over_Total"          'キーワード
        strPrintData(intPrintDataCount, 1) = txtOverTotal.Text    '対応する置換後データ
        intPrintDataCount = intPrintDataCount + 1

        strPrintData(intPrintDataCount, 0) = "$MO_Mid_Total"          'キーワード
        strPrintData(intPrintDataCount, 1) = txtNightTotal.Text    '対応する置換後データ
        intPrintDataCount = intPrintDataCount + 1

        strPrintData(intPrintDataCount, 0) = "$MO_PH_Total"          'キーワード
        strPrintData(intPrintDataCount, 1) = txtOff1.Text    '対応する置換後データ
        intPrintDataCount = intPrintDataCount + 1

        strPrintData(intPrintDataCount, 0) = "$MO_SH_Total"          'キーワード
        strPrintData(intPrintDataCount, 1) = txtOff2.Text    '対応する置換後データ
        intPrintDataCount = intPrintDataCount + 1

        strPrintData(intPrintDataCount, 0) = "$MO_Abs_Total"          'キーワード
        ' No increment follows this pair, so intPrintDataCount holds the index of the last filled
        ' row rather than the number of rows.
        strPrintData(intPrintDataCount, 1) = txtOff3.Text    '対応する置換後データ

        strFileFormat = My.Application.Info.DirectoryPath.ToString & "\Format.html"
        If blnPrint Then
            strBrowseFile = My.Application.Info.DirectoryPath.ToString & "\Print.html"
        Else
            strBrowseFile = My.Application.Info.DirectoryPath.ToString & "\Preview.html"
        End If

        ' Reads Format.html and writes strBrowseFile. A Nothing path on return is treated as
        ' failure and nothing is opened.
        Call myReplaceData(strFileFormat, strPrintData, intPrintDataCount, strDspData, strBrowseFile)
        If strBrowseFile = Nothing Then
            Create_Print_Data = False
            Exit Function
        End If

        ' Mono does not hand a document to the desktop's handler, so the page goes to xdg-open with
        ' a Unix path. Printing and preview differ only in the file name.
        System.Diagnostics.Process.Start("xdg-open", """" & Replace(strBrowseFile, "\", "/") & """")

        ' Frees the array early; the function result does not depend on it.
        Erase strPrintData
        Create_Print_Data = True
    End Function

    Private Sub cboMonthData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub lvMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvMain.DoubleClick
        Call ShowInputDialog(sender)
    End Sub

    ''' <summary>
    ''' sender is the ListView and is used late-bound. The focused row is converted into the
    ''' dialog's four fields (start, end, day type, note), and the row is rebuilt from what the
    ''' dialog returns.
    ''' </summary>
    Private Sub ShowInputDialog(ByVal sender As Object)
        Dim strKeepData As String
        Dim i As Integer
        Dim strSaveData(3), strProcData() As String
        Dim orgabs, orgoff, orgtime, orgnote As String
        Dim EmpInput As TeltaRen_EmpoymentInput.EmploymentInput
        Dim ClsSetting As TeltaRen_EmpoymentInput.ClassSetting
        Dim dspData(10) As String

        If Not CheckInitSetting() Then Exit Sub

        'フォーカスがある行が白の場合、終了
        If sender.FocusedItem.ForeColor = System.Drawing.Color.White Then Exit Sub
        '現在表示されている内容を取得する
        For i = 0 To 9
            ' Columns: 0 day, 1 start time or day-off word, 2 end time, 3 work hours, 4 overtime,
            ' 5 night, 6 paid leave days, 7 compensatory days, 8 absence days, 9 note.
            dspData(i) = sender.FocusedItem.SubItems(i).Text
        Next
        ' Must be set before MO_CalcWorkingTime runs, because MO_MakeDateAndTime dates every time
        ' with this day; for example "15" gives day 15.
        intCurrentDay = Val(dspData(0)) '配列dspData(10)の 0 の内容とは「日付け」の事です。

        'ここから　見た目の日付の作成
        strKeepData = intCurrentYear & "/" & intCurrentMonth & "/" & sender.FocusedItem.SubItems(0).Text

        '出社(init)の項目が空白の場合
        If dspData(1) = "" And dspData(2) = "" Then
            strSaveData(0) = ""             '出社時間
            strSaveData(1) = ""             '退社時間
            strSaveData(2) = ""             '施設時間
        ElseIf dspData(1) = "定休日" Or _
                dspData(1) = "有休" Or _
                dspData(1) = "代休" Or _
                dspData(1) = "欠勤" Then    '出社(init)の項目のデータの内容が、上記のいずれかに当てはまる場合
            ' For a full-day word, column 1 holds the word itself, so the word becomes the
            ' dialog's type and the two time fields are blank.
            strSaveData(0) = ""             '出社時間
            strSaveData(1) = ""             '退社時間
            strSaveData(2) = dspData(1)             '施設時間
        Else
            strSaveData(0) = dspData(1)             '出社時間
            strSaveData(1) = dspData(2)             '退社時間
            ' A time row whose leave column holds 0.5 is given back to the dialog as the matching
            ' half-day type; the checks run in the order paid leave, compensatory, absence.
            If dspData(6) = "0.5" Then              '有休の項目が0.5の場合
                strSaveData(2) = "半日有休"             '施設内容に半日有休を設定する
            ElseIf dspData(7) = "0.5" Then              '代休の項目が0.5の場合
                strSaveData(2) = "半日代休"             '施設内容に半日代休を設定する
            ElseIf dspData(8) = "0.5" Then              '欠勤の項目が0.5の場合
                strSaveData(2) = "半日欠勤"             '施設内容に半日欠勤を設定する
            Else
                strSaveData(2) = ""             '施設内容は何もなし
            End If
        End If
        strSaveData(3) = dspData(9)                                    '備考

        ' Copies of what was sent, used to detect whether the dialog changed anything.
        orgabs = strSaveData(0)
        orgoff = strSaveData(1)
        orgtime = strSaveData(2)
        orgnote = strSaveData(3)

        ' The dialog gets its own copy of the current settings through ClassSetting.
        ClsSetting = New TeltaRen_EmpoymentInput.ClassSetting
        Call ClsSetting.SetInfo(strSettingInfo)
        EmpInput = New EmploymentInput
        strProcData = EmpInput.MO_Call_Dialog(strKeepData, strSaveData, ClsSetting)

        '情報が前と変わらない場合はなにもしない
        If strProcData(0) = orgabs And strProcData(1) = orgoff And strProcData(2) = orgtime And strProcData(3) = orgnote Then
            ' No change: the row, the totals and blnModify stay as they are.
            Exit Sub
        End If

        blnModify = True

        '一度クリア
        For i = 1 To UBound(dspData)
            ' Column 0, the day, is kept; all the other cells are rebuilt from the dialog's
            ' result.
            dspData(i) = ""
        Next

        '状態によって分岐
        If strProcData(2) <> "" Then                                     'タイプが選択されている場合、タイプに影響する事柄があるかチェック
            ' Full-day types write the word into column 1 and, except for the regular holiday, put
            ' 1 in their day column. Because column 1 is then not a time, MO_CalcWorkingTime
            ' leaves the hour columns blank.
            If strProcData(2) = "定休日" Then                                'タイプが定休日なら全てクリア
                dspData(1) = strProcData(2)                                       '施設時間の項目に定休日を設定
            ElseIf strProcData(2) = "有休" Then                              'タイプが有休なら
                dspData(1) = strProcData(2)                                       '施設時間の項目に有休を設定
                dspData(6) = "1"                                            '有休の項目に1を設定
            ElseIf strProcData(2) = "代休" Then                              'タイプが代休なら
                dspData(1) = strProcData(2)                                       '施設時間の項目に代休を設定
                dspData(7) = "1"                                            '代休の項目に1を設定
            ElseIf strProcData(2) = "欠勤" Then                              'タイプが欠勤なら
                dspData(1) = strProcData(2)                                       '施設時間の項目に欠勤を設定
                dspData(8) = "1"                                            '欠勤に１を設定
            ElseIf strProcData(2) = "半日有休" Then                            'タイプが半日有休なら
                ' Half-day types keep both times and put 0.5 into their day column, so both the
                ' hours and the half day are counted.
                dspData(1) = strProcData(0)                                       '出社時間の項目にセット
                dspData(2) = strProcData(1)
                dspData(6) = "0.5"                                          '施設時間の項目に0.5を設定
            ElseIf strProcData(2) = "半日代休" Then                            'タイプが半日代休なら
                dspData(1) = strProcData(0)                                       '出社時間の項目にセット
                dspData(2) = strProcData(1)
                dspData(7) = "0.5"                                          '施設時間の項目に0.5を設定
            ElseIf strProcData(2) = "半日欠勤" Then                              'タイプが半日欠勤なら
                dspData(1) = strProcData(0)                                       '出社時間の項目にセット
                dspData(2) = strProcData(1)
                dspData(8) = "0.5"                                          '施設時間の項目に0.5を設定
            End If
        Else                                                                    'タイプが選択されてない場合
            ' Without a type, only the times are stored and no leave column is set.
            dspData(1) = strProcData(0)                                                    '全部セットする
            dspData(2) = strProcData(1)
        End If

        ' MO_CalcWorkingTime fills columns 3 to 5 only when columns 1 and 2 both parse as times.
        dspData(9) = strProcData(3)

        'ここから　入力によって発生する情報の取得
        Call MO_CalcWorkingTime(dspData)

        '一覧データに反映させる情報を取得する
        For i = 0 To 9
            sender.FocusedItem.SubItems(i).Text = dspData(i)
        Next

        Call GetTotal() 'サマリー情報  
    End Sub

    'ここから　追加処理
    '
    '関数　休憩時間の指定を取得
    '目　的：休憩時間の開始時間・終了時間をそれぞれ出して返す
    '引　数：
    '返り値：BreakTime() 休憩時間情報（初期化されている）
    '
    '更新履歴　2006/04/28 新規作成
    '
    '
    Private Sub MO_GetBreakTime()
        ' Loads the six break periods from settings slots 9 to 14 into BreakTime; each time is
        ' made into a full date by MO_MakeDateAndTime, using start rules for the from column and
        ' end rules for the to column.
        Dim i, j As Integer
        Dim blnStartFlag(1) As Boolean
        Dim strData As String

        ' Column 0 (from) is treated as a start time and column 1 (to) as an end time, which
        ' changes how a time exactly on the border is dated.
        blnStartFlag(0) = True
        blnStartFlag(1) = False

        For i = 0 To UBound(BreakTime, 1)
            For j = 0 To UBound(BreakTime, 2)
                strData = MO_GetTimeSetting(3 + i, j)
                ' Blank or single-space entries become "" so that no date is built for an unset
                ' break.
                If strData <> "" And strData <> " " Then
                    BreakTime(i, j) = MO_MakeDateAndTime(strData, blnStartFlag(j))
                Else
                    BreakTime(i, j) = ""
                End If
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Slot 5 of the settings is the time at which one working day ends and the next begins.
    ''' </summary>
    Private Function MO_GetBorderTime() As String
        MO_GetBorderTime = strSettingInfo(5)
    End Function

    ''' <summary>
    ''' intIndex 0 is working hours, 1 overtime, 2 night, and 3 to 8 the breaks, which maps to slots
    ''' 6 to 14; intFromOrTo 0 picks the from time and 1 the to time.
    ''' </summary>
    Private Function MO_GetTimeSetting(ByVal intIndex As Integer, ByVal intFromOrTo As Integer) As String
        Dim strData() As String

        strData = Split(strSettingInfo(6 + intIndex), ",")              '設定データを取得
        MO_GetTimeSetting = strData(intFromOrTo)            ' 取得したデータ（どちらかの時間が入っている）
    End Function

    ''' <summary>
    ''' Turns a time like "02:00" into "Y/M/D hh:mm" on the edited day, moving it to the next day
    ''' when it falls before the border time, so that shifts past midnight stay on the day they
    ''' started.
    ''' </summary>
    Public Function MO_MakeDateAndTime(ByRef hmm As String, ByVal blnStart As Boolean) As String
        Dim dteCounter As Date
        Dim strDate As String
        Dim strBorderTime As Object

        ' Blank input returns "", which callers test with IsDate to skip unset windows.
        If hmm = "" Or hmm = " " Then
            MO_MakeDateAndTime = ""
            Exit Function
        End If

        strBorderTime = MO_GetBorderTime()                   '区切り時間を取得

        strDate = intCurrentYear & "/" & intCurrentMonth & "/" & intCurrentDay  '区切り時間以内に出社した場合は、出勤した日の終業時間と
        ' With border 05:00 on day 2010/3/15, "02:00" is earlier, so it becomes 2010/3/16 02:00. A
        ' time equal to the border stays on the same day when it is a start but moves to the next
        ' day when it is an end, so 05:00 to 05:00 covers a full day.
        If DateDiff("n", strBorderTime, hmm) < 0 Or (strBorderTime = hmm And Not blnStart) Then
            dteCounter = DateAdd("d", 1, strDate)                                   'して計算する。よってここでは区切り時間より前の時刻の日付に一日追加
            strDate = Year(dteCounter) & "/" & Month(dteCounter) & "/" & Day(dteCounter)
        End If
        ' DateAdd handles month and year rollover, for example 3/31 becomes 4/1.
        MO_MakeDateAndTime = strDate & " " & hmm            '取得した日付に時刻を追加して返す
    End Function

    '関数　労働時間計算処理
    '目　的：入力された行動時間などから、労働時間・残業時間、深夜残業時間を計算する
    '引　数：strData() As String        '一覧データ内容
    '返り値：サブルーチンの為なし
    '
    '更新履歴　2006/04/29 新規作成
    '
    Public Sub MO_CalcWorkingTime(ByRef strData() As String)
        ' Computes columns 3 to 5 as hours with two decimals; MO_GetActualTime results are divided
        ' by 60, so they are used as minutes. Overtime and night are each clipped to their
        ' configured window, and breaks are taken into account through BreakTime.
        Dim dteIn, dteOut, dteBothEnd, dteBothStart As Object
        Dim lngDayTime, lngCompTime, lngNightComp As Long
        Dim dteCompStart, dteCompEnd As Object
        Dim dteWorkStart, dteWorkEnd As Object
        Dim dteNightCalcStart, dteNightCalcEnd As Object

        '共通処理　入力されている情報の全てが時間情報になっていない場合は終了
        If Not (IsDate(strData(1)) And IsDate(strData(2))) Then Exit Sub

        '出社・退社時刻を取得する（ここから）
        '
        dteIn = CDate(MO_MakeDateAndTime(strData(1), True))            '実際に書き込む情報を生成する（開始情報から処理）
        ' End times dated by end rules, so an end earlier than the border lands on the next day
        ' and dteOut comes after dteIn.
        dteOut = CDate(MO_MakeDateAndTime(strData(2), False))          '実際に書き込む情報を生成する（終了情報から処理）
        '
        '出社・退社時刻を取得する（ここまで）
        '
        '休憩時間を取得する
        Call MO_GetBreakTime()

        '10/09/12 ClassMonToolのインスタンス生成
        Dim MonTool As New MonToolAddin.MonTool
        '
        '労働時間の計算領域（ここから）
        '
        lngDayTime = MonTool.MO_GetActualTime(dteIn, dteOut, BreakTime)  '実際に働いた時間を計算する
        '
        '労働時間の計算領域（ここまで）
        '
        '
        '時間外勤務計算領域（ここから）
        '
        dteWorkStart = MO_MakeDateAndTime(MO_GetTimeSetting(0, 0), True)          '補助計算用に勤務時間の情報を取得する
        ' Working-hours, overtime and night windows are dated on the same edited day using the
        ' same border rule, so every comparison below is between full dates.
        dteWorkEnd = MO_MakeDateAndTime(MO_GetTimeSetting(0, 1), False)
        dteBothStart = MO_MakeDateAndTime(MO_GetTimeSetting(1, 0), True)          '残業時間計算処理（ここから）
        dteBothEnd = MO_MakeDateAndTime(MO_GetTimeSetting(1, 1), False)
        dteNightCalcStart = MO_MakeDateAndTime(MO_GetTimeSetting(2, 0), True)     '深夜残業時間の情報を取得する
        dteNightCalcEnd = MO_MakeDateAndTime(MO_GetTimeSetting(2, 1), False)
        ' Without an overtime window, lngCompTime stays at its default 0, which also skips the
        ' early-arrival addition below.
        If IsDate(dteBothStart) And IsDate(dteBothEnd) Then         '時間外労働が存在する場合
            ' No overlap when the person left at or before the window opened, or arrived at or
            ' after it closed.
            If DateDiff("n", dteBothStart, dteOut) <= 0 Or _
                DateDiff("n", dteBothEnd, dteIn) >= 0 Then      'チェックされている時間外勤務の時間枠から出社時刻・退社時刻外の場合
                lngCompTime = 0                                     '残業０
            Else                                                '残業チェック
                ' The worked span is clipped to the window: with a window of 18:00 to 22:00 and a
                ' shift from 09:00 to 20:30, the span counted is 18:00 to 20:30.
                dteCompStart = dteIn                                '残業開始時刻を設定
                dteCompEnd = dteOut                                 '残業終了時刻を設定
                If DateDiff("n", dteBothStart, dteIn) < 0 Then      '残業開始時刻は残業エリアの開始より前か？
                    dteCompStart = dteBothStart                              '　　残業開始時刻は残業開始エリア
                End If

                If DateDiff("n", dteBothEnd, dteOut) > 0 Then
                    dteCompEnd = dteBothEnd
                End If

                lngCompTime = MonTool.MO_GetActualTime(dteCompStart, dteCompEnd, BreakTime)
            End If

            ' Time before the configured start of work is added as overtime too: arriving 08:00
            ' for a 09:00 start adds the 08:00 to 09:00 span, measured by MO_GetActualTime.
            If DateDiff("n", dteIn, dteWorkStart) > 0 Then                '勤務開始前に出社した場合は残業に加算
                lngCompTime = lngCompTime + MonTool.MO_GetActualTime(dteIn, dteWorkStart, BreakTime)
            End If
        End If
        '残業時間の計算領域（ここまで）
        '
        '
        '深夜労働時間の計算領域（ここから）
        '
        If IsDate(dteNightCalcStart) And IsDate(dteNightCalcEnd) Then       '深夜労働が存在する場合
            ' The same overlap test as overtime, using the night window.
            If DateDiff("n", dteNightCalcStart, dteOut) <= 0 Or DateDiff("n", dteNightCalcEnd, dteIn) >= 0 Then
                lngNightComp = 0                                    '残業０
            Else                                                '残業チェック
                If DateDiff("n", dteNightCalcStart, dteIn) < 0 Then     '深夜残業開始時刻は残業エリアの開始より前か？
                    ' dteIn and dteOut are overwritten here, which is possible only because the
                    ' overtime calculation above has already finished with them.
                    dteIn = dteNightCalcStart                               '　　残業開始時刻は残業開始エリア
                End If

                If DateDiff("n", dteNightCalcEnd, dteOut) > 0 Then
                    dteOut = dteNightCalcEnd
                End If

                lngNightComp = MonTool.MO_GetActualTime(dteIn, dteOut, BreakTime)
            End If
        End If
        '
        '深夜労働時間の計算領域（ここまで）
        '

        strData(3) = Format(lngDayTime / 60, "#0.00")
        ' For example, 510 minutes gives "8.50". A zero value from a skipped window still prints
        ' as "0.00".
        strData(4) = Format(lngCompTime / 60, "#0.00")
        strData(5) = Format(lngNightComp / 60, "#0.00")
    End Sub

    '関数　表示の月を変更する処理
    '目　的：言葉通り
    '引　数：int 変更する年月
    '返り値：サブルーチンの為なし
    '
    '更新履歴　2006/05/01 新規作成
    ''
    Private Sub ChangeMonth(ByVal intYear As Integer, ByVal intMonth As Integer)

        ' Rejects 0/0, the month already shown, and years outside 2006 to 2012. Otherwise it
        ' offers to save unsaved edits, then switches the current month and reloads the list.
        Dim intAnswer As Integer

        ' When this exits, the shown month and the modified flag stay as they were.
        If intYear = 0 And intMonth = 0 Then Exit Sub           '2006/05/12 数値が全てゼロなら変更はしない事
        If intCurrentYear = intYear And intCurrentMonth = intMonth Then Exit Sub                'おなじ

        '10/09/15 年が2006未満または2012より後の場合、処理を行わない
        If intYear < 2006 Or intYear > 2012 Then Exit Sub

        ' Cancel leaves everything unchanged. Yes saves under the old month before the current
        ' month is replaced below.
        If blnModify Then                                                                           '更新アリの場合
            intAnswer = MsgBox("データが更新されています。" & vbCr & _
                                    "対象月を変更する前に保存しますか？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation)
            Select Case intAnswer
                Case MsgBoxResult.Yes
                    Call SaveMonthlyData(intCurrentYear, intCurrentMonth)                                'なら、登録
                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    Exit Sub                                                        'いえいえの場合、処理中止
            End Select
            blnModify = False                                                                       '更新フラグクリア
        End If

        ' Month file I/O follows these fields, so they must be updated before SetListData.
        intCurrentYear = intYear                                                                'カレントを書き換える
        intCurrentMonth = intMonth
        Call SetListData(intCurrentYear, intCurrentMonth)                                       '無事、内容を書き換える
    End Sub

    '関数　月選択で編集対象の年月を変更する処理
    '目　的：言葉の通り
    '引　数：サブルーチンの為なし
    '返り値：サブルーチンの為なし
    '
    '更新履歴　2006/05/01 新規作成
    '          2006/05/15 変更の為の年月を取得するダイアログコールを追加
    '
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        ' Opens the month-picker dialog starting at the current month and passes whatever it
        ' returns to ChangeMonth, which ignores 0/0 and the month already shown.
        Dim intSearch(1), intRet() As Integer      '必要な配列を宣言
        Dim objData As EmploymentInput          '更新の為のデータを取得するダイアログを使うぜ！
        objData = New EmploymentInput

        intSearch(0) = intCurrentYear                                                   '検索用の情報にカレントの値を設定
        intSearch(1) = intCurrentMonth
        intRet = objData.MO_Call_ChangeMonthDialog(intSearch)                         '値の変更をしてもらうために、ダイアログをコールしてかっ開く
        ChangeMonth(intRet(0), intRet(1))                                               '書き換えてくれといわれていた場合、表示内容をかきかえる
    End Sub

    '関数　基本設定データ保存処理
    '目　的：言葉通り
    '
    '更新履歴　2006/05/02 新規作成
    '
    Private Sub SaveSettingData()
        ' Writes Savedata.dat, Setting1.dat and Setting2.dat in the same "label,value," layout
        ' that frmMain_Load parses, so the settings round-trip.
        Dim strFile, strPath As String
        Dim strData(), strTempData(1) As String

        strPath = My.Application.Info.DirectoryPath.ToString
        strFile = "Savedata.dat"

        '対象データ設定
        strTempData(0) = Me.Text
        strTempData(1) = "データファイルが見つかりません。"

        If InStrRev(strPath, "\") <> Len(strPath) Then
            strPath = strPath & "\"
        End If

        strFile = strPath & strFile

        ReDim strData(0)
        strData(0) = intCurrentYear & "," & intCurrentMonth & ","      ' 書き込むテキストの内容を設定
        Call myWriteTextData(strFile, strData, strTempData)

        ' Six lines for slots 0 to 5; Load reads index 1 of each.
        ReDim strData(5)
        strData(0) = "社員番号," & strSettingInfo(0) & ","
        strData(1) = "氏名," & strSettingInfo(1) & ","
        strData(2) = "フレックスタイム," & strSettingInfo(2) & ","
        strData(3) = "基準労働時間(1日)," & strSettingInfo(3) & ","
        strData(4) = "時間入力の最小単位," & strSettingInfo(4) & ","
        strData(5) = "日付の区切り時刻," & strSettingInfo(5) & ","

        strFile = "Setting1.dat"                    '保存先Setting1.datファイル
        strFile = strPath & strFile
        Call myWriteTextData(strFile, strData, strTempData)

        ' Slots 6 to 14 already hold "from,to", so each line becomes "label,from,to,", and Load
        ' reads indexes 1 and 2.
        ReDim strData(8)
        strData(0) = "勤務時間," & strSettingInfo(6) & ","
        strData(1) = "残業時間," & strSettingInfo(7) & ","
        strData(2) = "深夜残業時間," & strSettingInfo(8) & ","
        strData(3) = "休憩時間1," & strSettingInfo(9) & ","
        strData(4) = "休憩時間2," & strSettingInfo(10) & ","
        strData(5) = "休憩時間3," & strSettingInfo(11) & ","
        strData(6) = "休憩時間4," & strSettingInfo(12) & ","
        strData(7) = "休憩時間5," & strSettingInfo(13) & ","
        strData(8) = "休憩時間6," & strSettingInfo(14) & ","

        strFile = "Setting2.dat"                '保存先Setting2.datファイル
        strFile = strPath & strFile
        Call myWriteTextData(strFile, strData, strTempData)

        ' Lets printing and editing go ahead from now on.
        blnSettingData = True '基本設定をしました
    End Sub

    '関数　月間データ保存処理
    '目　的：言葉通り
    '
    '更新履歴　2006/05/02 新規作成
    '
    Private Sub SaveMonthlyData(ByVal intYear As Integer, ByVal intMonth As Integer)

        ' Writes every ListView row to a file named year plus a two-digit month, for example 2010
        ' and 3 give 201003.dat, as ten comma-separated cells with a trailing comma.
        Dim i As Integer
        Dim strFile, strPath, strTemp As String
        Dim strData(), strTempData(1) As String

        strPath = My.Application.Info.DirectoryPath.ToString
        strTemp = intYear & Format(intMonth, "00") & ".dat"

        '対象データ設定
        strTempData(0) = ""
        strTempData(1) = ""

        If InStrRev(strPath, "\") <> Len(strPath) Then
            strPath = strPath & "\"
        End If

        strFile = strPath & strTemp

        ' An empty list gives an upper bound of -1, so the loop body never runs and an empty array
        ' is written.
        ReDim strData(lvMain.Items.Count - 1)
        For i = 0 To UBound(strData)
            strData(i) = lvMain.Items(i).Text & "," & _
                        lvMain.Items(i).SubItems(1).Text & "," & _
                        lvMain.Items(i).SubItems(2).Text & "," & _
                        lvMain.Items(i).SubItems(3).Text & "," & _
                        lvMain.Items(i).SubItems(4).Text & "," & _
                        lvMain.Items(i).SubItems(5).Text & "," & _
                        lvMain.Items(i).SubItems(6).Text & "," & _
                        lvMain.Items(i).SubItems(7).Text & "," & _
                        lvMain.Items(i).SubItems(8).Text & "," & _
                        lvMain.Items(i).SubItems(9).Text & ","
        Next i

        '書き込み処理
        Call myWriteTextData(strFile, strData, strTempData)
    End Sub

    '関数　月間データ取得処理
    '目　的：言葉通り
    '
    '更新履歴　2006/05/01 新規作成
    '          2006/10/06 無駄な処理を削除
    '
    Private Sub SetListData(ByVal intYear As Integer, ByVal intMonth As Integer)
        ' Loads a month file into lvMain, or 31 blank day rows when no data is read, then applies
        ' the month-specific setup and refreshes the totals.
        Dim i, intPlural As Integer
        Dim strFile, strPath, strFileName As String
        Dim strData(), strTempData(1) As String

        strPath = My.Application.Info.DirectoryPath.ToString

        '対象データ設定
        strTempData(0) = ""
        strTempData(1) = ""

        If InStrRev(strPath, "\") <> Len(strPath) Then
            strPath = strPath & "\"
        End If

        txtYear.Text = intYear
        txtMonth.Text = intMonth
        ' The year comes from the text box just set from intYear, so the file name matches the one
        ' SaveMonthlyData writes.
        strFileName = txtYear.Text & Format(intMonth, "00") & ".dat"
        strFile = strPath & strFileName
        intPlural = myReadTextData(strFile, strData, strTempData)

        ' The placeholder rows "1,,,,,,,,,," to "31,,,,,,,,,," give every day an empty row in the
        ' same layout as a saved file.
        If intPlural = 0 Then                                               'データが取得されなかった場合は
            ReDim strData(30)                                                   '予備データを設定
            intPlural = 31
            For i = 0 To 30
                strData(i) = (i + 1) & ",,,,,,,,,,"
            Next i
        End If

        ' Filling the rows first and then calling myInitMonthlyData with the year and month is the
        ' order used here.
        Call myInitListItem(lvMain, intPlural, strData)                     '対象データが存在した場合、リストに表示項目をセット
        Call myInitMonthlyData(lvMain, intYear, intMonth)                   '月初めの初期化データを設定する

        Call GetTotal() 'サマリー情報  
    End Sub

    '関数 サマリー計算処理
    '目　的：サマリー計算
    '
    '更新履歴　2006/04/29 新規作成
    '          2006/10/06 追加ダイアログからの取得は一覧データを取得してからフォーム変数に移らせることに変更
    '
    Private Sub GetTotal()
        ' Adds columns 3 to 8 of all rows using implicit string-to-number conversion, skips empty
        ' cells, and shows each sum with one decimal.
        Dim i As Integer
        Dim dblWork, dblOver, dblNight, dblPH, dblSH, dblAbs As Double

        dblWork = 0 '労働時間
        dblOver = 0 '残業時間
        dblNight = 0    '深夜残業時間
        dblPH = 0   '有休日数
        dblSH = 0   '代休日数
        dblAbs = 0  '欠勤日数

        With lvMain
            For i = 0 To lvMain.Items.Count - 1
                ' Empty cells are skipped because converting "" to a number would fail; day-off
                ' rows leave these columns blank.
                If .Items(i).SubItems(3).Text <> "" Then
                    dblWork = dblWork + .Items(i).SubItems(3).Text
                End If

                If .Items(i).SubItems(4).Text <> "" Then
                    dblOver = dblOver + .Items(i).SubItems(4).Text
                End If

                If .Items(i).SubItems(5).Text <> "" Then
                    dblNight = dblNight + .Items(i).SubItems(5).Text
                End If

                If .Items(i).SubItems(6).Text <> "" Then
                    dblPH = dblPH + .Items(i).SubItems(6).Text
                End If

                If .Items(i).SubItems(7).Text <> "" Then
                    dblSH = dblSH + .Items(i).SubItems(7).Text
                End If

                If .Items(i).SubItems(8).Text <> "" Then
                    dblAbs = dblAbs + .Items(i).SubItems(8).Text
                End If

            Next i
        End With

        ' For example, "8.50" plus "7.50" shows as "16.0".
        txtWorkTotal.Text = Format(dblWork, "#0.0")
        txtOverTotal.Text = Format(dblOver, "#0.0")
        txtNightTotal.Text = Format(dblNight, "#0.0")
        txtOff1.Text = Format(dblPH, "#0.0")
        txtOff2.Text = Format(dblSH, "#0.0")
        txtOff3.Text = Format(dblAbs, "#0.0")
    End Sub
    ''' <summary>
    ''' Enter opens the same editor as a double-click.
    ''' </summary>
    Private Sub lvMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvMain.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ShowInputDialog(sender)
        End If
    End Sub

    Private Sub miVersion_Version_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miVersion_Version.Click
        'バージョン情報を表示する
        frmVersion.ShowDialog()
    End Sub

    Private Sub miSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSetting.Click
        ShowSettingDialog()
    End Sub

    ''' <summary>
    ''' Edits a ClassSetting copy of strSettingInfo. The array is updated, relabelled and saved only
    ''' when the dialog returns True, so a cancelled dialog leaves the old settings in place.
    ''' </summary>
    Private Sub ShowSettingDialog()
        Dim newdata As Boolean

        Dim EmpInput As EmploymentInput
        Dim obj As TeltaRen_EmpoymentInput.ClassSetting
        obj = New TeltaRen_EmpoymentInput.ClassSetting
        obj.SetInfo(strSettingInfo)

        EmpInput = New EmploymentInput
        newdata = EmpInput.MO_Call_SettingDialog(obj)
        If newdata Then
            ' GetInfo writes the edited values back into strSettingInfo, which SaveSettingData
            ' then persists.
            obj.GetInfo(strSettingInfo)
            ssStaffNum.Text = "社員番号：" & strSettingInfo(0)
            ssStaffName.Text = "氏名：" & strSettingInfo(1)

            Call SaveSettingData()
        End If
    End Sub


    ''' <summary>
    ''' Steps back one month, wrapping January 2010 to December 2009. ChangeMonth then applies its
    ''' year range and prompt checks.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        Dim intYear, intMonth As Integer

        intYear = intCurrentYear
        intMonth = intCurrentMonth - 1
        If intMonth < 1 Then
            intMonth = 12
            intYear = intYear - 1
        End If
        ChangeMonth(intYear, intMonth)
    End Sub

    ''' <summary>
    ''' Steps forward one month, wrapping December to January of the next year.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Dim intYear, intMonth As Integer

        intYear = intCurrentYear
        intMonth = intCurrentMonth + 1
        If intMonth > 12 Then
            intMonth = 1
            intYear = intYear + 1
        End If
        ChangeMonth(intYear, intMonth)
    End Sub

    ''' <summary>
    ''' Jumps to the current calendar month. This also goes through ChangeMonth, so a year outside
    ''' its range is ignored.
    ''' </summary>
    Private Sub btnThisMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThisMonth.Click
        Dim intYear, intMonth As Integer

        intYear = Year(Now)
        intMonth = Month(Now)
        ChangeMonth(intYear, intMonth)
    End Sub


End Class
