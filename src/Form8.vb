' Plans the next satellite pass for a rotator controller on a serial port and uploads it as one
' timed command. Load opens the port from the INI settings and saves the main form's check box
' states. Button1 runs CS232, which steps an orbit calculation forward to find AOS and samples
' every step until LOS; El_0_180 then classifies the pass. Button3 sends the samples as a W
' command and starts Timer1, which polls the controller's position. Button2, Button4 and the close
' handler write the saved check box states back and reset the shared station values, and Button4
' and the close handler also close the port.
Option Explicit On

Public Class Form8

    ''' <summary>
    ''' Seconds between samples, chosen from ComboBox1 in Button1; also sent as the three-digit step
    ''' field of the W command.
    ''' </summary>
    Dim intStepTime As Integer
    ''' <summary>
    ''' Seconds per coarse search jump in CS232, chosen from ComboBox2.
    ''' </summary>
    Dim intSrchTime As Integer
    ''' <summary>
    ''' Offset from the base time that CS232 advances by the step and search times; it carries over
    ''' between calls, and only Load and Button2 set it to 0.
    ''' </summary>
    Dim intStepX As Integer
    Dim si As Integer
    Dim sj As Integer
    ''' <summary>
    ''' Copies of the main form's four check boxes taken at Load, written back by Button2, Button3,
    ''' Button4 and the close handler.
    ''' </summary>
    Dim chkbox1 As Boolean
    Dim chkbox2 As Boolean
    Dim chkbox3 As Boolean
    Dim chkbox4 As Boolean

    Public Opener As System.Windows.Forms.Form

    Private frmForm1 As Form1
    ''' <summary>
    ''' Serial link to the controller, opened in Load and closed by Button4 and the close handler.
    ''' </summary>
    Dim obj As New SerialPortComm
    ''' <summary>
    ''' These arrays, indexed 0 to 1900, hold one rotator sample per step; CS232 fills them and
    ''' leaves the count in intSampleCount.
    ''' </summary>
    Dim strCSel(1900) As String
    Dim strCSaz(1900) As String
    Dim intSampleCount As Integer
    Dim dblCSel(1900) As Double
    Dim dblCSaz(1900) As Double

    ''' <summary>
    ''' UTC times of the first step at or above the horizon and of the first step after it that is
    ''' not above, set by CS232 and compared with the clock in Button1 and Button3.
    ''' </summary>
    Dim datAos As Date
    Dim datLos As Date
    Dim tsToLos As TimeSpan
    Dim tsToAos As TimeSpan
    ''' <summary>
    ''' Steps from now to LOS; above 1900 the pass does not fit the sample arrays and transfer is
    ''' refused.
    ''' </summary>
    Dim intTotalstep As Integer
    Dim strORBIT As String
    ''' <summary>
    ''' Count of zero replies seen by Timer1; nothing in this class sets it back to 0.
    ''' </summary>
    Dim intERRcount As Integer
    Dim intProg1 As Integer
    Dim intProg2 As Integer
    ''' <summary>
    ''' Azimuths at AOS, at the highest sample and at LOS, without the operator's offset; El_0_180
    ''' classifies the pass from them.
    ''' </summary>
    Dim dblAzAOS As Double
    Dim dblAzMAX As Double
    Dim dblAzLOS As Double
    ''' <summary>
    ''' Set by El_0_180 when the pass crosses azimuth 180; together with CheckBox1 it makes Button3
    ''' send mirrored positions.
    ''' </summary>
    Dim boo0_180 As Boolean

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ini As New IniFile(Application.StartupPath + "\GARTAFEN.INI")

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ' Serial settings come from the CS232SET section; Val turns a missing or non-numeric entry
        ' into 0.
        strCOMno = ini.GetIniString("CS232SET", "CS232PRT", Nothing)
        intBAURATE = Val(ini.GetIniString("CS232SET", "CS232BAU", Nothing))
        intDATA = Val(ini.GetIniString("CS232SET", "CS232DAT", Nothing))
        strPARITY = ini.GetIniString("CS232SET", "CS232PARITY", Nothing)
        intSTOP = Val(ini.GetIniString("CS232SET", "CS232STP", Nothing))

        ' A parity text other than even, odd or none leaves myPARITY at 0, and a stop count other
        ' than 1 or 2 leaves myStopBits at 0.
        Dim myPARITY As Integer
        If strPARITY = "even" Then myPARITY = SerialPortComm.EVENPARITY
        If strPARITY = "odd" Then myPARITY = SerialPortComm.ODDPARITY
        If strPARITY = "none" Then myPARITY = SerialPortComm.NOPARITY

        Dim myStopBits As Integer
        If intSTOP = 1 Then myStopBits = SerialPortComm.ONESTOPBIT
        If intSTOP = 2 Then myStopBits = SerialPortComm.TWOSTOPBITS

        ' A failed connect only shows a message; the form stays usable and later sends still go
        ' through obj.
        If obj.Connect(strCOMno, intBAURATE, CType(intDATA, Byte), myPARITY, myStopBits) = False Then
            MsgBox("RS-232C Connect ERR")
        End If

        ' The item order matters: Button1 maps SelectedIndex 0 to 14 to these seconds, and index
        ' 14 is derived from dblMM_1.
        ComboBox1.Items.Insert(0, "1秒")
        ComboBox1.Items.Insert(1, "2秒")
        ComboBox1.Items.Insert(2, "3秒")
        ComboBox1.Items.Insert(3, "4秒")
        ComboBox1.Items.Insert(4, "5秒")
        ComboBox1.Items.Insert(5, "10秒")
        ComboBox1.Items.Insert(6, "15秒")
        ComboBox1.Items.Insert(7, "20秒")
        ComboBox1.Items.Insert(8, "30秒")
        ComboBox1.Items.Insert(9, "60秒")
        ComboBox1.Items.Insert(10, "80秒")
        ComboBox1.Items.Insert(11, "100秒")
        ComboBox1.Items.Insert(12, "120秒")
        ComboBox1.Items.Insert(13, "140秒")
        ComboBox1.Items.Insert(14, "自動")
        ComboBox1.Text = "自動"

        ' Button1 maps these indexes 0 to 6 to seconds the same way, and index 6 is derived from
        ' dblMM_1.
        ComboBox2.Items.Insert(0, "60秒")
        ComboBox2.Items.Insert(1, "120秒")
        ComboBox2.Items.Insert(2, "300秒")
        ComboBox2.Items.Insert(3, "600秒")
        ComboBox2.Items.Insert(4, "1200秒")
        ComboBox2.Items.Insert(5, "1800秒")
        ComboBox2.Items.Insert(6, "自動")
        ComboBox2.Text = "自動"

        Button2.Enabled = False
        Button3.Enabled = False

        ' Opener must be the Form1 instance. The states saved here are what the other handlers
        ' write back, so this must run before any of them.
        frmForm1 = Opener
        frmForm1.intTrk = 0
        intStepX = 0
        chkbox1 = frmForm1.CheckBox1.Checked
        chkbox2 = frmForm1.CheckBox2.Checked
        chkbox3 = frmForm1.CheckBox3.Checked
        chkbox4 = frmForm1.CheckBox4.Checked
        ' The main form's check boxes 1 and 4 are switched off and its group boxes disabled while
        ' this form drives the shared station values; Button4 and the close handler turn them back
        ' on.
        frmForm1.CheckBox1.Checked = False
        frmForm1.CheckBox4.Checked = False

        frmForm1.GroupBox1.Enabled = False
        frmForm1.GroupBox2.Enabled = False

        Label11.Text = "日付(" + TIMEzone + ")"
        Label20.Text = "現在-AOS 時間(秒)"
        Label22.Text = "現在-AOS ステップ数"
        Label14.Text = strStName(intSTid)
        Label31.Text = CStr(intADJaz)
        Label32.Text = CStr(intADJel)

        GroupBox3.Enabled = False

        ' A lone carriage return goes to the controller before any command.
        obj.Send(vbCr)

        ToolTip1.SetToolTip(CheckBox1, "通常は、仰角を90度に制限しているため、方位角180度を横切る" + vbCr + _
        "オービットでは、1分ほど(ローテーターが一回転する時間)" + vbCr + _
        "追尾出来なくなります。仰角0～180度を選択すると、追尾する際に" + vbCr + _
        "仰角を90度以上回転させスムーズに追尾できます。")

        ToolTip1.SetToolTip(TextBox2, "CS-232に転送されるWコマンドの方位角値と" + vbCr + _
        "仰角値を参考表示します。")

    End Sub

    ''' <summary>
    ''' Finds the next pass and fills the summary labels. Transfer is enabled only when CS232 found
    ''' a rise within its offset cap and the pass fits in 1900 steps.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Label14.Text = strStName(intSTid)
        Label14.Update()

        Label16.Text = ""
        Label24.Text = ""
        Label18.Text = ""
        Label15.Text = ""
        Label17.Text = ""
        Label25.Text = ""
        Label16.Update()
        Label24.Update()
        Label18.Update()
        Label15.Update()
        Label17.Update()
        Label25.Update()


        Label20.Text = "現在-AOS 時間(秒)"
        Label22.Text = "現在-AOS ステップ数"


        frmForm1 = Opener
        ' The main form's timer is stopped because CS232 keeps rewriting the shared station values
        ' and refreshing its picture box.
        frmForm1.Timer1.Enabled = False
        frmForm1.CheckBox3.Checked = True
        frmForm1.CheckBox2.Checked = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False

        ' An index outside 0 to 14 leaves intStepTime at its previous value.
        si = ComboBox1.SelectedIndex
        If si = 0 Then intStepTime = 1
        If si = 1 Then intStepTime = 2
        If si = 2 Then intStepTime = 3
        If si = 3 Then intStepTime = 4
        If si = 4 Then intStepTime = 5
        If si = 5 Then intStepTime = 10
        If si = 6 Then intStepTime = 15
        If si = 7 Then intStepTime = 20
        If si = 8 Then intStepTime = 30
        If si = 9 Then intStepTime = 60
        If si = 10 Then intStepTime = 80
        If si = 11 Then intStepTime = 100
        If si = 12 Then intStepTime = 120
        If si = 13 Then intStepTime = 140
        ' Auto step is 240 / dblMM_1 rounded; for example, dblMM_1 = 16 gives 15 seconds.
        If si = 14 Then intStepTime = Format(240 / dblMM_1, "0")


        sj = ComboBox2.SelectedIndex
        If sj = 0 Then intSrchTime = 60
        If sj = 1 Then intSrchTime = 120
        If sj = 2 Then intSrchTime = 300
        If sj = 3 Then intSrchTime = 600
        If sj = 4 Then intSrchTime = 1200
        If sj = 5 Then intSrchTime = 1800
        ' Auto search is 1440 / dblMM_1 rounded; for example, dblMM_1 = 16 gives 90 seconds.
        If sj = 6 Then intSrchTime = Format(1440 / dblMM_1, "0")

        Label9.Text = intSrchTime & " 秒"
        Label10.Text = intStepTime & " 秒"

        CS232()

        If booSTrise_232 Then

            ' El_0_180 needs the AOS, maximum and LOS azimuths that CS232 has just stored.
            El_0_180()
            tsToLos = datLos - DateTime.UtcNow
            tsToAos = datAos - DateTime.UtcNow

            Label15.Text = Format(tsToAos.TotalSeconds, "0")
            ' Assigning the Double quotient to an Integer rounds it. For example, LOS 1200 s away
            ' at a 15 s step gives 80 steps, shown as 79.
            intTotalstep = tsToLos.TotalSeconds / intStepTime
            ' Steps from now to AOS; for example, 300 s at 15 s per step shows 20.
            Label17.Text = Format(tsToAos.TotalSeconds / intStepTime, "0")
            Label18.Text = strORBIT
            Label25.Text = intTotalstep - 1

            Button2.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = True

            ' More steps than the 1901 array slots hold: the summary is still shown, but Button3
            ' stays off.
            If intTotalstep > 1900 Then
                Label24.Text = "ステップ数オーバーのため転送できません。"
                Button3.Enabled = False
            End If

            If boo0_180 Then Label16.Text = "このORBITは方位180度を横切ります。"

        Else

            Button4.Enabled = True
            Label24.Text = "可視円に入らないので転送できません。"

        End If

    End Sub

    ''' <summary>
    ''' Stops the upload. It sends S to the controller, stops polling, and writes the main form's
    ''' saved state back, leaving Button1 ready for a new search.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


        obj.Send("S" + vbCr)
        ProgressBar1.Value = 0


        Label16.Text = ""
        Label24.Text = ""
        Label18.Text = ""
        Label15.Text = ""
        Label17.Text = ""
        Label25.Text = ""

        frmForm1.Timer1.Enabled = True
        frmForm1.CheckBox1.Checked = chkbox1
        frmForm1.CheckBox2.Checked = chkbox2
        frmForm1.CheckBox3.Checked = chkbox3
        frmForm1.CheckBox4.Checked = chkbox4
        Button1.Enabled = True
        Button2.Enabled = False
        Button3.Enabled = False
        GroupBox3.Enabled = False
        Timer1.Enabled = False
        Label28.Text = ""
        Label29.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""

        ' The same three shared station values are reset in Button3, Button4 and the close
        ' handler.
        STLOGrad = 0.0
        STLATrad = 100.0
        STALT = 0.0
        intStepX = 0
        frmForm1.intTrk = 0
        frmForm1.PictureBox1.Refresh()

    End Sub

    ''' <summary>
    ''' Uploads the pass as one W command: W, the step time as three digits, then space-separated
    ''' azimuth and elevation fields, then carriage return, T and carriage return. Timer1 starts
    ''' polling after that.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim strtime As String = Nothing

        Dim i As Integer
        Dim intTotal As Integer
        ' Times are recomputed against the clock at the moment of sending, so the waiting part of
        ' the command matches the time left to AOS.
        tsToLos = datLos - DateTime.UtcNow
        tsToAos = datAos - DateTime.UtcNow
        Label15.Text = Format(tsToAos.TotalSeconds, "0")
        intTotalstep = tsToLos.TotalSeconds / intStepTime
        Label25.Text = intTotalstep - 1

        ' Rounded steps left to AOS; for example, 300 s at a 15 s step gives 20.
        intTotal = Format(tsToAos.TotalSeconds / intStepTime, "0")
        Label17.Text = intTotal
        Label18.Text = strORBIT

        If intTotalstep > 1900 Then
            Label24.Text = "ステップ数オーバーのため転送できません。"
            Button3.Enabled = False
        End If

        Button1.Enabled = False
        Button2.Enabled = True
        Button3.Enabled = False

        Label24.Text = "CS-232へ転送中．．．．"
        Label24.Update()

        ' Pads the step time to three digits: 5 becomes 005, 15 becomes 015 and 140 stays 140.
        ' Four digits stop here before anything is sent.
        If Len(CStr(intStepTime)) = 1 Then
            strtime = "00" & intStepTime
        ElseIf Len(CStr(intStepTime)) = 2 Then
            strtime = "0" & intStepTime
        ElseIf Len(CStr(intStepTime)) = 3 Then
            strtime = CStr(intStepTime)
        ElseIf Len(CStr(intStepTime)) > 3 Then
            MsgBox("W Command ERR8_over4digit:")
            Exit Sub
        End If

        ProgressBar1.Minimum = 0
        ' The maximum is the sum of the two loops' last indices, matching Value = intProg1 +
        ' intProg2 in the second loop. When AOS is under 1.5 steps away the first loop does not
        ' run, so intProg1 and its part of the maximum are 0.
        intProg1 = 0
        ProgressBar1.Maximum = Math.Max(intTotal - 2, 0) + intSampleCount - 2
        obj.Send("W")
        Nop()
        obj.Send(strtime)
        Nop()
        ' Fills the time before AOS with intTotal - 1 entries, each aiming at the AOS azimuth with
        ' elevation 000; for example, 20 steps give 19 entries. There are none when intTotal is 1
        ' or less.
        For i = 0 To intTotal - 2
            'ステップ0の時、引数かえてルーチンに入れる。
            If Len(strCSaz(0)) = 1 Then
                strCSaz(0) = "00" + strCSaz(0)
            ElseIf Len(strCSaz(0)) = 2 Then
                strCSaz(0) = "0" + strCSaz(0)
            ElseIf Len(strCSaz(0)) > 3 Then
                MsgBox("W Command ERR8_step:")
                Exit Sub
            End If
            obj.Send(" ")
            Nop()
            obj.Send(strCSaz(0))
            Nop()
            obj.Send(" ")
            Nop()
            obj.Send("000")
            Nop()
            intProg1 = i
            ProgressBar1.Value = intProg1
        Next

        ' Sends samples 0 to intSampleCount - 2 and echoes each pair into TextBox2. A field that
        ' rounds to four characters makes Exit Sub stop sending at that point, before the closing
        ' carriage return.
        For i = 0 To intSampleCount - 2

            Dim dblAz As Double = dblCSaz(i)
            Dim strAz As String
            Dim dblEl As Double = dblCSel(i)

            ' With CheckBox1 on and a pass that crosses azimuth 180, each point is sent mirrored:
            ' azimuth moves by 180 and elevation becomes 180 minus itself. For example, az 200 el
            ' 30 is sent as 020 150, which aims the same way.
            If CheckBox1.Checked = True And boo0_180 = True Then
                If dblAz < 180.0 Then
                    dblAz = dblAz + 180.0
                Else
                    dblAz = dblAz - 180.0
                End If

                dblEl = 180.0 - dblEl

            End If

            ' Rounding to whole degrees first lets the padding below count digits; for example,
            ' 7.4 becomes 7 and then 007.
            dblAz = CDbl(Format(dblAz, "0"))
            strAz = CStr(dblAz)

            dblEl = CDbl(Format(dblEl, "0"))

            Dim strEl As String = CStr(dblEl)


            If Len(strAz) = 1 Then
                strAz = "00" + strAz
            ElseIf Len(strAz) = 2 Then
                strAz = "0" + strAz
            ElseIf Len(strAz) > 3 Then
                MsgBox("W Command ERR8_AZ:")
                Exit Sub
            End If
            obj.Send(" ")
            Nop()
            obj.Send(strAz)
            Nop()
            If Len(strEl) = 1 Then
                strEl = "00" + strEl
            ElseIf Len(strEl) = 2 Then
                strEl = "0" + strEl
            ElseIf Len(strEl) > 3 Then
                MsgBox("W Command ERR8_EL:")
                Exit Sub
            End If
            obj.Send(" ")
            Nop()
            obj.Send(strEl)
            Nop()
            intProg2 = i
            ProgressBar1.Value = intProg1 + intProg2

            TextBox2.Text = TextBox2.Text & strAz & "  " & strEl & vbNewLine

        Next

        ' Sleep(0) in Nop only yields the thread, so the fields go out back to back.
        obj.Send(vbCr)
        Nop2()
        obj.Send("T")
        Nop()
        obj.Send(vbCr)

        Label20.Text = "転送-AOS 時間(秒)"
        Label22.Text = "転送-AOS ステップ数"
        Label24.Text = "CS232へWコマンドを転送しました。"
        Label16.Text = "プログラムを終了することができます。"
        ' GroupBox3 is enabled once the upload is done; Timer1 later disables it after more than
        ' three zero replies.
        GroupBox3.Enabled = True

        Button1.Enabled = False 'サーチOFF
        Button3.Enabled = False 'サーチ転送OFF

        ProgressBar1.Value = 0

        ' Timer1 starts polling the controller's position only after the W command is complete.
        Timer1.Enabled = True

        frmForm1.CheckBox1.Checked = chkbox1
        frmForm1.CheckBox2.Checked = chkbox2
        frmForm1.CheckBox3.Checked = chkbox3
        frmForm1.CheckBox4.Checked = chkbox4

        STLOGrad = 0.0
        STLATrad = 100.0
        STALT = 0.0
        frmForm1.intTrk = 0

        frmForm1.PictureBox1.Refresh()
        frmForm1.Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Leaves the form. It writes back the main form's check boxes, enables its group boxes, menu
    ''' items and timer, closes the port and closes this form, which also runs Form8_Closed.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Button2.Enabled = False
        Button3.Enabled = False
        STLOGrad = 0.0
        STLATrad = 100.0
        STALT = 0.0

        frmForm1 = Opener
        frmForm1.intTrk = 0
        frmForm1.PictureBox1.Refresh()
        frmForm1.CheckBox1.Checked = chkbox1
        frmForm1.CheckBox2.Checked = chkbox2
        frmForm1.CheckBox3.Checked = chkbox3
        frmForm1.CheckBox4.Checked = chkbox4

        frmForm1.CheckBox1.Enabled = True
        frmForm1.CheckBox4.Enabled = True
        frmForm1.CheckBox2.Enabled = True

        frmForm1.GroupBox1.Enabled = True
        frmForm1.GroupBox2.Enabled = True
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
        frmForm1.Timer1.Enabled = True

        obj.Close()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs on every close, including one from Button4, so in that case the write-back steps and
    ''' obj.Close run a second time.
    ''' </summary>
    Private Sub Form8_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Button2.Enabled = False
        Button3.Enabled = False
        STLOGrad = 0.0
        STLATrad = 100.0
        STALT = 0.0

        frmForm1 = Opener
        frmForm1.intTrk = 0
        frmForm1.PictureBox1.Refresh()
        frmForm1.CheckBox1.Checked = chkbox1
        frmForm1.CheckBox2.Checked = chkbox2
        frmForm1.CheckBox3.Checked = chkbox3
        frmForm1.CheckBox4.Checked = chkbox4

        frmForm1.CheckBox1.Enabled = True
        frmForm1.CheckBox4.Enabled = True
        frmForm1.CheckBox2.Enabled = True

        frmForm1.GroupBox1.Enabled = True
        frmForm1.GroupBox2.Enabled = True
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
        frmForm1.Timer1.Enabled = True

        obj.Close()

    End Sub

    ''' <summary>
    ''' Searches forward from the current UTC time in four phases. It steps past any pass in
    ''' progress, jumps ahead by the search time until the elevation is no longer negative, then
    ''' backs off one jump and steps by the step time to find AOS. Finally it samples each step
    ''' until the elevation is no longer positive. The pass summary goes into TextBox1, and the main
    ''' form's picture box is redrawn as the time moves.
    ''' </summary>
    Private Sub CS232()

        Dim strAosTime As String = vbNullString
        Dim strLine As String
        Dim strLosTime As String = vbNullString
        Dim strDist As String = vbNullString
        Dim strMaxTime As String = vbNullString
        Dim strMaxAz As String = vbNullString
        Dim strDate As String
        Dim dblELmax As Double
        Dim strMAX As String
        Dim strStepText As String = vbNullString
        Dim stepTIME As Date
        Dim Az2 As Double
        Dim El2 As Double

        stepTIME = DateTime.UtcNow
        ' booSTrise_232 starts true and is set false only when the offset passes 50000 in the
        ' first two phases.
        booSTrise_232 = True
        intSampleCount = 0
        dblELmax = 0.0

        ' Each time point is the base time plus intStepX, turned into a civil MJD in dblNowmjd
        ' before ORBCalcu. The loop conditions rely on dblStaELdeg changing with it.
        Dim c As New TimeStepClock(stepTIME, intStepX)
        Dim r As New CalendarSiderealTime(c.Year(), c.Month(), c.Day(), c.Hour(), c.Minute(), c.Second())
        dblNowmjd = r.GetCivilMjd()
        ORBCalcu()
        ' The main form's station copies follow each new calculation, so its picture box draws the
        ' current position.
        frmForm1.STLOGrad_0 = STLOGrad
        frmForm1.STLATrad_0 = STLATrad
        frmForm1.STALT_0 = STALT

        ' If the satellite is up now, this steps to the end of that pass so the search finds the
        ' next rise.
        Do While dblStaELdeg > 0.0
            intStepX += intStepTime
            c = New TimeStepClock(stepTIME, intStepX)
            r = New CalendarSiderealTime(c.Year(), c.Month(), c.Day(), c.Hour(), c.Minute(), c.Second())
            dblNowmjd = r.GetCivilMjd()
            ORBCalcu()
            frmForm1.STLOGrad_0 = STLOGrad
            frmForm1.STLATrad_0 = STLATrad
            frmForm1.STALT_0 = STALT
            frmForm1.PictureBox1.Refresh()

            ' The same cap as the search below, for a satellite that never goes below the horizon.
            If intStepX > 50000 Then
                booSTrise_232 = False
                Exit Sub
            End If
        Loop

        '検索
        Do While dblStaELdeg < 0.0
            ' Coarse jumps: with a 90 s search time the offset goes 90, 180, 270 and so on, until
            ' the elevation is zero or more.
            intStepX = intStepX + intSrchTime
            c = New TimeStepClock(stepTIME, intStepX)
            r = New CalendarSiderealTime(c.Year(), c.Month(), c.Day(), c.Hour(), c.Minute(), c.Second())
            dblNowmjd = r.GetCivilMjd()
            ORBCalcu()
            frmForm1.STLOGrad_0 = STLOGrad
            frmForm1.STLATrad_0 = STLATrad
            frmForm1.STALT_0 = STALT
            frmForm1.PictureBox1.Refresh()

            If intStepX > 50000 Then
                booSTrise_232 = False
                Exit Sub
            End If

        Loop

        'Elが0になるように戻す。
        intStepX = intStepX - intSrchTime
        ' One jump back puts the time below the horizon again; for example, a hit at 5400 s
        ' returns to 5310 s.
        c = New TimeStepClock(stepTIME, intStepX)
        r = New CalendarSiderealTime(c.Year(), c.Month(), c.Day(), c.Hour(), c.Minute(), c.Second())
        dblNowmjd = r.GetCivilMjd()
        ORBCalcu()
        frmForm1.STLOGrad_0 = STLOGrad
        frmForm1.STLATrad_0 = STLATrad
        frmForm1.STALT_0 = STALT

        ' Fine steps from there; the first step with elevation zero or more is AOS, for example
        ' 5325, 5340, 5355, 5370 at a 15 s step. datAos and strStepText are set only inside this
        ' loop.
        Do While dblStaELdeg < 0.0

            intStepX = intStepX + intStepTime

            c = New TimeStepClock(stepTIME, intStepX)
            r = New CalendarSiderealTime(c.Year(), c.Month(), c.Day(), c.Hour(), c.Minute(), c.Second())
            dblNowmjd = r.GetCivilMjd()
            ORBCalcu()
            frmForm1.STLOGrad_0 = STLOGrad
            frmForm1.STLATrad_0 = STLATrad
            frmForm1.STALT_0 = STALT

            strStepText = c.JstStepText()
            datAos = c.UtcStepText()

        Loop

        ' The first ten characters of the step text are taken as the date. From character 12 comes
        ' the time as hh:mm: a one-digit hour (colon at character 13) is padded with 0, so 9:05
        ' becomes 09:05, and text shorter than 12 characters gives 00:00.
        strDate = Mid(strStepText, 1, 10)
        dblAzAOS = dblStaAZdeg

        If Mid(strStepText, 13, 1) = ":" Then
            strAosTime = Mid(strStepText, 12, 4)
            strAosTime = "0" & strAosTime
        Else
            strAosTime = Mid(strStepText, 12, 5)
        End If
        If Mid(strStepText, 12, 1) = "" Then
            strAosTime = "00:00"
        End If

        ' Whole orbit number, right-aligned in five characters; six or more digits print as *****.
        strORBIT = Int(dblStRevx)

        Dim l As Integer
        l = Len(strORBIT)
        If l = 1 Then
            strORBIT = "    " & strORBIT
        ElseIf l = 2 Then
            strORBIT = "   " & strORBIT
        ElseIf l = 3 Then
            strORBIT = "  " & strORBIT
        ElseIf l = 4 Then
            strORBIT = " " & strORBIT
        ElseIf l > 5 Then
            strORBIT = "*****"
        End If

        ' Back one step, so the sampling loop's first iteration recomputes the AOS time and stores
        ' it as sample 0.
        intStepX = intStepX - intStepTime

        ' Each step is stored before the condition is tested again, so the last stored sample
        ' (index intSampleCount-1) is the first one at or below the horizon, clamped to elevation
        ' 0, and datLos is its time. Button3 sends only indices 0 to intSampleCount-2.
        Do While dblStaELdeg > 0.0

            intStepX = intStepX + intStepTime

            c = New TimeStepClock(stepTIME, intStepX)
            r = New CalendarSiderealTime(c.Year(), c.Month(), c.Day(), c.Hour(), c.Minute(), c.Second())
            dblNowmjd = r.GetCivilMjd()
            ORBCalcu()
            frmForm1.STLOGrad_0 = STLOGrad
            frmForm1.STLATrad_0 = STLATrad
            frmForm1.STALT_0 = STALT

            strStepText = c.JstStepText()
            datLos = c.UtcStepText()

            ' Stored samples include the operator's azimuth and elevation offsets; the AOS,
            ' maximum and LOS azimuths do not.
            Az2 = dblStaAZdeg + intADJaz
            El2 = dblStaELdeg + intADJel

            ' One wrap keeps azimuth in 0 to 360; for example, 355 + 10 = 365 becomes 5. Elevation
            ' is clamped to 0 to 180, so the final sample, at or below the horizon, stores 0.
            If Az2 < 0.0 Then Az2 = Az2 + 360.0
            If Az2 > 360.0 Then Az2 = Az2 - 360.0
            If El2 < 0.0 Then El2 = 0.0
            If El2 > 180.0 Then El2 = 180.0

            ' Samples past index 1900 are not kept. Such a pass has over 1900 steps, which Button1
            ' refuses to transfer.
            If intSampleCount <= 1900 Then
                strCSaz(intSampleCount) = Format(Az2, "0")
                strCSel(intSampleCount) = Format(El2, "0")
                dblCSaz(intSampleCount) = Az2
                dblCSel(intSampleCount) = El2
            End If
            intSampleCount = intSampleCount + 1


            ' The strict comparison keeps the first of equal peaks, and the summary's time,
            ' azimuth and distance come from that step.
            If dblELmax < dblStaELdeg Then
                dblELmax = dblStaELdeg
                dblAzMAX = dblStaAZdeg

                If Mid(strStepText, 13, 1) = ":" Then
                    strMaxTime = Mid(strStepText, 12, 4)
                    strMaxTime = "0" & strMaxTime
                Else
                    strMaxTime = Mid(strStepText, 12, 5)
                End If
                If Mid(strStepText, 12, 1) = "" Then
                    strMaxTime = "00:00"
                End If

                strMaxAz = Format(dblStaAZdeg, "0")

                l = Len(strMaxAz)
                If l = 1 Then
                    strMaxAz = "  " & strMaxAz
                ElseIf l = 2 Then
                    strMaxAz = " " & strMaxAz
                ElseIf l > 3 Then
                    strMaxAz = "***"
                End If

                ' Er scaled by 0.001 and right-aligned in five characters, like the orbit number.
                strDist = Format(Er * 0.001, "0")

                l = Len(strDist)
                If l = 1 Then
                    strDist = "    " & strDist
                ElseIf l = 2 Then
                    strDist = "   " & strDist
                ElseIf l = 3 Then
                    strDist = "  " & strDist
                ElseIf l = 4 Then
                    strDist = " " & strDist
                ElseIf l > 5 Then
                    strDist = "*****"
                End If


            End If
            frmForm1.PictureBox1.Refresh()

        Loop
        ' LOS azimuth and time come from the last computed step, the first one not above the
        ' horizon.
        dblAzLOS = dblStaAZdeg

        If Mid(strStepText, 13, 1) = ":" Then
            strLosTime = Mid(strStepText, 12, 4)
            strLosTime = "0" & strLosTime
        Else
            strLosTime = Mid(strStepText, 12, 5)
        End If
        If Mid(strStepText, 12, 1) = "" Then
            strLosTime = "00:00"
        End If

        strMAX = Format(dblELmax, "0")

        l = Len(strMAX)
        If l = 1 Then
            strMAX = " " & strMAX
        End If

        ' Summary columns: date, AOS, maximum and LOS times, distance, maximum azimuth, maximum
        ' elevation and orbit number.
        strLine = strDate & "  " & strAosTime & "  " & strMaxTime & "  " & strLosTime & "   " & strDist & "   " & strMaxAz & "    " & strMAX & "    " & strORBIT

        TextBox1.Text = TextBox1.Text & strLine & vbNewLine

        ' The caret is moved to the end so the newest line is visible.
        TextBox1.SelectionStart = TextBox1.Text.Length
        TextBox1.ScrollToCaret()

    End Sub

    ''' <summary>
    ''' Thread.Sleep(0) gives up the rest of the time slice without a set delay.
    ''' </summary>
    Private Sub Nop()
        System.Threading.Thread.Sleep(0)
    End Sub

    ''' <summary>
    ''' Same as Nop; used between the last sample and the T command.
    ''' </summary>
    Private Sub Nop2()
        System.Threading.Thread.Sleep(0)
    End Sub

    ''' <summary>
    ''' Sorts the AOS, maximum and LOS azimuths into 90-degree sectors and sets boo0_180 for
    ''' combinations taken as passing through azimuth 180. For example, AOS 45, maximum 200 and LOS
    ''' 135 give true. The bounds are strict, so an azimuth of exactly 0, 90, 180, 270 or 360 can
    ''' fall in no range, which leaves the False set at the start.
    ''' </summary>
    Private Sub El_0_180()

        boo0_180 = False

        If 0 < dblAzAOS And dblAzAOS < 90 Then            '0＜aos＜90
            If 0 < dblAzLOS And dblAzLOS < 90 Then        '0＜los＜90
                If 0 < dblAzMAX And dblAzMAX < 180 Then   '0＜max＜180
                    boo0_180 = False
                End If
                If 180 < dblAzMAX And dblAzMAX < 360 Then  '180＜max＜360
                    boo0_180 = False
                End If
            End If
            If 90 < dblAzLOS And dblAzLOS < 180 Then        '90＜los＜180
                If 0 < dblAzMAX And dblAzMAX < 180 Then    '0＜max＜180
                    boo0_180 = False
                End If
                If 180 < dblAzMAX And dblAzMAX < 360 Then  '180＜max＜360
                    boo0_180 = True
                End If
            End If
            If 180 < dblAzLOS And dblAzLOS < 270 Then       '180＜los＜270
                If 0 < dblAzMAX And dblAzMAX < 180 Then    '0＜max＜180
                    boo0_180 = True
                End If
                If 180 < dblAzMAX And dblAzMAX < 360 Then  '180＜max＜360
                    boo0_180 = False
                End If
            End If
            If 270 < dblAzLOS And dblAzLOS < 360 Then
                If 0 < dblAzMAX And dblAzMAX < 90 Then
                    boo0_180 = False
                End If
                If 270 < dblAzMAX And dblAzMAX < 360 Then
                    boo0_180 = False
                End If
                If 90 < dblAzMAX And dblAzMAX < 270 Then
                    boo0_180 = True
                End If
            End If
        End If


        If 90 < dblAzAOS And dblAzAOS < 180 Then            '90＜aos＜180
            If 0 < dblAzLOS And dblAzLOS < 90 Then        '0＜los＜90
                If 0 < dblAzMAX And dblAzMAX < 180 Then   '0＜max＜180
                    boo0_180 = False
                End If
                If 180 < dblAzMAX And dblAzMAX < 360 Then  '180＜max＜360
                    boo0_180 = True
                End If
            End If
            If 90 < dblAzLOS And dblAzLOS < 180 Then        '90＜los＜180
                If 0 < dblAzMAX And dblAzMAX < 180 Then    '0＜max＜180
                    boo0_180 = False
                End If
                If 180 < dblAzMAX And dblAzMAX < 360 Then  '180＜max＜360
                    boo0_180 = True
                End If
            End If
            If 180 < dblAzLOS And dblAzLOS < 270 Then       '180＜los＜270
                If 0 < dblAzMAX And dblAzMAX < 90 Then    '0＜max＜90
                    boo0_180 = False
                End If
                If 270 < dblAzMAX And dblAzMAX < 360 Then  '270＜max＜360
                    boo0_180 = False
                End If
                If 90 < dblAzMAX And dblAzMAX < 270 Then
                    boo0_180 = True
                End If
            End If
            If 270 < dblAzLOS And dblAzLOS < 360 Then
                If 0 < dblAzMAX And dblAzMAX < 180 Then
                    boo0_180 = False
                End If
                If 180 < dblAzMAX And dblAzMAX < 360 Then
                    boo0_180 = True
                End If
            End If
        End If

        If 180 < dblAzAOS And dblAzAOS < 270 Then            '180＜aos＜270
            If 0 < dblAzLOS And dblAzLOS < 90 Then        '0＜los＜90
                If 0 < dblAzMAX And dblAzMAX < 180 Then   '0＜max＜180
                    boo0_180 = True
                End If
                If 180 < dblAzMAX And dblAzMAX < 360 Then  '180＜max＜360
                    boo0_180 = False
                End If
            End If
            If 90 < dblAzLOS And dblAzLOS < 180 Then        '90＜los＜180
                If 0 < dblAzMAX And dblAzMAX < 90 Then    '0＜max＜90
                    boo0_180 = False
                End If
                If 270 < dblAzMAX And dblAzMAX < 360 Then  '270＜max＜360
                    boo0_180 = False
                End If
                If 90 < dblAzMAX And dblAzMAX < 270 Then
                    boo0_180 = True
                End If
            End If
            If 180 < dblAzLOS And dblAzLOS < 270 Then       '180＜los＜270
                If 0 < dblAzMAX And dblAzMAX < 180 Then    '0＜max＜180
                    boo0_180 = True
                End If
                If 180 < dblAzMAX And dblAzMAX < 360 Then  '180＜max＜360
                    boo0_180 = False
                End If
            End If
            If 270 < dblAzLOS And dblAzLOS < 360 Then
                If 0 < dblAzMAX And dblAzMAX < 180 Then
                    boo0_180 = True
                End If
                If 180 < dblAzMAX And dblAzMAX < 360 Then
                    boo0_180 = False
                End If
            End If
        End If

        If 270 < dblAzAOS And dblAzAOS < 360 Then            '270＜aos＜360
            If 0 < dblAzLOS And dblAzLOS < 90 Then        '0＜los＜90
                If 0 < dblAzMAX And dblAzMAX < 90 Then   '0＜max＜90
                    boo0_180 = False
                End If
                If 270 < dblAzMAX And dblAzMAX < 360 Then  '270＜max＜360
                    boo0_180 = False
                End If
                If 90 < dblAzMAX And dblAzMAX < 270 Then  '90＜max＜270
                    boo0_180 = True
                End If
            End If
            If 90 < dblAzLOS And dblAzLOS < 180 Then        '90＜los＜180
                If 0 < dblAzMAX And dblAzMAX < 180 Then    '0＜max＜180
                    boo0_180 = False
                End If
                If 180 < dblAzMAX And dblAzMAX < 360 Then  '180＜max＜360
                    boo0_180 = True
                End If
            End If
            If 180 < dblAzLOS And dblAzLOS < 270 Then       '180＜los＜270
                If 0 < dblAzMAX And dblAzMAX < 180 Then    '0＜max＜180
                    boo0_180 = True
                End If
                If 180 < dblAzMAX And dblAzMAX < 360 Then  '180＜max＜360
                    boo0_180 = False
                End If
            End If
            If 270 < dblAzLOS And dblAzLOS < 360 Then
                If 0 < dblAzMAX And dblAzMAX < 180 Then
                    boo0_180 = False
                End If
                If 180 < dblAzMAX And dblAzMAX < 360 Then
                    boo0_180 = False
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Polls the controller with N and shows characters 1 to 5 and 6 to 10 of the reply as two
    ''' readings. A reply whose Val is 0, such as an empty one, counts as an error. After more than
    ''' three, GroupBox3 is disabled and an error is shown, and any non-zero reply enables it again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim buf As String = vbNullString

        obj.Send("N" + vbCr)
        obj.Read(buf)

        Label28.Text = Mid(buf, 1, 1) & Mid(buf, 2, 4)
        Label29.Text = Mid(buf, 6, 1) & Mid(buf, 7, 4)

        If Val(buf) = 0.0 Then
            intERRcount = intERRcount + 1
            If intERRcount > 3 Then
                Label16.Text = "RS-232C Err8"
                Label24.Text = ""
                GroupBox3.Enabled = False
            End If
        Else
            GroupBox3.Enabled = True
            Label16.Text = "プログラムを終了することができます。"
        End If

    End Sub

    ''' <summary>
    ''' Keeps the station name label in step with intSTid.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Label14.Text = strStName(intSTid)
    End Sub

End Class
