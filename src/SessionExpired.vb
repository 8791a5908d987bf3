Public Class SessionExpired

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ConnectDatabase9()

        Dim endTime As Date

        ' End time is four seconds from now.
        endTime = Now.AddMilliseconds(4000)

        Do

            ' DoEvents lets windows repaint while this loop holds the UI thread.
            Application.DoEvents()

            'Add this to show the loading interface
            loading.Show()

        Loop While Now <= endTime

        ' hide loading screen
        loading.Hide()

        DisconnectDatabase9()
        Application.Exit()
    End Sub
End Class
