''' <summary>
''' Turns a year, month and day into a modified Julian day number with the same integer formula that
''' CalendarSiderealTime uses.
''' </summary>
Public Class MjdConverter

    Dim intY As Int32, intM As Int32, intD As Int32

    Public Sub New(Year As Int32, Month As Int32, Day As Int32)
        intY = Year
        intM = Month
        intD = Day
    End Sub

    'MJDを求めるプログラム

    Function YearMonthDayToMjd() As Double

        If intM = 1 Or intM = 2 Then intM = intM + 12 : intY = intY - 1

        ' intY 1999, intM 13, intD 1 gives 730134 + 4 - 19 + 336 + 1 - 678912 = 51544.
        Return Int(365.25 * intY) + Int(intY / 400) - Int(intY / 100) + Int(30.59 * (intM - 2)) + intD - 678912

    End Function

End Class
