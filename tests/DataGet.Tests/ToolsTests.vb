Imports System.Text

''' <summary>
''' Each test drives the tool windows reachable from the main form by activating their buttons, then
''' checks labels, grids, files or the clipboard rather than internal state.
''' </summary>
Public Class ToolsTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Assigning Nothing to a My.Forms default instance disposes it, so the next test's RSSFeed
        ' starts with a fresh form and timer instead of the one left running by a feed test.
        DataGet2.My.MyProject.Forms.RSSFeed = Nothing
        DropMain()
    End Sub

    <Fact>
    Public Sub DecrypterResolvesLiveAndDeadLinks()
        NewWorkDir()
        Serve("a.zip", RandomBytes(1000))
        Serve("b.bin", RandomBytes(1000))
        ShowMain().Button8.PerformActivate()
        Dim decrypter As DataGet2.Decrypter = DataGet2.My.MyProject.Forms.Decrypter
        ' The input mixes a blank line, a link ending in ".html" and a link with no served file,
        ' to cover each case of the conversion.
        Clipboard.SetText("http://data.hu/get/1/a.zip" & vbCrLf & vbCrLf & "http://data.hu/get/2/b.bin.html" & vbCrLf & "http://data.hu/get/9/dead.zip" & vbCrLf)
        decrypter.Button3.PerformClick()
        ' Button2 is pressed twice; the assertion below still expects each link exactly once.
        decrypter.Button2.PerformClick()
        decrypter.Button2.PerformClick()
        WaitUntil(Function() decrypter.Button4.Enabled)
        decrypter.Button4.PerformClick()
        ' The expected output keeps input order and drops the blank line. It strips the trailing
        ' ".html" from the second link and replaces the unserved link with the fixed text, one
        ' result per line with no trailing newline.
        Assert.Equal("http://dlp1.data.hu/1/a.zip" & vbCrLf & "http://dlp1.data.hu/2/b.bin" & vbCrLf & "Halott link", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub LinkCheckerMarksDeadLinks()
        NewWorkDir()
        Serve("a.zip", RandomBytes(1000))
        ShowMain().Button9.PerformActivate()
        Dim checker As DataGet2.LinkChecker = DataGet2.My.MyProject.Forms.LinkChecker
        ' The middle line "x" is not a link, and the first assertion expects it to be left out of
        ' the results entirely.
        checker.TextBox1.Text = "http://data.hu/get/1/a.zip" & vbCrLf & "x" & vbCrLf & "http://data.hu/get/9/dead.zip"
        checker.Button3.PerformClick()
        ' A second Start click while the check runs must not duplicate entries; the results still
        ' hold exactly two links.
        checker.Button3.PerformClick()
        WaitUntil(Function() Not checker.BackgroundWorker1.IsBusy)
        Dim results = checker.ListBox1.Items.Cast(Of DataGet2.LinkChecker.CheckedLink)
        Assert.Equal({"http://data.hu/get/1/a.zip", "http://data.hu/get/9/dead.zip"}, results.Select(Function(t) t.Name))
        Assert.Equal({False, True}, results.Select(Function(t) t.Dead))
        checker.TextBox1.Text = "http://data.hu/get/1/a.zip" & vbCrLf & "http://data.hu/get/1/a.zip"
        checker.Button3.PerformClick()
        Threading.Thread.Sleep(2000) ' the first link is checked, and its result waits for the window
        ' Button2 is pressed while the worker still runs, and the list must end empty, so the
        ' result already computed for the first link must not be added.
        checker.Button2.PerformClick()
        WaitUntil(Function() Not checker.BackgroundWorker1.IsBusy)
        Assert.Empty(checker.ListBox1.Items)
    End Sub

    <Fact>
    Public Sub MaintenanceDownloadsEachLinkAndRecordsTheDate()
        Dim dir As String = NewWorkDir()
        Serve("m.zip", RandomBytes(50000))
        ' The maintenance list file holds one link, and the last assertion requires the run to
        ' leave it unchanged.
        File.WriteAllLines("DataGet.mte", {"http://data.hu/get/5/m.zip"})
        Directory.CreateDirectory("Downloads")
        Dim main = ShowMain()
        main.Button12.PerformActivate()
        Dim maintenance As DataGet2.Maintance = DataGet2.My.MyProject.Forms.Maintance
        ' Before any maintenance has run, Label5 shows this fixed text instead of a date.
        Assert.Equal("Soha", maintenance.Label5.Text)
        maintenance.Button1.PerformClick()
        WaitUntil(Function() main.LastMaintanceDate = Today, 20)
        ' After a run today the counter is 90. It drops as the stored date ages, which the next
        ' test relies on.
        Assert.Equal(90, main.NextMaintance)
        Assert.Equal(File.ReadAllBytes(Path.Combine(Site, "m.zip")), File.ReadAllBytes(dir & "Downloads/mtcetempfile.tmp"))
        ' Button2 removes the temporary download, as the following assertion checks.
        maintenance.Button2.PerformClick()
        Assert.False(File.Exists(dir & "Downloads/mtcetempfile.tmp"))
        Assert.Equal({"http://data.hu/get/5/m.zip"}, File.ReadAllLines(dir & "DataGet.mte"))
    End Sub

    <Fact>
    Public Sub MaintenanceFallsDueAYearLaterAndTakesClipboardLinks()
        NewWorkDir()
        ' Settings entry 17 is set to a date one year back. With the counter starting at 90, this
        ' gives about 90 − 365 = −275, inside the accepted range.
        SetIni(17, Today.AddYears(-1).ToString("yyyy-MM-dd HH:mm:ss"))
        Dim main = ShowMain()
        Assert.InRange(main.NextMaintance, -300, 4)
        main.Button12.PerformActivate()
        Dim maintenance As DataGet2.Maintance = DataGet2.My.MyProject.Forms.Maintance
        Clipboard.SetText("http://data.hu/get/5/m.zip" & vbCrLf & vbCrLf & "http://data.hu/get/6/n.zip.html" & vbCrLf)
        maintenance.Button4.PerformClick()
        ' The clipboard list goes through the same filtering as the decrypter: the blank line is
        ' skipped and the ".html" suffix is removed.
        Assert.Equal({"http://data.hu/get/5/m.zip", "http://data.hu/get/6/n.zip"}, maintenance.ListBox1.Items.Cast(Of String))
        maintenance.Button2.PerformClick()
    End Sub

    ''' <summary>An RSS 2.0 feed with an item for each title; item n links to /n and is described as "dn".</summary>
    Private Shared Function Feed(ParamArray titles As String()) As Byte()
        Return Encoding.UTF8.GetBytes("<?xml version=""1.0""?><rss version=""2.0""><channel><title>PC</title><link>http://www.pirateclub.hu/</link><description>d</description>" &
            String.Concat(titles.Select(Function(t, i) "<item><title>" & t & "</title><link>http://www.pirateclub.hu/" & (i + 1) & "</link><description>d" & (i + 1) & "</description></item>")) &
            "</channel></rss>")
    End Function

    <Fact>
    Public Sub RssReaderShowsTheFeedAndReportsAChangedFirstItem()
        NewWorkDir()
        Serve("www.pirateclub.hu/index.php_act=rssout_id=2", Feed("First", "Second"))
        Dim main = ShowMain()
        main.Button21.PerformActivate()
        Dim reader As DataGet2.RSSFeed = DataGet2.My.MyProject.Forms.RSSFeed
        WaitUntil(Function() reader.DataGridView1.Rows.Count >= 2)
        ' Grid columns 0, 1 and 2 of a row hold the item's title, link and description.
        Assert.Equal({"First", "http://www.pirateclub.hu/1", "d1"}, {0, 1, 2}.Select(Function(c) CStr(reader.DataGridView1.Item(c, 0).Value)))
        Assert.Equal("Second", reader.DataGridView1.Item(0, 1).Value)
        ' Button2 hides the reader rather than closing it, so Timer1 keeps polling the feed in the
        ' background.
        reader.Button2_Click()
        Assert.False(reader.Visible)
        Serve("www.pirateclub.hu/index.php_act=rssout_id=2", Feed("Newest", "Second"))
        ' Shortening the interval makes the next poll fire quickly enough to see the changed first
        ' item.
        reader.Timer1.Interval = 100
        WaitUntil(Function() main.NotifyIcon1.BalloonTipTitle = "DataGet - RSS tartalomváltozás")
        ' The balloon text is the new first title and its link joined by a newline; the unchanged
        ' second item plays no part.
        Assert.Equal("Newest" & vbNewLine & "http://www.pirateclub.hu/1", main.NotifyIcon1.BalloonTipText)
    End Sub

    <Fact>
    Public Sub RssReaderShowsEachChosenFeed()
        NewWorkDir()
        StartHost()
        Dim reader As DataGet2.RSSFeed = DataGet2.My.MyProject.Forms.RSSFeed
        ' Index 3 is chosen before any feed is served, so loading fails and the grid's DataSource
        ' stays Nothing.
        reader.ComboBox1.SelectedIndex = 3
        WaitUntil(Function() Not reader.BackgroundWorker1.IsBusy)
        Pump()
        Assert.Null(reader.DataGridView1.DataSource)
        Dim titles As String()() = {New String() {"A1", "A2", "A3"}, New String() {"B1", "B2"}, New String() {"C1", "C2"}}
        For i As Integer = 0 To 2
            ' Combo indexes 0, 1 and 2 map to feed ids 2, 4 and 5; for example, choice 1 loads id
            ' 4 with titles B1 and B2.
            Serve("www.pirateclub.hu/index.php_act=rssout_id=" & {2, 4, 5}(i), Feed(titles(i)))
        Next
        ShowMain().Button21.PerformActivate()
        ' Going back to 0 at the end checks that a repeated choice reloads the first feed instead
        ' of keeping the previous grid.
        For Each choice As Integer In {0, 1, 2, 0}
            reader.ComboBox1.SelectedIndex = choice
            WaitUntil(Function() reader.DataGridView1.DataSource IsNot Nothing AndAlso Not reader.BackgroundWorker1.IsBusy)
            ' The placeholder new row of the DataGridView is excluded, so only feed items are
            ' compared.
            Assert.Equal(titles(choice), reader.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)))
        Next
    End Sub

    <Fact>
    Public Sub GraphZoneFollowsTheSettingsAndShowsRunningDownloads()
        NewWorkDir()
        Serve("g.bin", RandomBytes(400000))
        ' One pending download entry: pipe-separated fields holding the link, 0% progress, blanks
        ' and the Downloads/ folder.
        File.WriteAllLines("DataGet.lft", {"http://data.hu/get/7/g.bin|0%| | |Downloads/| "})
        SetIni(45, "10")
        SetIni(76, "True")
        Dim main = ShowMain()
        main.Button15.PerformActivate()
        DataGet2.My.MyProject.Forms.Settings.Button1.PerformClick()
        main.CheckBox6.Checked = True
        Dim zone As DataGet2.GraphZone = DataGet2.My.MyProject.Forms.GraphZone
        Assert.True(zone.Visible)
        ' -16777216 is &HFF000000, opaque black; the zone also sits at (200, 200).
        Assert.Equal({New Point(200, 200), Color.FromArgb(-16777216)}, {CObj(zone.Location), zone.BackColor})
        Assert.Equal(0.8, zone.Opacity, 2)
        ' Dropping a file list onto the zone is refused with no drag effect.
        Assert.Equal(DragDropEffects.None, DragEnter(zone, New DataObject(DataFormats.FileDrop, {"/tmp/a.zip"})))
        main.ListView1.Items(0).Selected = True
        main.Button1.PerformActivate()
        ' Both the zone label and the list's column 5 must update, so the zone reflects the
        ' running download's progress and speed.
        WaitUntil(Function() zone.Label1.Text.EndsWith("%") AndAlso main.ListView1.Items(0).SubItems(5).Text.EndsWith(" KB/s"))
        main.Button2.PerformActivate()
        ' Stopping the download does not turn off the ShowGraphZone setting.
        Assert.True(main.ShowGraphZone)
    End Sub
End Class
