''' <summary>
''' Exposes three COM-callable functions that each open a new modal Windows Forms dialog and hand
''' its result back to the caller. The input dialog exchanges data through shared globals: the date
''' parts, the state flag, gl_strData and gl_strSettingInfo are filled before ShowDialog, and
''' gl_strData is returned after it closes. Whatever the form leaves in gl_strData is therefore the
''' result. The settings and month dialogs instead pass data in and out through the form's Tag
''' property.
''' </summary>
<ComClass(EmploymentInput.ClassId, EmploymentInput.InterfaceId, EmploymentInput.EventsId)> _
Public Class EmploymentInput

#Region "COM GUID"
    ''' <summary>
    ''' These three GUIDs give the class, its interface and its event interface fixed COM
    ''' identities; changing any of them breaks callers registered against the old values.
    ''' </summary>
    Public Const ClassId As String = "9afdec5d-e0d9-40bb-8c67-bdb4e1090492"
    Public Const InterfaceId As String = "78dc2444-238f-4584-8a3f-e39548fb9026"
    Public Const EventsId As String = "1fdb5d03-3a3d-4373-88ae-5dfbeee3ef7f"
#End Region

    Public Sub New()
        MyBase.New()
    End Sub

    '**********************************
    '* 処理　：　ダイアログの表示
    '* 引数　：　strData :   表示する項目の値
    '*           strTitleDate:   表示する年月
    '* 戻り値：　変更後の項目の値
    '* 備考　：　
    '**********************************
    Public Function MO_Call_Dialog(ByVal strTitleDate As String, ByVal strData() As String, ByRef SettingInfo As ClassSetting) As String()
        Dim frmControl As New frmInput


        '年月の受け渡し
        If strTitleDate = Nothing Then
            ' Both Nothing and an empty string match the test above, because VB compares Nothing
            ' as an empty string; the input array is returned unchanged and no dialog opens.
            MsgBox("日付が設定されていません。", MsgBoxStyle.Exclamation, "エラー")
            Return strData
        End If
        ' Year, Month and Day parse the string as a date using the current culture, so
        ' "2008/04/15" gives 2008, 4 and 15; a string that is not a date throws here.
        gl_intCurrentYear = Year(strTitleDate)
        gl_intCurrentMonth = Month(strTitleDate)
        gl_intCurrentDay = Day(strTitleDate)

        '状態の受渡し

        If strData(0).Length = 0 And strData(1).Length = 0 And strData(2).Length <> 0 Then
            ' False only when items 0 and 1 are empty and item 2 is not, for example {"", "",
            ' "x"}; every other combination, including all three empty, gives True. And evaluates
            ' both sides, so all three elements must exist and be non-Nothing.
            gl_blState = False
        Else
            gl_blState = True
        End If
        gl_strInputDate = strTitleDate

        '項目の値の受け渡し
        gl_strData = strData

        '設定情報の受け渡し
        ' SettingInfo must not be Nothing, and gl_strSettingInfo needs 15 slots.
        gl_strSettingInfo(0) = SettingInfo.strNo
        gl_strSettingInfo(1) = SettingInfo.strName
        gl_strSettingInfo(2) = SettingInfo.strFlex
        gl_strSettingInfo(3) = SettingInfo.strStandardTime
        gl_strSettingInfo(4) = SettingInfo.strTimeUnit
        gl_strSettingInfo(5) = SettingInfo.strBorderTime
        gl_strSettingInfo(6) = SettingInfo.strWorkTime
        gl_strSettingInfo(7) = SettingInfo.strOverTime
        gl_strSettingInfo(8) = SettingInfo.strNightTime
        gl_strSettingInfo(9) = SettingInfo.strBreak1
        gl_strSettingInfo(10) = SettingInfo.strBreak2
        gl_strSettingInfo(11) = SettingInfo.strBreak3
        gl_strSettingInfo(12) = SettingInfo.strBreak4
        gl_strSettingInfo(13) = SettingInfo.strBreak5
        ' Same order and indices as ClassSetting.GetInfo.
        gl_strSettingInfo(14) = SettingInfo.strBreak6

        '入力ダイアログの表示
        frmControl.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here; the
        ' result comes from gl_strData, not from the form, so disposing first is fine.
        frmControl.Dispose()

        '処理結果の表示
        Return gl_strData
    End Function

    '**********************************
    '* 処理　：　環境設定ダイアログの表示
    '* 引数　：　SettingInfo  設定情報
    '* 戻り値：　Booleanの値(OK:True  Cancel:False)
    '* 備考　：　
    '**********************************
    Public Function MO_Call_SettingDialog(ByRef SettingInfo As ClassSetting) As Boolean
        Dim frmControl As New frmSetting

        '設定情報の受け渡し
        ' Tag carries the caller's own instance, not a copy.
        frmControl.Tag = SettingInfo

        If frmControl.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Return False
        Else
            ' The caller's ByRef variable is replaced with whatever object the form left in Tag,
            ' which may be the instance it received or a different one.
            SettingInfo = frmControl.Tag  '処理結果の表示
            Return True
        End If

    End Function


    '**********************************
    '* 処理　：　月選択ダイアログの表示
    '* 引数　：　(IN) YearMonth()  現在の年月 
    '* 戻り値：　(OUT)  選択した年月
    '* 備考　：　
    '**********************************
    Public Function MO_Call_ChangeMonthDialog(ByVal YearMonth() As Integer) As Integer()

        Dim frmControl As New frmChangeMonth

        '年月の受け渡し
        frmControl.Tag = YearMonth

        '月選択ダイアログの表示
        If frmControl.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            ' Arrays are reference types, so this overwrites the caller's own array with {0, 0};
            ' that pair is how a cancel is reported to the caller.
            YearMonth(0) = Nothing
            YearMonth(1) = Nothing

            Return YearMonth
        Else
            ' On OK this is the new array built by the dialog.
            '処理結果の表示
            Return frmControl.Tag
        End If

    End Function

End Class
