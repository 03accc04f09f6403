''' <summary>
''' Stores a year and a day within that year, and converts them to a modified Julian date.
''' </summary>
Public Class JulianDateConverter
    Private intY As Integer
    Private dblD As Double
    Public Sub New(Year As Integer, Day As Double)
        intY = Year : dblD = Day
    End Sub
    Public Function ToModifiedJulianDate() As Double
        Dim y As Integer = intY - 1
        ' Adds the days in the y full years before the Gregorian leap-year corrections; for
        ' example, year 2000, day 1 gives 51544.
        Return Int(365.25 * y) + Int(y / 400) - Int(y / 100) + Int(336.49) + dblD - 678912
    End Function
End Class
