Namespace Encryptor
Public Class VersionInfo

    Private Sub VersionInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'shows the version of the program
        lblVersion.Text = "Encryptor" & vbCrLf & "Version " & My.Application.Info.Version.ToString()
    End Sub

End Class
End Namespace
