<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each job through the program's own forms and modules, with the default form instances
''' that its handlers use. Needs a display, libwininet.so from stubs/wininet and the MariaDB
''' server that .ci/run starts.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' Runs once before the first test, so connections built from My.Settings, ConnectDatabase9's
    ''' included, go to the loopback server.
    ''' </summary>
    Shared Sub New()
        ComCMS.My.Settings.myServer = "127.0.0.1"
    End Sub

    <Fact>
    Public Sub GetMd5HashGivesLowercaseHexDigest()
        ' The known MD5 digest of "abc", compared as 32 lowercase hex characters.
        Assert.Equal("900150983cd24fb0d6963f7d28e17f72", getMd5Hash("abc"))
    End Sub

    <Fact>
    Public Sub ScreensWithoutHandlersOpenWithTheirIcon()
        Dim forms = ComCMS.My.MyProject.Forms
        For Each screen As Form In New Form() {forms.support_only, forms.connectorStrings, forms.loading, forms.getStarted}
            screen.Show()
            Assert.True(screen.Visible, screen.Name)
            Assert.Equal(16, screen.Icon.Width)
            screen.Close()
        Next
    End Sub

    <Fact>
    Public Sub ClearingTheCacheRemovesEveryGroupAndEntry()
        ' A fresh random directory keeps leftovers from other runs out of the emptiness checks;
        ' numbered subdirectories hold grouped entries, top-level files hold ungrouped ones, and
        ' each file's text is its URL.
        Dim cache = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Environment.SetEnvironmentVariable("WININET_CACHE_DIR", cache)
        Directory.CreateDirectory(Path.Combine(cache, "3"))
        Directory.CreateDirectory(Path.Combine(cache, "41"))
        File.WriteAllText(Path.Combine(cache, "3", "a"), "http://g.example/3")
        File.WriteAllText(Path.Combine(cache, "41", "b"), "http://g.example/41/b")
        For i = 1 To 3
            ' URLs of 117, 217 and 317 characters give the entries different sizes.
            File.WriteAllText(Path.Combine(cache, "e" & i), "http://e.example/" & New String("x"c, 100 * i))
        Next

        Module1.Main()
        Assert.Empty(Directory.GetFileSystemEntries(cache))

        ' Entries that belong to no group, as most do: the group pass must not spin on them.
        File.WriteAllText(Path.Combine(cache, "e4"), "http://e.example/4")
        ' A background thread with a ten-second Join turns an endless loop into a failed assertion
        ' instead of a hung run, and it cannot keep the process alive.
        Dim clearing As New Thread(AddressOf Module1.Main) With {.IsBackground = True}
        clearing.Start()
        Assert.True(clearing.Join(10000), "Module1.Main did not end")
        Assert.Empty(Directory.GetFileSystemEntries(cache))

        ' A pass over an already empty cache must also finish and leave nothing behind.
        Module1.Main()
        Assert.Empty(Directory.GetFileSystemEntries(cache))
    End Sub

    <Fact>
    Public Sub TrialNoticeButtonsOpenTheirWindows()
        Dim forms = ComCMS.My.MyProject.Forms
        Dim note = forms.expireNote
        note.Show()

        note.gs_btn.PerformClick()
        Assert.True(forms.getStarted.Visible)

        note.Button2.PerformClick()
        Dim split = forms.Support_Engine.SplitContainer1
        Assert.True(forms.Support_Engine.Visible)
        ' The split is moved off its layout first, so the checks below show that every click
        ' resets it to 784 by 579 with the splitter at 69, not just the first opening.
        split.Size = New Size(500, 400)
        split.SplitterDistance = 200
        note.Button2.PerformClick()
        Assert.Equal(New Size(784, 579), split.Size)
        Assert.Equal(69, split.SplitterDistance)
        forms.Support_Engine.Close()

        note.activate_btn.PerformClick()
        Assert.True(forms.Support_Engine.Visible)

        note.Button1.PerformClick()
        Assert.True(note.IsDisposed)
        forms.Support_Engine.Close()
        forms.getStarted.Close()
    End Sub

    <Fact>
    Public Sub CloseComCMSConnectsShowsLoadingAndDisconnects()
        Dim forms = ComCMS.My.MyProject.Forms
        Dim loadingShown = False
        Dim loadingWindow = forms.loading
        ' Latches true if the loading window was ever visible, since the click can show and hide
        ' it before control returns.
        AddHandler loadingWindow.VisibleChanged, Sub() loadingShown = loadingShown Or loadingWindow.Visible
        Using probe As New MySqlConnection("server=127.0.0.1;user id=" & ComCMS.My.Settings.myUsername & ";password=" & ComCMS.My.Settings.myPassword & ";pooling=false")
            probe.Open()
            ' The server's CONNECTIONS counter counts every connection attempt, so a rise across
            ' the click shows that the handler opened a new connection.
            Dim count = New MySqlCommand("SELECT VARIABLE_VALUE FROM information_schema.GLOBAL_STATUS WHERE VARIABLE_NAME = 'CONNECTIONS'", probe)
            Dim before = CLng(count.ExecuteScalar())

            forms.SessionExpired.Show()
            forms.SessionExpired.Button1.PerformClick()

            Assert.True(CLng(count.ExecuteScalar()) > before)
        End Using
        Assert.True(loadingShown)
        Assert.Equal(ConnectionState.Closed, conn9.State)
    End Sub

    <Fact>
    Public Sub ConnectDatabase9RaisesWhenNoServerListens()
        Dim port = ComCMS.My.Settings.myPort
        ComCMS.My.Settings.myPort = "1"
        Try
            ' Nothing listens on port 1, so Open fails; Finally restores the shared setting for
            ' the tests that follow.
            Assert.Throws(Of MySqlException)(Sub() ConnectDatabase9())
        Finally
            ComCMS.My.Settings.myPort = port
        End Try
    End Sub

End Class
