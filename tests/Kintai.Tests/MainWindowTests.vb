Imports System.IO
Imports System.Windows.Forms
Imports Xunit

Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>The program folder, where frmMain reads and writes its data files.</summary>
    Private ReadOnly strFolder As String = AppDomain.CurrentDomain.BaseDirectory
    Private frm As WindowsApplication1.frmMain

    Public Sub New()
        Installed.Windir()
        For Each strFile As String In Directory.GetFiles(strFolder, "*.dat")
            File.Delete(strFile)
        Next
    End Sub

    Private Function StartMain() As WindowsApplication1.frmMain
        frm = New WindowsApplication1.frmMain
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Private Sub ClickMenu(ByVal strName As String)
        DialogScript.Find(Of ToolStripMenuItem)(frm, strName).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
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
        Assert.Equal(31, lv.Items.Count)
        Assert.Equal(CStr(Year(Now)), DialogScript.Find(Of TextBox)(frm, "txtYear").Text)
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

End Class
