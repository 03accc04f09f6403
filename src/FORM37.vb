''' <summary>
''' Opens the rotator's RS-232C port with settings from GARTAFEN.INI, sets the display mode and dead
''' bands, then polls and shows the current azimuth and elevation. Load reads the port, mode and
''' VDET values, connects, sets the shared mode flags and label text, waits two seconds, and sends
''' P36 or P45 followed by VA and VE. It then starts Timer1. Each tick sends C2, parses the AZ=/EL=
''' reply into the labels and counts empty replies. Quit and the Closed handler both close the port,
''' stop the timer and re-enable menu items on the Form1 held in Opener.
''' </summary>
Public Class Form37
    Dim obj As New SerialPortComm

    Public Opener As Form
    Dim frmForm1 As Form1   '///親フォームの extern///

    ''' <summary>
    ''' Reset to 10 on every non-empty reply and decremented on each empty one, so the error text
    ''' appears on the 11th empty reply in a row, when the count first drops below 0.
    ''' </summary>
    Dim intERRcount As Integer = 10
    Dim strC2reply As String
    Dim strC2_AZ As String
    Dim strC2_EL As String
    '============================
    ' ロ ー ド
    '============================
    Private Sub Form37_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim ini As New IniFile(Application.StartupPath & "\GARTAFEN.INI")

        '**************************************
        '***      INIファイル読み込み  　  ****
        '**************************************

        strCOMno = ini.GetIniString("CS232SET", "CS232PRT", Nothing)
        intBAURATE = CInt(Val(ini.GetIniString("CS232SET", "CS232BAU", Nothing)))
        intDATA = CInt(Val(ini.GetIniString("CS232SET", "CS232DAT", Nothing)))
        strPARITY = ini.GetIniString("CS232SET", "CS232PARITY", Nothing)
        intSTOP = CInt(Val(ini.GetIniString("CS232SET", "CS232STP", Nothing)))

        strRtype = ini.GetIniString("FUN232RT", "RTYPE", Nothing)
        intVDET_AZ = CInt(Val(ini.GetIniString("VDET", "AZ", Nothing)))
        intVDET_EL = CInt(Val(ini.GetIniString("VDET", "EL", Nothing)))

        ' strRtype = "0" ; 360度 北中心表示  strRtype = "1" ; 360度 南中心表示
        ' strRtype = "2" ; 450度モード

        Dim intParity As Integer
        Dim intStopbits As Integer

        '''パリティビットの設定　
        If strPARITY = "even" Then intParity = SerialPortComm.EVENPARITY         '偶数 Even parity
        If strPARITY = "odd" Then intParity = SerialPortComm.ODDPARITY          '奇数 Odd parity
        If strPARITY = "none" Then intParity = SerialPortComm.NOPARITY         'なし No parity

        '''StopBitsの処理
        ' OneStopBit = 0 その他 OnePoint5StopBits = 1 その他 TwoStopBits = 2 その他 
        If intSTOP = 1 Then intStopbits = SerialPortComm.ONESTOPBIT
        If intSTOP = 2 Then intStopbits = SerialPortComm.TWOSTOPBITS

        ' A five-character name such as "COM10" becomes "\\.\COM10". A four-character name such as
        ' "COM3" is passed unchanged.
        If strCOMno.Length = 5 Then strCOMno = "\\.\" & strCOMno

        ''ポートのオープン
        If obj.Connect(strCOMno, intBAURATE, CByte(intDATA), intParity, intStopbits) = False Then
            ' A failed connect only shows a message. Loading continues and the timer still starts.
            MsgBox("RS-232C Connect ERR")
        End If

        ' Each mode sets the shared bo3645, bons and rdxa flags and strMetxt. An RTYPE outside "0"
        ' to "3" leaves them at whatever they held before.
        If strRtype = "0" Then '360度 北中心表示
            bo3645 = True
            bons = True
            rdxa = False
            strMetxt = "360度 北中心表示モード"
            Label2.Enabled = True
            Label4.Enabled = True
        End If

        If strRtype = "1" Then      '360度 南中心表示
            bo3645 = True
            bons = False
            rdxa = False
            strMetxt = "360度 南中心表示モード"
            Label2.Enabled = True
            Label4.Enabled = True
        End If

        If strRtype = "2" Then      '450度モード
            bo3645 = False
            bons = False
            rdxa = False
            strMetxt = "450度モード"
            Label2.Enabled = True
            Label4.Enabled = True
        End If

        If strRtype = "3" Then      '水平ローテータ－モード
            bo3645 = False
            bons = False
            rdxa = True
            strMetxt = "450度 水平ローテーターモード"
            Label2.Enabled = False
            Label4.Enabled = False
        End If

        ' Blocks the UI thread for two seconds before the setup commands are sent.
        Call Nop2000()

        If bo3645 = True Then '360度
            ' bo3645 picks the range command: "P36" for modes 0 and 1, "P45" for modes 2 and 3.
            obj.Send("P36" + vbCr)
        End If
        If bo3645 = False Then '360度～450度
            obj.Send("P45" + vbCr)
        End If

        ' The dead band is sent as plain digits, for example AZ value 5 gives "VA5" followed by
        ' CR.
        obj.Send("VA" & intVDET_AZ & vbCr) '方位角の不感帯の設定
        obj.Send("VE" & intVDET_EL & vbCr) '仰角の不感帯の設定

        Label6.Text = strMetxt

        Timer1.Enabled = True
    End Sub

    '===================================
    'タイマー処理   C2コマンドの送信
    '===================================
    Private Sub Timer1_Tick(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles Timer1.Tick
        obj.Send("C2" + vbCr)
        obj.Read(strC2reply)
        ''           AZ=000 　  EL=000 　　(CR)
        If Mid(strC2reply, 1, 3) = "AZ=" Then
            strC2_AZ = Mid(strC2reply, 4, 3)
            ' Elevation digits default to position 10 for "AZ=123EL=045". With one space, "EL=" is
            ' at 8 and the digits at 11. With two spaces, "EL=" is at 9 and the digits at 12.
            strC2_EL = Mid(strC2reply, 10, 3)
            If Mid(strC2reply, 8, 3) = "EL=" Then
                strC2_EL = Mid(strC2reply, 11, 3)
            End If
            If Mid(strC2reply, 9, 3) = "EL=" Then
                strC2_EL = Mid(strC2reply, 12, 3)
            End If

            Dim intAZ As Integer
            Dim intEL As Integer
            ' Val gives 0 for a piece of a short reply that is empty or not a number, so CInt does not
            ' throw.
            intAZ = CInt(Val(strC2_AZ))
            intEL = CInt(Val(strC2_EL))
            ' The round trip drops leading zeros, so "045" becomes 45, then "45", and the padding
            ' below makes it " 45".
            strC2_AZ = CType(intAZ, String)
            strC2_EL = CType(intEL, String)

            ' Left-pads to three characters so the label width stays fixed.
            If Len(strC2_AZ) = 1 Then
                strC2_AZ = "  " & strC2_AZ
            Else
                If Len(strC2_AZ) = 2 Then
                    strC2_AZ = " " & strC2_AZ
                End If
            End If

            If Len(strC2_EL) = 1 Then
                strC2_EL = "  " & strC2_EL
            Else
                If Len(strC2_EL) = 2 Then
                    strC2_EL = " " & strC2_EL
                End If
            End If
        End If
        Label3.Text = strC2_AZ & "°"
        Label4.Text = strC2_EL & "°"
        ' Mode 3 has no elevation, so the elevation label is blanked.
        If strRtype = "3" Then
            Label4.Text = ""
        End If

        If strC2reply = "" Then
            intERRcount = intERRcount - 1
            If intERRcount < 0 Then
                Label5.Text = "RS-232C Err25"
            End If
        Else
            Label5.Text = ""
            intERRcount = 10
        End If
        ' Clears the reply so the next tick's parsing and empty check see only what that tick's
        ' Read returns.
        strC2reply = ""

    End Sub
    '============================================
    ' Quit処理 
    '============================================
    Private Sub Button2_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Button2.Click
        obj.Close()
        Timer1.Enabled = False
        ' Opener must hold the Form1 that opened this form for the menu items to be reached.
        frmForm1 = CType(Opener, Form1)

        frmForm1.MenuItem4.Enabled = True
        frmForm1.MenuItem15.Enabled = True
        frmForm1.MenuItem25.Enabled = True
        frmForm1.MenuItem29.Enabled = True

        frmForm1.MenuItem11.Enabled = True
        frmForm1.MenuItem22.Enabled = True
        frmForm1.MenuItem23.Enabled = True

        frmForm1.MenuItem13.Enabled = True
        frmForm1.MenuItem18.Enabled = True
        frmForm1.MenuItem20.Enabled = True
        frmForm1.MenuItem24.Enabled = True
        frmForm1.MenuItem34.Enabled = True
        ' Closing raises Form37_Closed, which repeats the port close, timer stop and menu restore.
        Me.Close()
    End Sub

    '====================
    '閉じる時
    '====================
    Private Sub Form37_Closed(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles Me.Closed
        ' Runs however the form is closed, so the parent menus are restored even without Quit.
        obj.Close()
        Timer1.Enabled = False
        frmForm1 = CType(Opener, Form1)

        frmForm1.MenuItem4.Enabled = True
        frmForm1.MenuItem15.Enabled = True
        frmForm1.MenuItem25.Enabled = True
        frmForm1.MenuItem29.Enabled = True

        frmForm1.MenuItem11.Enabled = True
        frmForm1.MenuItem22.Enabled = True
        frmForm1.MenuItem23.Enabled = True

        frmForm1.MenuItem13.Enabled = True
        frmForm1.MenuItem18.Enabled = True
        frmForm1.MenuItem20.Enabled = True
        frmForm1.MenuItem24.Enabled = True
        frmForm1.MenuItem34.Enabled = True
    End Sub

    Private Sub Nop2000()
        ' Sleeps on the calling thread, so the form does not respond for the full two seconds.
        System.Threading.Thread.Sleep(2000)
    End Sub
End Class
