Namespace Encryptor
Public Class Encryptor

    Dim var As Integer
    Dim offset As Integer
    Dim tmpoffset As String
    Dim tmp As String
    Dim total As String
    Dim switch As Boolean
    Dim loadconfig As Boolean

    Private Sub rdb0Offset_Click(sender As Object, e As EventArgs) Handles rdb0Offset.Click
        'sets var equal to 0 when the 0 offset radiobutton is clicked
        var = 0
        'calls the status
        StatusOffsetChanged()
    End Sub

    Private Sub rdb1Offset_Click(sender As Object, e As EventArgs) Handles rdb1Offset.Click
        'sets var equal to 1 when the 1 offset radiobutton is clicked
        var = 1
        StatusOffsetChanged()
    End Sub

    Private Sub rdb2Offset_Click(sender As Object, e As EventArgs) Handles rdb2Offset.Click
        'sets var equal to 2 when the 2 offset radiobutton is clicked
        var = 2
        StatusOffsetChanged()
    End Sub

    Private Sub CalculateOffset()
        On Error GoTo nokeyword

        'sets offset equal to 0 so it will always restart
        '(otherwise it adds to the number eacch time)
        offset = 0

        'goes through the text and converts every character in
        'the keyword to asc and adds it to the offset
        For i = 1 To Len(txtKeyword.Text)
            tmpoffset = Mid(txtKeyword.Text, i, 1)
            tmpoffset = Asc(tmpoffset)
            offset = offset + tmpoffset
        Next

        'divides the offset (total) = to the length of the keyword
        'to find an average number
        offset = offset / Len(txtKeyword.Text)

        'puts the offset into lblOffset.text
        lblOffset.Text = offset

        ' when it reaches the error line it exits the private sub
        ' exit sub is the same as return in java
        Exit Sub

