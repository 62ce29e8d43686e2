''' <summary>
''' Declares a class whose body holds no members or behaviour.
''' </summary>
Public Class WaitOperation

End Class
