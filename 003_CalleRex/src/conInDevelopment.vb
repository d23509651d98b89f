''' <summary>
''' Declares conInDevelopment, which has no members or behaviour of its own.
''' </summary>
Public Class conInDevelopment

End Class
