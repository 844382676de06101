Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports Xunit

Public Class SampleCheckTests

    <Fact>
    Public Sub InstalledMarkerPassesTheCheck()
        ' Installed.Windir() is called before every check.
        Installed.Windir()
        Assert.True(New Renmelix_Sample.MO_Call_Sample_Check().Sample_Check("mo_kintai_ins.dat"))
    End Sub

    <Fact>
    Public Sub MissingMarkerSaysNotInstalled()
        Installed.Windir()
        Using script As New DialogScript
            script.AnswerMessage("OK")
            ' An unknown marker name returns False and tells the user the program is not
            ' installed.
            Assert.False(New Renmelix_Sample.MO_Call_Sample_Check().Sample_Check("no_such_marker.dat"))
            Assert.Contains("インストールされていません", script.Messages(0))
        End Using
    End Sub

    <Fact>
    Public Sub MarkerFrom31DaysBackSaysTrialIsOver()
        ' Written as Installer1 writes it: the date as text, UTF-16, TripleDES with its key and IV.
        Dim byText() As Byte = Encoding.Unicode.GetBytes(CStr(Today.AddDays(-31)))
        Dim tdes As New TripleDESCryptoServiceProvider
        Dim byEnc() As Byte = tdes.CreateEncryptor(Encoding.Unicode.GetBytes("PLACEHOLDER1"), Encoding.Unicode.GetBytes("SALT")).TransformFinalBlock(byText, 0, byText.Length)
        ' The marker goes under system32 in the folder that Installed.Windir returns, the place
        ' where Sample_Check finds markers by name.
        File.WriteAllBytes(Path.Combine(Installed.Windir(), "system32", "old_marker.dat"), byEnc)

        Using script As New DialogScript
            script.AnswerMessage("OK")
            ' A date written 31 days ago makes the check return False and report that the trial
            ' period is over.
            Assert.False(New Renmelix_Sample.MO_Call_Sample_Check().Sample_Check("old_marker.dat"))
            Assert.Contains("試用期間", script.Messages(0))
        End Using
    End Sub

End Class
