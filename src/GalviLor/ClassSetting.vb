''' <summary>
''' Holds one person's work-schedule settings as fifteen string fields and converts them to and from
''' a positional string array. SetInfo and GetInfo use the same index layout, 0 through 14, so an
''' array filled by GetInfo and passed back to SetInfo restores every field.
''' </summary>
Public Class ClassSetting
    ''' <summary>
    ''' Every setting is stored as text and nothing here parses or checks it, so time formats are
    ''' whatever the caller supplies.
    ''' </summary>
    Public strNo As String          '登録番号
    Public strName As String        '氏名
    Public strFlex As String        'フレックスタイム適応有無
    Public strStandardTime As String        '標準労働時間
    Public strTimeUnit As String            '時間単位設定
    Public strBorderTime As String          '境界時刻設定
    Public strWorkTime As String            '労働時間
    Public strOverTime As String            '残業控除時刻
    Public strNightTime As String           '深夜労働開始時刻
    Public strBreak1 As String              'ブレイク1
    Public strBreak2 As String              'ブレイク2
    Public strBreak3 As String              'ブレイク3
    Public strBreak4 As String              'ブレイク4
    Public strBreak5 As String              'ブレイク5
    Public strBreak6 As String              'ブレイク6

    ''' <summary>
    ''' Reads elements 0 to 14 in field order, so the array needs at least 15 elements or indexing
    ''' past its end throws; any further elements are ignored.
    ''' </summary>
    Public Sub SetInfo(ByRef strSettingInfo() As String)
        strNo = strSettingInfo(0)
        strName = strSettingInfo(1)
        strFlex = strSettingInfo(2)
        strStandardTime = strSettingInfo(3)
        strTimeUnit = strSettingInfo(4)
        strBorderTime = strSettingInfo(5)
        strWorkTime = strSettingInfo(6)
        strOverTime = strSettingInfo(7)
        strNightTime = strSettingInfo(8)
        strBreak1 = strSettingInfo(9)
        strBreak2 = strSettingInfo(10)
        strBreak3 = strSettingInfo(11)
        strBreak4 = strSettingInfo(12)
        strBreak5 = strSettingInfo(13)
        strBreak6 = strSettingInfo(14)
    End Sub

    ''' <summary>
    ''' Writes into the caller's existing array at the indices SetInfo reads, so the caller must
    ''' allocate it first, for example Dim a(14) As String.
    ''' </summary>
    Public Sub GetInfo(ByRef strSettingInfo() As String)
        strSettingInfo(0) = strNo
        strSettingInfo(1) = strName
        strSettingInfo(2) = strFlex
        strSettingInfo(3) = strStandardTime
        strSettingInfo(4) = strTimeUnit
        strSettingInfo(5) = strBorderTime
        strSettingInfo(6) = strWorkTime
        strSettingInfo(7) = strOverTime
        strSettingInfo(8) = strNightTime
        strSettingInfo(9) = strBreak1
        strSettingInfo(10) = strBreak2
        strSettingInfo(11) = strBreak3
        strSettingInfo(12) = strBreak4
        strSettingInfo(13) = strBreak5
        strSettingInfo(14) = strBreak6
    End Sub

End Class
