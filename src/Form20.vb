''' <summary>
''' Edits five stored sets of place data, each a city name, longitude and latitude in degrees, an
''' east/west flag, a north/south flag and an altitude, kept under the QTHDATA section of
''' GARTAFEN.INI in the application's startup folder. Loading reads every key into shared variables
''' declared outside this form and copies them into twenty text boxes and ten combo boxes. The two
''' direction flags of each set are held in the si fields between reading and filling the combos.
''' Button1 writes the controls back to the file, reloads the shared variables from it, sets
''' booMULTI and closes. Button2 closes without writing anything.
''' </summary>
Public Class Form20

#Region "宣言"
    Public Opener As Form

    ''' <summary>
    ''' Direction flags in pairs, one pair per set: odd-numbered fields hold longitude (0 east, 1
    ''' west) and even-numbered fields hold latitude (0 north, 1 south), so si1/si2 belong to set 01
    ''' and si9/si10 to set 05.
    ''' </summary>
    Private si1 As Integer
    Private si2 As Integer
    Private si3 As Integer
    Private si4 As Integer
    Private si5 As Integer
    Private si6 As Integer
    Private si7 As Integer
    Private si8 As Integer
    Private si9 As Integer
    Private si10 As Integer
#End Region

#Region ""
    Private Sub Form20_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The path is rebuilt from the startup folder here and again in Button1, so both handlers
        ' read and write the same GARTAFEN.INI.
        Dim myObj As New IniFile(Windows.Forms.Application.StartupPath & "\" & "GARTAFEN.INI") 'クラスの実体化

        ' Each numeric value goes through Val, which turns the leading numeric part of the text
        ' into a number and gives 0 for text such as "abc", so a garbled key loads as 0 instead of
        ' raising an error.
        CityName01 = myObj.GetIniString("QTHDATA", "CityName01", Nothing) 'データを読み込む
        LOGdeg01 = Val(myObj.GetIniString("QTHDATA", "LOGdeg01", Nothing))
        intLOG01 = Val(myObj.GetIniString("QTHDATA", "LOGew01", Nothing))
        LATdeg01 = Val(myObj.GetIniString("QTHDATA", "LATdeg01", Nothing))
        intLAT01 = Val(myObj.GetIniString("QTHDATA", "LATns01", Nothing))
        ALT01 = Val(myObj.GetIniString("QTHDATA", "ALT01", Nothing))

        TextBox1.Text = CityName01
        TextBox2.Text = LOGdeg01
        TextBox3.Text = LATdeg01
        TextBox4.Text = ALT01
        ' The flags wait in si1 to si10 because the combo boxes get their items only after all
        ' five sets have been read.
        si1 = intLOG01
        si2 = intLAT01

        CityName02 = myObj.GetIniString("QTHDATA", "CityName02", Nothing)
        LOGdeg02 = Val(myObj.GetIniString("QTHDATA", "LOGdeg02", Nothing))
        intLOG02 = Val(myObj.GetIniString("QTHDATA", "LOGew02", Nothing))
        LATdeg02 = Val(myObj.GetIniString("QTHDATA", "LATdeg02", Nothing))
        intLAT02 = Val(myObj.GetIniString("QTHDATA", "LATns02", Nothing))
        ALT02 = Val(myObj.GetIniString("QTHDATA", "ALT02", Nothing))

        TextBox5.Text = CityName02
        TextBox6.Text = LOGdeg02
        TextBox7.Text = LATdeg02
        TextBox8.Text = ALT02
        si3 = intLOG02
        si4 = intLAT02

        CityName03 = myObj.GetIniString("QTHDATA", "CityName03", Nothing)
        LOGdeg03 = Val(myObj.GetIniString("QTHDATA", "LOGdeg03", Nothing))
        intLOG03 = Val(myObj.GetIniString("QTHDATA", "LOGew03", Nothing))
        LATdeg03 = Val(myObj.GetIniString("QTHDATA", "LATdeg03", Nothing))
        intLAT03 = Val(myObj.GetIniString("QTHDATA", "LATns03", Nothing))
        ALT03 = Val(myObj.GetIniString("QTHDATA", "ALT03", Nothing))

        TextBox9.Text = CityName03
        TextBox10.Text = LOGdeg03
        TextBox11.Text = LATdeg03
        TextBox12.Text = ALT03
        si5 = intLOG03
        si6 = intLAT03

        CityName04 = myObj.GetIniString("QTHDATA", "CityName04", Nothing)
        LOGdeg04 = Val(myObj.GetIniString("QTHDATA", "LOGdeg04", Nothing))
        intLOG04 = Val(myObj.GetIniString("QTHDATA", "LOGew04", Nothing))
        LATdeg04 = Val(myObj.GetIniString("QTHDATA", "LATdeg04", Nothing))
        intLAT04 = Val(myObj.GetIniString("QTHDATA", "LATns04", Nothing))
        ALT04 = Val(myObj.GetIniString("QTHDATA", "ALT04", Nothing))

        TextBox13.Text = CityName04
        TextBox14.Text = LOGdeg04
        TextBox15.Text = LATdeg04
        TextBox16.Text = ALT04
        si7 = intLOG04
        si8 = intLAT04

        CityName05 = myObj.GetIniString("QTHDATA", "CityName05", Nothing)
        LOGdeg05 = Val(myObj.GetIniString("QTHDATA", "LOGdeg05", Nothing))
        intLOG05 = Val(myObj.GetIniString("QTHDATA", "LOGew05", Nothing))
        LATdeg05 = Val(myObj.GetIniString("QTHDATA", "LATdeg05", Nothing))
        intLAT05 = Val(myObj.GetIniString("QTHDATA", "LATns05", Nothing))
        ALT05 = Val(myObj.GetIniString("QTHDATA", "ALT05", Nothing))

        TextBox17.Text = CityName05
        TextBox18.Text = LOGdeg05
        TextBox19.Text = LATdeg05
        TextBox20.Text = ALT05

        si9 = intLOG05
        si10 = intLAT05

        ' Items are inserted so that index 0 is east and index 1 is west. Button1 saves
        ' SelectedIndex directly as the flag, so this order must match the stored 0/1 meaning.
        ComboBox1.Items.Insert(0, "東経")
        ComboBox1.Items.Insert(1, "西経")
        ' Only 0 and 1 pick an item. Any other stored flag, such as 2 or -1, leaves this combo's
        ' text empty.
        If si1 = 0 Then
            ComboBox1.Text = "東経"
        End If
        If si1 = 1 Then
            ComboBox1.Text = "西経"
        End If

        ' Latitude follows the same scheme: index 0 is north and index 1 is south, matching the
        ' LATns flag value.
        ComboBox2.Items.Insert(0, "北緯")
        ComboBox2.Items.Insert(1, "南緯")
        If si2 = 0 Then
            ComboBox2.Text = "北緯"
        End If
        If si2 = 1 Then
            ComboBox2.Text = "南緯"
        End If

        ' Sets 02 to 05 repeat the pattern, with odd-numbered combos for longitude and
        ' even-numbered combos for latitude.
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

        ComboBox7.Items.Insert(0, "東経")
        ComboBox7.Items.Insert(1, "西経")
        If si7 = 0 Then
            ComboBox7.Text = "東経"
        End If
        If si7 = 1 Then
            ComboBox7.Text = "西経"
        End If

        ComboBox8.Items.Insert(0, "北緯")
        ComboBox8.Items.Insert(1, "南緯")
        If si8 = 0 Then
            ComboBox8.Text = "北緯"
        End If
        If si8 = 1 Then
            ComboBox8.Text = "南緯"
        End If

        ComboBox9.Items.Insert(0, "東経")
        ComboBox9.Items.Insert(1, "西経")
        If si9 = 0 Then
            ComboBox9.Text = "東経"
        End If
        If si9 = 1 Then
            ComboBox9.Text = "西経"
        End If

        ComboBox10.Items.Insert(0, "北緯")
        ComboBox10.Items.Insert(1, "南緯")
        If si10 = 0 Then
            ComboBox10.Text = "北緯"
        End If
        If si10 = 1 Then
            ComboBox10.Text = "南緯"
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim myObj As New IniFile(Windows.Forms.Application.StartupPath & "\" & "GARTAFEN.INI") 'クラスの実体化

        ' SelectedIndex is taken as the flag value. A combo with no item chosen yields -1, which
        ' is written to the file and, on the next load, matches neither branch, leaving that combo
        ' blank.
        si1 = ComboBox1.SelectedIndex
        si2 = ComboBox2.SelectedIndex
        si3 = ComboBox3.SelectedIndex
        si4 = ComboBox4.SelectedIndex
        si5 = ComboBox5.SelectedIndex
        si6 = ComboBox6.SelectedIndex
        si7 = ComboBox7.SelectedIndex
        si8 = ComboBox8.SelectedIndex
        si9 = ComboBox9.SelectedIndex
        si10 = ComboBox10.SelectedIndex

        ' Text boxes are written exactly as typed, without Val. The file keeps the raw text, while
        ' the shared variables reloaded below hold the parsed numbers.
        myObj.SetIniString("QTHDATA", "CityName01", TextBox1.Text)
        myObj.SetIniString("QTHDATA", "LOGdeg01", TextBox2.Text)
        myObj.SetIniString("QTHDATA", "LOGew01", si1)
        myObj.SetIniString("QTHDATA", "LATdeg01", TextBox3.Text)
        myObj.SetIniString("QTHDATA", "LATns01", si2)
        myObj.SetIniString("QTHDATA", "ALT01", TextBox4.Text)
        myObj.SetIniString("QTHDATA", "CityName02", TextBox5.Text)
        myObj.SetIniString("QTHDATA", "LOGdeg02", TextBox6.Text)
        myObj.SetIniString("QTHDATA", "LOGew02", si3)
        myObj.SetIniString("QTHDATA", "LATdeg02", TextBox7.Text)
        myObj.SetIniString("QTHDATA", "LATns02", si4)
        myObj.SetIniString("QTHDATA", "ALT02", TextBox8.Text)
        myObj.SetIniString("QTHDATA", "CityName03", TextBox9.Text)
        myObj.SetIniString("QTHDATA", "LOGdeg03", TextBox10.Text)
        myObj.SetIniString("QTHDATA", "LOGew03", si5)
        myObj.SetIniString("QTHDATA", "LATdeg03", TextBox11.Text)
        myObj.SetIniString("QTHDATA", "LATns03", si6)
        myObj.SetIniString("QTHDATA", "ALT03", TextBox12.Text)
        myObj.SetIniString("QTHDATA", "CityName04", TextBox13.Text)
        myObj.SetIniString("QTHDATA", "LOGdeg04", TextBox14.Text)
        myObj.SetIniString("QTHDATA", "LOGew04", si7)
        myObj.SetIniString("QTHDATA", "LATdeg04", TextBox15.Text)
        myObj.SetIniString("QTHDATA", "LATns04", si8)
        myObj.SetIniString("QTHDATA", "ALT04", TextBox16.Text)
        myObj.SetIniString("QTHDATA", "CityName05", TextBox17.Text)
        myObj.SetIniString("QTHDATA", "LOGdeg05", TextBox18.Text)
        myObj.SetIniString("QTHDATA", "LOGew05", si9)
        myObj.SetIniString("QTHDATA", "LATdeg05", TextBox19.Text)
        myObj.SetIniString("QTHDATA", "LATns05", si10)
        myObj.SetIniString("QTHDATA", "ALT05", TextBox20.Text)

        'ファイルからデータを読み出す。

        CityName01 = myObj.GetIniString("QTHDATA", "CityName01", Nothing)
        ' Re-reading from the file, rather than copying from the controls, leaves the shared
        ' variables matching what was stored and parsed the same way as in Load. For example, an
        ' altitude typed as "abc" is saved as "abc" and reloaded as 0.
        LOGdeg01 = Val(myObj.GetIniString("QTHDATA", "LOGdeg01", Nothing))
        intLOG01 = Val(myObj.GetIniString("QTHDATA", "LOGew01", Nothing))
        LATdeg01 = Val(myObj.GetIniString("QTHDATA", "LATdeg01", Nothing))
        intLAT01 = Val(myObj.GetIniString("QTHDATA", "LATns01", Nothing))
        ALT01 = Val(myObj.GetIniString("QTHDATA", "ALT01", Nothing))

        CityName02 = myObj.GetIniString("QTHDATA", "CityName02", Nothing)
        LOGdeg02 = Val(myObj.GetIniString("QTHDATA", "LOGdeg02", Nothing))
        intLOG02 = Val(myObj.GetIniString("QTHDATA", "LOGew02", Nothing))
        LATdeg02 = Val(myObj.GetIniString("QTHDATA", "LATdeg02", Nothing))
        intLAT02 = Val(myObj.GetIniString("QTHDATA", "LATns02", Nothing))
        ALT02 = Val(myObj.GetIniString("QTHDATA", "ALT02", Nothing))

        CityName03 = myObj.GetIniString("QTHDATA", "CityName03", Nothing)
        LOGdeg03 = Val(myObj.GetIniString("QTHDATA", "LOGdeg03", Nothing))
        intLOG03 = Val(myObj.GetIniString("QTHDATA", "LOGew03", Nothing))
        LATdeg03 = Val(myObj.GetIniString("QTHDATA", "LATdeg03", Nothing))
        intLAT03 = Val(myObj.GetIniString("QTHDATA", "LATns03", Nothing))
        ALT03 = Val(myObj.GetIniString("QTHDATA", "ALT03", Nothing))

        CityName04 = myObj.GetIniString("QTHDATA", "CityName04", Nothing)
        LOGdeg04 = Val(myObj.GetIniString("QTHDATA", "LOGdeg04", Nothing))
        intLOG04 = Val(myObj.GetIniString("QTHDATA", "LOGew04", Nothing))
        LATdeg04 = Val(myObj.GetIniString("QTHDATA", "LATdeg04", Nothing))
        intLAT04 = Val(myObj.GetIniString("QTHDATA", "LATns04", Nothing))
        ALT04 = Val(myObj.GetIniString("QTHDATA", "ALT04", Nothing))

        CityName05 = myObj.GetIniString("QTHDATA", "CityName05", Nothing)
        LOGdeg05 = Val(myObj.GetIniString("QTHDATA", "LOGdeg05", Nothing))
        intLOG05 = Val(myObj.GetIniString("QTHDATA", "LOGew05", Nothing))
        LATdeg05 = Val(myObj.GetIniString("QTHDATA", "LATdeg05", Nothing))
        intLAT05 = Val(myObj.GetIniString("QTHDATA", "LATns05", Nothing))
        ALT05 = Val(myObj.GetIniString("QTHDATA", "ALT05", Nothing))

        ' booMULTI is set to True only on this save path. Closing through Button2 or the window's
        ' close box leaves booMULTI as it was.
        booMULTI = True

        ' Closing comes after the reload, so the shared variables already hold the saved data by
        ' the time the form is gone.
        Me.Close()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Closing here discards edits: nothing is written, and the shared variables keep the
        ' values Load read from the file.
        Me.Close()
    End Sub

#End Region

End Class
