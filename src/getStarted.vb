''' <summary>
''' Page address and fixed window size are set in the designer.
''' </summary>
Public Class getStarted

End Class
