''' <summary>
''' Dialog editing the three own-station records (fixed, mobile 1, mobile 2) kept in section QTHDATA
''' of GARTAFEN.INI beside the executable. Keys ending in 1, 2 and 3 hold each record, and the
''' unsuffixed keys hold a copy of the active one.
''' </summary>
Public Class Form5

    Inherits System.Windows.Forms.Form

    ' ****************************************************
    '     Form5.vb  "観測点(自局)の設定"
    ' ****************************************************

    Public Opener As System.Windows.Forms.Form
    Private frmForm1 As Form1
    Dim si1, si2, si3, si4, si5, si6 As Integer


    ''' <summary>
    ''' Loads the active station copy into the shared globals, fills the three record columns of
    ''' text boxes, then sets the hemisphere combos from the stored indices. Nothing is validated
    ''' here, so whatever the file holds is shown, and absent or odd values fall through to the
    ''' defaults noted below.
    ''' </summary>
    Private Sub Form5_Load(ByVal sender As System.Object, _
                           ByVal e As System.EventArgs) _
                           Handles MyBase.Load

        Dim OptFile As IniFile
        OptFile = New IniFile(System.Windows.Forms.Application.StartupPath + "\GARTAFEN.INI")

        ' Numeric keys go through Val, which reads only the leading number and stops at the first
        ' character it cannot use, so "135.25E" becomes 135.25 and "abc" becomes 0.
        MYCALL = OptFile.GetIniString("QTHDATA", "MYCALL", Nothing)
        MYLOGdeg = Val(OptFile.GetIniString("QTHDATA", "MYLOG", Nothing))  '経度
        ' SILOG and SILAT are not coordinates but hemisphere codes for the active copy: 0 means
        ' east or north, 1 means west or south, matching the combo item order set up below.
        intMYLOG = Val(OptFile.GetIniString("QTHDATA", "SILOG", Nothing))  '経度
        MYLATdeg = Val(OptFile.GetIniString("QTHDATA", "MYLAT", Nothing))  '緯度
        intMYLAT = Val(OptFile.GetIniString("QTHDATA", "SILAT", Nothing))  '緯度
        MYALT = Val(OptFile.GetIniString("QTHDATA", "MYALT", Nothing))   '海抜
        TIMEzone = OptFile.GetIniString("QTHDATA", "TZONE", Nothing)   '時間帯
        intDiff = Val(OptFile.GetIniString("QTHDATA", "DIFF", Nothing))  '時間差
        YOURNAME = OptFile.GetIniString("QTHDATA", "YOURNAME", Nothing)  ' 名前

        '自局情報1用
        si1 = Val(OptFile.GetIniString("QTHDATA", "SILOG1", Nothing))  '経度  東西方向
        si2 = Val(OptFile.GetIniString("QTHDATA", "SILAT1", Nothing))  '緯度　南北方向

        '自局情報2用
        si3 = Val(OptFile.GetIniString("QTHDATA", "SILOG2", Nothing))  '経度  東西方向
        si4 = Val(OptFile.GetIniString("QTHDATA", "SILAT2", Nothing))  '緯度　南北方向

        '自局情報3用
        si5 = Val(OptFile.GetIniString("QTHDATA", "SILOG3", Nothing))  '経度  東西方向
        si6 = Val(OptFile.GetIniString("QTHDATA", "SILAT3", Nothing))  '緯度　南北方向

        ' QTHCHK names the active record: "0" is record 1, "1" is record 2, "2" is record 3. Any
        ' other value, including an empty one, checks no radio button here, so the designer's
        ' default choice stays.
        strQTH = OptFile.GetIniString("QTHDATA", "QTHCHK", Nothing)
        If strQTH = "0" Then
            Me.RadioButton1.Checked = True
        End If
        If strQTH = "1" Then
            Me.RadioButton2.Checked = True
        End If
        If strQTH = "2" Then
            Me.RadioButton3.Checked = True
        End If


        MYCALL1 = OptFile.GetIniString("QTHDATA", "MYCALL1", Nothing)
        MYLOGdeg1 = Val(OptFile.GetIniString("QTHDATA", "MYLOG1", Nothing))  '経度

        ' This reads the same SILOG1 key as si1, so intMYLOG1 and si1 always start equal; the same
        ' holds for the other SILAT/SILOG pairs below.
        intMYLOG1 = Val(OptFile.GetIniString("QTHDATA", "SILOG1", Nothing))  '経度

        MYLATdeg1 = Val(OptFile.GetIniString("QTHDATA", "MYLAT1", Nothing))  '緯度
        intMYLAT1 = Val(OptFile.GetIniString("QTHDATA", "SILAT1", Nothing))  '緯度

        MYALT1 = Val(OptFile.GetIniString("QTHDATA", "MYALT1", Nothing))   '海抜
        TIMEzone1 = OptFile.GetIniString("QTHDATA", "TZONE1", Nothing)   '時間帯
        intDiff1 = Val(OptFile.GetIniString("QTHDATA", "DIFF1", Nothing))  '時間差


        MYCALL2 = OptFile.GetIniString("QTHDATA", "MYCALL2", Nothing)
        MYLOGdeg2 = Val(OptFile.GetIniString("QTHDATA", "MYLOG2", Nothing))  '経度

        intMYLOG2 = Val(OptFile.GetIniString("QTHDATA", "SILOG2", Nothing))  '経度

        MYLATdeg2 = Val(OptFile.GetIniString("QTHDATA", "MYLAT2", Nothing))  '緯度
        intMYLAT2 = Val(OptFile.GetIniString("QTHDATA", "SILAT2", Nothing))  '緯度

        MYALT2 = Val(OptFile.GetIniString("QTHDATA", "MYALT2", Nothing))   '海抜
        TIMEzone2 = OptFile.GetIniString("QTHDATA", "TZONE2", Nothing)   '時間帯
        intDiff2 = Val(OptFile.GetIniString("QTHDATA", "DIFF2", Nothing))  '時間差


        MYCALL3 = OptFile.GetIniString("QTHDATA", "MYCALL3", Nothing)
        MYLOGdeg3 = Val(OptFile.GetIniString("QTHDATA", "MYLOG3", Nothing))  '経度

        intMYLOG3 = Val(OptFile.GetIniString("QTHDATA", "SILOG3", Nothing))  '経度

        MYLATdeg3 = Val(OptFile.GetIniString("QTHDATA", "MYLAT3", Nothing))  '緯度
        intMYLAT3 = Val(OptFile.GetIniString("QTHDATA", "SILAT3", Nothing))  '緯度

        MYALT3 = Val(OptFile.GetIniString("QTHDATA", "MYALT3", Nothing))   '海抜
        TIMEzone3 = OptFile.GetIniString("QTHDATA", "TZONE3", Nothing)   '時間帯
        intDiff3 = Val(OptFile.GetIniString("QTHDATA", "DIFF3", Nothing))  '時間差

        ' The boxes show the values after Val parsing, not the raw file text. A stored "35.68N"
        ' therefore reappears as "35.68", and saving writes that cleaned text back.
        TextBox1.Text = MYCALL1
        TextBox2.Text = MYLOGdeg1
        TextBox3.Text = MYLATdeg1
        TextBox4.Text = MYALT1
        TextBox5.Text = TIMEzone1
        TextBox6.Text = intDiff1

        TextBox21.Text = MYCALL2
        TextBox22.Text = MYLOGdeg2
        TextBox23.Text = MYLATdeg2
        TextBox24.Text = MYALT2
        TextBox25.Text = TIMEzone2
        TextBox26.Text = intDiff2

        TextBox31.Text = MYCALL3
        TextBox32.Text = MYLOGdeg3
        TextBox33.Text = MYLATdeg3
        TextBox34.Text = MYALT3
        TextBox35.Text = TIMEzone3
        TextBox36.Text = intDiff3

        TextBox7.Text = YOURNAME
        ' Items are inserted at positions 0 and 1 so that SelectedIndex equals the stored code.
        ' Button1_Click writes SelectedIndex straight back as SILOGn or SILATn, so changing this
        ' order would flip east and west for every saved record.
        ComboBox1.Items.Insert(0, "東経")
        ComboBox1.Items.Insert(1, "西経")

        ' Assigning Text that matches an item selects that item and raises this combo's
        ' SelectedIndexChanged handler, which moves focus to a text box. A code other than 0 or 1,
        ' for example 2, matches nothing, so the combo stays blank with SelectedIndex -1.
        If si1 = 0 Then

            ComboBox1.Text = "東経"

        End If

        If si1 = 1 Then

            ComboBox1.Text = "西経"

        End If

        ComboBox2.Items.Insert(0, "北緯")
        ComboBox2.Items.Insert(1, "南緯")

        If si2 = 0 Then

            ComboBox2.Text = "北緯"

        End If

        If si2 = 1 Then

            ComboBox2.Text = "南緯"

        End If

        ComboBox3.Items.Insert(0, "東経")
        ComboBox3.Items.Insert(1, "西経")

        If si3 = 0 Then

            ComboBox3.Text = "東経"

        End If

        If si3 = 1 Then

            ComboBox3.Text = "西経"

        End If

        ComboBox4.Items.Insert(0, "北緯")
        ComboBox4.Items.Insert(1, "南緯")

        If si4 = 0 Then

            ComboBox4.Text = "北緯"

        End If

        If si4 = 1 Then

            ComboBox4.Text = "南緯"

        End If

        ComboBox5.Items.Insert(0, "東経")
        ComboBox5.Items.Insert(1, "西経")

        If si5 = 0 Then

            ComboBox5.Text = "東経"

        End If

        If si5 = 1 Then

            ComboBox5.Text = "西経"

        End If

        ComboBox6.Items.Insert(0, "北緯")
        ComboBox6.Items.Insert(1, "南緯")

        If si6 = 0 Then

            ComboBox6.Text = "北緯"

        End If

        If si6 = 1 Then

            ComboBox6.Text = "南緯"

        End If

        ' This runs after every combo assignment above, so any focus moves made by the
        ' SelectedIndexChanged handlers are overridden by this call.
        Button1.Focus()

    End Sub

    ''' <summary>
    ''' Saves all three records and the name, copies the chosen record into the unsuffixed keys, and
    ''' reloads every global from the file. It then calls AosLos1 and closes the dialog. The order
    ''' matters: the file is written completely before the reload, and AosLos1 runs only after the
    ''' globals hold the new values.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '// Set data into a file "GARTAFEN.INI"
        Dim OptFile As IniFile
        OptFile = New IniFile(System.Windows.Forms.Application.StartupPath + "\GARTAFEN.INI")

        '自局の緯度経度情報を保存する。
        si1 = ComboBox1.SelectedIndex
        si2 = ComboBox2.SelectedIndex
        si3 = ComboBox3.SelectedIndex
        si4 = ComboBox4.SelectedIndex
        si5 = ComboBox5.SelectedIndex
        si6 = ComboBox6.SelectedIndex

        '// Save QTH data

        Dim FJCHK As String
        ' If no radio button is checked, FJCHK stays empty. An empty QTHCHK is saved, none of the
        ' unsuffixed keys are rewritten, and the reload below brings back the previous active
        ' copy.
        FJCHK = ""

        If RadioButton1.Checked = True Then
            FJCHK = "0"
        End If
        If RadioButton2.Checked = True Then
            FJCHK = "1"
        End If
        If RadioButton3.Checked = True Then
            FJCHK = "2"
        End If

        OptFile.SetIniString("QTHDATA", "QTHCHK", FJCHK)
        ' strQTH is read back from the file rather than set from FJCHK, so the global holds
        ' exactly what was stored.
        strQTH = OptFile.GetIniString("QTHDATA", "QTHCHK", Nothing)


        ' Text is written as typed, with no numeric check. Val on the next load decides what the
        ' text means, so a non-numeric entry turns into 0.
        OptFile.SetIniString("QTHDATA", "MYCALL1", TextBox1.Text)
        OptFile.SetIniString("QTHDATA", "MYLOG1", TextBox2.Text)
        OptFile.SetIniString("QTHDATA", "MYLAT1", TextBox3.Text)
        OptFile.SetIniString("QTHDATA", "MYALT1", TextBox4.Text)
        OptFile.SetIniString("QTHDATA", "TZONE1", TextBox5.Text)
        OptFile.SetIniString("QTHDATA", "DIFF1", TextBox6.Text)

        OptFile.SetIniString("QTHDATA", "MYCALL2", TextBox21.Text)
        OptFile.SetIniString("QTHDATA", "MYLOG2", TextBox22.Text)
        OptFile.SetIniString("QTHDATA", "MYLAT2", TextBox23.Text)
        OptFile.SetIniString("QTHDATA", "MYALT2", TextBox24.Text)
        OptFile.SetIniString("QTHDATA", "TZONE2", TextBox25.Text)
        OptFile.SetIniString("QTHDATA", "DIFF2", TextBox26.Text)

        OptFile.SetIniString("QTHDATA", "MYCALL3", TextBox31.Text)
        OptFile.SetIniString("QTHDATA", "MYLOG3", TextBox32.Text)
        OptFile.SetIniString("QTHDATA", "MYLAT3", TextBox33.Text)
        OptFile.SetIniString("QTHDATA", "MYALT3", TextBox34.Text)
        OptFile.SetIniString("QTHDATA", "TZONE3", TextBox35.Text)
        OptFile.SetIniString("QTHDATA", "DIFF3", TextBox36.Text)

        '// 自局の緯度経度情報を保存する。
        OptFile.SetIniString("QTHDATA", "SILOG1", si1)
        OptFile.SetIniString("QTHDATA", "SILAT1", si2)
        OptFile.SetIniString("QTHDATA", "SILOG2", si3)
        OptFile.SetIniString("QTHDATA", "SILAT2", si4)
        OptFile.SetIniString("QTHDATA", "SILOG3", si5)
        OptFile.SetIniString("QTHDATA", "SILAT3", si6)

        OptFile.SetIniString("QTHDATA", "YOURNAME", TextBox7.Text)

        ' The active copy is filled from the same text boxes and codes just saved for the chosen
        ' record, so after a save the unsuffixed keys match record n exactly. For example, with
        ' RadioButton2 checked, MYLOG takes TextBox22 and SILOG takes si3.
        If FJCHK = "0" Then

            OptFile.SetIniString("QTHDATA", "MYCALL", TextBox1.Text)
            OptFile.SetIniString("QTHDATA", "MYLOG", TextBox2.Text)
            OptFile.SetIniString("QTHDATA", "SILOG", si1)

            OptFile.SetIniString("QTHDATA", "MYLAT", TextBox3.Text)
            OptFile.SetIniString("QTHDATA", "SILAT", si2)
            OptFile.SetIniString("QTHDATA", "MYALT", TextBox4.Text)
            OptFile.SetIniString("QTHDATA", "TZONE", TextBox5.Text)
            OptFile.SetIniString("QTHDATA", "DIFF", TextBox6.Text)

        End If

        If FJCHK = "1" Then

            OptFile.SetIniString("QTHDATA", "MYCALL", TextBox21.Text)
            OptFile.SetIniString("QTHDATA", "MYLOG", TextBox22.Text)
            OptFile.SetIniString("QTHDATA", "SILOG", si3)

            OptFile.SetIniString("QTHDATA", "MYLAT", TextBox23.Text)
            OptFile.SetIniString("QTHDATA", "SILAT", si4)
            OptFile.SetIniString("QTHDATA", "MYALT", TextBox24.Text)
            OptFile.SetIniString("QTHDATA", "TZONE", TextBox25.Text)
            OptFile.SetIniString("QTHDATA", "DIFF", TextBox26.Text)

        End If

        If FJCHK = "2" Then

            OptFile.SetIniString("QTHDATA", "MYCALL", TextBox31.Text)
            OptFile.SetIniString("QTHDATA", "MYLOG", TextBox32.Text)
            OptFile.SetIniString("QTHDATA", "SILOG", si5)

            OptFile.SetIniString("QTHDATA", "MYLAT", TextBox33.Text)
            OptFile.SetIniString("QTHDATA", "SILAT", si6)
            OptFile.SetIniString("QTHDATA", "MYALT", TextBox34.Text)
            OptFile.SetIniString("QTHDATA", "TZONE", TextBox35.Text)
            OptFile.SetIniString("QTHDATA", "DIFF", TextBox36.Text)

        End If


        ' Every global is reloaded through the same Val parsing as Load rather than taken from the
        ' controls. The in-memory values therefore match what the next program start would read.
        MYCALL = OptFile.GetIniString("QTHDATA", "MYCALL", Nothing)
        MYLOGdeg = Val(OptFile.GetIniString("QTHDATA", "MYLOG", Nothing))  '経度
        intMYLOG = Val(OptFile.GetIniString("QTHDATA", "SILOG", Nothing))  '経度
        MYLATdeg = Val(OptFile.GetIniString("QTHDATA", "MYLAT", Nothing))  '緯度
        intMYLAT = Val(OptFile.GetIniString("QTHDATA", "SILAT", Nothing))  '緯度
        MYALT = Val(OptFile.GetIniString("QTHDATA", "MYALT", Nothing))   '海抜
        TIMEzone = OptFile.GetIniString("QTHDATA", "TZONE", Nothing)   '時間帯
        intDiff = Val(OptFile.GetIniString("QTHDATA", "DIFF", Nothing))  '時間差

        YOURNAME = OptFile.GetIniString("QTHDATA", "YOURNAME", Nothing)  ' 名前

        ' The si fields are overwritten with the saved codes, so -1 from an empty combo comes back
        ' as -1 here.
        si1 = Val(OptFile.GetIniString("QTHDATA", "SILOG1", Nothing))  '経度  東西方向
        si2 = Val(OptFile.GetIniString("QTHDATA", "SILAT1", Nothing))  '緯度　南北方向
        si3 = Val(OptFile.GetIniString("QTHDATA", "SILOG2", Nothing))  '経度  東西方向
        si4 = Val(OptFile.GetIniString("QTHDATA", "SILAT2", Nothing))  '緯度　南北方向
        si5 = Val(OptFile.GetIniString("QTHDATA", "SILOG3", Nothing))  '経度  東西方向
        si6 = Val(OptFile.GetIniString("QTHDATA", "SILAT3", Nothing))  '緯度　南北方向

        MYCALL1 = OptFile.GetIniString("QTHDATA", "MYCALL1", Nothing)
        MYLOGdeg1 = Val(OptFile.GetIniString("QTHDATA", "MYLOG1", Nothing))  '経度

        intMYLOG1 = Val(OptFile.GetIniString("QTHDATA", "SILOG1", Nothing))  '経度

        MYLATdeg1 = Val(OptFile.GetIniString("QTHDATA", "MYLAT1", Nothing))  '緯度
        intMYLAT1 = Val(OptFile.GetIniString("QTHDATA", "SILAT1", Nothing))  '緯度

        MYALT1 = Val(OptFile.GetIniString("QTHDATA", "MYALT1", Nothing))   '海抜
        TIMEzone1 = OptFile.GetIniString("QTHDATA", "TZONE1", Nothing)   '時間帯
        intDiff1 = Val(OptFile.GetIniString("QTHDATA", "DIFF1", Nothing))  '時間差


        MYCALL2 = OptFile.GetIniString("QTHDATA", "MYCALL2", Nothing)
        MYLOGdeg2 = Val(OptFile.GetIniString("QTHDATA", "MYLOG2", Nothing))  '経度

        intMYLOG2 = Val(OptFile.GetIniString("QTHDATA", "SILOG2", Nothing))  '経度

        MYLATdeg2 = Val(OptFile.GetIniString("QTHDATA", "MYLAT2", Nothing))  '緯度
        intMYLAT2 = Val(OptFile.GetIniString("QTHDATA", "SILAT2", Nothing))  '緯度

        MYALT2 = Val(OptFile.GetIniString("QTHDATA", "MYALT2", Nothing))   '海抜
        TIMEzone2 = OptFile.GetIniString("QTHDATA", "TZONE2", Nothing)   '時間帯
        intDiff2 = Val(OptFile.GetIniString("QTHDATA", "DIFF2", Nothing))  '時間差


        MYCALL3 = OptFile.GetIniString("QTHDATA", "MYCALL3", Nothing)
        MYLOGdeg3 = Val(OptFile.GetIniString("QTHDATA", "MYLOG3", Nothing))  '経度

        intMYLOG3 = Val(OptFile.GetIniString("QTHDATA", "SILOG3", Nothing))  '経度

        MYLATdeg3 = Val(OptFile.GetIniString("QTHDATA", "MYLAT3", Nothing))  '緯度
        intMYLAT3 = Val(OptFile.GetIniString("QTHDATA", "SILAT3", Nothing))  '緯度

        MYALT3 = Val(OptFile.GetIniString("QTHDATA", "MYALT3", Nothing))   '海抜
        TIMEzone3 = OptFile.GetIniString("QTHDATA", "TZONE3", Nothing)   '時間帯
        intDiff3 = Val(OptFile.GetIniString("QTHDATA", "DIFF3", Nothing))  '時間差

        ' AosLos1 is called only after all the active and per-record globals have been refreshed,
        ' so it works from the station just saved.
        AosLos1()

        ' These flags are set only on the save path. Closing through Button2 or the window frame
        ' leaves them, and every global, as they were.
        booDop = False
        booMYQTH = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Closes without writing anything, so all edits made in the dialog are discarded and the file
    ''' keeps its previous contents.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Form5_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
    End Sub

    ''' <summary>
    ''' Choosing record 1's longitude hemisphere moves the cursor to that record's longitude box,
    ''' TextBox2. The handlers below follow the same pairing for the other combos.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) _
                                              Handles ComboBox1.SelectedIndexChanged
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' ComboBox2 holds record 1's latitude hemisphere, so focus goes to the latitude box TextBox3.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) _
                                              Handles ComboBox2.SelectedIndexChanged
        TextBox3.Focus()
    End Sub

    ''' <summary>
    ''' ComboBox3 belongs to record 2, whose boxes are numbered from 21, so the longitude box is
    ''' TextBox22.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) _
                                              Handles ComboBox3.SelectedIndexChanged
        TextBox22.Focus()
    End Sub

    ''' <summary>
    ''' Record 2's latitude hemisphere leads to its latitude box, TextBox23.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) _
                                              Handles ComboBox4.SelectedIndexChanged
        TextBox23.Focus()
    End Sub

    ''' <summary>
    ''' ComboBox5 belongs to record 3, whose boxes are numbered from 31, so the longitude box is
    ''' TextBox32.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) _
                                              Handles ComboBox5.SelectedIndexChanged
        TextBox32.Focus()
    End Sub

    ''' <summary>
    ''' Record 3's latitude hemisphere leads to its latitude box, TextBox33.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) _
                                              Handles ComboBox6.SelectedIndexChanged
        TextBox33.Focus()
    End Sub

End Class
