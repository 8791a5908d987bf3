''' <summary>
''' Holds program-wide public fields with one shared copy; strings start as Nothing, the integer as
''' zero.
''' </summary>
Public Module userIDmodule

    Public userID As String
    Public adminAccountID As String
    Public checkActiveUser As Integer
    Public mainAccountKey As String

    Public superX As String
    Public superY As String

    Public labeltextPre As String

    Public labeltextPost As String

End Module
