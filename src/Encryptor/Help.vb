Namespace Encryptor
''' <summary>
''' Declares the Help window's class; this declaration adds no members.
''' </summary>
Public Class Help

End Class
End Namespace
