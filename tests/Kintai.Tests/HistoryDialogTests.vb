Imports System.IO
Imports System.Windows.Forms
Imports Xunit

Public Class HistoryDialogTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets its own empty
    ''' temporary folder and history files never carry over between tests.
    ''' </summary>
    Private ReadOnly strFolder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "history-" & Guid.NewGuid().ToString("N"))).FullName

    ''' <summary>
    ''' Runs the dialog on the shared folder, always offering the same two candidates. Checking
    ''' script.Done before returning makes sure every queued form answer was used, so the returned
    ''' array comes from the scripted path.
    ''' </summary>
    Private Function CallDialog(ByVal script As DialogScript, ByVal strFileName As String) As String()
        Dim objDialog As New TeltaRen.MO_Call_SettingHistoryData_Dialog
        objDialog.ErrorInfo_Title = "設定履歴"
        objDialog.ErrorInfo_Text = "履歴ファイルが見つかりません。"
        Dim result() As String = objDialog.MO_Call_Dialog({"candidate A", "candidate B"}, strFolder, strFileName)
        Assert.True(script.Done)
        Return result
    End Function

    Private Shared Sub AddSecondCandidate(ByVal frm As Form)
        ' Index 1 is the second of the two candidates that CallDialog passes in, so "candidate B"
        ' is the one added.
        DialogScript.Find(Of ListBox)(frm, "lstCandidate").SelectedIndex = 1
        DialogScript.Click(frm, "<< 追加")
    End Sub

    <Fact>
    Public Sub AddedCandidateIsWrittenOnOk()
        File.WriteAllLines(Path.Combine(strFolder, "hist.txt"), {"line 1", "line 2"})
        Using script As New DialogScript
            script.Answer("frmHistory", Sub(f)
                                            AddSecondCandidate(f)
                                            DialogScript.Click(f, "OK")
                                        End Sub)
            ' On OK, the result is the lines already in the file followed by the added candidate,
            ' and the same lines are written back to the file.
            Dim expected() As String = {"line 1", "line 2", "candidate B"}
            Assert.Equal(expected, CallDialog(script, "hist.txt"))
            Assert.Equal(expected, File.ReadAllLines(Path.Combine(strFolder, "hist.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub CancelKeepsTheFileAndReturnsTheReadLines()
        File.WriteAllLines(Path.Combine(strFolder, "hist.txt"), {"line 1", "line 2"})
        Using script As New DialogScript
            script.Answer("frmHistory", Sub(f)
                                            AddSecondCandidate(f)
                                            DialogScript.Click(f, "キャンセル")
                                        End Sub)
            ' On Cancel, the added candidate is dropped: the result is only what was read, and the
            ' file keeps its two lines.
            Assert.Equal({"line 1", "line 2"}, CallDialog(script, "hist.txt"))
            Assert.Equal({"line 1", "line 2"}, File.ReadAllLines(Path.Combine(strFolder, "hist.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub MissingFileShowsNotFoundAndAnEmptyHistory()
        Using script As New DialogScript
            ' A missing file first shows ErrorInfo_Text in a message box, answered OK here. The
            ' dialog then opens with an empty history list and returns an empty array.
            script.AnswerMessage("OK")
            script.Answer("frmHistory", Sub(f)
                                            Assert.Equal(0, DialogScript.Find(Of ListBox)(f, "lstHistory").Items.Count)
                                            DialogScript.Click(f, "OK")
                                        End Sub)
            Assert.Empty(CallDialog(script, "missing.txt"))
            Assert.Equal({"履歴ファイルが見つかりません。"}, script.Messages)
        End Using
    End Sub

End Class
