''' <summary>
''' Lets the user choose one satellite from the shared name list for each of six slots (M0 to M5),
''' storing each choice in a shared id variable and in GARTAFEN.INI. On load, each slot's id is
''' clamped into the list's range, kept as a backup, and shown as both the highlighted row and the
''' label text for that slot. Button2 to Button7 each commit one slot: they read the highlighted
''' row, save it, call ORBCalcu1 with it, and put the load-time backup back if STALT then comes out
''' negative. Every commit also sets that slot's AOS and LOS strings to "-", and Button1 just closes
''' the form.
''' </summary>
Public Class Form32
    Public Opener As Form
    ''' <summary>
    ''' Each backup holds its slot's id as it was at load, after clamping. Only Form32_Load sets it,
    ''' so a rejected commit goes back to the load-time id, not to an earlier accepted pick from the
    ''' same session.
    ''' </summary>
    Private intSTBid_M0 As Integer
    Private intSTBid_M1 As Integer
    Private intSTBid_M2 As Integer
    Private intSTBid_M3 As Integer
    Private intSTBid_M4 As Integer
    Private intSTBid_M5 As Integer

    ''' <summary>
    ''' All six ids are clamped before any list is filled. Each slot then repeats the same steps:
    ''' take the backup, fill its ListBox, select the id's row and set its label.
    ''' </summary>
    Private Sub Form32_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        ' An id outside the list becomes 0. With intSTmax = 10, an id of 12 or -1 becomes 0, while
        ' 9 is kept.
        If intSTid_M0 > intSTmax - 1 Or intSTid_M0 < 0 Then
            intSTid_M0 = 0                                                          '範囲オーバーの補正
        End If
        If intSTid_M1 > intSTmax - 1 Or intSTid_M1 < 0 Then
            intSTid_M1 = 0                                                          '範囲オーバーの補正
        End If
        If intSTid_M2 > intSTmax - 1 Or intSTid_M2 < 0 Then
            intSTid_M2 = 0                                                          '範囲オーバーの補正
        End If
        If intSTid_M3 > intSTmax - 1 Or intSTid_M3 < 0 Then
            intSTid_M3 = 0                                                          '範囲オーバーの補正
        End If
        If intSTid_M4 > intSTmax - 1 Or intSTid_M4 < 0 Then
            intSTid_M4 = 0                                                          '範囲オーバーの補正
        End If
        If intSTid_M5 > intSTmax - 1 Or intSTid_M5 < 0 Then
            intSTid_M5 = 0                                                          '範囲オーバーの補正
        End If

        ' The backup is taken after clamping, so a rollback in Button2_Click always restores a
        ' valid row index.
        intSTBid_M0 = intSTid_M0                                                    'バックアップ
        ' Each insert goes into an empty list at position i, so row i holds strStName(i). The row
        ' index and the satellite id are therefore the same number, which the click handlers rely
        ' on when they save SelectedIndex as the id.
        For i = 0 To intSTmax - 1 Step 1
            ListBox1.Items.Insert(i, strStName(i))                                  '選択リスト作成
        Next
        ' With intSTmax = 10 and a stored id of 9, the tenth and last row is highlighted.
        ListBox1.SelectedIndex = intSTid_M0                                         '選択バーの位置補正
        intSTid_M0 = ListBox1.SelectedIndex                                         '本来は同じ値
        ' The label shows the satellite in effect. It changes only when a button commits, not when
        ' the user merely moves the highlight.
        Label1.Text = strStName(intSTid_M0)                                         'ボタン文字列

        intSTBid_M1 = intSTid_M1                                                    'バックアップ
        For i = 0 To intSTmax - 1 Step 1
            ListBox2.Items.Insert(i, strStName(i))                                  '選択リスト作成
        Next
        ListBox2.SelectedIndex = intSTid_M1                                         '選択バーの位置補正
        intSTid_M1 = ListBox2.SelectedIndex                                         '本来は同じ値
        Label2.Text = strStName(intSTid_M1)                                         'ボタン文字列

        intSTBid_M2 = intSTid_M2                                                    'バックアップ
        For i = 0 To intSTmax - 1 Step 1
            ListBox3.Items.Insert(i, strStName(i))                                  '選択リスト作成
        Next
        ListBox3.SelectedIndex = intSTid_M2                                         '選択バーの位置補正
        intSTid_M2 = ListBox3.SelectedIndex                                         '本来は同じ値
        Label3.Text = strStName(intSTid_M2)                                         'ボタン文字列

        intSTBid_M3 = intSTid_M3                                                    'バックアップ
        For i = 0 To intSTmax - 1 Step 1
            ListBox4.Items.Insert(i, strStName(i))                                  '選択リスト作成
        Next
        ListBox4.SelectedIndex = intSTid_M3                                         '選択バーの位置補正
        intSTid_M3 = ListBox4.SelectedIndex                                         '本来は同じ値
        Label4.Text = strStName(intSTid_M3)                                         'ボタン文字列

        intSTBid_M4 = intSTid_M4                                                    'バックアップ
        For i = 0 To intSTmax - 1 Step 1
            ListBox5.Items.Insert(i, strStName(i))                                  '選択リスト作成
        Next
        ListBox5.SelectedIndex = intSTid_M4                                         '選択バーの位置補正
        intSTid_M4 = ListBox5.SelectedIndex                                         '本来は同じ値
        Label5.Text = strStName(intSTid_M4)                                         'ボタン文字列

        intSTBid_M5 = intSTid_M5                                                    'バックアップ
        For i = 0 To intSTmax - 1 Step 1
            ListBox6.Items.Insert(i, strStName(i))                                  '選択リスト作成
        Next
        ListBox6.SelectedIndex = intSTid_M5                                         '選択バーの位置補正
        intSTid_M5 = ListBox6.SelectedIndex                                         '本来は同じ値
        Label6.Text = strStName(intSTid_M5)                                         'ボタン文字列
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing without a commit keeps the shared ids as Form32_Load left them, so any
        ' out-of-range id has already been reset to 0.
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' SelectedIndex is -1 when no row is highlighted; then the slot keeps its satellite and
        ' nothing is saved. Every handler below does the same.
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        ' The highlighted row is taken as the new id and written to the INI before the orbit
        ' check, so a rejected pick is briefly saved and then overwritten.
        intSTid_M0 = ListBox1.SelectedIndex
        ' The INI file sits next to the executable. A new IniFile object is made on each click and
        ' nothing is held between clicks.
        Dim ini As IniFile = New IniFile(System.Windows.Forms.Application.StartupPath & "\GARTAFEN.INI")
        ini.SetIniString("SELECT", "SATID_M0", CStr(intSTid_M0))

        ' ORBCalcu1 runs for the chosen id with the shared MY* values, and the next line judges
        ' its result only by STALT.
        ORBCalcu1(intSTid_M0, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        ' Only a strictly negative STALT rejects the pick. For example, STALT = -3 restores the
        ' backup, while STALT = 0 keeps the new id.
        If STALT < 0 Then
            intSTid_M0 = intSTBid_M0                                            '負のAltは禁止
            MessageBox.Show("衛星を " & strStName(intSTid_M0) & " に戻しました。")
            ' Rewriting the key undoes the save made before the check, so the file again holds the
            ' backup id.
            ini.SetIniString("SELECT", "SATID_M0", CStr(intSTid_M0))
        End If

        ' The label shows whichever id survived: the new pick, or the backup after a rejection.
        Label1.Text = strStName(intSTid_M0)
        ' Both schedule strings for slot M0 become "-" on every commit, whether or not the pick
        ' was rejected.
        strAOSms_M0 = "-"                                             'スケジュール表示一時停止     1.69
        strLOSms_M0 = "-"
    End Sub

    ''' <summary>
    ''' Same steps as Button2_Click, for slot M1 with ListBox2, Label2, backup intSTBid_M1 and INI
    ''' key SATID_M1.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ListBox2.SelectedIndex = -1 Then Exit Sub
        intSTid_M1 = ListBox2.SelectedIndex
        Dim ini As IniFile = New IniFile(System.Windows.Forms.Application.StartupPath & "\GARTAFEN.INI")
        ini.SetIniString("SELECT", "SATID_M1", CStr(intSTid_M1))

        ORBCalcu1(intSTid_M1, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        ' A negative STALT restores intSTBid_M1, the M1 id captured in Form32_Load.
        If STALT < 0 Then
            intSTid_M1 = intSTBid_M1                                            '負のAltは禁止
            MessageBox.Show("衛星を " & strStName(intSTid_M1) & " に戻しました。")
            ini.SetIniString("SELECT", "SATID_M1", CStr(intSTid_M1))
        End If

        Label2.Text = strStName(intSTid_M1)
        strAOSms_M1 = "-"                                             'スケジュール表示一時停止     1.69
        strLOSms_M1 = "-"
    End Sub

    ''' <summary>
    ''' Same steps as Button2_Click, for slot M2 with ListBox3, Label3, backup intSTBid_M2 and INI
    ''' key SATID_M2.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ListBox3.SelectedIndex = -1 Then Exit Sub
        intSTid_M2 = ListBox3.SelectedIndex
        Dim ini As IniFile = New IniFile(System.Windows.Forms.Application.StartupPath & "\GARTAFEN.INI")
        ini.SetIniString("SELECT", "SATID_M2", CStr(intSTid_M2))

        ORBCalcu1(intSTid_M2, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        ' The rejection test here is also strictly STALT < 0, so zero is accepted.
        If STALT < 0 Then
            intSTid_M2 = intSTBid_M2                                            '負のAltは禁止
            MessageBox.Show("衛星を " & strStName(intSTid_M2) & " に戻しました。")
            ini.SetIniString("SELECT", "SATID_M2", CStr(intSTid_M2))
        End If

        Label3.Text = strStName(intSTid_M2)
        strAOSms_M2 = "-"                                             'スケジュール表示一時停止     1.69
        strLOSms_M2 = "-"
    End Sub

    ''' <summary>
    ''' Same steps as Button2_Click, for slot M3 with ListBox4, Label4, backup intSTBid_M3 and INI
    ''' key SATID_M3.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If ListBox4.SelectedIndex = -1 Then Exit Sub
        intSTid_M3 = ListBox4.SelectedIndex
        Dim ini As IniFile = New IniFile(System.Windows.Forms.Application.StartupPath & "\GARTAFEN.INI")
        ini.SetIniString("SELECT", "SATID_M3", CStr(intSTid_M3))

        ORBCalcu1(intSTid_M3, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        ' On rejection, the message and the rewritten INI value both use the restored M3 id.
        If STALT < 0 Then
            intSTid_M3 = intSTBid_M3                                            '負のAltは禁止
            MessageBox.Show("衛星を " & strStName(intSTid_M3) & " に戻しました。")
            ini.SetIniString("SELECT", "SATID_M3", CStr(intSTid_M3))
        End If

        Label4.Text = strStName(intSTid_M3)
        strAOSms_M3 = "-"                                             'スケジュール表示一時停止     1.69
        strLOSms_M3 = "-"
    End Sub

    ''' <summary>
    ''' Same steps as Button2_Click, for slot M4 with ListBox5, Label5, backup intSTBid_M4 and INI
    ''' key SATID_M4.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If ListBox5.SelectedIndex = -1 Then Exit Sub
        intSTid_M4 = ListBox5.SelectedIndex
        Dim ini As IniFile = New IniFile(System.Windows.Forms.Application.StartupPath & "\GARTAFEN.INI")
        ini.SetIniString("SELECT", "SATID_M4", CStr(intSTid_M4))

        ORBCalcu1(intSTid_M4, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        ' ORBCalcu1 has just run for the M4 pick, and its STALT decides whether that pick stands.
        If STALT < 0 Then
            intSTid_M4 = intSTBid_M4                                            '負のAltは禁止
            MessageBox.Show("衛星を " & strStName(intSTid_M4) & " に戻しました。")
            ini.SetIniString("SELECT", "SATID_M4", CStr(intSTid_M4))
        End If

        Label5.Text = strStName(intSTid_M4)
        strAOSms_M4 = "-"                                             'スケジュール表示一時停止     1.69
        strLOSms_M4 = "-"
    End Sub

    ''' <summary>
    ''' Same steps as Button2_Click, for slot M5 with ListBox6, Label6, backup intSTBid_M5 and INI
    ''' key SATID_M5.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If ListBox6.SelectedIndex = -1 Then Exit Sub
        intSTid_M5 = ListBox6.SelectedIndex
        Dim ini As IniFile = New IniFile(System.Windows.Forms.Application.StartupPath & "\GARTAFEN.INI")
        ini.SetIniString("SELECT", "SATID_M5", CStr(intSTid_M5))

        ORBCalcu1(intSTid_M5, MYLOGdeg, MYLATdeg, MYALT, intMYLOG, intMYLAT)
        ' A rejection puts back intSTBid_M5, so M5 falls back to its load-time id and not to any
        ' later pick.
        If STALT < 0 Then
            intSTid_M5 = intSTBid_M5                                            '負のAltは禁止
            MessageBox.Show("衛星を " & strStName(intSTid_M5) & " に戻しました。")
            ini.SetIniString("SELECT", "SATID_M5", CStr(intSTid_M5))
        End If

        Label6.Text = strStName(intSTid_M5)
        ' Slot M5's AOS and LOS strings are set to "-" on each commit, as in the other five
        ' handlers.
        strAOSms_M5 = "-"                                             'スケジュール表示一時停止     1.69
        strLOSms_M5 = "-"
    End Sub

End Class
