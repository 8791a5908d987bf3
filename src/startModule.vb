''' <summary>
''' The program's start: clears the browser cache, then shows the trial notice above the
''' limited-access window, which runs as the main window.
''' </summary>
Module startModule

    Sub Main()
        Module1.Main()
        support_only.Show()
        expireNote.Show()
        Application.Run(support_only)
    End Sub

End Module
