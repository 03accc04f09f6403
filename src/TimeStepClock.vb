''' <summary>
''' Holds two moments fixed at construction: a start time shifted by stp seconds, and the same
''' moment shifted a further intDiff hours. Year, month and day come from fixed columns of the first
''' moment's string form. Hour, minute and second are found from the first colon. Repeated calls
''' return the same values because nothing reads the clock.
''' </summary>
Public Class TimeStepClock

    Dim datAddstp1, datAddstp2 As Date
    Dim i As Int32
    Dim strAddstp1, strAddstp2 As String

    Sub New(UTCnow As Date, stp As Int32)

        datAddstp1 = UTCnow.AddSeconds(stp)
        ' intDiff is taken as hours; with stp 60 and intDiff 9 this moment is 60 + 32400 = 32460
        ' seconds after UTCnow.
        datAddstp2 = UTCnow.AddSeconds(stp + intDiff * 3600)

    End Sub

    '年

    Function Year() As String

        ' Mid converts the Date to its string form first, so the columns depend on the current
        ' culture's date layout.
        Year = Mid(datAddstp1, 1, 4)

    End Function

    '月

    Function Month() As String

        Month = Mid(datAddstp1, 6, 2)

    End Function

    '日

    Function Day() As String

        Day = Mid(datAddstp1, 9, 2)

    End Function

    '時

    Function Hour() As String

        strAddstp1 = datAddstp1.ToString
        i = strAddstp1.IndexOf(":")
        i = i + 1
        ' i now sits two characters before the colon in 1-based terms, which is the space before a
        ' one-digit hour or the first digit of a two-digit one.
        i = i - 2

        If Mid(strAddstp1, i, 1) = " " Then

            Hour = "0" + Mid(strAddstp1, i + 1, 1)

        Else

            Hour = Mid(strAddstp1, i, 2)

        End If

    End Function

    '分

    Function Minute() As String

        strAddstp1 = datAddstp1.ToString
        i = strAddstp1.IndexOf(":")
        i = i + 1

        Minute = Mid(strAddstp1, i + 1, 2)

    End Function

    '秒

    Function Second() As String

        strAddstp1 = datAddstp1.ToString
        i = strAddstp1.IndexOf(":")
        i = i + 1

        ' i is the 1-based colon position; i + 4 skips the two minute digits and the second colon.
        Second = Mid(strAddstp1, i + 4, 2)

    End Function

    Function UtcStepText() As String

        strAddstp1 = datAddstp1.ToString
        i = strAddstp1.IndexOf(":")
        i = i + 1
        i = i - 2

        If Mid(strAddstp1, i, 1) = " " Then

            UtcStepText = Mid(strAddstp1, 1, 10) + " 0" + Mid(strAddstp1, i + 1, 7)

        Else

            ' Two-digit hours copy the eight characters 'hh:mm:ss'; the branch above pads a
            ' one-digit hour and copies seven.
            UtcStepText = Mid(strAddstp1, 1, 10) + " " + Mid(strAddstp1, i, 8)

        End If

    End Function

    Function JstStepText() As String

        ' Same layout as UtcStepText, read from the moment shifted by intDiff hours.
        strAddstp2 = datAddstp2.ToString
        i = strAddstp2.IndexOf(":")
        i = i + 1
        i = i - 2

        If Mid(strAddstp2, i, 1) = " " Then

            JstStepText = Mid(strAddstp2, 1, 10) + " 0" + Mid(strAddstp2, i + 1, 7)

        Else

            JstStepText = Mid(strAddstp2, 1, 10) + " " + Mid(strAddstp2, i, 8)

        End If

    End Function

End Class
