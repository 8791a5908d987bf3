Imports MySql.Data.MySqlClient

''' <summary>
''' The MySQL connection that ConnectDatabase9 opens from My.Settings and DisconnectDatabase9
''' closes.
''' </summary>
Public Module databaseModule

    Public conn9 As MySqlConnection

    Public Sub ConnectDatabase9()
        conn9 = New MySqlConnection("server=" & My.Settings.myServer & ";port=" & My.Settings.myPort & ";database=" & My.Settings.myDB & ";user id=" & My.Settings.myUsername & ";password=" & My.Settings.myPassword)
        conn9.Open()
    End Sub

    Public Sub DisconnectDatabase9()
        conn9.Close()
    End Sub

End Module
