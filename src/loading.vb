''' <summary>
''' Shows one remote image; navigation and shortcuts are turned off.
''' </summary>
Public Class loading

End Class
