''' <summary>
''' Gives the current UTC time shifted by a fixed number of seconds, both as separate text fields
''' and as whole timestamps. Each method reads the clock again and takes fields from fixed columns
''' of the Date's string form. Consecutive calls may therefore fall in different seconds.
''' </summary>
Public Class OffsetClock

    Dim i As Double

    Public Sub New(addsec As Double)
        i = addsec
    End Sub    'UTC時刻に時差を加える

    'nen

    Function Year() As String

        ' Mid converts the Date to text first; columns 1-4, 6-7 and 9-10 assume a yyyy/MM/dd style
        ' layout.
        Year = Mid(DateTime.UtcNow.AddSeconds(i), 1, 4)

    End Function

    'gatu

    Function Month() As String

        Month = Mid(DateTime.UtcNow.AddSeconds(i), 6, 2)

    End Function

    'niti

    Function Day() As String

        Day = Mid(DateTime.UtcNow.AddSeconds(i), 9, 2)

    End Function

    'ji　時刻部分の処理

    Function Hour() As String

        ' A colon in column 13 means a one-digit hour at column 12; otherwise the hour fills 12-13
        ' and minutes and seconds sit one column further right.
        If Mid(DateTime.UtcNow.AddSeconds(i), 13, 1) = ":" Then

            Hour = Mid(DateTime.UtcNow.AddSeconds(i), 12, 1)

        Else

            Hour = Mid(DateTime.UtcNow.AddSeconds(i), 12, 2)

        End If

    End Function

    'fun

    Function Minute() As String

        If Mid(DateTime.UtcNow.AddSeconds(i), 13, 1) = ":" Then

            ' In 'h:mm:ss' after the date and space, minutes are columns 14-15 and seconds 17-18.
            Minute = Mid(DateTime.UtcNow.AddSeconds(i), 14, 2)

        Else

            Minute = Mid(DateTime.UtcNow.AddSeconds(i), 15, 2)

        End If

    End Function

    'byou

    Function Second() As String

        If Mid(DateTime.UtcNow.AddSeconds(i), 13, 1) = ":" Then

            Second = Mid(DateTime.UtcNow.AddSeconds(i), 17, 2)

        Else

            Second = Mid(DateTime.UtcNow.AddSeconds(i), 18, 2)

        End If

    End Function

    'JST現在時刻

    Function Now_jst() As String

        ' Local time rather than UTC, shifted by the same seconds.
        Now_jst = DateTime.Now.AddSeconds(i)

    End Function

    'UTC現在時刻

    Function Now_utc() As String

        Now_utc = DateTime.UtcNow.AddSeconds(i)

    End Function

End Class
