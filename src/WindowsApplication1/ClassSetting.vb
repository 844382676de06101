''' <summary>
''' Holds one work-time setting record as fifteen strings and copies it to and from a string array
''' whose indexes follow the field declaration order. SetInfo fills the fields from an array, and
''' GetInfo writes them back to the same positions, so a round trip keeps each value at its index.
''' Values stay as text with no parsing or checks.
''' </summary>
Public Class ClassSetting

    Public strNo As String                      'No
    Public strName As String                    '名称
    Public strFlex As String                    'フレックス
    Public strStandardTime As String            '標準時間
    Public strTimeUnit As String                '時間単位
    Public strBorderTime As String              '丸め基準
    Public strWorkTime As String                '勤務時間
    Public strOverTime As String                '残業時間
    Public strNightTime As String               '深夜時間
    Public strBreak1 As String                  '休憩時間1
    Public strBreak2 As String                  '休憩時間2
    Public strBreak3 As String                  '休憩時間3
    Public strBreak4 As String                  '休憩時間4
    Public strBreak5 As String                  '休憩時間5
    Public strBreak6 As String                  '休憩時間6

    ''' <summary>
    ''' Reads indexes 0 to 14 and ignores any later elements; an array shorter than 15 throws
    ''' IndexOutOfRangeException.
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
    ''' The caller must pass an array already sized to at least 15, since it is filled in place and
    ''' never resized.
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
