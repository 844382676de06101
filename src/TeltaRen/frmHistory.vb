''' <summary>
''' Setting history dialog. Lists the history read by MO_Call_Dialog and the candidates handed in;
''' OK writes the edited history back to the file and leaves it in gl_strHistoryData.
''' </summary>
Public Class frmHistory

    Private Sub frmHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        ' gl_iHistoryData is a count, so the loop stops one short of it.
        For i = 0 To gl_iHistoryData - 1
            lstHistory.Items.Add(gl_strHistoryData(i))
        Next
        ' This loop runs to gl_iCandidateData inclusive, so that value is the last index, and
        ' gl_strCandidateData needs one more item than it.
        For i = 0 To gl_iCandidateData
            lstCandidate.Items.Add(gl_strCandidateData(i))
        Next
    End Sub

    '選択した候補を履歴に追加する
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If lstCandidate.SelectedIndex = -1 Then Exit Sub
        ' Nothing prevents duplicates, so the same candidate can be added more than once.
        lstHistory.Items.Add(lstCandidate.SelectedItem)
    End Sub

    '選択した履歴を削除する
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        If lstHistory.SelectedIndex = -1 Then Exit Sub
        lstHistory.Items.RemoveAt(lstHistory.SelectedIndex)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim strData() As String
        Dim i As Integer

        ' An empty list gives an empty array, so the loop is skipped and an empty history is
        ' written.
        ReDim strData(lstHistory.Items.Count - 1)
        For i = 0 To UBound(strData)
            strData(i) = lstHistory.Items(i).ToString
        Next
        ' The file is written first. The caller then reads the new history from gl_strHistoryData
        ' and gl_iHistoryData after the dialog closes.
        Call myWriteTextData(gl_strFilePath & gl_strFileName, strData, gl_strErrorInfo)

        gl_strHistoryData = strData
        gl_iHistoryData = lstHistory.Items.Count

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel leaves the file and the history globals as they were when the dialog opened.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
