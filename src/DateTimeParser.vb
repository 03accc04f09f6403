''' <summary>
''' Splits two stored date-time strings into text fields by position. The date parts come from fixed
''' columns, and the time parts are found from the first colon, with the hour padded to two digits.
''' Each method recomputes its position in the shared field i, so call order does not matter.
''' </summary>
Public Class DateTimeParser

    Dim i As Int32
    Dim strUtcText, strJstText As String

    Public Sub New(DTPu As String, DTPj As String)

        strUtcText = DTPu
        strJstText = DTPj

    End Sub    '年

    Function Year() As String

        ' Columns 1-4, 6-7 and 9-10 assume a four-digit year with one separator before the
        ' two-digit month and the two-digit day.
        Year = Mid(strUtcText, 1, 4)

    End Function

    '月

    Function Month() As String

        Month = Mid(strUtcText, 6, 2)

    End Function

    '日

    Function Day() As String

        Day = Mid(strUtcText, 9, 2)

    End Function

    '時

    Function Hour() As String

        i = strUtcText.IndexOf(":")
        ' i ends two characters before the colon in 1-based terms: for ' 7:08' that is the space,
        ' so the hour gets a leading 0, and for '17:08' it is the first digit.
        i = i + 1 : i = i - 2

        If Mid(strUtcText, i, 1) = " " Then

            Hour = "0" + Mid(strUtcText, i + 1, 1)

        Else

            Hour = Mid(strUtcText, i, 2)

        End If

    End Function

    '分

    Function Minute() As String

        i = strUtcText.IndexOf(":")
        ' Now i is the 1-based colon position; minutes start one after it and seconds four after
        ' it, past 'mm:'.
        i = i + 1

        Minute = Mid(strUtcText, i + 1, 2)

    End Function

    '秒

    Function Second() As String

        i = strUtcText.IndexOf(":")
        i = i + 1

        Second = Mid(strUtcText, i + 4, 2)

    End Function

    'UTC時刻

    Function UtcText() As String

        i = strUtcText.IndexOf(":")
        i = i + 1 : i = i - 2

        If Mid(strUtcText, i, 1) = " " Then

            ' A one-digit hour is padded with '0' and seven characters 'h:mm:ss' follow; a
            ' two-digit hour copies eight.
            UtcText = Mid(strUtcText, 1, 10) + " 0" + Mid(strUtcText, i + 1, 7)

        Else

            UtcText = Mid(strUtcText, 1, 10) + " " + Mid(strUtcText, i, 8)

        End If

    End Function

    'JST時刻

    Function JstText() As String

        i = strJstText.IndexOf(":")
        i = i + 1 : i = i - 2

        If Mid(strJstText, i, 1) = " " Then

            JstText = Mid(strJstText, 1, 10) + " 0" + Mid(strJstText, i + 1, 7)

        Else

            JstText = Mid(strJstText, 1, 10) + " " + Mid(strJstText, i, 8)

        End If

    End Function

End Class
