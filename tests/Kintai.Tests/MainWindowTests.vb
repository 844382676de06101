Imports System.IO
Imports System.Windows.Forms
Imports Xunit

Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>The program folder, where frmMain reads and writes its data files.</summary>
    Private ReadOnly strFolder As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>
    ''' Keeps whichever form a test started last, so that Dispose can close it.
    ''' </summary>
    Private frm As WindowsApplication1.frmMain

    ''' <summary>
    ''' Runs before every test. It removes all .dat files from the program folder, so each test
    ''' starts with no settings, no saved month and no month data.
    ''' </summary>
    Public Sub New()
        Installed.Windir()
        ' Started from elsewhere, the program still keeps its files in its own folder.
        Directory.SetCurrentDirectory(Path.GetTempPath())
        ' Only *.dat files are removed here, so the print test deletes Print.html itself.
        For Each strFile As String In Directory.GetFiles(strFolder, "*.dat")
            File.Delete(strFile)
        Next
    End Sub

    Private Function StartMain() As WindowsApplication1.frmMain
        frm = New WindowsApplication1.frmMain
        ' Show followed by DoEvents lets the form's load and first painting finish before a test
        ' reads any control.
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Private Sub ClickMenu(ByVal strName As String)
        DialogScript.Find(Of ToolStripMenuItem)(frm, strName).PerformClick()
    End Sub

    Private Shared Sub SetCombo(ByVal frm As Form, ByVal strName As String, ByVal strValue As String)
        ' Selection is by item value, so strValue must match one of the combo's entries exactly,
        ' for example "9:00" and not "09:00".
        DialogScript.Find(Of ComboBox)(frm, strName).SelectedItem = strValue
    End Sub

    ''' <summary>Fills frmSetting: work 9:00-18:00, break 12:00-13:00, overtime 18:00-22:00, night 22:00-5:00.</summary>
    Private Shared Sub FillSettings(ByVal frm As Form, ByVal strName As String)
        ' Every field the setting dialog checks is filled, so a blank strName is enough to make
        ' the dialog reject it for the missing name.
        DialogScript.Find(Of TextBox)(frm, "txtNo").Text = "1001"
        DialogScript.Find(Of TextBox)(frm, "txtName").Text = strName
        SetCombo(frm, "cboWorkTimeHour", "8")
        SetCombo(frm, "cboWorkTimeMinute", "0")
        SetCombo(frm, "cboBorderTime", "5:00")
        SetCombo(frm, "cboWorkBegin", "9:00")
        SetCombo(frm, "cboWorkEnd", "18:00")
        SetCombo(frm, "cboOverBegin", "18:00")
        SetCombo(frm, "cboOverEnd", "22:00")
        SetCombo(frm, "cboNightBegin", "22:00")
        SetCombo(frm, "cboNightEnd", "5:00")
        DialogScript.Find(Of CheckBox)(frm, "chkBreak1").Checked = True
        SetCombo(frm, "cboBreakBegin1", "12:00")
        SetCombo(frm, "cboBreakEnd1", "13:00")
    End Sub

    ''' <summary>
    ''' Saves a full set of settings through the menu. After that, opening a day or printing no
    ''' longer stops with the no-settings message.
    ''' </summary>
    Private Sub MakeSettings()
        Using script As New DialogScript
            script.Answer("frmSetting", Sub(f)
                                            FillSettings(f, "山田太郎")
                                            DialogScript.Click(f, "OK")
                                        End Sub)
            ClickMenu("miSetting")
            Assert.True(script.Done)
        End Using
    End Sub

    ''' <summary>Opens the input dialog on a row: double-click, or Enter when blnEnter is set.</summary>
    Private Sub OpenDay(ByVal intRow As Integer, Optional ByVal blnEnter As Boolean = False)
        Dim lv As ListView = DialogScript.Find(Of ListView)(frm, "lvMain")
        ' The handlers take their row from the focused item, because the raised event carries no
        ' row. Setting it first decides which day opens.
        lv.FocusedItem = lv.Items(intRow)
        If blnEnter Then
            ' OnKeyDown and OnDoubleClick are protected members of Control, so they are reached
            ' through reflection. Invoking them raises lvMain's KeyDown or DoubleClick event just
            ' as user input would.
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lv, {New KeyEventArgs(Keys.Enter)})
        Else
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lv, {EventArgs.Empty})
        End If
    End Sub

    Private Function RowText(ByVal intRow As Integer) As String
        Dim item As ListViewItem = DialogScript.Find(Of ListView)(frm, "lvMain").Items(intRow)
        ' Only the first ten columns are compared. An empty row reads "1,,,,,,,,,", which is the
        ' day number followed by nine empty cells.
        Return String.Join(",", item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(10).Select(Function(x) x.Text))
    End Function

    ''' <summary>Enters a working day from strStart to strEnd on a row through frmInput.</summary>
    Private Sub EnterDay(ByVal intRow As Integer, ByVal strStart As String, ByVal strEnd As String)
        Using script As New DialogScript
            script.Answer("frmInput", Sub(f)
                                          SetCombo(f, "cbStart", strStart)
                                          SetCombo(f, "cbEnd", strEnd)
                                          DialogScript.Click(f, "OK")
                                      End Sub)
            OpenDay(intRow)
            Assert.True(script.Done)
        End Using
    End Sub

    Private Sub StartIn(ByVal strYearMonth As String)
        ' Savedata.dat holds "year,month,", the same form the save writes, so the form opens on
        ' that month.
        File.WriteAllLines(Path.Combine(strFolder, "Savedata.dat"), {strYearMonth})
        StartMain()
    End Sub

    Private Function ShownMonth() As String
        ' Month and year are joined without zero padding, giving values such as "2010/2".
        Return DialogScript.Find(Of TextBox)(frm, "txtYear").Text & "/" & DialogScript.Find(Of TextBox)(frm, "txtMonth").Text
    End Function

    Private Sub ClickButton(ByVal strName As String)
        DialogScript.Find(Of Button)(frm, strName).PerformClick()
    End Sub

    ''' <summary>Before any settings exist, act shows the message and opens the settings dialog, cancelled here.</summary>
    Private Sub ExpectNoSettings(ByVal act As Action)
        Using script As New DialogScript
            script.AnswerMessage("OK")
            script.Answer("frmSetting", Sub(f) DialogScript.Click(f, "キャンセル"))
            act()
            Assert.True(script.Done)
            ' Only the first message is checked; the settings dialog opened after it is cancelled
            ' by the scripted answer.
            Assert.StartsWith("基本設定がされていません。", script.Messages(0))
        End Using
    End Sub

    ''' <summary>Writes the two setting files as frmMain saves them: work 9:00-18:00, break 12:00-13:00.</summary>
    Private Sub WriteSettings(ByVal strTimeUnit As String, ByVal strOverTime As String, ByVal strNightTime As String)
        ' Each line is "label,value," with a trailing comma. Passing "," for a time window writes
        ' an empty begin and an empty end.
        File.WriteAllLines(Path.Combine(strFolder, "Setting1.dat"), {"社員番号,1001,", "氏名,山田太郎,", "フレックスタイム,,", "基準労働時間(1日),8時間0分,", "時間入力の最小単位," & strTimeUnit & ",", "日付の区切り時刻,5:00,"})
        File.WriteAllLines(Path.Combine(strFolder, "Setting2.dat"), {"勤務時間,9:00,18:00,", "残業時間," & strOverTime & ",", "深夜残業時間," & strNightTime & ",", "休憩時間1,12:00,13:00,", "休憩時間2,,,", "休憩時間3,,,", "休憩時間4,,,", "休憩時間5,,,", "休憩時間6,,,"})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' blnModify is cleared before Close. Closing with modified data raises a save prompt,
        ' which no scripted answer would handle here.
        If frm IsNot Nothing Then
            frm.blnModify = False
            frm.Close()
            frm.Dispose()
        End If
    End Sub

    <Fact>
    Public Sub StartsWithTheMonthAndOpensTheVersionDialog()
        StartMain()
        Dim lv As ListView = DialogScript.Find(Of ListView)(frm, "lvMain")
        ' The list always has 31 rows whatever the month; in shorter months the extra rows stay
        ' blank.
        Assert.Equal(31, lv.Items.Count)
        Assert.Equal(CStr(Year(Now)), DialogScript.Find(Of TextBox)(frm, "txtYear").Text)
        ' With every .dat file deleted there are no settings, so the label shows only its caption.
        Assert.Equal("社員番号：", DialogScript.Find(Of ToolStripStatusLabel)(frm, "ssStaffNum").Text)

        Using script As New DialogScript
            Dim strShown As String = Nothing
            script.Answer("frmVersion", Sub(f)
                                            strShown = DialogScript.Find(Of Label)(f, "lblTitle").Text & " " & DialogScript.Find(Of Label)(f, "lblVersion").Text
                                            DialogScript.Click(f, "OK")
                                        End Sub)
            ClickMenu("miVersion_Version")
            Assert.True(script.Done)
            Assert.Equal("勤怠管理(Sample) バージョン 1.0.0.0", strShown)
        End Using
    End Sub

    <Fact>
    Public Sub BasicSettingsAreSavedShownAndReadBackOnRestart()
        StartMain()
        Using script As New DialogScript
            ' The first OK, with an empty name, is rejected with a message. The dialog reopens
            ' with the other fields still filled, so the second answer only has to enter the name.
            script.Answer("frmSetting", Sub(f)
                                            FillSettings(f, "")
                                            DialogScript.Click(f, "OK")
                                        End Sub)
            script.AnswerMessage("OK")
            script.Answer("frmSetting", Sub(f)
                                            DialogScript.Find(Of TextBox)(f, "txtName").Text = "山田太郎"
                                            DialogScript.Click(f, "OK")
                                        End Sub)
            ClickMenu("miSetting")
            Assert.True(script.Done)
            Assert.StartsWith("氏名が入力されていません。", script.Messages(0))
        End Using
        Assert.Equal("氏名：山田太郎", DialogScript.Find(Of ToolStripStatusLabel)(frm, "ssStaffName").Text)
        Assert.Contains("勤務時間,9:00,18:00,", File.ReadAllLines(Path.Combine(strFolder, "Setting2.dat")))
        Assert.Contains("休憩時間1,12:00,13:00,", File.ReadAllLines(Path.Combine(strFolder, "Setting2.dat")))
        Assert.Contains("社員番号,1001,", File.ReadAllLines(Path.Combine(strFolder, "Setting1.dat")))
        ' FillSettings never touches cboTimeUnit, so "30分" is the value the dialog starts with.
        Assert.Contains("時間入力の最小単位,30分,", File.ReadAllLines(Path.Combine(strFolder, "Setting1.dat")))
        Assert.True(File.Exists(Path.Combine(strFolder, "Savedata.dat")))

        ' Closing and starting again shows that the status labels are read back from Setting1.dat.
        frm.Close()
        StartMain()
        Assert.Equal("社員番号：1001", DialogScript.Find(Of ToolStripStatusLabel)(frm, "ssStaffNum").Text)
        Assert.Equal("氏名：山田太郎", DialogScript.Find(Of ToolStripStatusLabel)(frm, "ssStaffName").Text)
    End Sub

    <Fact>
    Public Sub DailyEntryWorksOutTheHoursAndTotals()
        StartMain()
        ExpectNoSettings(Sub() OpenDay(0))
        MakeSettings()

        Dim strTitle As String = Nothing
        Using script As New DialogScript
            ' A start time equal to the end time is rejected. The dialog reopens still holding
            ' start 9:00, so the next answer changes only the end time.
            script.Answer("frmInput", Sub(f)
                                          strTitle = f.Text
                                          SetCombo(f, "cbStart", "9:00")
                                          SetCombo(f, "cbEnd", "9:00")
                                          DialogScript.Click(f, "OK")
                                      End Sub)
            script.AnswerMessage("OK")
            script.Answer("frmInput", Sub(f)
                                          SetCombo(f, "cbEnd", "20:00")
                                          DialogScript.Click(f, "OK")
                                      End Sub)
            OpenDay(0)
            Assert.True(script.Done)
            Assert.StartsWith("出社時刻または退社時刻が正しくありません。", script.Messages(0))
        End Using
        Assert.Equal(Year(Now) & "/" & Month(Now) & "/1の勤怠入力", strTitle)
        ' From 9:00 to 20:00 is 11 h; minus the 12:00-13:00 break that leaves 10.00 hours of work.
        ' The overtime window 18:00-22:00 overlaps 18:00-20:00, giving 2.00, and night time is
        ' 0.00.
        Assert.Equal("1,9:00,20:00,10.00,2.00,0.00,,,,", RowText(0))

        EnterDay(1, "22:00", "5:00")
        ' From 22:00 to 5:00 is 7 h and the noon break lies outside it, so work is 7.00. The
        ' overtime window ends where the shift begins, so overtime is 0.00, and the night window
        ' covers the whole shift, giving 7.00.
        Assert.Equal("2,22:00,5:00,7.00,0.00,7.00,,,,", RowText(1))
        ' The totals add up the rows, 10 + 7 = 17.0, and show one decimal where the rows show two.
        Assert.Equal("17.0", DialogScript.Find(Of TextBox)(frm, "txtWorkTotal").Text)
        Assert.Equal("2.0", DialogScript.Find(Of TextBox)(frm, "txtOverTotal").Text)
        Assert.Equal("7.0", DialogScript.Find(Of TextBox)(frm, "txtNightTotal").Text)

        Using script As New DialogScript
            script.Answer("frmInput", Sub(f)
                                          ' Choosing the holiday radio button and a leave type
                                          ' leaves all time columns empty and puts a full day, 1,
                                          ' in the seventh column.
                                          DialogScript.Find(Of RadioButton)(f, "rbHoliday").PerformClick()
                                          SetCombo(f, "cbHoliday", "有休")
                                          DialogScript.Click(f, "OK")
                                      End Sub)
            OpenDay(2, True)
            script.Answer("frmInput", Sub(f)
                                          SetCombo(f, "cbStart", "9:00")
                                          SetCombo(f, "cbEnd", "13:00")
                                          SetCombo(f, "cbHalfHoliday", "半日代休")
                                          DialogScript.Click(f, "OK")
                                      End Sub)
            ' Both answers are queued before the two rows are opened, and each opening uses one
            ' answer in order.
            OpenDay(3, True)
            Assert.True(script.Done)
        End Using
        Assert.Equal("3,有休,,,,,1,,,", RowText(2))
        ' From 9:00 to 13:00 minus the 12:00-13:00 break gives 3.00. The half-day leave puts 0.5
        ' in the eighth column, and txtOff1 and txtOff2 add up those two columns.
        Assert.Equal("4,9:00,13:00,3.00,0.00,0.00,,0.5,,", RowText(3))
        Assert.Equal("1.0", DialogScript.Find(Of TextBox)(frm, "txtOff1").Text)
        Assert.Equal("0.5", DialogScript.Find(Of TextBox)(frm, "txtOff2").Text)
    End Sub

    <Fact>
    Public Sub SettingsKeepTheStoredTimeUnitOnOk()
        ' The stored unit is 15分 rather than the dialog's starting 30分. Pressing OK must write the
        ' stored value back, not the starting one.
        WriteSettings("15分", "18:00,22:00", "22:00,5:00")
        StartMain()
        Dim strShown As String = Nothing
        Using script As New DialogScript
            script.Answer("frmSetting", Sub(f)
                                            strShown = DialogScript.Find(Of ComboBox)(f, "cboTimeUnit").Text
                                            DialogScript.Click(f, "OK")
                                        End Sub)
            ClickMenu("miSetting")
            Assert.True(script.Done)
        End Using
        Assert.Equal("15分", strShown)
        Assert.Contains("時間入力の最小単位,15分,", File.ReadAllLines(Path.Combine(strFolder, "Setting1.dat")))
    End Sub

    <Fact>
    Public Sub DailyEntryWithoutOvertimeOrNightWindowsCountsNoOvertime()
        ' Empty overtime and night windows count nothing as overtime or night. From 8:00 to 23:00
        ' is 15 h, minus the 1 h break gives 14.00, with both extra columns at 0.00.
        WriteSettings("30分", ",", ",")
        StartMain()
        EnterDay(1, "8:00", "23:00")
        Assert.Equal("2,8:00,23:00,14.00,0.00,0.00,,,,", RowText(1))
    End Sub

    <Fact>
    Public Sub MonthChangeRedrawsTheListAndAsksFirstWhenModified()
        StartIn("2010,1,")
        Dim lv As ListView = DialogScript.Find(Of ListView)(frm, "lvMain")
        ' Rows are indexed by day - 1, so row 6 is the 7th. Weekend and holiday rows are coloured,
        ' and rows past the month's last day turn white with no text.
        ClickButton("btnNext")
        Assert.Equal("2010/2", ShownMonth())
        Assert.Equal(Drawing.Color.Red, lv.Items(6).ForeColor)      ' Sunday 2/7
        Assert.Equal(Drawing.Color.Blue, lv.Items(5).ForeColor)     ' Saturday 2/6
        Assert.Equal(Drawing.Color.Red, lv.Items(10).ForeColor)     ' holiday 2/11
        Assert.Equal(Drawing.Color.White, lv.Items(28).ForeColor)   ' no 2/29
        Assert.Equal("", lv.Items(30).Text)
        ClickButton("btnPrev")
        ClickButton("btnPrev")
        Assert.Equal("2009/12", ShownMonth())
        ClickButton("btnThisMonth")     ' this year lies outside 2006-2012: the month stays
        Assert.Equal("2009/12", ShownMonth())

        Using script As New DialogScript
            script.Answer("frmChangeMonth", Sub(f)
                                                SetCombo(f, "cboYear", "2012")
                                                SetCombo(f, "cboMonth", "5")
                                                DialogScript.Click(f, "OK")
                                            End Sub)
            ' btnGo opens the month-change dialog and jumps straight to the chosen year and month.
            ClickButton("btnGo")
            Assert.True(script.Done)
        End Using
        Assert.Equal("2012/5", ShownMonth())

        MakeSettings()
        ' Entering a day marks the data as modified, so the next month change asks first. Cancel
        ' keeps the month; Yes saves and then moves.
        EnterDay(0, "9:00", "18:00")
        Using script As New DialogScript
            script.AnswerMessage("Cancel")
            ClickButton("btnNext")
            Assert.Equal("2012/5", ShownMonth())
            script.AnswerMessage("Yes")
            ClickButton("btnNext")
            Assert.Equal(2, script.Messages.Count)
            Assert.StartsWith("データが更新されています。", script.Messages(1))
        End Using
        Assert.Equal("2012/6", ShownMonth())
        ' The month file is named yyyymm.dat with a zero-padded month. Each saved line ends with a
        ' comma, so it has one empty field more than RowText's ten.
        Assert.Equal("1,9:00,18:00,8.00,0.00,0.00,,,,,", File.ReadAllLines(Path.Combine(strFolder, "201205.dat"))(0))
    End Sub

    <Fact>
    Public Sub SaveWritesEveryFileAndTheRowsComeBack()
        StartIn("2010,3,")
        MakeSettings()
        EnterDay(14, "9:00", "18:00")
        ' The save writes Savedata.dat, both setting files and the month file.
        ClickMenu("miTool_Save")
        Assert.Equal("2010,3,", File.ReadAllLines(Path.Combine(strFolder, "Savedata.dat"))(0))
        Assert.True(File.Exists(Path.Combine(strFolder, "Setting1.dat")))
        Assert.Equal("15,9:00,18:00,8.00,0.00,0.00,,,,,", File.ReadAllLines(Path.Combine(strFolder, "201003.dat"))(14))

        ClickButton("btnNext")
        ' A month with no file shows empty rows; moving back reloads the entered row from
        ' 201003.dat.
        Assert.Equal("1,,,,,,,,,", RowText(0))
        ClickButton("btnPrev")
        Assert.Equal("15,9:00,18:00,8.00,0.00,0.00,,,,", RowText(14))
        frm.Close()
        ' On restart, Savedata.dat reopens March, the row is read back and the total is worked out
        ' again from it.
        StartMain()
        Assert.Equal("2010/3", ShownMonth())
        Assert.Equal("15,9:00,18:00,8.00,0.00,0.00,,,,", RowText(14))
        Assert.Equal("8.0", DialogScript.Find(Of TextBox)(frm, "txtWorkTotal").Text)
    End Sub

    <Fact>
    Public Sub ClearEmptiesEveryRowAfterOk()
        StartIn("2010,3,")
        MakeSettings()
        EnterDay(0, "9:00", "20:00")
        EnterDay(1, "9:00", "18:00")
        Using script As New DialogScript
            script.AnswerMessage("Cancel")
            ClickButton("cmdClear")
            ' Cancel leaves every row in place: 10 hours from 9:00-20:00 plus 8 from 9:00-18:00
            ' makes 18.0.
            Assert.Equal("18.0", DialogScript.Find(Of TextBox)(frm, "txtWorkTotal").Text)
            script.AnswerMessage("OK")
            ClickButton("cmdClear")
            Assert.StartsWith("表示されている情報が全てクリアされます。", script.Messages(1))
        End Using
        Assert.Equal("1,,,,,,,,,", RowText(0))
        Assert.Equal("2,,,,,,,,,", RowText(1))
        Assert.Equal("0.0", DialogScript.Find(Of TextBox)(frm, "txtWorkTotal").Text)
        Assert.Equal("0.0", DialogScript.Find(Of TextBox)(frm, "txtOverTotal").Text)
    End Sub

    <Fact>
    Public Sub CloseAsksToSaveAndYesWritesTheMonth()
        StartIn("2010,3,")
        MakeSettings()
        EnterDay(2, "9:00", "18:00")
        Using script As New DialogScript
            script.AnswerMessage("Cancel")
            ClickMenu("miTool_Close")
            ' Cancel keeps the form open. Yes saves the month and then closes the form.
            Assert.True(frm.Visible)
            script.AnswerMessage("Yes")
            ClickMenu("miTool_Close")
            Assert.StartsWith("データが更新されています。", script.Messages(1))
        End Using
        Assert.False(frm.Visible)
        Assert.Equal("3,9:00,18:00,8.00,0.00,0.00,,,,,", File.ReadAllLines(Path.Combine(strFolder, "201003.dat"))(2))
    End Sub

    <Fact>
    Public Sub PrintWritesTheMonthIntoPrintHtml()
        Dim strPrint As String = Path.Combine(strFolder, "Print.html")
        ' The constructor removes only .dat files, so an earlier Print.html is deleted here.
        File.Delete(strPrint)
        StartIn("2010,2,")
        ExpectNoSettings(Sub() ClickMenu("miPrint_Print"))
        ' Without settings the print stops at the message and writes no file.
        Assert.False(File.Exists(strPrint))

        MakeSettings()
        EnterDay(0, "9:00", "18:00")
        ClickMenu("miPrint_Print")
        Dim strHtml As String = File.ReadAllText(strPrint)
        Assert.Contains("<td>1</td><td>9:00</td><td>18:00</td><td>8.00</td><td>0.00</td><td>0.00</td>", strHtml)
        ' February has no 29th, so that row prints dashes in place of times.
        Assert.Contains("<td>29</td><td>――</td><td>――</td>", strHtml)
        Assert.Contains("2010年2月", strHtml)
        Assert.Contains("社員番号：1001　氏名：山田太郎", strHtml)
        Assert.Contains("<td>8.0</td><td>0.0</td><td>0.0</td>", strHtml)
        Assert.DoesNotContain("$MO_", strHtml)
    End Sub

End Class
