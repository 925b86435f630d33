Namespace My

    ' Starts the program with the Encryptor form as its main window.
    Partial Friend Class MyApplication

        Public Sub New()
            Me.EnableVisualStyles = True
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Encryptor.Encryptor
        End Sub
    End Class
End Namespace
