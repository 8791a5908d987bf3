''' <summary>
''' Support site in SuppBrowser1; expireNote sets the split layout and the page it opens.
''' </summary>
Public Class Support_Engine

End Class
