''' <summary>
''' Tests the file encryption form by filling its source and password boxes, clicking its buttons
''' and reading the message box each click raises. Each instance works in its own temporary folder
''' named by a new GUID, which Dispose deletes with everything in it after closing the form. Source
''' always writes plain.txt there, so a later call overwrites earlier content, which the failure
''' test relies on. Encrypt and Decrypt hand the click to ClickThroughModal, which closes the modal
''' box from a timer and returns its text.
''' </summary>
Public Class FileEncryptorFormTests
    Implements IDisposable

    Private ReadOnly form As New FileEncryptorForm()
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' The form ends a second copy of its process name, and the C# tests' host has the same name.
        Do While Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1
            ' Waits in 100 ms steps until only this process is left, and only then shows the form.
            Threading.Thread.Sleep(100)
        Loop
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        Directory.Delete(folder, True)
    End Sub

    Private Function Box(name As String) As TextBox
        Return Find(Of TextBox)(form, name)
    End Function

    Private Function Button(name As String) As Button
        Return Find(Of Button)(form, name)
    End Function

    Private Function Source(content As String) As String
        Dim file As String = Path.Combine(folder, "plain.txt")
        System.IO.File.WriteAllText(file, content)
        Return file
    End Function

    Private Function Encrypt(file As String, password As String) As String
        Box("txtSource").Text = file
        Box("txtPassword").Text = password
        ' The click raises a modal message box, so it goes through ClickThroughModal; a plain
        ' click would wait on that box forever.
        Return ClickThroughModal(Button("btnEncrypt"))
    End Function

    Private Function Decrypt(file As String, password As String) As String
        Box("txtSource").Text = file
        Box("txtPassword").Text = password
        Return ClickThroughModal(Button("btnDecrypt"))
    End Function

    <Fact>
    Public Sub StartFadesInEnabled()
        ' After showing, the form must be enabled and fully opaque, the end state of its fade-in.
        Assert.True(form.Enabled)
        Assert.Equal(1.0, form.Opacity)
    End Sub

    <Fact>
    Public Sub TypedSourceNamesTheDestinationAndItsButton()
        Box("txtSource").Text = Path.Combine(folder, "a.txt")
        ' A plain source names a destination with .enc appended and enables only Encrypt.
        Assert.Equal(folder & "\a.txt.enc", Box("txtDestination").Text)
        Assert.True(Button("btnEncrypt").Enabled)
        Assert.False(Button("btnDecrypt").Enabled)

        ' An upper-case .ENC suffix is still recognised: it is stripped for the destination and
        ' only Decrypt is enabled.
        Box("txtSource").Text = Path.Combine(folder, "a.txt.ENC")
        Assert.Equal(folder & "\a.txt", Box("txtDestination").Text)
        Assert.False(Button("btnEncrypt").Enabled)
        Assert.True(Button("btnDecrypt").Enabled)
    End Sub

    <Fact>
    Public Sub BrowseTakesTheChosenFile()
        Dim file As String = Source("x")
        ' Mono's file dialog can open on the desktop folder, and refuses typed paths where that folder is missing.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        ClickThroughModal(Button("btnBrowse"),
            Sub(dialog)
                ' Types the path into the dialog's focused control and accepts, as a person
                ' choosing the file would.
                dialog.ActiveControl.Text = file
                dialog.AcceptButton.PerformClick()
            End Sub)
        Assert.Equal(file, Box("txtSource").Text)
        ' Separators are unified because the form joins the destination with a backslash while the
        ' temporary path uses the platform's own separator.
        Assert.Equal(file & ".enc", Box("txtDestination").Text.Replace("\", "/"))
    End Sub

    <Fact>
    Public Sub EncryptWritesTheCipherAndClearsTheFields()
        Dim message As String = Encrypt(Source("hello world"), "secret")

        Assert.Equal("Your source file was encrypted to... " & folder & "\plain.txt.enc", message)
        ' The encrypted file, printed as hex without dashes, must equal this fixed 16-byte value,
        ' so the same text and password give the same bytes every run.
        Assert.Equal("7B529C80486D9CD093E03BE40FAD3942", BitConverter.ToString(System.IO.File.ReadAllBytes(Path.Combine(folder, "plain.txt.enc"))).Replace("-", ""))
        ' Joining the three boxes gives an empty string only if each one was cleared after
        ' success.
        Assert.Equal("", Box("txtSource").Text & Box("txtDestination").Text & Box("txtPassword").Text)
    End Sub

    <Fact>
    Public Sub DecryptGivesTheOriginalBack()
        Dim plain As String = Source("hello world")
        Encrypt(plain, "secret")
        ' Removing the plain file makes sure the text read back below was written by the
        ' decryption.
        System.IO.File.Delete(plain)

        Dim message As String = Decrypt(plain & ".enc", "secret")

        Assert.Equal("Your source file was decrypted to... " & folder & "\plain.txt", message)
        Assert.Equal("hello world", System.IO.File.ReadAllText(plain))
    End Sub

    <Fact>
    Public Sub FailuresAreReportedAndKeepTheDestination()
        ' A source that does not exist gives the "not encrypted" message instead of an exception.
        Assert.StartsWith("Your source file was not encrypted", Encrypt(Path.Combine(folder, "missing.txt"), "secret"))

        Dim plain As String = Source("hello world")
        Encrypt(plain, "secret")
        ' Overwrites plain.txt, the coming destination, so the next check shows a failed
        ' decryption leaves it untouched.
        Source("kept")
        Assert.StartsWith("Your source file was not decrypted", Decrypt(plain & ".enc", "wrong"))
        Assert.Equal("kept", System.IO.File.ReadAllText(plain))
        ' The right password then replaces the kept content with the original text.
        Decrypt(plain & ".enc", "secret")
        Assert.Equal("hello world", System.IO.File.ReadAllText(plain))
    End Sub

    <Fact>
    Public Sub PasswordsLongerThanEightCharactersRoundTrip()
        ' Nine and twelve characters, both past eight, must each round-trip to the same text.
        For Each password As String In {"123456789", "123456789012"}
            Dim plain As String = Source("some text to keep")
            Encrypt(plain, password)
            ' The cipher file must differ from the plain text, so a run that wrote the input
            ' unchanged fails here.
            Assert.NotEqual("some text to keep", System.IO.File.ReadAllText(plain & ".enc"))
            System.IO.File.Delete(plain)
            Decrypt(plain & ".enc", password)
            Assert.Equal("some text to keep", System.IO.File.ReadAllText(plain))
        Next
    End Sub

    <Fact>
    Public Sub EmptyPasswordOrSourceIsRefused()
        Box("txtSource").Text = Source("x")
        ' The password box starts empty, so either button refuses with the same prompt.
        Assert.Equal("Please enter password.", ClickThroughModal(Button("btnEncrypt")))
        ' A name ending in .enc switches the enabled button to Decrypt for the second check.
        Box("txtSource").Text = Path.Combine(folder, "plain.txt.enc")
        Assert.Equal("Please enter password.", ClickThroughModal(Button("btnDecrypt")))

        Box("txtSource").Text = ""
        Box("txtPassword").Text = "secret"
        ' Forced on so the click reaches the form's empty-source check whatever state the blank
        ' source left the button in.
        Button("btnEncrypt").Enabled = True
        Assert.Equal("Click 'Browse' and choose a file to encrypt.", ClickThroughModal(Button("btnEncrypt")))
        ' No cipher file may appear after the refusal.
        Assert.False(System.IO.File.Exists(Path.Combine(folder, "plain.txt.enc")))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheFields()
        Box("txtSource").Text = Source("x")
        Box("txtPassword").Text = "secret"
        ' Clear must also empty the destination that the typed source filled in.
        Button("clearbtn").PerformClick()
        Assert.Equal("", Box("txtSource").Text & Box("txtDestination").Text & Box("txtPassword").Text)
    End Sub
End Class
