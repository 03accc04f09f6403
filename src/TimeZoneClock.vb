''' <summary>
''' Reads the machine's local clock on every call and shifts it to give a UTC time, optionally
''' stepped forward, as text fields and whole timestamps. UTC is taken as local time minus
''' _hourOffset hours, and _stepHours is added on top for the stepped values. strUTC, strJST and pos
''' are scratch fields that each call overwrites. Since each call reads the clock again, fields
''' fetched one after another can belong to different seconds.
''' </summary>
Public Class TimeZoneClock

    ''' <summary>
    ''' Both are in hours and public, so changing them after construction changes every later
    ''' result.
    ''' </summary>
    Public _hourOffset, _stepHours As Double
    Dim strUTC, strJST As String
    Dim pos As Int32

    Public Sub New(jisa As Double, stp As Double)

        _hourOffset = jisa : _stepHours = stp

    End Sub    '年

    Function Year() As String

        ' With _hourOffset 9 and _stepHours 1, a local 10:00 gives 10 - 9 + 1 = 02:00; the Date is
        ' turned into a string before Mid reads columns 1-4.
        Year = Mid(DateTime.Now.AddHours(-_hourOffset + _stepHours), 1, 4)

    End Function

    '月

    Function Month() As String

        Month = Mid(DateTime.Now.AddHours(-_hourOffset + _stepHours), 6, 2)

    End Function

    '日

    Function Day() As String

        Day = Mid(DateTime.Now.AddHours(-_hourOffset + _stepHours), 9, 2)

    End Function

    '時

    Function Hour() As String

        strUTC = Now.AddHours(-_hourOffset + _stepHours).ToString
        pos = strUTC.IndexOf(":")
        ' pos ends two characters before the colon in 1-based terms, on the space before a
        ' one-digit hour, which is then padded with '0'.
        pos = pos + 1 : pos = pos - 2

        If Mid(strUTC, pos, 1) = " " Then

            Hour = "0" + Mid(strUTC, pos + 1, 1)

        Else

            Hour = Mid(strUTC, pos, 2)

        End If

    End Function

    '分

    Function Minute() As String

        strUTC = Now.AddHours(-_hourOffset + _stepHours).ToString
        pos = strUTC.IndexOf(":")
        pos = pos + 1

        ' pos + 1 is the first character after the colon; Second uses pos + 4 to skip 'mm:'.
        Minute = Mid(strUTC, pos + 1, 2)

    End Function

    '秒

    Function Second() As String

        strUTC = Now.AddHours(-_hourOffset + _stepHours).ToString
        pos = strUTC.IndexOf(":")
        pos = pos + 1

        Second = Mid(strUTC, pos + 4, 2)

    End Function

    'JST現在時刻

    Function Now_jst() As String

        ' Plain local time with no offset or step, reformatted with a two-digit hour.
        strJST = DateTime.Now.ToString

        pos = strJST.IndexOf(":")
        pos = pos + 1 : pos = pos - 2

        If Mid(strJST, pos, 1) = " " Then

            Now_jst = Mid(strJST, 1, 10) + " 0" + Mid(strJST, pos + 1, 7)

        Else

            Now_jst = Mid(strJST, 1, 10) + " " + Mid(strJST, pos, 8)

        End If

    End Function

    'UTC現在時刻

    Function Now_utc() As String

        ' Shifted by the offset only, without the step.
        strUTC = Now.AddHours(-_hourOffset).ToString
        pos = strUTC.IndexOf(":")
        pos = pos + 1 : pos = pos - 2

        If Mid(strUTC, pos, 1) = " " Then

            Now_utc = Mid(strUTC, 1, 10) + " 0" + Mid(strUTC, pos + 1, 7)

        Else

            Now_utc = Mid(strUTC, 1, 10) + " " + Mid(strUTC, pos, 8)

        End If

    End Function

    'JST時刻　ステップ付き

    Function Now_jst_stp() As String

        ' The Date becomes a string on assignment; this is local time plus the step, without the
        ' offset.
        strJST = Now.AddHours(_stepHours)
        pos = strJST.IndexOf(":")
        pos = pos + 1 : pos = pos - 2

        If Mid(strJST, pos, 1) = " " Then

            Now_jst_stp = Mid(strJST, 1, 10) + " 0" + Mid(strJST, pos + 1, 7)

        Else

            Now_jst_stp = Mid(strJST, 1, 10) + " " + Mid(strJST, pos, 8)

        End If

    End Function

    'UTC現在時刻　ステップ付き

    Function Now_utc_stp() As String

        ' Same moment the field getters use: local time minus the offset plus the step.
        strUTC = Now.AddHours(-_hourOffset + _stepHours).ToString
        pos = strUTC.IndexOf(":")
        pos = pos + 1 : pos = pos - 2

        If Mid(strUTC, pos, 1) = " " Then

            Now_utc_stp = Mid(strUTC, 1, 10) + " 0" + Mid(strUTC, pos + 1, 7)

        Else

            Now_utc_stp = Mid(strUTC, 1, 10) + " " + Mid(strUTC, pos, 8)

        End If

    End Function

End Class
