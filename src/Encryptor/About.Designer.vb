Namespace Encryptor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Me.lblAbout = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblAbout
        '
        Me.lblAbout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAbout.Location = New System.Drawing.Point(0, 0)
        Me.lblAbout.Name = "lblAbout"
        Me.lblAbout.Padding = New System.Windows.Forms.Padding(10)
        Me.lblAbout.Size = New System.Drawing.Size(360, 100)
        Me.lblAbout.TabIndex = 0
        Me.lblAbout.Text = "Encryptor" & vbCrLf & vbCrLf & "Encrypts and decrypts text by shifting every character by an offset worked out from a keyword."
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 100)
        Me.Controls.Add(Me.lblAbout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "About"
        Me.Text = "About Encryptor"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblAbout As System.Windows.Forms.Label
End Class
End Namespace
