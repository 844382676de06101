''' <summary>
''' Lets the user pick a year and a month from two combo boxes and returns the choice through the
''' form's Tag. The caller places a two-element Integer array (year, month) in Tag before showing
''' the form. Load reads that array to preselect the matching entries. OK replaces Tag with a new
''' array of the selected values, while Cancel leaves Tag untouched.
''' </summary>
Public Class frmChangeMonth

    '********************************************************************
    '*  機能　：　フォームを閉じる(OKボタン)
    '*  説明　：　年月セレクトボックスから値を取得し、
    '*            戻り値を設定した後に、フォームをクローズする。
    '********************************************************************
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim intYearMonth(1) As Integer

        '年月の取得
        intYearMonth(0) = CInt(cboYear.Text)
        intYearMonth(1) = CInt(cboMonth.Text)

        ' A new array is stored, so the array the caller passed in keeps its original values.
        Me.Tag = intYearMonth

        '戻り値の設定
        Me.DialogResult = Windows.Forms.DialogResult.OK

        '終了
        Me.Close()
    End Sub

    '********************************************************************
    '*  機能　：　フォームを閉じる(キャンセルボタン)
    '*  説明　：　戻り値を設定した後に、フォームをクローズする。
    '********************************************************************
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        '戻り値の設定
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        '終了
        Me.Close()
    End Sub

    '********************************************************************
    '*  機能　：　ロード完了時処理
    '*  説明　：　現在の月を表示する。
    '********************************************************************
    Private Sub frmChangeMonth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' Filled from Tag, which must already hold a two-element Integer array when the form
        ' loads, or the indexing below fails.
        Dim intYearMonth() As Integer
        Dim intCurrent As Integer

        '表示する年月の値を取得する。
        intYearMonth = Me.Tag

        'セレクトボックスに値をセットする。
        'Year
        intCurrent = 0
        For i = 2006 To 2012
            cboYear.Items.Add(CStr(i))
            If i = intYearMonth(0) Then
                ' The years are fixed at 2006 to 2012 and the index is year minus 2006, so 2009
                ' gives index 3; a year outside that range leaves index 0 and preselects 2006.
                intCurrent = i - 2006
            End If
        Next
        cboYear.SelectedIndex = intCurrent

        'Month
        intCurrent = 0
        For i = 1 To 12
            cboMonth.Items.Add(CStr(i))
            If i = intYearMonth(1) Then
                ' Month 7 gives index 6; a month of 0, as after a cancelled selection, matches
                ' nothing and selects 1.
                intCurrent = i - 1
            End If
        Next
        cboMonth.SelectedIndex = intCurrent


    End Sub

End Class
