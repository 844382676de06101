Imports System.IO
Imports Xunit

Public Class MonToolTests

    ''' <summary>
    ''' xUnit creates a new MonTool for each test.
    ''' </summary>
    Private ReadOnly objTool As New MonToolAddin.MonTool

    Private Function ActualTime(ByVal strBegin As String, ByVal strEnd As String, ByVal ParamArray strBreaks() As String) As Long
        ' Arguments alternate begin and end, and each pair fills one row of a two-column array.
        ' With no breaks the upper bound is -1, which gives zero rows. An odd count would put its
        ' last item one row past the end.
        Dim breakTime(strBreaks.Length \ 2 - 1, 1) As Object
        For i As Integer = 0 To strBreaks.Length - 1
            breakTime(i \ 2, i Mod 2) = strBreaks(i)
        Next
        Return objTool.MO_GetActualTime(CObj(strBegin), CObj(strEnd), breakTime)
    End Function

    <Fact>
    Public Sub ActualTimeClipsBreaksToTheSpanAndSkipsEmptyOrOutsideOnes()
        ' From 9:00 to 18:00 is 540 minutes; minus the one-hour break that leaves 480. The empty
        ' pair is skipped.
        Assert.Equal(480L, ActualTime("2010/3/1 9:00", "2010/3/1 18:00", "2010/3/1 12:00", "2010/3/1 13:00", "", ""))
        ' 17:30-18:30 counts 30 minutes, 8:00-9:30 counts 30, 18:00-19:00 only touches the span.
        Assert.Equal(480L, ActualTime("2010/3/1 9:00", "2010/3/1 18:00", "2010/3/1 17:30", "2010/3/1 18:30", "2010/3/1 8:00", "2010/3/1 9:30", "2010/3/1 18:00", "2010/3/1 19:00"))
        ' A break after midnight on a night shift.
        Assert.Equal(360L, ActualTime("2010/3/1 22:00", "2010/3/2 5:00", "2010/3/2 2:00", "2010/3/2 3:00"))
    End Sub

    <Fact>
    Public Sub UpDownTimeCarriesAndWraps()
        ' 23:50 + 20 reaches 24:10 and wraps to 0:10. 0:10 - 30 wraps back to 23:40. 9:00 + 125
        ' carries two hours to give 11:05.
        Assert.Equal("0:10", objTool.MO_UpDownTime("23:50", 20))
        Assert.Equal("23:40", objTool.MO_UpDownTime("0:10", -30))
        Assert.Equal("11:05", objTool.MO_UpDownTime("9:00", 125))
    End Sub

    <Fact>
    Public Sub AdjustTimeRoundsDownAndUpAcrossTheHour()
        ' Rounding is to 15-minute steps: 9:07 goes down to 9:00 or up to 9:15. Rounding up can
        ' carry into the next hour (9:50 becomes 10:00) or past midnight (23:50 becomes 0:00). A
        ' time already on a step stays as it is.
        Assert.Equal("9:00", objTool.MO_GetAdjustTime("9:07", 15, False))
        Assert.Equal("9:15", objTool.MO_GetAdjustTime("9:07", 15, True))
        Assert.Equal("10:00", objTool.MO_GetAdjustTime("9:50", 15, True))
        Assert.Equal("0:00", objTool.MO_GetAdjustTime("23:50", 15, True))
        Assert.Equal("9:30", objTool.MO_GetAdjustTime("9:30", 15, True))
    End Sub

    <Fact>
    Public Sub CheckTimeErrorPassesEmptyOrEqualTimesAndFailsAnEndBeforeTheStart()
        ' True means no error: an empty time or an equal pair passes, and only an end before the
        ' start fails.
        Assert.True(objTool.MO_CheckTimeError("", "9:00"))
        Assert.True(objTool.MO_CheckTimeError("9:00", "9:00"))
        Assert.True(objTool.MO_CheckTimeError("9:00", "18:00"))
        Assert.False(objTool.MO_CheckTimeError("18:00", "9:00"))
    End Sub

    <Theory>
    <InlineData("2010/1/1", True)>      ' fixed day
    <InlineData("2012/1/2", True)>      ' Monday after a Sunday New Year's Day
    <InlineData("2011/1/2", False)>     ' a Sunday 1/2 is no substitute
    <InlineData("2010/1/11", True)>     ' second Monday of January
    <InlineData("2010/7/19", True)>     ' third Monday of July
    <InlineData("2010/9/20", True)>     ' third Monday of September
    <InlineData("2009/9/22", True)>     ' a Tuesday 9/22
    <InlineData("2010/10/11", True)>    ' second Monday of October
    <InlineData("2010/6/15", False)>    ' June has none
    Public Sub CheckHolidayKnowsFixedDaysSubstitutesAndNthMondays(ByVal strDate As String, ByVal blnHoliday As Boolean)
        Assert.Equal(blnHoliday, objTool.MO_CheckHoliday(CDate(strDate)))
    End Sub

    <Fact>
    Public Sub ChangeStringAndYenHasTwoFormatsAndKeepsEmptyInputEmpty()
        ' With True the value gets a yen sign and thousands separators; with False the digits stay
        ' as they are. "0" with False, an empty string and DBNull all give an empty string.
        Assert.Equal("\1,234,567", objTool.MO_ChangeStringAndYen("1234567", True))
        Assert.Equal("1234567", objTool.MO_ChangeStringAndYen("1234567", False))
        Assert.Equal("", objTool.MO_ChangeStringAndYen("0", False))
        Assert.Equal("", objTool.MO_ChangeStringAndYen("", True))
        Assert.Equal("", objTool.MO_ChangeStringAndYen(DBNull.Value, True))
    End Sub

    <Fact>
    Public Sub InitListItemFillsHeadersRowsAndFormatsAndFindMatchesWholeRows()
        ' This is the COM ListView. Three empty column headers are added first so that the header
        ' text can be set on them.
        Dim objListView As New MSComctlLib.ListView
        For i As Integer = 1 To 3
            objListView.ColumnHeaders.Add(, , "")
        Next
        ' The first string is the header row, so three strings give two list items. The format
        ' array applies "#,##0" to the third column only.
        objTool.Mo_InitListItem(objListView, 3, {"氏名,日数,金額", "山田,20,250000", "佐藤,18,225000"}, {"", "", "#,##0"})

        Assert.Equal("金額", objListView.ColumnHeaders(3).Text)
        Assert.Equal(2, objListView.ListItems.Count)
        Assert.Equal("佐藤", objListView.ListItems(2).Text)
        Assert.Equal("225,000", objListView.ListItems(2).ListSubItems(2).Text)

        ' A match needs a whole row and compares the shown, formatted text: "225,000" matches but
        ' "250,000" does not, and a single value matches no three-column row.
        Assert.True(objTool.MO_FindListViewItem(objListView, {"佐藤", "18", "225,000"}))
        Assert.False(objTool.MO_FindListViewItem(objListView, {"佐藤", "18", "250,000"}))
        Assert.False(objTool.MO_FindListViewItem(objListView, {"鈴木"}))
    End Sub

    <Fact>
    Public Sub ReadTextDataReturnsTheLinesItRead()
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "montool-" & Guid.NewGuid().ToString("N") & ".txt")
        Dim strData() As String = {"9:00-18:00", "8:30-17:30", "10:00-19:00"}
        Assert.Equal(3, objTool.MO_WriteTextData(strFile, strData, 3))
        Dim strRead() As String = Nothing
        ' strRead is filled through its argument. Room for 10 lines returns the 3 that were read,
        ' so only the first three entries are compared.
        Assert.Equal(3, objTool.MO_ReadTextData(strFile, strRead, 10))
        Assert.Equal(strData, strRead.Take(3))

        ' More lines than the array holds: 0, and the file is closed again.
        Assert.Equal(0, objTool.MO_ReadTextData(strFile, strRead, 1))
        ' Writing returns the number of lines asked for, here only 1.
        Assert.Equal(1, objTool.MO_WriteTextData(strFile, strData, 1))
    End Sub

End Class
