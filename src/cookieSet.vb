''' <summary>
''' Declares a public class with no members, so instances carry no fields or methods.
''' </summary>
Public Class cookieSet
End Class
