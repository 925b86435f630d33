Namespace Encryptor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Encryptor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtEncrypt = New System.Windows.Forms.TextBox()
        Me.txtDecrypt = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.lblOffset = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtKeyword = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rdb2Offset = New System.Windows.Forms.RadioButton()
        Me.rdb1Offset = New System.Windows.Forms.RadioButton()
        Me.rdb0Offset = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnDecrypt = New System.Windows.Forms.Button()
        Me.btnEncrypt = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.btnVerInfo = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnAbout = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtEncrypt
        '
        Me.txtEncrypt.Location = New System.Drawing.Point(6, 48)
        Me.txtEncrypt.Multiline = True
        Me.txtEncrypt.Name = "txtEncrypt"
        Me.txtEncrypt.Size = New System.Drawing.Size(200, 246)
        Me.txtEncrypt.TabIndex = 0
        '
        'txtDecrypt
        '
        Me.txtDecrypt.Location = New System.Drawing.Point(250, 48)
        Me.txtDecrypt.Multiline = True
        Me.txtDecrypt.Name = "txtDecrypt"
        Me.txtDecrypt.Size = New System.Drawing.Size(200, 246)
        Me.txtDecrypt.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtEncrypt)
        Me.GroupBox1.Controls.Add(Me.txtDecrypt)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Lime
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(456, 300)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Encrypt / Decrypt"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(212, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 254)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "<- -> <- -> <- -> <- -> <- ->"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(287, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 25)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "DECRYPT"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(46, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 25)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ENCRYPT"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox8)
        Me.GroupBox2.Controls.Add(Me.GroupBox7)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Lime
        Me.GroupBox2.Location = New System.Drawing.Point(12, 319)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(300, 127)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Settings"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.ComboBox1)
        Me.GroupBox8.ForeColor = System.Drawing.Color.Lime
        Me.GroupBox8.Location = New System.Drawing.Point(113, 71)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(120, 45)
        Me.GroupBox8.TabIndex = 8
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Colour Scheme"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.DropDownWidth = 106
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Default", "Classic", "Sky Blue", "Night Lights", "Blood Red", "Forest Green", "Electro Blue", "Pretty Pink", "Explosive Yellow", "Juicy Orange"})
        Me.ComboBox1.Location = New System.Drawing.Point(7, 18)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(107, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lblOffset)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Lime
        Me.GroupBox7.Location = New System.Drawing.Point(239, 72)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(55, 44)
        Me.GroupBox7.TabIndex = 7
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Offset"
        '
        'lblOffset
        '
        Me.lblOffset.AutoSize = True
        Me.lblOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffset.Location = New System.Drawing.Point(16, 16)
        Me.lblOffset.Name = "lblOffset"
        Me.lblOffset.Size = New System.Drawing.Size(18, 20)
        Me.lblOffset.TabIndex = 0
        Me.lblOffset.Text = "0"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtKeyword)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Lime
        Me.GroupBox5.Location = New System.Drawing.Point(113, 20)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(181, 45)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Keyword"
        '
        'txtKeyword
        '
        Me.txtKeyword.Location = New System.Drawing.Point(7, 17)
        Me.txtKeyword.Name = "txtKeyword"
        Me.txtKeyword.Size = New System.Drawing.Size(168, 20)
        Me.txtKeyword.TabIndex = 0
        Me.txtKeyword.Text = "AAJ"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rdb2Offset)
        Me.GroupBox4.Controls.Add(Me.rdb1Offset)
        Me.GroupBox4.Controls.Add(Me.rdb0Offset)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Lime
        Me.GroupBox4.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(100, 97)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Variation"
        '
        'rdb2Offset
        '
        Me.rdb2Offset.AutoSize = True
        Me.rdb2Offset.Location = New System.Drawing.Point(8, 70)
        Me.rdb2Offset.Name = "rdb2Offset"
        Me.rdb2Offset.Size = New System.Drawing.Size(60, 17)
        Me.rdb2Offset.TabIndex = 0
        Me.rdb2Offset.Text = "2 offset"
        Me.rdb2Offset.UseVisualStyleBackColor = True
        '
        'rdb1Offset
        '
        Me.rdb1Offset.AutoSize = True
        Me.rdb1Offset.Checked = True
        Me.rdb1Offset.Location = New System.Drawing.Point(8, 47)
        Me.rdb1Offset.Name = "rdb1Offset"
        Me.rdb1Offset.Size = New System.Drawing.Size(60, 17)
        Me.rdb1Offset.TabIndex = 1
        Me.rdb1Offset.TabStop = True
        Me.rdb1Offset.Text = "1 offset"
        Me.rdb1Offset.UseVisualStyleBackColor = True
        '
        'rdb0Offset
        '
        Me.rdb0Offset.AutoSize = True
        Me.rdb0Offset.Location = New System.Drawing.Point(8, 24)
        Me.rdb0Offset.Name = "rdb0Offset"
        Me.rdb0Offset.Size = New System.Drawing.Size(63, 17)
        Me.rdb0Offset.TabIndex = 2
        Me.rdb0Offset.Text = " 0 offset"
        Me.rdb0Offset.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblStatus)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Lime
        Me.GroupBox6.Location = New System.Drawing.Point(12, 452)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(253, 45)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Status"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Gray
        Me.lblStatus.Location = New System.Drawing.Point(6, 17)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(78, 20)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "Loading..."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnDecrypt)
        Me.GroupBox3.Controls.Add(Me.btnEncrypt)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Lime
        Me.GroupBox3.Location = New System.Drawing.Point(319, 319)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(143, 127)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Initiate"
        '
        'btnDecrypt
        '
        Me.btnDecrypt.BackColor = System.Drawing.Color.Black
        Me.btnDecrypt.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDecrypt.Location = New System.Drawing.Point(6, 71)
        Me.btnDecrypt.Name = "btnDecrypt"
        Me.btnDecrypt.Size = New System.Drawing.Size(130, 45)
        Me.btnDecrypt.TabIndex = 1
        Me.btnDecrypt.Text = "Decrpyt"
        Me.btnDecrypt.UseVisualStyleBackColor = False
        '
        'btnEncrypt
        '
        Me.btnEncrypt.BackColor = System.Drawing.Color.Black
        Me.btnEncrypt.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEncrypt.Location = New System.Drawing.Point(7, 20)
        Me.btnEncrypt.Name = "btnEncrypt"
        Me.btnEncrypt.Size = New System.Drawing.Size(130, 45)
        Me.btnEncrypt.TabIndex = 0
        Me.btnEncrypt.Text = "Encrpyt"
        Me.btnEncrypt.UseVisualStyleBackColor = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.btnVerInfo)
        Me.GroupBox9.Controls.Add(Me.btnHelp)
        Me.GroupBox9.Controls.Add(Me.btnAbout)
        Me.GroupBox9.ForeColor = System.Drawing.Color.Lime
        Me.GroupBox9.Location = New System.Drawing.Point(271, 452)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(191, 44)
        Me.GroupBox9.TabIndex = 7
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Other"
        '
        'btnVerInfo
        '
        Me.btnVerInfo.BackColor = System.Drawing.Color.Black
        Me.btnVerInfo.Location = New System.Drawing.Point(113, 15)
        Me.btnVerInfo.Name = "btnVerInfo"
        Me.btnVerInfo.Size = New System.Drawing.Size(71, 23)
        Me.btnVerInfo.TabIndex = 2
        Me.btnVerInfo.Text = "Version Info"
        Me.btnVerInfo.UseVisualStyleBackColor = False
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.Color.Black
        Me.btnHelp.Location = New System.Drawing.Point(62, 15)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(45, 23)
        Me.btnHelp.TabIndex = 1
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'btnAbout
        '
        Me.btnAbout.BackColor = System.Drawing.Color.Black
        Me.btnAbout.Location = New System.Drawing.Point(6, 15)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(51, 23)
        Me.btnAbout.TabIndex = 0
        Me.btnAbout.Text = "About"
        Me.btnAbout.UseVisualStyleBackColor = False
        '
        'Encryptor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(480, 508)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.ForeColor = System.Drawing.Color.Lime
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Encryptor"
        Me.ShowIcon = False
        Me.Text = "Encryptor"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtEncrypt As System.Windows.Forms.TextBox
    Friend WithEvents txtDecrypt As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnEncrypt As System.Windows.Forms.Button
    Friend WithEvents rdb0Offset As System.Windows.Forms.RadioButton
    Friend WithEvents rdb1Offset As System.Windows.Forms.RadioButton
    Friend WithEvents rdb2Offset As System.Windows.Forms.RadioButton
    Friend WithEvents btnDecrypt As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtKeyword As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents lblOffset As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents btnVerInfo As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button

End Class
End Namespace
