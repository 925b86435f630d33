Imports System.Text
Imports System.IO
Imports System.Security.Cryptography

''' <summary>
''' A single form that encrypts or decrypts one file with a password; the chosen source path
''' decides, through DesinationFile, which button is enabled and what destination path is proposed.
''' </summary>
Public Class FileEncryptorForm

    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New FileEncryptorForm)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub FileEncryptorForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' UBound returns the array's last index, so a value above 0 means at least two processes
        ' share this name, this one and another; End then stops the program.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            MsgBox("This program is already running !", MsgBoxStyle.Critical, "Fallout[File Encryptor]")
            End
        End If
        ' The form starts transparent and Opacity rises in 100 steps of 0.01; DoEvents lets each
        ' step repaint before the next one.
        Me.Opacity = 0
        Me.Show()
        Dim i As Integer
        For i = 1 To 100
            Me.Opacity = i / 100
            Application.DoEvents()
        Next
        Me.Opacity = 1
        Me.Enabled = True

    End Sub


    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        SourceFileDialog.Title = "Select Source File."
        SourceFileDialog.Filter = "Files (*.*)|*.*"

        Dim result As DialogResult = SourceFileDialog.ShowDialog()

        If result = DialogResult.OK Then
            SourceTextBox.Text = SourceFileDialog.FileName
            ' Setting SourceTextBox.Text already raises TextChanged, so DesinationFile runs twice
            ' here with the same result.
            DesinationFile()
        End If
    End Sub

    Private Sub txtSource_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SourceTextBox.TextChanged
        DesinationFile()
    End Sub

    ''' <summary>
    ''' Derives the destination from the source path and enables only the matching button:
    ''' "C:\data\a.txt" gives "C:\data\a.txt.enc" with Encrypt on, and "C:\data\a.txt.enc" gives
    ''' "C:\data\a.txt" with Decrypt on.
    ''' </summary>
    Private Sub DesinationFile()
        ' This runs on every keystroke, so partial or empty paths are expected; any error is
        ' skipped and the next statement runs.
        On Error Resume Next
        Dim fname As String
        Dim ffn As String
        Dim fpath As String
        Dim fext As String
        fname = System.IO.Path.GetFileName(SourceTextBox.Text)
        ffn = System.IO.Path.GetFileNameWithoutExtension(SourceTextBox.Text)
        fpath = System.IO.Path.GetDirectoryName(SourceTextBox.Text)
        fext = System.IO.Path.GetExtension(SourceTextBox.Text)
        ' The comparison is case-insensitive, so ".ENC" also counts as encrypted.
        If fext.ToLower = ".enc" Then
            EncryptButton.Enabled = False
            DecryptButton.Enabled = True
            DestinationTextBox.Text = fpath & "\" & ffn
        Else
            EncryptButton.Enabled = True
            DecryptButton.Enabled = False
            DestinationTextBox.Text = fpath & "\" & fname & ".enc"
        End If

    End Sub

    Private Sub btnEncrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EncryptButton.Click
        If PasswordTextBox.Text.Length = 0 Then
            MsgBox("Please enter password.")
            Exit Sub
        End If
        If SourceTextBox.Text.Length = 0 Then
            MsgBox("Click 'Browse' and choose a file to encrypt.")
            Exit Sub
        End If

        EncryptFile(PasswordTextBox.Text, SourceTextBox.Text, DestinationTextBox.Text)

    End Sub

    Private Sub btnDecrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DecryptButton.Click
        If PasswordTextBox.Text.Length = 0 Then
            MsgBox("Please enter password.")
            Exit Sub
        End If
        DecryptFile(PasswordTextBox.Text, SourceTextBox.Text, DestinationTextBox.Text)
    End Sub

    Private Sub EncryptFile(ByVal sPassword As String, ByVal sOldFilePath As String, ByVal sNewFilePath As String)
        Dim fsInput As FileStream = Nothing
        Dim fsEncrypted As FileStream = Nothing
        Try
            fsInput = New FileStream(sOldFilePath, FileMode.Open)
            fsEncrypted = New FileStream(sNewFilePath, FileMode.Create)
            Dim Cipher As RijndaelManaged = New RijndaelManaged
            Dim UE As UnicodeEncoding = New UnicodeEncoding

            ' pad the password to 8 chars (16 bytes); a longer one is hashed down to 16 bytes
            Dim key As Byte() = UE.GetBytes(sPassword.PadRight(8, "*"c))
            ' Example: "abc" becomes "abc*****", which is 16 bytes and is kept as is; "abcdefghi"
            ' gives 18 bytes and is replaced by its 16-byte MD5 digest, so the key is always 16
            ' bytes.
            If key.Length > 16 Then key = MD5.Create().ComputeHash(key)

            ' The same 16 bytes serve as both key and IV; DecryptFile builds them the same way,
            ' which is what lets it reverse this output.
            Dim encryptor As ICryptoTransform = Cipher.CreateEncryptor(key, key)
            Dim encryptStream As CryptoStream = New CryptoStream(fsEncrypted, encryptor, CryptoStreamMode.Write)

            Dim bytebuffer As Integer
            bytebuffer = fsInput.ReadByte()

            ' Copies one byte at a time; ReadByte returns -1 only at end of file.
            Do While -1 <> bytebuffer
                encryptStream.WriteByte(CType(bytebuffer, Byte))
                bytebuffer = fsInput.ReadByte()
            Loop
            fsInput.Close()
            ' Closing the CryptoStream writes the final padded block, so under the default PKCS7
            ' padding a 20-byte file becomes 32 bytes and a 32-byte file becomes 48; it also
            ' closes fsEncrypted, so the next Close has no further effect.
            encryptStream.Close()
            fsEncrypted.Close()
        Catch ex As Exception
            If fsInput IsNot Nothing Then fsInput.Close()
            If fsEncrypted IsNot Nothing Then fsEncrypted.Close()
            MsgBox("Your source file was not encrypted... " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        EncryptButton.Enabled = False
        DecryptButton.Enabled = False
        Dim tempfile As String
        ' The destination is captured before clearing because emptying SourceTextBox raises
        ' TextChanged, and DesinationFile then rewrites the destination box.
        tempfile = DestinationTextBox.Text
        SourceTextBox.Text = ""
        DestinationTextBox.Text = ""
        PasswordTextBox.Text = ""
        MsgBox("Your source file was encrypted to... " & tempfile, MsgBoxStyle.Information)

    End Sub

    Private Sub DecryptFile(ByVal sPassword As String, ByVal sOldFilePath As String, ByVal sNewFilePath As String)
        Dim fsread As FileStream = Nothing
        Dim fswrite As FileStream = Nothing
        ' decrypt into a temporary file, so a wrong password leaves an existing destination as it was
        Dim sTempFilePath As String = Path.GetTempFileName()
        Try
            Dim Cipher As RijndaelManaged = New RijndaelManaged
            Dim UE As UnicodeEncoding = New UnicodeEncoding

            ' Pad the password to 8 chars (16 bytes); a longer one is hashed down to 16 bytes
            Dim key As Byte() = UE.GetBytes(sPassword.PadRight(8, "*"c))
            If key.Length > 16 Then key = MD5.Create().ComputeHash(key)

            fsread = New FileStream(sOldFilePath, FileMode.Open)
            fswrite = New FileStream(sTempFilePath, FileMode.Create)
            Dim decryptor As ICryptoTransform = Cipher.CreateDecryptor(key, key)
            Dim cryptostreamDecr As CryptoStream = New CryptoStream(fsread, decryptor, CryptoStreamMode.Read)
            Dim bytebuffer As Integer
            ' A wrong password usually fails the padding check on the last block, which throws
            ' here and sends control to the Catch.
            bytebuffer = cryptostreamDecr.ReadByte()

            Do While -1 <> bytebuffer
                fswrite.WriteByte(CType(bytebuffer, Byte))
                bytebuffer = cryptostreamDecr.ReadByte()
            Loop
            ' The temporary file must be closed before File.Copy reads it; closing the
            ' CryptoStream also closes fsread.
            fswrite.Close()
            cryptostreamDecr.Close()
            fsread.Close()
            ' Any existing destination is overwritten only after the whole file has decrypted.
            File.Copy(sTempFilePath, sNewFilePath, True)
            File.Delete(sTempFilePath)
        Catch ex As Exception
            If fsread IsNot Nothing Then fsread.Close()
            If fswrite IsNot Nothing Then fswrite.Close()
            ' Removes the partly written temporary file after a failed decryption.
            File.Delete(sTempFilePath)
            MsgBox("Your source file was not decrypted... " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        EncryptButton.Enabled = False
        DecryptButton.Enabled = False
        Dim tempfile As String
        ' The destination is captured before clearing, as in EncryptFile and for the same reason.
        tempfile = DestinationTextBox.Text
        SourceTextBox.Text = ""
        DestinationTextBox.Text = ""
        PasswordTextBox.Text = ""
        MsgBox("Your source file was decrypted to... " & tempfile, MsgBoxStyle.Information)
    End Sub


    Private Sub clearbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        ' Clearing the source raises TextChanged first, so DesinationFile runs before the
        ' destination is emptied on the next line.
        SourceTextBox.Text = ""
        DestinationTextBox.Text = ""
        PasswordTextBox.Text = ""
    End Sub
End Class
