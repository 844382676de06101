' Exposes a COM-visible call that loads shared globals with the caller's candidates, history file
' location and error texts, reads the history file, shows frmHistory modally, then returns
' gl_strHistoryData.
Option Strict Off
Option Explicit On 
<Microsoft.VisualBasic.ComClass(MO_Call_SettingHistoryData_Dialog.ClassId, MO_Call_SettingHistoryData_Dialog.InterfaceId, MO_Call_SettingHistoryData_Dialog.EventsId)> Public Class MO_Call_SettingHistoryData_Dialog

    Public Const ClassId As String = "a1a3ec8b-9393-4a3a-877f-e88ce4bb79c5"
    Public Const InterfaceId As String = "12b9a0e1-3daf-4be3-b8e5-25973d3fc9c3"
    Public Const EventsId As String = "0148ffe2-8812-484e-8ebd-1f714fd467c7"

    Public ErrorInfo_Title As String
    Public ErrorInfo_Text As String

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Set ErrorInfo_Title and ErrorInfo_Text before calling, because they are copied into
    ''' gl_strErrorInfo here.
    ''' </summary>
    Public Function MO_Call_Dialog(ByVal NewData() As String, ByVal HistoryFilePath As String, ByVal HistoryFileName As String) As String()

        Dim frmHistory As frmHistory

        frmHistory = New frmHistory

        gl_strFilePath = HistoryFilePath
        gl_strFileName = HistoryFileName

        gl_strErrorInfo(0) = ErrorInfo_Title
        gl_strErrorInfo(1) = ErrorInfo_Text

        gl_strCandidateData = NewData
        gl_iCandidateData = UBound(gl_strCandidateData)

        ' Adds a missing trailing backslash, so "C:\Hist" becomes "C:\Hist\" before the file name
        ' is appended.
        If Not InStrRev(gl_strFilePath, "\") = Len(gl_strFilePath) Then
            gl_strFilePath = gl_strFilePath & "\"
        End If

        ' Cleared so that data from an earlier call cannot carry over into this one.
        gl_strHistoryData = Nothing
        gl_iHistoryData = myReadTextData(gl_strFilePath & gl_strFileName, gl_strHistoryData, gl_strErrorInfo)

        frmHistory.ShowDialog()
        frmHistory.Dispose()

        MO_Call_Dialog = gl_strHistoryData

    End Function

End Class