nokeyword:
        'error is actiated when there is no keyword found
        'it also sets offset to 1
        'when an error is found it displays a status to the text
        offset = 1
        lblOffset.Text = offset
        StatusError()
    End Sub
    Private Sub StatusStartupSuccessful()
        lblStatus.Text = "NFO 001: Startup Successful"
        lblStatus.ForeColor = Color.White
    End Sub
    Private Sub StatusEncryptFinished()
        lblStatus.Text = "NFO 002: Encryption Successful"
        'checks the scheme index and sets the corresponding colour scheme
        If ComboBox1.SelectedIndex = 0 Or
            ComboBox1.SelectedIndex = 3 Or
            ComboBox1.SelectedIndex = 6 Then
            lblStatus.ForeColor = Color.White
        Else
            lblStatus.ForeColor = Color.Black
        End If
    End Sub
    Private Sub StatusEncryptEmpty()
        lblStatus.Text = "WRN 091: Nothing to Encrypt"
        'checks the scheme index and sets the corresponding colour scheme
        If ComboBox1.SelectedIndex = 0 Or
            ComboBox1.SelectedIndex = 3 Or
            ComboBox1.SelectedIndex = 6 Then
            lblStatus.ForeColor = Color.White
        Else
            lblStatus.ForeColor = Color.Black
        End If
    End Sub
    Private Sub StatusDecryptFinished()
        lblStatus.Text = "NFO 003: Decryption Successful"
        'checks the scheme index and sets the corresponding colour scheme
        If ComboBox1.SelectedIndex = 0 Or
            ComboBox1.SelectedIndex = 3 Or
            ComboBox1.SelectedIndex = 6 Then
            lblStatus.ForeColor = Color.White
        Else
            lblStatus.ForeColor = Color.Black
        End If
    End Sub
    Private Sub StatusDecryptEmpty()
        lblStatus.Text = "WRN 092: Nothing to Decrypt"
        'checks the scheme index and sets the corresponding colour scheme
        If ComboBox1.SelectedIndex = 0 Or
            ComboBox1.SelectedIndex = 3 Or
            ComboBox1.SelectedIndex = 6 Then
            lblStatus.ForeColor = Color.White
        Else
            lblStatus.ForeColor = Color.Black
        End If
    End Sub
    Private Sub StatusThemeChange()
        lblStatus.Text = "NFO 004: Theme Changed"
        'checks the scheme index and sets the corresponding colour scheme
        If ComboBox1.SelectedIndex = 0 Or
            ComboBox1.SelectedIndex = 3 Or
            ComboBox1.SelectedIndex = 6 Then
            lblStatus.ForeColor = Color.White
        Else
            lblStatus.ForeColor = Color.Black
        End If
    End Sub
    Private Sub StatusOffsetChanged()
        lblStatus.Text = "NFO 005: Offset Changed"
        'checks the scheme index and sets the corresponding colour scheme
        If ComboBox1.SelectedIndex = 0 Or
            ComboBox1.SelectedIndex = 3 Or
            ComboBox1.SelectedIndex = 6 Then
            lblStatus.ForeColor = Color.White
        Else
            lblStatus.ForeColor = Color.Black
        End If
    End Sub
    Private Sub StatusOpenedAbout()
        lblStatus.Text = "NFO 006: Opened About"
        'checks the scheme index and sets the corresponding colour scheme
        If ComboBox1.SelectedIndex = 0 Or
            ComboBox1.SelectedIndex = 3 Or
            ComboBox1.SelectedIndex = 6 Then
            lblStatus.ForeColor = Color.White
        Else
            lblStatus.ForeColor = Color.Black
        End If
    End Sub
    Private Sub StatusOpenedHelp()
        lblStatus.Text = "NFO 007: Opened Help"
        'checks the scheme index and sets the corresponding colour scheme
        If ComboBox1.SelectedIndex = 0 Or
            ComboBox1.SelectedIndex = 3 Or
            ComboBox1.SelectedIndex = 6 Then
            lblStatus.ForeColor = Color.White
        Else
            lblStatus.ForeColor = Color.Black
        End If
    End Sub
    Private Sub StatusOpenedVersionInfo()
        lblStatus.Text = "NFO 008: Opened Version Info"
        'checks the scheme index and sets the corresponding colour scheme
        If ComboBox1.SelectedIndex = 0 Or
            ComboBox1.SelectedIndex = 3 Or
            ComboBox1.SelectedIndex = 6 Then
            lblStatus.ForeColor = Color.White
        Else
            lblStatus.ForeColor = Color.Black
        End If
    End Sub
    Private Sub StatusError()
        lblStatus.Text = "ERR 901: Keyword Blank"
        'checks the scheme index and sets the corresponding colour scheme
        If ComboBox1.SelectedIndex = 0 Or
            ComboBox1.SelectedIndex = 3 Or
            ComboBox1.SelectedIndex = 6 Then
            lblStatus.ForeColor = Color.White
        Else
            lblStatus.ForeColor = Color.Black
        End If
    End Sub
    Private Sub txtKeyword_KeyUp(sender As Object, e As KeyEventArgs) Handles txtKeyword.KeyUp
        CalculateOffset()
    End Sub

    Private Sub Encryptor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'sets offset and tmpoffset to 0 and the variation to its default of 1
        offset = 0
        tmpoffset = 0
        var = 1

        'calculates the offset
        CalculateOffset()

        'runs status after loading finished with Nfo 001
        StatusStartupSuccessful()

        'on startup the colour scheme will not have been 
        'loaded therefore autoload set to false
        loadconfig = False

        'defualt colour scheme
        ComboBox1.SelectedIndex = 0

    End Sub

    Private Sub ColourSchemeChange()
        'Default theme
        If ComboBox1.SelectedIndex = 0 Then
            'backcolour of main form
            Me.BackColor = Color.Black
            Me.ForeColor = Color.Lime

            'backcolour and forecoulr of buttons
            btnEncrypt.BackColor = Color.Black
            btnEncrypt.ForeColor = Color.Lime
            btnDecrypt.BackColor = Color.Black
            btnDecrypt.ForeColor = Color.Lime
            btnAbout.BackColor = Color.Black
            btnAbout.ForeColor = Color.Lime
            btnHelp.BackColor = Color.Black
            btnHelp.ForeColor = Color.Lime
            btnVerInfo.BackColor = Color.Black
            btnVerInfo.ForeColor = Color.Lime

            'forecolour of groupboxes
            GroupBox1.ForeColor = Color.Lime
            GroupBox2.ForeColor = Color.Lime
            GroupBox3.ForeColor = Color.Lime
            GroupBox4.ForeColor = Color.Lime
            GroupBox5.ForeColor = Color.Lime
            GroupBox6.ForeColor = Color.Lime
            GroupBox7.ForeColor = Color.Lime
            GroupBox8.ForeColor = Color.Lime
            GroupBox9.ForeColor = Color.Lime
        End If

        'Classic theme
        If ComboBox1.SelectedIndex = 1 Then
            'backcolour of main form
            Me.BackColor = Color.White
            Me.ForeColor = Color.Black

            'backcolour and forecoulr of buttons
            btnEncrypt.BackColor = Color.White
            btnEncrypt.ForeColor = Color.Black
            btnDecrypt.BackColor = Color.White
            btnDecrypt.ForeColor = Color.Black
            btnAbout.BackColor = Color.White
            btnAbout.ForeColor = Color.Black
            btnHelp.BackColor = Color.White
            btnHelp.ForeColor = Color.Black
            btnVerInfo.BackColor = Color.White
            btnVerInfo.ForeColor = Color.Black

            'forecolour of groupboxes
            GroupBox1.ForeColor = Color.Black
            GroupBox2.ForeColor = Color.Black
            GroupBox3.ForeColor = Color.Black
            GroupBox4.ForeColor = Color.Black
            GroupBox5.ForeColor = Color.Black
            GroupBox6.ForeColor = Color.Black
            GroupBox7.ForeColor = Color.Black
            GroupBox8.ForeColor = Color.Black
            GroupBox9.ForeColor = Color.Black
        End If

        'Sky Blue theme
        If ComboBox1.SelectedIndex = 2 Then
            'backcolour of main form
            Me.BackColor = Color.LightSkyBlue
            Me.ForeColor = Color.MediumBlue

            'backcolour and forecoulr of buttons
            btnEncrypt.BackColor = Color.LightSkyBlue
            btnEncrypt.ForeColor = Color.MediumBlue
            btnDecrypt.BackColor = Color.LightSkyBlue
            btnDecrypt.ForeColor = Color.MediumBlue
            btnAbout.BackColor = Color.LightSkyBlue
            btnAbout.ForeColor = Color.MediumBlue
            btnHelp.BackColor = Color.LightSkyBlue
            btnHelp.ForeColor = Color.MediumBlue
            btnVerInfo.BackColor = Color.LightSkyBlue
            btnVerInfo.ForeColor = Color.MediumBlue

            'forecolour of groupboxes
            GroupBox1.ForeColor = Color.MediumBlue
            GroupBox2.ForeColor = Color.MediumBlue
            GroupBox3.ForeColor = Color.MediumBlue
            GroupBox4.ForeColor = Color.MediumBlue
            GroupBox5.ForeColor = Color.MediumBlue
            GroupBox6.ForeColor = Color.MediumBlue
            GroupBox7.ForeColor = Color.MediumBlue
            GroupBox8.ForeColor = Color.MediumBlue
            GroupBox9.ForeColor = Color.MediumBlue
        End If

        'Night Lights theme
        If ComboBox1.SelectedIndex = 3 Then
            'backcolour of main form
            Me.BackColor = Color.Black
            Me.ForeColor = Color.Yellow

            'backcolour and forecoulr of buttons
            btnEncrypt.BackColor = Color.Black
            btnEncrypt.ForeColor = Color.Yellow
            btnDecrypt.BackColor = Color.Black
            btnDecrypt.ForeColor = Color.Yellow
            btnAbout.BackColor = Color.Black
            btnAbout.ForeColor = Color.Yellow
            btnHelp.BackColor = Color.Black
            btnHelp.ForeColor = Color.Yellow
            btnVerInfo.BackColor = Color.Black
            btnVerInfo.ForeColor = Color.Yellow

            'forecolour of groupboxes
            GroupBox1.ForeColor = Color.Yellow
            GroupBox2.ForeColor = Color.Yellow
            GroupBox3.ForeColor = Color.Yellow
            GroupBox4.ForeColor = Color.Yellow
            GroupBox5.ForeColor = Color.Yellow
            GroupBox6.ForeColor = Color.Yellow
            GroupBox7.ForeColor = Color.Yellow
            GroupBox8.ForeColor = Color.Yellow
            GroupBox9.ForeColor = Color.Yellow
        End If

        'Blood Red theme
        If ComboBox1.SelectedIndex = 4 Then
            'backcolour of main form
            Me.BackColor = Color.Red
            Me.ForeColor = Color.Black

            'backcolour and forecoulr of buttons
            btnEncrypt.BackColor = Color.Red
            btnEncrypt.ForeColor = Color.Black
            btnDecrypt.BackColor = Color.Red
            btnDecrypt.ForeColor = Color.Black
            btnAbout.BackColor = Color.Red
            btnAbout.ForeColor = Color.Black
            btnHelp.BackColor = Color.Red
            btnHelp.ForeColor = Color.Black
            btnVerInfo.BackColor = Color.Red
            btnVerInfo.ForeColor = Color.Black

            'forecolour of groupboxes
            GroupBox1.ForeColor = Color.Black
            GroupBox2.ForeColor = Color.Black
            GroupBox3.ForeColor = Color.Black
            GroupBox4.ForeColor = Color.Black
            GroupBox5.ForeColor = Color.Black
            GroupBox6.ForeColor = Color.Black
            GroupBox7.ForeColor = Color.Black
            GroupBox8.ForeColor = Color.Black
            GroupBox9.ForeColor = Color.Black
        End If

        'Forest Green theme
        If ComboBox1.SelectedIndex = 5 Then
            'backcolour of main form
            Me.BackColor = Color.ForestGreen
            Me.ForeColor = Color.YellowGreen

            'backcolour and forecoulr of buttons
            btnEncrypt.BackColor = Color.ForestGreen
            btnEncrypt.ForeColor = Color.YellowGreen
            btnDecrypt.BackColor = Color.ForestGreen
            btnDecrypt.ForeColor = Color.YellowGreen
            btnAbout.BackColor = Color.ForestGreen
            btnAbout.ForeColor = Color.YellowGreen
            btnHelp.BackColor = Color.ForestGreen
            btnHelp.ForeColor = Color.YellowGreen
            btnVerInfo.BackColor = Color.ForestGreen
            btnVerInfo.ForeColor = Color.YellowGreen

            'forecolour of groupboxes
            GroupBox1.ForeColor = Color.YellowGreen
            GroupBox2.ForeColor = Color.YellowGreen
            GroupBox3.ForeColor = Color.YellowGreen
            GroupBox4.ForeColor = Color.YellowGreen
            GroupBox5.ForeColor = Color.YellowGreen
            GroupBox6.ForeColor = Color.YellowGreen
            GroupBox7.ForeColor = Color.YellowGreen
            GroupBox8.ForeColor = Color.YellowGreen
            GroupBox9.ForeColor = Color.YellowGreen
        End If

        'Electro Blue theme
        If ComboBox1.SelectedIndex = 6 Then
            'backcolour of main form
            Me.BackColor = Color.MediumBlue
            Me.ForeColor = Color.MediumAquamarine

            'backcolour and forecoulr of buttons
            btnEncrypt.BackColor = Color.MediumBlue
            btnEncrypt.ForeColor = Color.MediumAquamarine
            btnDecrypt.BackColor = Color.MediumBlue
            btnDecrypt.ForeColor = Color.MediumAquamarine
            btnAbout.BackColor = Color.MediumBlue
            btnAbout.ForeColor = Color.MediumAquamarine
            btnHelp.BackColor = Color.MediumBlue
            btnHelp.ForeColor = Color.MediumAquamarine
            btnVerInfo.BackColor = Color.MediumBlue
            btnVerInfo.ForeColor = Color.MediumAquamarine

            'forecolour of groupboxes
            GroupBox1.ForeColor = Color.MediumAquamarine
            GroupBox2.ForeColor = Color.MediumAquamarine
            GroupBox3.ForeColor = Color.MediumAquamarine
            GroupBox4.ForeColor = Color.MediumAquamarine
            GroupBox5.ForeColor = Color.MediumAquamarine
            GroupBox6.ForeColor = Color.MediumAquamarine
            GroupBox7.ForeColor = Color.MediumAquamarine
            GroupBox8.ForeColor = Color.MediumAquamarine
            GroupBox9.ForeColor = Color.MediumAquamarine
        End If

        'Pretty Pink theme
        If ComboBox1.SelectedIndex = 7 Then
            'backcolour of main form
            Me.BackColor = Color.DeepPink
            Me.ForeColor = Color.BlueViolet

            'backcolour and forecoulr of buttons
            btnEncrypt.BackColor = Color.DeepPink
            btnEncrypt.ForeColor = Color.BlueViolet
            btnDecrypt.BackColor = Color.DeepPink
            btnDecrypt.ForeColor = Color.BlueViolet
            btnAbout.BackColor = Color.DeepPink
            btnAbout.ForeColor = Color.BlueViolet
            btnHelp.BackColor = Color.DeepPink
            btnHelp.ForeColor = Color.BlueViolet
            btnVerInfo.BackColor = Color.DeepPink
            btnVerInfo.ForeColor = Color.BlueViolet

            'forecolour of groupboxes
            GroupBox1.ForeColor = Color.BlueViolet
            GroupBox2.ForeColor = Color.BlueViolet
            GroupBox3.ForeColor = Color.BlueViolet
            GroupBox4.ForeColor = Color.BlueViolet
            GroupBox5.ForeColor = Color.BlueViolet
            GroupBox6.ForeColor = Color.BlueViolet
            GroupBox7.ForeColor = Color.BlueViolet
            GroupBox8.ForeColor = Color.BlueViolet
            GroupBox9.ForeColor = Color.BlueViolet
        End If

        'Explosive Yellow theme
        If ComboBox1.SelectedIndex = 8 Then
            'backcolour of main form
            Me.BackColor = Color.Yellow
            Me.ForeColor = Color.Black

            'backcolour and forecoulr of buttons
            btnEncrypt.BackColor = Color.Yellow
            btnEncrypt.ForeColor = Color.Black
            btnDecrypt.BackColor = Color.Yellow
            btnDecrypt.ForeColor = Color.Black
            btnAbout.BackColor = Color.Yellow
            btnAbout.ForeColor = Color.Black
            btnHelp.BackColor = Color.Yellow
            btnHelp.ForeColor = Color.Black
            btnVerInfo.BackColor = Color.Yellow
            btnVerInfo.ForeColor = Color.Black

            'forecolour of groupboxes
            GroupBox1.ForeColor = Color.Black
            GroupBox2.ForeColor = Color.Black
            GroupBox3.ForeColor = Color.Black
            GroupBox4.ForeColor = Color.Black
            GroupBox5.ForeColor = Color.Black
            GroupBox6.ForeColor = Color.Black
            GroupBox7.ForeColor = Color.Black
            GroupBox8.ForeColor = Color.Black
            GroupBox9.ForeColor = Color.Black
        End If

        'Juicy Orange theme
        If ComboBox1.SelectedIndex = 9 Then
            'backcolour of main form
            Me.BackColor = Color.Orange
            Me.ForeColor = Color.Black

            'backcolour and forecoulr of buttons
            btnEncrypt.BackColor = Color.Orange
            btnEncrypt.ForeColor = Color.Black
            btnDecrypt.BackColor = Color.Orange
            btnDecrypt.ForeColor = Color.Black
            btnAbout.BackColor = Color.Orange
            btnAbout.ForeColor = Color.Black
            btnHelp.BackColor = Color.Orange
            btnHelp.ForeColor = Color.Black
            btnVerInfo.BackColor = Color.Orange
            btnVerInfo.ForeColor = Color.Black

            'forecolour of groupboxes
            GroupBox1.ForeColor = Color.Black
            GroupBox2.ForeColor = Color.Black
            GroupBox3.ForeColor = Color.Black
            GroupBox4.ForeColor = Color.Black
            GroupBox5.ForeColor = Color.Black
            GroupBox6.ForeColor = Color.Black
            GroupBox7.ForeColor = Color.Black
            GroupBox8.ForeColor = Color.Black
            GroupBox9.ForeColor = Color.Black
        End If

        'if the config has inially loaded the configs
        'if the config is changed it sets the theme to the current settings
        If loadconfig = False Then
            loadconfig = True
        Else
            StatusThemeChange()
        End If


    End Sub

    Private Sub Encrypt()

        For i = 1 To Len(txtEncrypt.Text)

            tmp = Mid(txtEncrypt.Text, i, 1)

            'adds the variation to the offset twice for each character
            'while toggling switch
            If switch = False Then
                offset = offset + var
                switch = True
            End If
            If switch = True Then
                offset = offset + var
                switch = False
            End If


            'codes past the last character wrap round to the first
            tmp = (AscW(tmp) + offset) And &HFFFF
            tmp = ChrW(tmp)
            total = total & tmp
        Next
        txtDecrypt.Text = total
    End Sub

    Private Sub Decrypt()
        For i = 1 To Len(txtDecrypt.Text)
            tmp = Mid(txtDecrypt.Text, i, 1)

            'adds the variation to the offset twice for each character
            'while toggling switch, the same way as Encrypt
            If switch = False Then
                offset = offset + var
                switch = True
            End If
            If switch = True Then
                offset = offset + var
                switch = False
            End If

            'subtracting the offset gets the encrypted
            'characters back to the original imput
            tmp = (AscW(tmp) - offset) And &HFFFF
            tmp = ChrW(tmp)
            total = total & tmp
        Next
        txtEncrypt.Text = total
    End Sub

    Private Sub btnEncrypt_Click(sender As Object, e As EventArgs) Handles btnEncrypt.Click

        'mandatory that offset is recalculated
        CalculateOffset()

        'resetting of inputted variables to default
        txtDecrypt.Text = ""
        total = ""
        tmp = ""
        switch = False

        'encrypt private sub
        Encrypt()

        If txtEncrypt.Text = "" Then
            'shows the status code in the status box
            StatusEncryptEmpty()
        Else
            StatusEncryptFinished()
        End If

    End Sub

    Private Sub btnDecrypt_Click(sender As Object, e As EventArgs) Handles btnDecrypt.Click
        'mandatory that offset is recalculated
        CalculateOffset()

        'resetting of inputted variables to default
        txtEncrypt.Text = ""
        total = ""
        tmp = ""
        switch = False

        'decrypt private sub
        Decrypt()

        If txtEncrypt.Text = "" Then
            'shows the status code in the status box
            StatusDecryptEmpty()
        Else
            StatusDecryptFinished()
        End If
    End Sub

    'colour scheme private sub stuff
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ColourSchemeChange()
    End Sub

    Private Sub btnAbout_Click(sender As Object, e As EventArgs) Handles btnAbout.Click
        About.Show()
        StatusOpenedAbout()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Help.Show()
        StatusOpenedHelp()
    End Sub

    Private Sub btnVerInfo_Click(sender As Object, e As EventArgs) Handles btnVerInfo.Click
        VersionInfo.Show()
        StatusOpenedVersionInfo()
    End Sub

End Class
End Namespace
