Partial Class FileEncryptorForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SourceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SourceLabel As System.Windows.Forms.Label
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents EncryptButton As System.Windows.Forms.Button
    Friend WithEvents DecryptButton As System.Windows.Forms.Button
    Friend WithEvents SourceFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents DestinationLabel As System.Windows.Forms.Label
    Friend WithEvents DestinationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ClearButton As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FileEncryptorForm))
        Me.SourceTextBox = New System.Windows.Forms.TextBox
        Me.SourceLabel = New System.Windows.Forms.Label
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.EncryptButton = New System.Windows.Forms.Button
        Me.DecryptButton = New System.Windows.Forms.Button
        Me.SourceFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.PasswordTextBox = New System.Windows.Forms.TextBox
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.DestinationTextBox = New System.Windows.Forms.TextBox
        Me.DestinationLabel = New System.Windows.Forms.Label
        Me.ClearButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'SourceTextBox
        '
        Me.SourceTextBox.Location = New System.Drawing.Point(88, 16)
        Me.SourceTextBox.Name = "txtSource"
        Me.SourceTextBox.Size = New System.Drawing.Size(320, 20)
        Me.SourceTextBox.TabIndex = 0
        Me.SourceTextBox.Text = ""
        '
        'SourceLabel
        '
        Me.SourceLabel.Location = New System.Drawing.Point(8, 16)
        Me.SourceLabel.Name = "lblFile"
        Me.SourceLabel.Size = New System.Drawing.Size(64, 16)
        Me.SourceLabel.TabIndex = 1
        Me.SourceLabel.Text = "Source File"
        '
        'BrowseButton
        '
        Me.BrowseButton.BackColor = System.Drawing.SystemColors.Control
        Me.BrowseButton.Location = New System.Drawing.Point(416, 16)
        Me.BrowseButton.Name = "btnBrowse"
        Me.BrowseButton.Size = New System.Drawing.Size(80, 23)
        Me.BrowseButton.TabIndex = 2
        Me.BrowseButton.Text = "Browse..."
        '
        'EncryptButton
        '
        Me.EncryptButton.BackColor = System.Drawing.SystemColors.Control
        Me.EncryptButton.Enabled = False
        Me.EncryptButton.Location = New System.Drawing.Point(88, 108)
        Me.EncryptButton.Name = "btnEncrypt"
        Me.EncryptButton.Size = New System.Drawing.Size(136, 23)
        Me.EncryptButton.TabIndex = 3
        Me.EncryptButton.Text = "Encrypt"
        '
        'DecryptButton
        '
        Me.DecryptButton.BackColor = System.Drawing.SystemColors.Control
        Me.DecryptButton.Enabled = False
        Me.DecryptButton.Location = New System.Drawing.Point(272, 108)
        Me.DecryptButton.Name = "btnDecrypt"
        Me.DecryptButton.Size = New System.Drawing.Size(136, 23)
        Me.DecryptButton.TabIndex = 4
        Me.DecryptButton.Text = "Decrypt"
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.Location = New System.Drawing.Point(88, 80)
        Me.PasswordTextBox.Name = "txtPassword"
        Me.PasswordTextBox.Size = New System.Drawing.Size(320, 20)
        Me.PasswordTextBox.TabIndex = 6
        Me.PasswordTextBox.Text = ""
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Location = New System.Drawing.Point(8, 80)
        Me.PasswordLabel.Name = "Label1"
        Me.PasswordLabel.Size = New System.Drawing.Size(56, 23)
        Me.PasswordLabel.TabIndex = 7
        Me.PasswordLabel.Text = "Password"
        '
        'DestinationTextBox
        '
        Me.DestinationTextBox.Location = New System.Drawing.Point(88, 48)
        Me.DestinationTextBox.Name = "txtDestination"
        Me.DestinationTextBox.Size = New System.Drawing.Size(320, 20)
        Me.DestinationTextBox.TabIndex = 8
        Me.DestinationTextBox.Text = ""
        '
        'DestinationLabel
        '
        Me.DestinationLabel.Location = New System.Drawing.Point(8, 48)
        Me.DestinationLabel.Name = "Label2"
        Me.DestinationLabel.Size = New System.Drawing.Size(64, 32)
        Me.DestinationLabel.TabIndex = 9
        Me.DestinationLabel.Text = "Destination File"
        '
        'ClearButton
        '
        Me.ClearButton.BackColor = System.Drawing.SystemColors.Control
        Me.ClearButton.Location = New System.Drawing.Point(448, 114)
        Me.ClearButton.Name = "clearbtn"
        Me.ClearButton.Size = New System.Drawing.Size(48, 23)
        Me.ClearButton.TabIndex = 10
        Me.ClearButton.Text = "Clear"
        '
        'Encrpter
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(255, Byte))
        Me.ClientSize = New System.Drawing.Size(504, 141)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.DestinationLabel)
        Me.Controls.Add(Me.DestinationTextBox)
        Me.Controls.Add(Me.PasswordTextBox)
        Me.Controls.Add(Me.SourceTextBox)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.DecryptButton)
        Me.Controls.Add(Me.EncryptButton)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.SourceLabel)
        Me.Enabled = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Encrpter"
        Me.Opacity = 0
        Me.Text = "Encrypt/Decrypt File"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
