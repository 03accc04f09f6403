''' <summary>
''' Turns date and time parts given as text into a civil modified Julian date and a Greenwich
''' sidereal time, all worked out once in the constructor. The day count with its fraction of day
''' gives a sidereal day fraction, which is cut into hour, minute and second strings. The getters
''' and SiderealAngle only read those stored results.
''' </summary>
Public Class CalendarSiderealTime

    Dim intY, intMo, intD, intH, intMi, intS As Int32
    Dim dblCmjd, dblLt, dblTu, dblTg0, dblTg, dblTg1 As Double
    Dim strTgh, strTgm, strTgs As String

    Public Sub New(nen As String, gatu As String, niti As String, ji As String, fun As String, byou As String)

        intY = Val(nen) : intMo = Val(gatu) : intD = Val(niti) : intH = Val(ji) : intMi = Val(fun) : intS = Val(byou)

        ' January and February count as months 13 and 14 of the previous year, so the month term
        ' runs from March and a leap day falls at the end of the counted year.
        If intMo = 1 Or intMo = 2 Then intMo = intMo + 12 : intY = intY - 1

        'cmjdの計算

        dblCmjd = Int(365.25 * intY) + Int(intY / 400) - Int(intY / 100) + Int(30.59 * (intMo - 2)) + intD - 678912

        ' Adds the time as a fraction of a day; 06:00:00 adds 21600 / 86400 = 0.25.
        dblCmjd = dblCmjd + (intH * 3600 + intMi * 60 + intS) / 86400

        'MJD

        dblLt = dblCmjd - Int(dblCmjd) : dblTu = Int(dblCmjd) - 15019.5 : dblTu = dblTu / 36525

        'グリニッジ恒星時

        dblTg0 = 23925.836 + 8640184.542 * dblTu + 0.0929 * dblTu ^ 2 : dblTg0 = dblTg0 / 86400

        ' Keeps only the fraction of the sidereal day at 0h, then advances it by the civil day
        ' fraction scaled by 1.00273791, since sidereal time runs faster.
        dblTg0 = dblTg0 - Int(dblTg0) : dblTg = dblTg0 + dblLt + dblLt * 0.00273791

        '恒星時を1系に変換

        dblTg1 = dblTg - Int(dblTg)

        '表示用の時分秒を計算

        dblTg = (dblTg - Int(dblTg)) * 86400
        ' A day fraction of 0.5 gives 43200 s and then 12 h; each later step carries the remainder
        ' into minutes and seconds.
        dblTg = dblTg / 3600
        strTgh = Format(Int(dblTg), " ##h")

        dblTg = (dblTg - Int(dblTg)) * 60
        strTgm = Format(Int(dblTg), " ##m")

        dblTg = (dblTg - Int(dblTg)) * 60
        strTgs = Format(dblTg, " ##.#s")
    End Sub

	'cmjd

	Function GetCivilMjd() As Double
		Return dblCmjd
	End Function

	'グリニッジ恒星時　時

	Function GetHours() As String
		Return strTgh
	End Function

	'グリニッジ恒星時　分

	Function GetMinutes() As String
		Return strTgm
	End Function

	'グリニッジ恒星時　秒

	Function GetSeconds() As String
		Return strTgs
	End Function

	'内部計算用恒星時

	Function SiderealAngle() As Double
		' Scales the stored day fraction to 360 and multiplies by dblRad.
		Return (dblTg1 - Int(dblTg1)) * 360 * dblRad
	End Function
End Class
