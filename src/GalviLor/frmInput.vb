''' <summary>
''' A dialog that edits one day's attendance record held in the shared array gl_strData, with the
''' shared flag gl_blState choosing between the work mode and the leave mode. On load it builds the
''' start and end time lists from gl_strSettingInfo(6), shows the matching panel through Check_State
''' and selects the stored values. The radio buttons change gl_blState as soon as they are clicked,
''' so the mode stays changed even after Cancel. OK validates the input, writes indexes 0 to 3
''' (start, end, half-day or leave type, note) and closes with OK, while Cancel closes without
''' writing gl_strData.
''' </summary>
Public Class frmInput

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        If gl_blState Then
            ' In work mode, with no times chosen and the half-day list at index 0, only the note
            ' is saved and validation is skipped. A day cleared with cmdRemove takes this path.
            If (cbStart.SelectedIndex = -1 And cbEnd.SelectedIndex = -1 And cbHalfHoliday.SelectedIndex = 0) Then
                '出勤状態で、データが未入力の場合
                gl_strData(0) = vbNullString
                gl_strData(1) = vbNullString
                gl_strData(2) = vbNullString
                gl_strData(3) = txtNote.Text

                GoTo NextStep
            End If
        End If

        If Check_Input_Data() = False Then Exit Sub

        If gl_blState Then
            '出社状態
            If CheckTimeError(cbStart.Text, cbEnd.Text) = False Then
                MsgBox("出社時刻または退社時刻が正しくありません。" & vbNewLine & "時刻を再度設定してください。", MsgBoxStyle.Exclamation, "入力エラー")
                Exit Sub
            End If

            gl_strData(0) = cbStart.Text
            gl_strData(1) = cbEnd.Text
            gl_strData(2) = cbHalfHoliday.Text
            ' The "設定しない" choice is stored as vbNullString, so no half-day value is recorded.
            If gl_strData(2) = "設定しない" Then gl_strData(2) = vbNullString

            gl_strData(3) = txtNote.Text
        Else
            '休日
            gl_strData(0) = vbNullString
            gl_strData(1) = vbNullString
            gl_strData(2) = cbHoliday.Text
            gl_strData(3) = txtNote.Text
        End If

NextStep:

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Function Check_Input_Data() As Boolean
        Dim blResult As Boolean = True

        If gl_blState Then
            ' Each mode calls its own checker, and a False result makes OK_Button_Click stop
            ' without closing.
            If Check_Inputdata_Go(cbStart.Text, cbEnd.Text, cbHalfHoliday.Text) = False Then blResult = False
        Else
            If Check_Inputdata_Holiday(cbHoliday.Text) = False Then blResult = False
        End If


        Return blResult
    End Function

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = gl_strInputDate & "の勤怠入力"

        Dim strWork() As String, j As Integer

        ' The setting must hold at least two comma-separated times. For example, "9:00,18:00"
        ' starts the start list at 9:00 and the end list at 18:00.
        strWork = Split(gl_strSettingInfo(6), ",")
        InitTimeCombo(cbStart, strWork(0))
        InitTimeCombo(cbEnd, strWork(1))

        ' The panels and radio buttons are set before the stored values are restored.
        Check_State()

        '================================
        'データ表示
        '================================
        If gl_blState Then
            '出社時刻
            For j = 0 To cbStart.Items.Count - 1
                ' The match is on exact text, so a stored "09:00" does not match the item "9:00".
                ' With no match, SelectedIndex keeps its current value.
                If gl_strData(0) = cbStart.Items(j).ToString Then
                    cbStart.SelectedIndex = j
                    Exit For
                End If
            Next

            '退社時刻
            For j = 0 To cbEnd.Items.Count - 1
                If gl_strData(1) = cbEnd.Items(j).ToString Then
                    cbEnd.SelectedIndex = j
                    Exit For
                End If
            Next

            '半日休
            For j = 0 To cbHalfHoliday.Items.Count - 1
                If gl_strData(2) = cbHalfHoliday.Items(j).ToString Then
                    cbHalfHoliday.SelectedIndex = j
                    Exit For
                End If
            Next

            ' When the loop ends without Exit For, j equals Count. For 3 items with no match, j is
            ' 3, so index 0 is chosen.
            If j = cbHalfHoliday.Items.Count Then cbHalfHoliday.SelectedIndex = 0


            txtNote.Text = gl_strData(3)

            ' The hidden leave panel gets a defined selection in case the user switches mode.
            cbHoliday.SelectedIndex = 0
        Else
            '休暇
            For j = 0 To cbHoliday.Items.Count - 1
                If gl_strData(2) = cbHoliday.Items(j).ToString Then
                    cbHoliday.SelectedIndex = j
                    Exit For
                End If
            Next

            If j = cbHoliday.Items.Count Then cbHoliday.SelectedIndex = 0

            txtNote.Text = gl_strData(3)

            ' The hidden work panel is left blank, which matches the blank-save condition in
            ' OK_Button_Click.
            cbStart.SelectedIndex = -1
            cbEnd.SelectedIndex = -1
            cbHalfHoliday.SelectedIndex = 0
        End If
    End Sub

    Private Sub InitTimeCombo(ByRef cboTime As System.Windows.Forms.ComboBox, ByVal strTime As String)
        '********************************************************************************
        '機能      : コンボボックに時刻を設定する
        '
        '返り値    : 
        '
        '機能説明  : コンボボックに時刻情報を設定する
        '
        '備考      : 
        '              
        '更新履歴  : 2007/10/08 
        '********************************************************************************
        Dim i As Integer
        Dim intHour As Integer      '時
        Dim intMin As Integer       '分
        ' Hour and Minute parse the time text, so a value that is not a time raises an error here.
        intHour = Hour(strTime)     '時 '
        intMin = Minute(strTime)    '分

        cboTime.Items.Clear()

        ' 48 steps of 30 minutes cover a full day and wrap past 23 to 0. Starting at 22:30, the
        ' list gives 22:30, 23:00, 23:30, 0:00 and so on.
        For i = 0 To 47 '全部で48個
            ' Hours are not padded, while minutes always have two digits.
            cboTime.Items.Add(intHour & ":" & Format(intMin, "00"))

            intMin = intMin + 30 '30分ずつ加算
            If intMin > 59 Then
                intHour = intHour + 1
                intMin = intMin - 60
            End If

            If intHour > 23 Then
                intHour = intHour - 24
            End If

        Next i

    End Sub

    Private Sub rbGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGo.Click
        ' The mode is tested on gl_blState, since Mono checks a clicked radio button before Click
        ' even with AutoCheck off. Clicking the already-selected mode does nothing.
        If gl_blState = True Then Exit Sub

        gl_blState = True
        Check_State()
    End Sub

    Private Sub rbHoliday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbHoliday.Click
        If gl_blState = False Then Exit Sub

        gl_blState = False
        Check_State()
    End Sub

    ''' <summary>
    ''' Called on load and after each mode change, it keeps the visible panel and both radio buttons
    ''' in line with gl_blState.
    ''' </summary>
    Private Sub Check_State()
        If gl_blState Then
            plGo.Visible = True
            plHoliday.Visible = False

            rbGo.Checked = True
            rbHoliday.Checked = False
        Else
            plGo.Visible = False
            plHoliday.Visible = True

            rbGo.Checked = False
            rbHoliday.Checked = True
        End If
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        Dim strTitle As String = "勤怠管理(Sample)"
        Dim strMsg As String = gl_strInputDate & "のデータをすべてクリアします。" & vbNewLine & vbNewLine & "実行してもよろしいですか。"

        If MsgBox(strMsg, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, strTitle) = MsgBoxResult.Cancel Then Exit Sub

        ' Only the controls are reset. gl_strData stays unchanged until OK is pressed.
        cbStart.SelectedIndex = -1
        cbEnd.SelectedIndex = -1
        cbHalfHoliday.SelectedIndex = 0
        txtNote.Text = vbNullString
        cbHoliday.SelectedIndex = 0

    End Sub
End Class
