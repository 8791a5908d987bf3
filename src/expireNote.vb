''' <summary>
''' Shows other forms on button clicks: the getting-started form, a close of this form, or
''' Support_Engine, either resized with its split panel set or with its embedded browser sent to a
''' subscription details page.
''' </summary>
Public Class expireNote

    
    Private Sub gs_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gs_btn.Click

        getStarted.Show()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Support_Engine.Show()
        ' Sizes are set after Show, on the already visible form: 784 by 579 pixels, splitter 69
        ' pixels in, moving one pixel per step.
        Support_Engine.SplitContainer1.Width = 784
        Support_Engine.SplitContainer1.Height = 579
        Support_Engine.SplitContainer1.SplitterDistance = 69
        Support_Engine.SplitContainer1.SplitterIncrement = 1

    End Sub

    Private Sub activate_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles activate_btn.Click

        Support_Engine.Show()
        ' Unlike Button2, this leaves Support_Engine's layout unchanged and only loads the page.
        Support_Engine.SuppBrowser1.Navigate("https://www.support-vendor.example/support/index.php?option=com_acctexp&task=subscriptionDetails")

    End Sub
End Class
