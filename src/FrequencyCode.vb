''' <summary>
''' Converts a code string into a byte whose hexadecimal digits repeat the code's decimal digits,
''' and GetFrequency returns that byte as a decimal string. The constructor fills the only field,
''' and GetFrequency reads it afterwards. For a two-digit code n, the stored value is (n \ 10) * 16
''' + (n Mod 10). For example, "47" gives 4*16+7 = 71, which is hex 47.
''' </summary>
Public Class FrequencyCode
    ''' <summary>
    ''' Stays 0 unless a literal below matches. So "00" and any unmatched input, such as "5", "100"
    ''' or "130", produce the same result.
    ''' </summary>
    Private bytFREQ As Byte
    Public Sub New(Freq As String)
        ' Each If is checked separately, with no early exit. The literals are distinct, so at most
        ' one assignment fires, and the comparison is an exact string match.
        If Freq = "00" Then bytFREQ = 0
        If Freq = "01" Then bytFREQ = 1
        If Freq = "02" Then bytFREQ = 2
        If Freq = "03" Then bytFREQ = 3
        If Freq = "04" Then bytFREQ = 4
        If Freq = "05" Then bytFREQ = 5
        If Freq = "06" Then bytFREQ = 6
        If Freq = "07" Then bytFREQ = 7
        If Freq = "08" Then bytFREQ = 8
        If Freq = "09" Then bytFREQ = 9
        ' From "10" on, each new tens digit jumps by 16 rather than 10, so "10" is stored as 16
        ' and "99" as 153.
        If Freq = "10" Then bytFREQ = 16
        If Freq = "11" Then bytFREQ = 17
        If Freq = "12" Then bytFREQ = 18
        If Freq = "13" Then bytFREQ = 19
        If Freq = "14" Then bytFREQ = 20
        If Freq = "15" Then bytFREQ = 21
        If Freq = "16" Then bytFREQ = 22
        If Freq = "17" Then bytFREQ = 23
        If Freq = "18" Then bytFREQ = 24
        If Freq = "19" Then bytFREQ = 25
        If Freq = "20" Then bytFREQ = 32
        If Freq = "21" Then bytFREQ = 33
        If Freq = "22" Then bytFREQ = 34
        If Freq = "23" Then bytFREQ = 35
        If Freq = "24" Then bytFREQ = 36
        If Freq = "25" Then bytFREQ = 37
        If Freq = "26" Then bytFREQ = 38
        If Freq = "27" Then bytFREQ = 39
        If Freq = "28" Then bytFREQ = 40
        If Freq = "29" Then bytFREQ = 41
        If Freq = "30" Then bytFREQ = 48
        If Freq = "31" Then bytFREQ = 49
        If Freq = "32" Then bytFREQ = 50
        If Freq = "33" Then bytFREQ = 51
        If Freq = "34" Then bytFREQ = 52
        If Freq = "35" Then bytFREQ = 53
        If Freq = "36" Then bytFREQ = 54
        If Freq = "37" Then bytFREQ = 55
        If Freq = "38" Then bytFREQ = 56
        If Freq = "39" Then bytFREQ = 57
        If Freq = "40" Then bytFREQ = 64
        If Freq = "41" Then bytFREQ = 65
        If Freq = "42" Then bytFREQ = 66
        If Freq = "43" Then bytFREQ = 67
        If Freq = "44" Then bytFREQ = 68
        If Freq = "45" Then bytFREQ = 69
        If Freq = "46" Then bytFREQ = 70
        If Freq = "47" Then bytFREQ = 71
        If Freq = "48" Then bytFREQ = 72
        If Freq = "49" Then bytFREQ = 73
        If Freq = "50" Then bytFREQ = 80
        If Freq = "51" Then bytFREQ = 81
        If Freq = "52" Then bytFREQ = 82
        If Freq = "53" Then bytFREQ = 83
        If Freq = "54" Then bytFREQ = 84
        If Freq = "55" Then bytFREQ = 85
        If Freq = "56" Then bytFREQ = 86
        If Freq = "57" Then bytFREQ = 87
        If Freq = "58" Then bytFREQ = 88
        If Freq = "59" Then bytFREQ = 89
        If Freq = "60" Then bytFREQ = 96
        If Freq = "61" Then bytFREQ = 97
        If Freq = "62" Then bytFREQ = 98
        If Freq = "63" Then bytFREQ = 99
        If Freq = "64" Then bytFREQ = 100
        If Freq = "65" Then bytFREQ = 101
        If Freq = "66" Then bytFREQ = 102
        If Freq = "67" Then bytFREQ = 103
        If Freq = "68" Then bytFREQ = 104
        If Freq = "69" Then bytFREQ = 105
        If Freq = "70" Then bytFREQ = 112
        If Freq = "71" Then bytFREQ = 113
        If Freq = "72" Then bytFREQ = 114
        If Freq = "73" Then bytFREQ = 115
        If Freq = "74" Then bytFREQ = 116
        If Freq = "75" Then bytFREQ = 117
        If Freq = "76" Then bytFREQ = 118
        If Freq = "77" Then bytFREQ = 119
        If Freq = "78" Then bytFREQ = 120
        If Freq = "79" Then bytFREQ = 121
        If Freq = "80" Then bytFREQ = 128
        If Freq = "81" Then bytFREQ = 129
        If Freq = "82" Then bytFREQ = 130
        If Freq = "83" Then bytFREQ = 131
        If Freq = "84" Then bytFREQ = 132
        If Freq = "85" Then bytFREQ = 133
        If Freq = "86" Then bytFREQ = 134
        If Freq = "87" Then bytFREQ = 135
        If Freq = "88" Then bytFREQ = 136
        If Freq = "89" Then bytFREQ = 137
        If Freq = "90" Then bytFREQ = 144
        If Freq = "91" Then bytFREQ = 145
        If Freq = "92" Then bytFREQ = 146
        If Freq = "93" Then bytFREQ = 147
        If Freq = "94" Then bytFREQ = 148
        If Freq = "95" Then bytFREQ = 149
        If Freq = "96" Then bytFREQ = 150
        If Freq = "97" Then bytFREQ = 151
        If Freq = "98" Then bytFREQ = 152
        If Freq = "99" Then bytFREQ = 153
        ' Only "126" to "129" are accepted above 99. They follow the same rule with a tens group
        ' of 12: 12*16+6 = 198, which is hex C6.
        If Freq = "126" Then bytFREQ = 198
        If Freq = "127" Then bytFREQ = 199
        If Freq = "128" Then bytFREQ = 200
        If Freq = "129" Then bytFREQ = 201
    End Sub
    ''' <summary>
    ''' Returns the stored byte in decimal, not the original code. For example, "20" returns "32".
    ''' </summary>
    Public Function GetFrequency() As String
        Return CStr(bytFREQ)
    End Function
End Class
