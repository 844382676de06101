' Example: does the Office/VS host's part for the two Connect add-ins, then the VBA caller's part
' for MonTool. Usage: MonToolExample.exe <input file>; each line of the file names a MonTool call and its
' values, separated by commas, and each result is printed after its line.
Module Program

    ''' <summary>
    ''' Main takes each add-in through connect, startup, begin-shutdown and disconnect in the order
    ''' a host would, then feeds each input line to MonTool. The header, row and fill lines share
    ''' objListView and strRows across lines, so a fill sees only what came before it.
    ''' </summary>
    Sub Main(ByVal args() As String)
        ' One empty array serves as the custom argument for every lifecycle call.
        Dim custom As Array = New Object() {}
        For Each objAddin As Extensibility.IDTExtensibility2 In New Extensibility.IDTExtensibility2() {New MonToolAddin.Connect, New GalviLor.Connect}
            ' The add-in passes itself as the add-in instance, and Nothing stands in for the host
            ' application.
            objAddin.OnConnection(Nothing, Extensibility.ext_ConnectMode.ext_cm_Startup, objAddin, custom)
            objAddin.OnStartupComplete(custom)
            objAddin.OnBeginShutdown(custom)
            objAddin.OnDisconnection(Extensibility.ext_DisconnectMode.ext_dm_HostShutdown, custom)
            Console.WriteLine(objAddin.GetType().FullName & ": connected, started, shut down")
        Next

        Dim objTool As New MonToolAddin.MonTool
        Dim objListView As New MSComctlLib.ListView
        Dim strRows As New List(Of String)
        For Each strLine As String In IO.File.ReadAllLines(args(0))
            Dim v() As String = Split(strLine, ",")
            ' strValues is the rest of the line after the first comma: for "row,a,b" v(0) is "row"
            ' and strValues is "a,b".
            Dim strValues As String = Mid(strLine, Len(v(0)) + 2)
            Dim result As Object = Nothing
            Select Case v(0)
                Case "updown"       'updown,time,minutes
                    result = objTool.MO_UpDownTime(v(1), CLng(v(2)))
                Case "check"        'check,begin,end
                    result = objTool.MO_CheckTimeError(v(1), v(2))
                Case "adjust"       'adjust,time,unit,up|down
                    ' Any fourth value other than "up" rounds down.
                    result = objTool.MO_GetAdjustTime(v(1), CInt(v(2)), v(3) = "up")
                Case "actual"       'actual,begin,end,break begin,break end
                    ' One break row: column 0 holds its start and column 1 its end.
                    Dim breakTime(0, 1) As Object
                    Dim objBegin As Object = v(1), objEnd As Object = v(2)
                    breakTime(0, 0) = v(3)
                    breakTime(0, 1) = v(4)
                    result = objTool.MO_GetActualTime(objBegin, objEnd, breakTime) & " minutes"
                Case "holiday"      'holiday,date
                    result = objTool.MO_CheckHoliday(CDate(v(1)))
                Case "text"         'text,file,line,line...: written, then read back
                    ' The values after the file name are the lines written. The read back is
                    ' capped at 100 lines, and only the first iRead entries of strRead are joined.
                    Dim strData() As String = v.Skip(2).ToArray()
                    Dim strRead() As String = Nothing
                    objTool.MO_WriteTextData(v(1), strData, strData.Length)
                    Dim iRead As Integer = objTool.MO_ReadTextData(v(1), strRead, 100)
                    result = iRead & " lines read: " & Join(strRead.Take(iRead).ToArray(), "/")
                Case "yen"          'yen,amount
                    result = objTool.MO_ChangeStringAndYen(v(1), True) & " / " & objTool.MO_ChangeStringAndYen(v(1), False)
                Case "header"       'header,text,text...: the list's column headers
                    ' One blank header is added for each value after the command, and the header
                    ' line itself becomes the first entry of strRows, before any row lines.
                    For i As Integer = 1 To UBound(v)
                        objListView.ColumnHeaders.Add(, , "")
                    Next
                    strRows.Add(strValues)
                Case "row"          'row,text,text...
                    strRows.Add(strValues)
                Case "fill"         'fill,format,format...: the rows go into the list
                    Dim strFormat() As String = v.Skip(1).ToArray()
                    ' Mo_InitListItem gets every collected line, header line first, plus the
                    ' formats. The readback then needs at least three headers and two sub-items in
                    ' each row.
                    objTool.Mo_InitListItem(objListView, strRows.Count, strRows.ToArray(), strFormat)
                    result = objListView.ColumnHeaders(1).Text & "/" & objListView.ColumnHeaders(2).Text & "/" & objListView.ColumnHeaders(3).Text
                    For i As Integer = 1 To objListView.ListItems.Count
                        result &= " | " & objListView.ListItems(i).Text & "/" & objListView.ListItems(i).ListSubItems(1).Text & "/" & objListView.ListItems(i).ListSubItems(2).Text
                    Next
                Case "find"         'find,text,text...
                    ' The search runs against whatever the last fill line put into the list.
                    result = objTool.MO_FindListViewItem(objListView, v.Skip(1).ToArray())
            End Select
            ' Header, row and unknown lines leave result as Nothing, so they print an empty
            ' result.
            Console.WriteLine(strLine & " -> " & CStr(result))
        Next
    End Sub

End Module
