''' <summary>
''' Process-wide globals read across modules: current year, month, day, input date and setting
''' strings.
''' </summary>
Module modDeclare
	Public gl_blState As Boolean
	Public gl_strData(3) As String
	Public gl_strInputDate As String
	Public gl_intCurrentYear As Integer
	Public gl_intCurrentMonth As Integer
	Public gl_intCurrentDay As Integer
	Public gl_strSettingInfo(14) As String
End Module
