Namespace Encryptor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help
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
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblHelp
        '
        Me.lblHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Padding = New System.Windows.Forms.Padding(10)
        Me.lblHelp.Size = New System.Drawing.Size(360, 200)
        Me.lblHelp.TabIndex = 0
        Me.lblHelp.Text = "Keyword: the average character code of the keyword is the offset; a blank keyword gives an offset of 1." & vbCrLf & vbCrLf & "Variation: 0, 1 or 2 is added to the offset twice for every character." & vbCrLf & vbCrLf & "Colour Scheme: pick one of the ten schemes from the list." & vbCrLf & vbCrLf & "Encrypt: the text in the left box is encrypted into the right box." & vbCrLf & "Decrypt: the text in the right box is decrypted into the left box."
        '
        'Help
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 200)
        Me.Controls.Add(Me.lblHelp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Help"
        Me.Text = "Help"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblHelp As System.Windows.Forms.Label
End Class
End Namespace
