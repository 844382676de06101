Module modDeclare
    ' MO_Call_Dialog sets these before frmHistory is shown, and reads the history back after it closes.
    Public gl_strFilePath As String
    Public gl_strFileName As String
    ''' <summary>
    ''' 0 is the title and 1 the text of the not-found message.
    ''' </summary>
    Public gl_strErrorInfo(1) As String
    Public gl_strCandidateData() As String
    Public gl_iCandidateData As Integer
    Public gl_strHistoryData() As String
    Public gl_iHistoryData As Integer
End Module
