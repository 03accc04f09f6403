Module Module1

    ' 定数
    Public Const dblPi As Double = Math.PI
    Public Const dblRad As Double = dblPi / 180.0#
    Public Const dblDeg As Double = 180.0# / dblPi
    Public Const dblEa As Double = 6378.14 ' 地球の赤道半径(km)

    ' 衛星の軌道要素
    Public intSTmax As Integer
    Public intSTid As Integer
    Public strStName() As String
    Public dblStElem(,) As Double
    Public lngStRev() As Long
    Public dblStRevx As Double
    Public strABC As String

    ' 観測点(自局)
    Public MYCALL, YOURNAME, TIMEzone, strQTH As String
    Public MYLOGdeg, MYLATdeg, MYALT, MYLOGtdeg, MYLATtdeg As Double
    Public intMYLOG, intMYLAT, intDiff As Integer
    Public booMYQTH As Boolean
    Public MYCALL1, MYCALL2, MYCALL3, TIMEzone1, TIMEzone2, TIMEzone3 As String
    Public MYLOGdeg1, MYLOGdeg2, MYLOGdeg3, MYLATdeg1, MYLATdeg2, MYLATdeg3, MYALT1, MYALT2, MYALT3 As Double
    Public intMYLOG1, intMYLOG2, intMYLOG3, intMYLAT1, intMYLAT2, intMYLAT3, intDiff1, intDiff2, intDiff3 As Integer

    ' 観測点(都市)
    Public CityName01, CityName02, CityName03, CityName04, CityName05 As String
    Public LOGdeg01, LOGdeg02, LOGdeg03, LOGdeg04, LOGdeg05 As Double
    Public LATdeg01, LATdeg02, LATdeg03, LATdeg04, LATdeg05 As Double
    Public ALT01, ALT02, ALT03, ALT04, ALT05 As Double
    Public intLOG01, intLOG02, intLOG03, intLOG04, intLOG05 As Integer
    Public intLAT01, intLAT02, intLAT03, intLAT04, intLAT05 As Integer
    Public booMULTI As Boolean

    ' 時刻
    Public dblNowmjd, dblEPOCHmjd, dblTIMEmjd As Double
    Public strJST, strUTC As String

    ' 算出値
    Public dblINCrad, dblECCEN, dblMM_1, dblMArad_1, dblSMA, dblRAANrad_1, dblAPrad_1 As Double
    Public dblEArad, dblTArad, dblRV, dblXop, dblYop As Double
    Public Xgec, Ygec, Zgec, dblGMSTrad, Xggc, Yggc, Zggc, Xjgc, Yjgc, Zjgc As Double
    Public KXjgc, KYjgc, KZjgc, Xr, Yr, Zr, Er As Double
    Public dblStaAZrad, dblStaELrad, dblStaAZdeg, dblStaELdeg, MA As Double
    Public STLOGrad, STLATrad, STALT As Double
    Public dblSunAZrad, dblSunELrad, dblMoonAZrad, dblMoonELrad As Double
    Public dblRSpeed As Double ' 距離変化率(m/s)、遠ざかる時が正

    ' マルチ衛星
    Public intSTid_M0, intSTid_M1, intSTid_M2, intSTid_M3, intSTid_M4, intSTid_M5, intSTid_MX As Integer
    Public strAOSms_M0, strAOSms_M1, strAOSms_M2, strAOSms_M3, strAOSms_M4, strAOSms_M5 As String
    Public strLOSms_M0, strLOSms_M1, strLOSms_M2, strLOSms_M3, strLOSms_M4, strLOSms_M5 As String
    Public booSTrise_M, booSTrise_A, booSTrise_232 As Boolean
    Public strAOS_M, strLOS_M As String

    ' ローテーター
    Public strCOMno, strPARITY, strRtype, strMetxt As String
    Public intBAURATE, intDATA, intSTOP, intVDET_AZ, intVDET_EL, intADJaz, intADJel As Integer
    Public bo3645, bons, rdxa As Boolean

    ' CAT
    Public strCOMno_1, strPARITY_1 As String
    Public intBAURATE_1, intDATA_1, intSTOP_1 As Integer

    ' ドップラー
    Public booDop As Boolean
    Public intTmin, intTmax, intTtyp As Integer
    Public intTB1_tx0, intTB1_tx1, intTB1_tx2, intTB1_tx3 As Integer
    Public intTB2_trx0, intTB2_trx1, intTB2_trx2, intTB2_trx3 As Integer
    Public intTB2_rx0, intTB2_rx1, intTB2_rx2, intTB2_rx3 As Integer

    ' 次のパス(AosLos1 の結果、UTC)
    Public booSTrise_1 As Boolean
    Public strAOS_1, strLOS_1 As String

    ' 地図
    Public strMap, strMark As String
    Public dblDia As Double

    ' 軌道要素ファイル(nasabare.txt)を読み込む
    Public Sub LoadElements()
    End Sub

    ' 衛星 intSTid と自局の算出値
    Public Sub ORBCalcu()
    End Sub

    ' 衛星 id と観測点(ew, ns: 1 = 西経、南緯)の算出値
    Public Sub ORBCalcu1(ByVal id As Integer, ByVal lonDeg As Double, ByVal latDeg As Double, ByVal altM As Double, ByVal ew As Integer, ByVal ns As Integer)
    End Sub

    ' 衛星 intSTid の現在または次のパス
    Public Sub AosLos1()
    End Sub

    ' 衛星 id の現在または次のパス
    Public Sub AosLosM1(ByVal id As Integer, ByVal lonDeg As Double, ByVal latDeg As Double, ByVal altM As Double, ByVal ew As Integer, ByVal ns As Integer)
    End Sub

    ' 太陽と月の方位・高度(UTC の年月日時分秒)
    Public Sub SunMoon(ByVal nen As String, ByVal gatu As String, ByVal niti As String, ByVal ji As String, ByVal fun As String, ByVal byou As String)
    End Sub

End Module
