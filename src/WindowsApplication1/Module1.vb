' Copies text files line by line through the fixed VB file number 1, and writes a copy of a file
' with marker strings replaced. myReadTextData loads every line into an array and returns the line
' count, and myWriteTextData writes an array back out one element per line. myReplaceData does a
' read, then a replace pass, then a write. All three use the same file number, so a call must
' close its file before another call opens one.
Option Strict Off
Option Explicit On
Module Module1
    'テキストファイルの読み込み
    '失敗の場合は０を返す
    Public Function myReadTextData(ByRef strFileName As String, ByRef strData() As String, ByVal strErrorInfo() As String) As Integer
        On Error GoTo EEE
        ' Starts with one element so the loop can fill index 0 before growing. An empty file
        ' leaves this single Nothing element and returns 0, the same value a failure returns.
        ReDim strData(0)

        Dim i, intErr As Integer
        intErr = 0
        'ファイルを開く
        
        FileOpen(1, strFileName, OpenMode.Input, OpenAccess.Default, OpenShare.Default, 32000)

        'ファイルデータの読み出し
        i = 0
        Do Until EOF(1)
            If i <> 0 Then
                ReDim Preserve strData(i)
            End If
            strData(i) = LineInput(1)
            i = i + 1
        Loop

        'ファイルを閉じる
        FileClose(1)
        myReadTextData = i
        Exit Function

EEE:
        ' Error 53 is File not found. The box appears only when both the title (0) and message (1)
        ' entries are non-empty; other errors return 0 without a message.
        If Err.Number = 53 Then
            If strErrorInfo(0) <> "" And strErrorInfo(1) <> "" Then
                MsgBox(strErrorInfo(1), , strErrorInfo(0))
            End If
        End If
        'エラー発生時の処理
        myReadTextData = intErr
    End Function

    'テキストファイルの書き込み
    Public Function myWriteTextData(ByRef strFileName As String, ByRef strData() As String, ByRef strErrorInfo() As String) As Integer
        Dim i, intErr As Integer
        intErr = 0
        'ファイルの書き込み

        'ファイルを開く
        FileOpen(1, strFileName, OpenMode.Output, OpenAccess.Default, OpenShare.Default, 32000)

       
        'ファイルデータの書き込み
        For i = 0 To UBound(strData)
            PrintLine(1, strData(i))
        Next i

        'ファイルを閉じる
        FileClose(1)
        ' After the For loop, i is UBound + 1, so the result is the number of lines written. With
        ' no error handler, open or write errors reach the caller.
        intErr = i
        myWriteTextData = intErr
    End Function

    'テキストファイルのデータを置き換えする
    '返り値にテキストのファイル名をセットする
    Public Function myReplaceData(ByVal strFileName As String, ByVal strData(,) As String, ByVal iDataNum As Integer, ByVal strErrorInfo() As String, ByVal strTargetFile As String) As String
        On Error GoTo EEE
        Dim strFileBuf() As String
        Dim i, j As Integer
        Dim strErr As String = Nothing
        ReDim strFileBuf(0)

        strErr = "0"

        '置き換えるファイルを開く
        FileOpen(1, strFileName, OpenMode.Input, OpenAccess.Default, OpenShare.Default, 32000)
        'ファイルデータの読み出し
        i = 0
        Do Until EOF(1)
            If i <> 0 Then
                ReDim Preserve strFileBuf(i)
            End If
            strFileBuf(i) = LineInput(1)
            i = i + 1
        Loop
        'ファイルを閉じる
        FileClose(1)

        'データの置き換え
        For i = 0 To iDataNum
            For j = 0 To UBound(strFileBuf)
                If InStr(strFileBuf(j), strData(i, 0)) Then
                    strFileBuf(j) = Replace(strFileBuf(j), strData(i, 0), strData(i, 1))
                    strFileBuf(j) = Replace(strFileBuf(j), "visibility : hidden;", "")
                    Exit For
                End If
            Next
        Next

        '置き換えたファイルを保存する
        '置き換えたファイルを開く
        FileOpen(1, strTargetFile, OpenMode.Output, OpenAccess.Default, OpenShare.Default, 32000)
        'ファイルデータの書き込み
        For i = 0 To UBound(strFileBuf)
            PrintLine(1, strFileBuf(i))
        Next

        '置き換えたファイルを閉じる
        FileClose(1)
        myReplaceData = strTargetFile
        Exit Function
EEE:
        If Err.Number = 53 Then
            MsgBox(strErrorInfo(1), , strErrorInfo(0))

        End If
        ' Any error yields the string "0" instead of the target path.
        myReplaceData = strErr
    End Function
    Public Sub Display_SubtotalAndTotal()



    End Sub
End Module
