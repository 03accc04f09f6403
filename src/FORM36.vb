''' <summary>
''' Saves the north- or south-centred 360° choice as RTYPE in GARTAFEN.INI.
''' </summary>
Public Class Form36

    Private Sub Form36_Load(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the shared strRtype from the FUN232RT section and preselects the matching radio
        ' button. Values other than "0" or "1" leave both buttons as the designer set them.
        Dim ini As New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        '**************************************
        '***      INIファイル読み込み  　  ****
        '**************************************
        strRtype = ini.GetIniString("FUN232RT", "RTYPE", Nothing)
        If strRtype = "0" Then
            RadioButton1.Checked = True
        End If
        If strRtype = "1" Then
            RadioButton2.Checked = True
        End If

    End Sub

    '============================================
    ' OKの処理
    '============================================
    Private Sub Button1_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Button1.Click
        Dim ini As New IniFile(Application.StartupPath & "\GARTAFEN.INI")
        ' Starts empty, so if neither button is checked an empty RTYPE is written.
        Dim strX As String = ""
        If RadioButton1.Checked = True Then
            strX = "0"
        End If
        If RadioButton2.Checked = True Then
            strX = "1"
        End If

        ini.SetIniString("FUN232RT", "RTYPE", strX)

        ' Reads the value back so the shared strRtype matches the file before the form closes.
        ' Cancel skips both the write and this reload.
        strRtype = ini.GetIniString("FUN232RT", "RTYPE", Nothing)
        Me.Close()
    End Sub

    '============================================
    ' cancel 処理 
    '============================================
    Private Sub Button2_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes without touching GARTAFEN.INI or strRtype.
        Me.Close()
    End Sub

    Private Sub Form36_Closed(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles MyBase.Closed
    End Sub

End Class
