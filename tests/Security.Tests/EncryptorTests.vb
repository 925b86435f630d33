''' <summary>
''' Drives the text Encryptor form the way a user would, finding its controls by name with
''' FormDriver's Find and checking the output box and status label after each click. Every test gets
''' a fresh form, shown when the class is built and closed in Dispose. Encrypt types into
''' txtEncrypt, clicks btnEncrypt and reads txtDecrypt, while Decrypt runs the other way, so a round
''' trip is Decrypt(Encrypt(text)). Expected cipher text is written as sums of character codes so
''' each shift is visible: with default settings 'H' (72) moves by 70 and 'i' (105) by 72.
''' </summary>
Public Class EncryptorTests
    Implements IDisposable

    ''' <summary>
    ''' Built with the test class, so each test starts from the form's default offset, variation and
    ''' theme.
    ''' </summary>
    Private ReadOnly form As New Global.Encryptor.Encryptor()

    Public Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
    End Sub

    Private Function Box(name As String) As TextBox
        Return Find(Of TextBox)(form, name)
    End Function

    Private Function Status() As String
        Return Find(Of Label)(form, "lblStatus").Text
    End Function

    Private Function Encrypt(text As String) As String
        Box("txtEncrypt").Text = text
        Find(Of Button)(form, "btnEncrypt").PerformClick()
        Return Box("txtDecrypt").Text
    End Function

    Private Function Decrypt(text As String) As String
        Box("txtDecrypt").Text = text
        Find(Of Button)(form, "btnDecrypt").PerformClick()
        Return Box("txtEncrypt").Text
    End Function

    <Fact>
    Public Sub StartShowsTheEncryptorThroughMyApplication()
        Dim started As String = Nothing
        ' Polls every 200 ms for the window the program's own start-up opens; the tick can fire
        ' because the started program pumps messages on this same thread.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    ' The test's own form is already open, so it is skipped to catch only the
                    ' newly started window.
                    If TypeOf open Is Global.Encryptor.Encryptor AndAlso open IsNot form Then
                        timer.Stop()
                        ' Offset, status, selected theme name and back colour are joined into one
                        ' string so a single assertion checks the whole start-up state.
                        started = Find(Of Label)(open, "lblOffset").Text & " " & Find(Of Label)(open, "lblStatus").Text & " " & Find(Of ComboBox)(open, "ComboBox1").Text & " " & open.BackColor.Name
                        ' Closing the started window ends its message loop, which is what lets the
                        ' entry point call below return.
                        open.Close()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        ' Runs the program's entry point with an empty argument array; it blocks until the timer
        ' above closes the window.
        GetType(Global.Encryptor.Encryptor).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        timer.Dispose()
        Assert.Equal("68 NFO 001: Startup Successful Default Black", started)
    End Sub

    <Fact>
    Public Sub EncryptShiftsEveryCharacter()
        ' Position 1 shifts by 68 + 2 and position 2 by 68 + 4, so 'H' becomes 142 and 'i' becomes
        ' 177.
        Assert.Equal(ChrW(72 + 70) & ChrW(105 + 72), Encrypt("Hi"))
        Assert.Equal("NFO 002: Encryption Successful", Status())

        ' Empty input leaves the output empty and sets a warning instead of the success status.
        Assert.Equal("", Encrypt(""))
        Assert.Equal("WRN 091: Nothing to Encrypt", Status())
    End Sub

    <Fact>
    Public Sub DecryptGivesTheTextBack()
        Assert.Equal("Hi", Decrypt(ChrW(72 + 70) & ChrW(105 + 72)))
        Assert.Equal("NFO 003: Decryption Successful", Status())

        Assert.Equal("", Decrypt(""))
        Assert.Equal("WRN 092: Nothing to Decrypt", Status())
    End Sub

    <Fact>
    Public Sub LongTextsComeBackUnchanged()
        ' Over 17,000 characters with spaces and punctuation, run under the largest variation,
        ' must survive the round trip unchanged.
        Dim text As String = New String("z"c, 17000) & " and the rest ~ of it"
        Find(Of RadioButton)(form, "rdb2Offset").PerformClick()
        Assert.Equal(text, Decrypt(Encrypt(text)))
    End Sub

    <Fact>
    Public Sub KeywordSetsTheOffset()
        ' Keyword "BD" makes the offset 67, so 'A' at position 1 becomes 65 + 67 + 2 = 134.
        Box("txtKeyword").Text = "BD"
        Assert.Equal(ChrW(65 + 67 + 2), Encrypt("A"))
        Assert.Equal("67", Find(Of Label)(form, "lblOffset").Text)
    End Sub

    <Fact>
    Public Sub BlankKeywordGivesOffsetOneAndAnError()
        Box("txtKeyword").Text = ""
        ' Setting Text raises no key event, so the protected OnKeyUp is invoked by reflection as
        ' if Backspace had been released in the keyword box.
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box("txtKeyword"), {New KeyEventArgs(Keys.Back)})
        Assert.Equal("ERR 901: Keyword Blank", Status())
        ' A blank keyword falls back to offset 1, so 'A' becomes 65 + 1 + 2 = 68.
        Assert.Equal(ChrW(65 + 1 + 2), Encrypt("A"))
    End Sub

    <Fact>
    Public Sub VariationChangesTheCipher()
        For Each variation As Integer In {0, 1, 2}
            Find(Of RadioButton)(form, "rdb" & variation & "Offset").PerformClick()
            Assert.Equal("NFO 005: Offset Changed", Status())
            ' Position n moves by 68 + 2·n·variation: for variation 2, 'A' gives 65 + 68 + 4 = 137
            ' and 'B' gives 66 + 68 + 8 = 142.
            Assert.Equal(ChrW(65 + 68 + 2 * variation) & ChrW(66 + 68 + 4 * variation), Encrypt("AB"))
        Next
    End Sub

    <Fact>
    Public Sub EachColourSchemeSetsItsColours()
        Dim schemes As Color()() = {
            New Color() {Color.White, Color.Black}, New Color() {Color.LightSkyBlue, Color.MediumBlue},
            New Color() {Color.Black, Color.Yellow}, New Color() {Color.Red, Color.Black},
            New Color() {Color.ForestGreen, Color.YellowGreen}, New Color() {Color.MediumBlue, Color.MediumAquamarine},
            New Color() {Color.DeepPink, Color.BlueViolet}, New Color() {Color.Yellow, Color.Black},
            New Color() {Color.Orange, Color.Black}, New Color() {Color.Black, Color.Lime}}
        For i As Integer = 0 To 9
            ' Index (i + 1) Mod 10 pairs scheme i with combo entry i + 1, so entry 0, the default,
            ' gets the last scheme, black on lime.
            Find(Of ComboBox)(form, "ComboBox1").SelectedIndex = (i + 1) Mod 10
            Assert.Equal(schemes(i)(0), form.BackColor)
            Assert.Equal(schemes(i)(1), form.ForeColor)
            Assert.Equal(schemes(i)(0), Find(Of Button)(form, "btnAbout").BackColor)
            Assert.Equal(schemes(i)(1), Find(Of GroupBox)(form, "GroupBox9").ForeColor)
            Assert.Equal("NFO 004: Theme Changed", Status())
            ' Status text turns white on black or medium blue backgrounds and black on every other
            ' one.
            Assert.Equal(If(schemes(i)(0) = Color.Black OrElse schemes(i)(0) = Color.MediumBlue, Color.White, Color.Black), Find(Of Label)(form, "lblStatus").ForeColor)
        Next
    End Sub

    <Fact>
    Public Sub AboutHelpAndVersionInfoOpenTheirWindows()
        For Each window As String() In {
                New String() {"btnAbout", "About", "NFO 006: Opened About"},
                New String() {"btnHelp", "Help", "NFO 007: Opened Help"},
                New String() {"btnVerInfo", "VersionInfo", "NFO 008: Opened Version Info"}}
            Find(Of Button)(form, window(0)).PerformClick()
            ' OpenForms finds the window by its Name, which here matches the class name.
            Dim opened As Form = Application.OpenForms(window(1))
            Assert.True(opened.Visible)
            Assert.Equal(window(2), Status())
            ' Closed before the next button so each lookup finds the window that button just
            ' opened.
            opened.Close()
        Next
        Find(Of Button)(form, "btnVerInfo").PerformClick()
        ' Reads the first control, the label filled on load, expecting the program name, a line
        ' break and assembly version 1.0.0.0.
        Assert.Equal("Encryptor" & vbCrLf & "Version 1.0.0.0", Application.OpenForms("VersionInfo").Controls(0).Text)
        Application.OpenForms("VersionInfo").Close()
    End Sub
End Class
