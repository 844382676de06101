' Example: does the COM caller's part of TeltaRen's history dialog.
' Usage: HistoryExample.exe <history file> <candidate> [<candidate> ...]
Module Program

    Sub Main(ByVal args() As String)
        Dim objDialog As New TeltaRen.MO_Call_SettingHistoryData_Dialog
        Dim strCandidate(args.Length - 2) As String
        Dim strLine As String

        Array.Copy(args, 1, strCandidate, 0, args.Length - 1)
        objDialog.ErrorInfo_Title = "設定履歴"
        objDialog.ErrorInfo_Text = "履歴ファイルが見つかりません。"

        For Each strLine In objDialog.MO_Call_Dialog(strCandidate, IO.Path.GetDirectoryName(IO.Path.GetFullPath(args(0))), IO.Path.GetFileName(args(0)))
            Console.WriteLine(strLine)
        Next
    End Sub

End Module
