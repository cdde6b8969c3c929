''' <summary>
''' Declares no members, so instances carry no state or behaviour of their own.
''' </summary>
Public Class Class1

End Class
