Namespace Encryptor
''' <summary>
''' Declares the About window's class; this declaration adds no members.
''' </summary>
Public Class About

End Class
End Namespace
