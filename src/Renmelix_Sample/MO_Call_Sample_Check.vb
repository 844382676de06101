Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Trial check of the sample edition. MelvaLia.Installer1.Commit writes the marker once at
''' install; this class reads it back and allows the program for 30 days from that date.
''' </summary>
<Microsoft.VisualBasic.ComClass(MO_Call_Sample_Check.ClassId, MO_Call_Sample_Check.InterfaceId, MO_Call_Sample_Check.EventsId)> Public Class MO_Call_Sample_Check

    ''' <summary>
    ''' These GUIDs are the COM identity of the class, and changing any of them breaks clients bound
    ''' to the old IDs.
    ''' </summary>
    Public Const ClassId As String = "6c83a9ca-af5e-453c-9d32-6161636d03d0"
    Public Const InterfaceId As String = "c6bfcba7-6a00-4674-843b-7ca0f06381b6"
    Public Const EventsId As String = "2a366331-ab32-4ce5-91e0-b42062fd5876"

    Public Sub New()
        MyBase.New()
    End Sub

    '試用期間のチェック
    'インストール日から30日以内ならTrue、それ以外はメッセージを表示してFalseを返す
    Public Function Sample_Check(ByVal strFileName As String) As Boolean
        Dim strPath As String
        Dim dteInstall As Date

        ' The marker is read by file name from system32 under the windir environment variable, so
        ' changing windir changes where it is looked for.
        strPath = Environment.GetEnvironmentVariable("windir") & "\system32\" & strFileName
        Try
            ' A failure to read, decrypt or convert the text to a date lands in the Catch and is
            ' reported as not installed.
            dteInstall = CDate(ReadInstallDate(strPath))
        Catch ex As Exception
            ' ファイルがない、または読めない場合は未インストール
            MsgBox("インストールされていません。" & vbCr & _
                   "インストールしてから起動してください。", MsgBoxStyle.Exclamation)
            Return False
        End Try

        ' Whole calendar days are counted: an install 30 days ago still passes and 31 days ago
        ' fails. A future date gives a negative count and passes.
        If DateDiff(DateInterval.Day, dteInstall, Today) > 30 Then
            MsgBox("試用期間(30日)が終了しました。", MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function

    'インストーラーと同じ秘密鍵とsalt値で復号し、日付の文字列を返す
    Private Function ReadInstallDate(ByVal strPath As String) As String
        ' The key and bySalt, used as the IV, must match the ones that wrote the marker, or the
        ' read fails and Sample_Check reports not installed.
        Dim byPublicKey() As Byte = Encoding.Unicode.GetBytes("PLACEHOLDER1")
        Dim bySalt() As Byte = Encoding.Unicode.GetBytes("SALT")
        Dim tdes As New TripleDESCryptoServiceProvider

        Using cs As New CryptoStream(New MemoryStream(File.ReadAllBytes(strPath)), tdes.CreateDecryptor(byPublicKey, bySalt), CryptoStreamMode.Read)
            Using sr As New StreamReader(cs, Encoding.Unicode)
                ' The decrypted bytes are read as UTF-16 text.
                Return sr.ReadToEnd()
            End Using
        End Using
    End Function

End Class
