''' <summary>
''' Lets the user edit the settings held in a ClassSetting object, which the caller passes in and
''' gets back through the form's Tag property. On load, GetInfo copies the object's values into the
''' shared array gl_strSettingInfo, and the handler spreads them across text boxes, combo boxes and
''' six break check boxes. On OK, the controls are validated in screen order and written back into
''' the same array, which fills a new ClassSetting returned in Tag with DialogResult OK. Cancel
''' returns Nothing in Tag. Each break check box only enables or disables its combos and label; what
''' gets saved depends on the check state when OK is pressed.
''' </summary>
Public Class frmSetting

    '-------------------------------------------------------------------------------
    '   ShowMessageNoData処理
    '
    '   処理概要::入力されていないデータがある場合、メッセージダイアログを表示する
    '   パラメータ::strInputData ... 入力されていない項目名
    '   戻り値:: なし
    '-------------------------------------------------------------------------------
    Private Sub ShowMessageNoData(ByVal strInputData As String)
        ' Every missing-field branch of OK_Button_Click reaches this through the NO_DATA label. It
        ' only informs the user, so the dialog stays open with its current entries for correction.
        MsgBox(strInputData & "が入力されていません。" & vbCr _
          & strInputData & "を入力後、再度OKボタンを押してください。", MsgBoxStyle.Exclamation, "設定エラー")

    End Sub


    '-------------------------------------------------------------------------------
    '   OK_Button_Click処理
    '
    '   処理概要::OKボタンを押下された時の処理
    '             入力された項目が正しい場合、設定した内容をiniファイルへ保存する
    '   パラメータ::sender ... コントロール自身
    '               e　　　..　イベントデータ
    '   戻り値：：なし
    '-------------------------------------------------------------------------------
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' A fresh ClassSetting is filled and returned, not the instance the caller put in Tag
        ' before load, and only when every check below passes.
        Dim objClass As New ClassSetting
        ' Set just before each GoTo NO_DATA so the shared message names the field that failed,
        ' e.g. 氏名 when txtName is empty.
        Dim strNoData As String

        ' 個人情報-No
        gl_strSettingInfo(0) = txtNo.Text
        ' 個人情報-氏名
        If txtName.Text = "" Then
            ' Validation writes into gl_strSettingInfo as it goes. Entries assigned before a
            ' failing check, such as the number at index 0, stay changed in the shared array even
            ' though the dialog does not close.
            strNoData = "氏名"
            GoTo NO_DATA
        Else
            ' Index 2 is neither written here nor read by the load handler, so this form leaves it
            ' as GetInfo filled it.
            gl_strSettingInfo(1) = txtName.Text
        End If
        '基本設定-基準労働時間
        If cboWorkTimeHour.Text = "" Or cboWorkTimeMinute.Text = "" Then
            strNoData = "基準労働時間"
            GoTo NO_DATA
        Else
            ' Stored as hours then minutes with the 時間 and 分 markers, e.g. 8 and 30 become
            ' "8時間30分". The load handler relies on this shape when it rewrites 時間 to 時 and reads
            ' the parts back.
            gl_strSettingInfo(3) = cboWorkTimeHour.Text & "時間" _
                    & cboWorkTimeMinute.Text & "分"
        End If
        '基本設定-時間単位
        gl_strSettingInfo(4) = cboTimeUnit.Text


        '基本設定-日付の区切り時刻
        If cboBorderTime.Text = "" Then
            strNoData = "日付の区切り時刻"
            GoTo NO_DATA
        Else
            ' The time unit at index 4, assigned above, has no blank check. The border time, in
            ' contrast, must be non-empty.
            gl_strSettingInfo(5) = cboBorderTime.Text
        End If

        '時間帯-勤務時間
        If cboWorkBegin.Text = "" Or cboWorkEnd.Text = "" Then
            strNoData = "勤務時間"
            GoTo NO_DATA
        Else
            ' A False result from CheckTimeError rejects the pair with its own message and Exit
            ' Sub, bypassing NO_DATA; begin and end are passed in that order.
            If CheckTimeError(cboWorkBegin.Text, cboWorkEnd.Text) = False Then
                MsgBox("勤務時間が正しくありません。" & vbCrLf & _
                       "時刻を再度設定してください。", MsgBoxStyle.Exclamation, "設定エラー")
                Exit Sub
            End If
            ' Ranges are stored as "begin,end". The load handler splits on the comma and reads
            ' both halves, so this one-comma format must be kept for every range and break.
            gl_strSettingInfo(6) = cboWorkBegin.Text & "," & cboWorkEnd.Text
        End If
        '時間帯-残業時間
        If cboOverBegin.Text = "" Or cboOverEnd.Text = "" Then
            strNoData = "残業時間"
            GoTo NO_DATA
        Else
            If CheckTimeError(cboOverBegin.Text, cboOverEnd.Text) = False Then
                MsgBox("残業時間が正しくありません。" & vbCrLf & _
                "時刻を再度設定してください。", MsgBoxStyle.Exclamation, "設定エラー")
                Exit Sub
            End If
            ' Same begin,end format and CheckTimeError rule as the working hours, at index 7.
            gl_strSettingInfo(7) = cboOverBegin.Text & "," & cboOverEnd.Text
        End If
        '時間帯-深夜残業時間
        If cboNightBegin.Text = "" Or cboNightEnd.Text = "" Then
            strNoData = "深夜残業時間"
            GoTo NO_DATA
        Else
            If CheckTimeError(cboNightBegin.Text, cboNightEnd.Text) = False Then
                MsgBox("深夜残業時間が正しくありません。" & vbCrLf & _
                       "時刻を再度設定してください。", MsgBoxStyle.Exclamation, "設定エラー")
                Exit Sub
            End If
            ' Same rule again for the late-night range at index 8. A failure in any of these three
            ' ranges leaves the earlier indexes already overwritten.
            gl_strSettingInfo(8) = cboNightBegin.Text & "," & cboNightEnd.Text
        End If

        '時間帯-休憩時間
        If chkBreak1.Checked = False Then
            ' An unchecked break is stored as a lone comma, which splits into two empty strings on
            ' load and restores the box unchecked. Any times still typed in the disabled combos
            ' are discarded.
            gl_strSettingInfo(9) = ","
        Else
            ' A checked break needs both times. One or both blank counts as a missing field; the
            ' break is not treated as unchecked.
            If cboBreakBegin1.Text <> "" And cboBreakEnd1.Text <> "" Then
                If CheckTimeError(cboBreakBegin1.Text, cboBreakEnd1.Text) = False Then
                    MsgBox("休憩時間1が正しくありません。" & vbCrLf & _
                           "時刻を再度設定してください。", MsgBoxStyle.Exclamation, "設定エラー")
                    Exit Sub
                End If
                gl_strSettingInfo(9) = cboBreakBegin1.Text & "," & cboBreakEnd1.Text

            Else
                ' The comma is written before the jump, so the shared array already shows break 1
                ' as unset while the dialog stays open with the box still checked.
                gl_strSettingInfo(9) = ","
                strNoData = "休憩時間1"
                GoTo NO_DATA
            End If
        End If
        ' Breaks 2 to 6 repeat the break 1 rules on indexes 10 to 14. A change to the format or
        ' the checks must be made in all six blocks and matched in the load handler.
        If chkBreak2.Checked = False Then
            gl_strSettingInfo(10) = ","
        Else

            If cboBreakBegin2.Text <> "" And cboBreakEnd2.Text <> "" Then
                If CheckTimeError(cboBreakBegin2.Text, cboBreakEnd2.Text) = False Then
                    MsgBox("休憩時間2が正しくありません。" & vbCrLf & _
                           "時刻を再度設定してください。", MsgBoxStyle.Exclamation, "設定エラー")
                    Exit Sub
                End If
                gl_strSettingInfo(10) = cboBreakBegin2.Text & "," & cboBreakEnd2.Text
            Else
                gl_strSettingInfo(10) = ","
                strNoData = "休憩時間2"
                GoTo NO_DATA
            End If
        End If
        If chkBreak3.Checked = False Then
            gl_strSettingInfo(11) = ","
        Else
            If cboBreakBegin3.Text <> "" And cboBreakEnd3.Text <> "" Then
                If CheckTimeError(cboBreakBegin3.Text, cboBreakEnd3.Text) = False Then
                    MsgBox("休憩時間3が正しくありません。" & vbCrLf & _
                           "時刻を再度設定してください。", MsgBoxStyle.Exclamation, "設定エラー")
                    Exit Sub
                End If
                gl_strSettingInfo(11) = cboBreakBegin3.Text & "," & cboBreakEnd3.Text
            Else
                gl_strSettingInfo(11) = ","
                strNoData = "休憩時間3"
                GoTo NO_DATA
            End If
        End If
        If chkBreak4.Checked = False Then
            gl_strSettingInfo(12) = ","
        Else

            If cboBreakBegin4.Text <> "" And cboBreakEnd4.Text <> "" Then
                If CheckTimeError(cboBreakBegin4.Text, cboBreakEnd4.Text) = False Then
                    MsgBox("休憩時間4が正しくありません。" & vbCrLf & _
                           "時刻を再度設定してください。", MsgBoxStyle.Exclamation, "設定エラー")
                    Exit Sub
                End If
                gl_strSettingInfo(12) = cboBreakBegin4.Text & "," & cboBreakEnd4.Text

            Else
                gl_strSettingInfo(12) = ","
                strNoData = "休憩時間4"
                GoTo NO_DATA
            End If
        End If
        If chkBreak5.Checked = False Then
            gl_strSettingInfo(13) = ","
        Else
            If cboBreakBegin5.Text <> "" And cboBreakEnd5.Text <> "" Then
                If CheckTimeError(cboBreakBegin5.Text, cboBreakEnd5.Text) = False Then
                    MsgBox("休憩時間5が正しくありません。" & vbCrLf & _
                           "時刻を再度設定してください。", MsgBoxStyle.Exclamation, "設定エラー")
                    Exit Sub
                End If
                gl_strSettingInfo(13) = cboBreakBegin5.Text & "," & cboBreakEnd5.Text

            Else
                gl_strSettingInfo(13) = ","
                strNoData = "休憩時間5"
                GoTo NO_DATA
            End If
        End If
        If chkBreak6.Checked = False Then
            gl_strSettingInfo(14) = ","
        Else

            If cboBreakBegin6.Text <> "" And cboBreakEnd6.Text <> "" Then
                If CheckTimeError(cboBreakBegin6.Text, cboBreakEnd6.Text) = False Then
                    MsgBox("休憩時間6が正しくありません。" & vbCrLf & _
                           "時刻を再度設定してください。", MsgBoxStyle.Exclamation, "設定エラー")
                    Exit Sub
                End If
                gl_strSettingInfo(14) = cboBreakBegin6.Text & "," & cboBreakEnd6.Text
            Else
                gl_strSettingInfo(14) = ","
                strNoData = "休憩時間6"
                GoTo NO_DATA
            End If
        End If


        ' Reached only when all checks pass. SetInfo receives the whole array GetInfo filled on
        ' load, with indexes 0, 1 and 3 to 14 now taken from the controls.
        objClass.SetInfo(gl_strSettingInfo)
        ' Tag carries the new object back out, paired with DialogResult OK.
        Me.Tag = objClass
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
        ' Keeps the success path from falling through into the NO_DATA message below.
        Exit Sub
NO_DATA:
        ' Every GoTo NO_DATA arrives here with strNoData set. This handler neither closes the form
        ' nor sets DialogResult on this path, so the user can fix the field and press OK again.
        Call ShowMessageNoData(strNoData)
    End Sub


    '-------------------------------------------------------------------------------
    '   Cancel_Button_Click処理
    '
    '   処理概要::キャンセルボタンを押下された時の処理（何もしない）
    '   パラメータ::sender ... コントロール自身
    '               e　　　..　イベントデータ
    '   戻り値：：なし
    '-------------------------------------------------------------------------------
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Clearing Tag makes a cancel distinguishable from OK by Tag alone; otherwise the object
        ' passed in before load would still be there.
        Me.Tag = Nothing
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    '-------------------------------------------------------------------------------
    '   frmSetting_Load処理
    '
    '   処理概要::起動処理（フォーム初期化処理）既に設定がある場合、設定内容を表示する
    '   パラメータ::sender ... コントロール自身
    '               e　　　..　イベントデータ
    '   戻り値：：なし
    '-------------------------------------------------------------------------------
    Private Sub frmSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The settings shown come from the object the caller passed in through Tag.
        Dim objClass As ClassSetting
        Dim strTimeUnits() As String
        Dim intEleCounter As Integer
        Dim intUnitPosition As Integer
        Dim strWorkTimeTmp As String
        Dim strTemp() As String


        '起動処理
        objClass = Me.Tag
        ' Whenever the dialog loads, the current year and month, with day 1, are written to shared
        ' globals before any settings are read.
        gl_intCurrentYear = Year(Now())
        gl_intCurrentMonth = Month(Now())
        gl_intCurrentDay = 1
        '設定情報取得
        Call objClass.GetInfo(gl_strSettingInfo)

        ' GetInfo above is called on the object taken from Tag. The caller must put a ClassSetting
        ' there before showing the form; with Tag set to Nothing, the load ends in an exception.
        txtNo.Text = gl_strSettingInfo(0)
        txtName.Text = gl_strSettingInfo(1)
        '基本設定-基準労働時間
        If gl_strSettingInfo(3) <> "" And gl_strSettingInfo(3) <> " " Then
            ' A blank or single-space entry counts as unset. 時間 becomes 時, so e.g. "8時間30分" turns
            ' into "8時30分". Hour and Minute then convert that text to a time and take its hour and
            ' minute parts for the two combos.
            strWorkTimeTmp = Replace(gl_strSettingInfo(3), "時間", "時")
            cboWorkTimeHour.Text = Hour(strWorkTimeTmp)
            cboWorkTimeMinute.Text = Minute(strWorkTimeTmp)
        Else
            ' Blank combos here make OK reject the form until a working time is chosen.
            cboWorkTimeHour.Text = ""
            cboWorkTimeMinute.Text = ""
        End If

        ' 6種類を要素に含んだ配列を生成し、後でfor文で働かせる
        strTimeUnits = {"1分", "5分", "10分", "15分", "30分", "60分"}

        ' 目的... 時間単位の設定値を検索し、リストの要素として
        '          登録されている場合は選択番号を格納する
        intUnitPosition = 4

        ' Every unit is added to the list each time the form loads. StrComp with
        ' CompareMethod.Text records the matching position case-insensitively. The selection below
        ' is the stored unit, or index 4, "30分", when none matches.
        For intEleCounter = 0 To UBound(strTimeUnits)

            ' 時間単位の選択肢を追加
            cboTimeUnit.Items.Add(strTimeUnits(intEleCounter))

            ' 登録情報と選択肢内容が一致する場合、
            ' 選択番号を格納
            If StrComp(gl_strSettingInfo(4), strTimeUnits(intEleCounter), CompareMethod.Text) = 0 Then
                ' The six units are distinct, so at most one position matches. A blank stored unit
                ' matches none, and the default stays.
                intUnitPosition = intEleCounter
            End If

        Next intEleCounter

        ' 時間単位は登録済みの値を選択する（未登録時は30分）
        cboTimeUnit.SelectedIndex = intUnitPosition
        ' 日付の区切り時刻
        cboBorderTime.Text = gl_strSettingInfo(5)
        '時間帯-勤務時間
        strTemp = Split(gl_strSettingInfo(6), ",")
        ' Split yields two elements only when the stored value contains a comma. strTemp(1) is
        ' read without a length check, so indexes 6 to 14 must each hold a "begin,end" value as
        ' OK_Button_Click writes them.
        cboWorkBegin.Text = strTemp(0)
        cboWorkEnd.Text = strTemp(1)
        '時間帯-残業時間
        strTemp = Split(gl_strSettingInfo(7), ",")
        cboOverBegin.Text = strTemp(0)
        cboOverEnd.Text = strTemp(1)
        '時間帯-深夜残業時間
        strTemp = Split(gl_strSettingInfo(8), ",")
        cboNightBegin.Text = strTemp(0)
        cboNightEnd.Text = strTemp(1)
        '時間帯-休憩時間
        strTemp = Split(gl_strSettingInfo(9), ",")
        ' A first half that is empty or a single space means the break is off, e.g. the lone comma
        ' OK writes for an unchecked box. Setting Checked in code raises no Click event, so the
        ' enabled state of the combos and label is set here directly rather than through
        ' chkBreak1_Click.
        If strTemp(0) <> "" And strTemp(0) <> " " Then
            chkBreak1.Checked = True
            cboBreakBegin1.Text = strTemp(0)
            cboBreakEnd1.Text = strTemp(1)
            cboBreakBegin1.Enabled = True
            cboBreakEnd1.Enabled = True
            lbB1.Enabled = True
        Else
            ' The combos are cleared as well as disabled. Checking the box later starts with blank
            ' times, which OK rejects until both are filled.
            chkBreak1.Checked = False
            cboBreakBegin1.Text = ""
            cboBreakEnd1.Text = ""
            cboBreakBegin1.Enabled = False
            cboBreakEnd1.Enabled = False
            lbB1.Enabled = False
        End If
        '
        strTemp = Split(gl_strSettingInfo(10), ",")
        ' Breaks 2 to 6 follow the same rule on indexes 10 to 14. Each block sets Checked, both
        ' texts and three Enabled flags together, so the controls stay consistent.
        If strTemp(0) <> "" And strTemp(0) <> " " Then
            chkBreak2.Checked = True
            cboBreakBegin2.Text = strTemp(0)
            cboBreakEnd2.Text = strTemp(1)
            cboBreakBegin2.Enabled = True
            cboBreakEnd2.Enabled = True
            lbB2.Enabled = True
        Else
            chkBreak2.Checked = False
            cboBreakBegin2.Text = ""
            cboBreakEnd2.Text = ""
            cboBreakBegin2.Enabled = False
            cboBreakEnd2.Enabled = False
            lbB2.Enabled = False
        End If
        '
        strTemp = Split(gl_strSettingInfo(11), ",")
        If strTemp(0) <> "" And strTemp(0) <> " " Then
            chkBreak3.Checked = True
            cboBreakBegin3.Text = strTemp(0)
            cboBreakEnd3.Text = strTemp(1)
            cboBreakBegin3.Enabled = True
            cboBreakEnd3.Enabled = True
            lbB3.Enabled = True
        Else
            chkBreak3.Checked = False
            cboBreakBegin3.Text = ""
            cboBreakEnd3.Text = ""
            cboBreakBegin3.Enabled = False
            cboBreakEnd3.Enabled = False
            lbB3.Enabled = False
        End If
        '
        strTemp = Split(gl_strSettingInfo(12), ",")
        If strTemp(0) <> "" And strTemp(0) <> " " Then
            chkBreak4.Checked = True
            cboBreakBegin4.Text = strTemp(0)
            cboBreakEnd4.Text = strTemp(1)
            cboBreakBegin4.Enabled = True
            cboBreakEnd4.Enabled = True
            lbB4.Enabled = True
        Else
            chkBreak4.Checked = False
            cboBreakBegin4.Text = ""
            cboBreakEnd4.Text = ""
            cboBreakBegin4.Enabled = False
            cboBreakEnd4.Enabled = False
            lbB4.Enabled = False
        End If
        '
        strTemp = Split(gl_strSettingInfo(13), ",")
        If strTemp(0) <> "" And strTemp(0) <> " " Then
            chkBreak5.Checked = True
            cboBreakBegin5.Text = strTemp(0)
            cboBreakEnd5.Text = strTemp(1)
            cboBreakBegin5.Enabled = True
            cboBreakEnd5.Enabled = True
            lbB5.Enabled = True
        Else
            chkBreak5.Checked = False
            cboBreakBegin5.Text = ""
            cboBreakEnd5.Text = ""
            cboBreakBegin5.Enabled = False
            cboBreakEnd5.Enabled = False
            lbB5.Enabled = False
        End If
        '
        strTemp = Split(gl_strSettingInfo(14), ",")
        If strTemp(0) <> "" And strTemp(0) <> " " Then
            chkBreak6.Checked = True
            cboBreakBegin6.Text = strTemp(0)
            cboBreakEnd6.Text = strTemp(1)
            cboBreakBegin6.Enabled = True
            cboBreakEnd6.Enabled = True
            lbB6.Enabled = True
        Else
            chkBreak6.Checked = False
            cboBreakBegin6.Text = ""
            cboBreakEnd6.Text = ""
            cboBreakBegin6.Enabled = False
            cboBreakEnd6.Enabled = False
            lbB6.Enabled = False
        End If

    End Sub


    '-------------------------------------------------------------------------------
    '   chkBreak1_Click処理
    '
    '   処理概要::休憩時間1をチェックする時の処理
    '              休憩時間を特定した場合、コンポーネントを選択可能とする
    '   パラメータ::sender ... コントロール自身
    '               e　　　..　イベントデータ
    '   戻り値：：なし
    '-------------------------------------------------------------------------------
    Private Sub chkBreak1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBreak1.Click

        ' WinForms raises Click after the box toggles, so Checked already holds the new state.
        ' Only Enabled changes; any times remain in the combos, and OK ignores them while the box
        ' is unchecked.
        If chkBreak1.Checked Then
            cboBreakBegin1.Enabled = True
            cboBreakEnd1.Enabled = True
            lbB1.Enabled = True
        Else
            cboBreakBegin1.Enabled = False
            cboBreakEnd1.Enabled = False
            lbB1.Enabled = False
        End If
    End Sub


    '-------------------------------------------------------------------------------
    '   chkBreak2_Click処理
    '
    '   処理概要::休憩時間2をチェックする時の処理
    '              休憩時間を特定した場合、コンポーネントを選択可能とする
    '   パラメータ::sender ... コントロール自身
    '               e　　　..　イベントデータ
    '   戻り値：：なし
    '-------------------------------------------------------------------------------
    Private Sub chkBreak2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBreak2.Click

        ' Same as chkBreak1_Click for break 2. When deciding whether to save the times, OK looks
        ' only at Checked, not at Enabled.
        If chkBreak2.Checked Then
            cboBreakBegin2.Enabled = True
            cboBreakEnd2.Enabled = True
            lbB2.Enabled = True
        Else
            cboBreakBegin2.Enabled = False
            cboBreakEnd2.Enabled = False
            lbB2.Enabled = False
        End If

    End Sub


    '-------------------------------------------------------------------------------
    '   chkBreak3_Click処理
    '
    '   処理概要::休憩時間3をチェックする時の処理
    '              休憩時間を特定した場合、コンポーネントを選択可能とする
    '   パラメータ::sender ... コントロール自身
    '               e　　　..　イベントデータ
    '   戻り値：：なし
    '-------------------------------------------------------------------------------
    Private Sub chkBreak3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBreak3.Click

        ' Same toggle for break 3, index 11 in the shared array.
        If chkBreak3.Checked Then
            cboBreakBegin3.Enabled = True
            cboBreakEnd3.Enabled = True
            lbB3.Enabled = True
        Else
            cboBreakBegin3.Enabled = False
            cboBreakEnd3.Enabled = False
            lbB3.Enabled = False
        End If

    End Sub


    '-------------------------------------------------------------------------------
    '   chkBreak4_Click処理
    '
    '   処理概要::休憩時間4をチェックする時の処理
    '              休憩時間を特定した場合、コンポーネントを選択可能とする
    '   パラメータ::sender ... コントロール自身
    '               e　　　..　イベントデータ
    '   戻り値：：なし
    '-------------------------------------------------------------------------------
    Private Sub chkBreak4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBreak4.Click

        ' Same toggle for break 4, index 12 in the shared array.
        If chkBreak4.Checked Then
            cboBreakBegin4.Enabled = True
            cboBreakEnd4.Enabled = True
            lbB4.Enabled = True
        Else
            cboBreakBegin4.Enabled = False
            cboBreakEnd4.Enabled = False
            lbB4.Enabled = False
        End If

    End Sub


    '-------------------------------------------------------------------------------
    '   chkBreak5_Click処理
    '
    '   処理概要::休憩時間5をチェックする時の処理
    '              休憩時間を特定した場合、コンポーネントを選択可能とする
    '   パラメータ::sender ... コントロール自身
    '               e　　　..　イベントデータ
    '   戻り値：：なし
    '-------------------------------------------------------------------------------
    Private Sub chkBreak5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBreak5.Click

        ' Same toggle for break 5, index 13 in the shared array.
        If chkBreak5.Checked Then
            cboBreakBegin5.Enabled = True
            cboBreakEnd5.Enabled = True
            lbB5.Enabled = True
        Else
            cboBreakBegin5.Enabled = False
            cboBreakEnd5.Enabled = False
            lbB5.Enabled = False
        End If

    End Sub


    '-------------------------------------------------------------------------------
    '   chkBreak6_Click処理
    '
    '   処理概要::休憩時間6をチェックする時の処理
    '              休憩時間を特定した場合、コンポーネントを選択可能とする
    '   パラメータ::sender ... コントロール自身
    '               e　　　..　イベントデータ
    '   戻り値：：なし
    '-------------------------------------------------------------------------------
    Private Sub chkBreak6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBreak6.Click
        ' Same toggle for break 6, index 14 in the shared array.
        If chkBreak6.Checked Then
            cboBreakBegin6.Enabled = True
            cboBreakEnd6.Enabled = True
            lbB6.Enabled = True
        Else
            cboBreakBegin6.Enabled = False
            cboBreakEnd6.Enabled = False
            lbB6.Enabled = False
        End If

    End Sub
End Class
