Imports System.Net
Imports System.Text
Imports System.Threading

''' <summary>
''' Each test gets a fresh instance, and Dispose runs after it, so DropMain checks every test for a
''' dialog left unanswered or an exception thrown in a posted callback. It then drops the default
''' Form1, so the next ShowMain builds a new one.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        DropMain()
    End Sub

    <Fact>
    Public Sub StartLoadsQueueHistoryAndDeletedLists()
        NewWorkDir()
        File.WriteAllLines("DataGet.lft", {"http://data.hu/get/1/a.zip|0%|1 MB|0 KB|Downloads/|note a", "http://data.hu/get/2/b.zip|10%|2 MB|200 KB|Downloads/| "})
        File.WriteAllLines("DataGet.his", {"http://data.hu/get/3/c.zip|5 MB|Sikeresen letöltve", "http://data.hu/get/4/d.zip|0 KB|Halott/Nem létező Link"})
        File.WriteAllLines("DataGet.dli", {"http://data.hu/get/5/e.zip", "http://data.hu/get/6/f.zip"})
        Dim main = ShowMain()
        Assert.Equal({"http://data.hu/get/1/a.zip|0%|Szünetel|1 MB|0 KB| | |Downloads/|note a", "http://data.hu/get/2/b.zip|10%|Szünetel|2 MB|200 KB| | |Downloads/| "}, Rows(main.ListView1))
        Assert.Equal({"http://data.hu/get/3/c.zip|5 MB|Sikeresen letöltve", "http://data.hu/get/4/d.zip|0 KB|Halott/Nem létező Link"}, Rows(main.ListView2))
        Assert.Equal({"http://data.hu/get/5/e.zip", "http://data.hu/get/6/f.zip"}, Rows(main.ListView3))
        Assert.Equal("2 fájl, 0 töltődik", main.Label1.Text)
        ' The lists are read before closing. Closing must write them back unchanged, and must
        ' rewrite the emptied DataGet.ini in full, as 77 lines.
        Dim saved As String() = {"DataGet.lft", "DataGet.his", "DataGet.dli"}.Select(Function(f) File.ReadAllText(f)).ToArray()
        File.WriteAllText("DataGet.ini", "")
        main.Close()
        Assert.Equal(saved, {"DataGet.lft", "DataGet.his", "DataGet.dli"}.Select(Function(f) File.ReadAllText(f)))
        Assert.Equal(77, File.ReadAllLines("DataGet.ini").Length)
    End Sub

    ''' <summary>
    ''' Builds a row with the same nine columns a loaded queue line gets: link, 0%, paused status,
    ''' four blanks, main.Target as folder, then the note.
    ''' </summary>
    Private Shared Sub AddRow(ByVal main As DataGet2.Form1, ByVal link As String, Optional ByVal note As String = " ")
        With main.ListView1.Items.Add(link, 0).SubItems
            .AddRange({"0%", "Szünetel", " ", " ", " ", " ", main.Target, note})
        End With
    End Sub

    ''' <summary>
    ''' Every row is selected first, because Button1 starts only the selected rows, as
    ''' StartAndStopTakeOnlyTheSelectedRows shows.
    ''' </summary>
    Private Shared Sub StartAll(ByVal main As DataGet2.Form1)
        For Each item As ListViewItem In main.ListView1.Items
            item.Selected = True
        Next
        main.Button1.PerformActivate()
    End Sub

    <Fact>
    Public Sub TwoDownloadsRunInTurnAndEndByteExactInHistory()
        ' NewWorkDir returns the folder with a trailing "/", so dir & "Downloads/..." is a full
        ' path.
        Dim dir As String = NewWorkDir()
        Serve("a.zip", RandomBytes(300000))
        Serve("b.bin", RandomBytes(5000))
        Dim main = ShowMain()
        AddRow(main, "http://data.hu/get/1/a.zip")
        AddRow(main, "http://data.hu/get/2/b.bin")
        StartAll(main)
        ' Straight after the start, only the first row downloads and the second waits, so the two
        ' run in turn.
        Assert.Equal({"Letöltés", "Várakozás"}, main.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
        WaitUntil(Function() main.ListView1.Items.Count = 0)
        Assert.Equal(File.ReadAllBytes(Path.Combine(Site, "a.zip")), File.ReadAllBytes(dir & "Downloads/a.zip"))
        Assert.Equal(File.ReadAllBytes(Path.Combine(Site, "b.bin")), File.ReadAllBytes(dir & "Downloads/b.bin"))
        ' Sizes are whole kilobytes rounded down: 5000/1024 = 4.88 gives "4 KB", and 300000/1024 =
        ' 292.97 gives "292 KB". b.bin, which finished last, is on top.
        Assert.Equal({"http://data.hu/get/2/b.bin|4 KB|Sikeresen letöltve", "http://data.hu/get/1/a.zip|292 KB|Sikeresen letöltve"}, Rows(main.ListView2))
        ' The ".dg!" partial file must be gone once the finished file is in place.
        Assert.False(File.Exists(dir & "Downloads/a.zip.dg!"))
    End Sub

    <Fact>
    Public Sub DeadLinkGoesToHistory()
        NewWorkDir()
        StartHost()
        Dim main = ShowMain()
        AddRow(main, "http://data.hu/get/9/missing.zip")
        StartAll(main)
        WaitUntil(Function() main.ListView1.Items.Count = 0)
        Assert.Equal({"http://data.hu/get/9/missing.zip|0 KB|Halott/Nem létező Link"}, Rows(main.ListView2))
        Assert.Equal(0, main.CurrSimDownloads)
        ' The port is reserved and then released, so connections to it are refused. A download
        ' through that proxy cannot connect, and it must still end as a dead link with the running
        ' count back at 0.
        Serve("r.zip", RandomBytes(1000))
        Dim closed As New Sockets.TcpListener(IPAddress.Loopback, 0)
        closed.Start()
        closed.Stop()
        main.ProxyServerIP = "127.0.0.1"
        main.ProxyServerPort = CStr(CType(closed.LocalEndpoint, IPEndPoint).Port)
        main.ProxyEnabled = True
        AddRow(main, "http://data.hu/get/5/r.zip")
        StartAll(main)
        WaitUntil(Function() main.ListView1.Items.Count = 0)
        Assert.Equal("http://data.hu/get/5/r.zip|0 KB|Halott/Nem létező Link", Rows(main.ListView2)(0))
        Assert.Equal(0, main.CurrSimDownloads)
    End Sub

    <Fact>
    Public Sub BrokenConnectionIsResumedFromWhatArrived()
        Dim dir As String = NewWorkDir()
        Serve("cut.bin", RandomBytes(1000))
        Dim bytes As Byte() = RandomBytes(60000)
        ' A hand-made proxy on its own thread answers exactly two connections. The first is cut
        ' short, and the second must be a resume that asks for the rest by Range.
        Dim proxy As New Sockets.TcpListener(IPAddress.Loopback, 0)
        proxy.Start()
        Dim server As New Thread(Sub()
                                     For Each cut As Boolean In {True, False}
                                         Using client As Sockets.TcpClient = proxy.AcceptTcpClient()
                                             Dim reader As New StreamReader(client.GetStream(), Encoding.ASCII)
                                             Dim from As Integer = 0
                                             Dim line As String = reader.ReadLine()
                                             ' The headers end at the blank line. At the end of
                                             ' the stream ReadLine gives Nothing, which VB
                                             ' compares equal to "", so the loop ends there too.
                                             While line <> ""
                                                 ' "Range: bytes=" is 13 characters. For "Range:
                                                 ' bytes=20000-", from becomes 20000, and the reply
                                                 ' is 206 with Content-Length 60000 - 20000 = 40000.
                                                 If line.StartsWith("Range: bytes=") Then from = CInt(line.Substring(13).TrimEnd("-"c))
                                                 line = reader.ReadLine()
                                             End While
                                             Dim head As Byte() = Encoding.ASCII.GetBytes(If(from = 0, "HTTP/1.1 200 OK", "HTTP/1.1 206 Partial Content") & vbCrLf & "Content-Length: " & (bytes.Length - from) & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                                             client.GetStream().Write(head, 0, head.Length)
                                             ' The first reply promises all 60000 bytes but sends
                                             ' only 20000.
                                             client.GetStream().Write(bytes, from, If(cut, 20000, bytes.Length - from))
                                             ' A zero linger time makes the close send a reset, so
                                             ' the client sees a broken connection rather than a
                                             ' clean end of stream.
                                             If cut Then client.LingerState = New Sockets.LingerOption(True, 0)
                                         End Using
                                     Next
                                 End Sub) With {.IsBackground = True}
        server.Start()
        SetIni(12, "127.0.0.1")
        SetIni(13, CStr(CType(proxy.LocalEndpoint, IPEndPoint).Port))
        SetIni(77, "True")
        SetIni(56, "True")
        Dim main = ShowMain()
        AddRow(main, "http://data.hu/get/5/cut.bin")
        StartAll(main)
        WaitUntil(Function() main.ListView1.Items.Count = 0)
        proxy.Stop()
        ' The file must equal all 60000 bytes. This holds only if the second request began at what
        ' the first delivered.
        Assert.Equal(bytes, File.ReadAllBytes(dir & "Downloads/cut.bin"))
    End Sub

    <Fact>
    Public Sub StoppedDownloadResumesFromItsPartialFile()
        Dim dir As String = NewWorkDir()
        Serve("slow.bin", RandomBytes(400000))
        SetIni(45, "100")
        SetIni(76, "True")
        Dim main = ShowMain()
        AddRow(main, "http://data.hu/get/3/slow.bin")
        StartAll(main)
        ' The test waits for the partial file to pass 40000 bytes, so there is something to resume
        ' from.
        WaitUntil(Function() File.Exists(dir & "Downloads/slow.bin.dg!") AndAlso New FileInfo(dir & "Downloads/slow.bin.dg!").Length > 40000)
        main.Button2.PerformActivate()
        Assert.Equal("Szünetel", main.ListView1.Items(0).SubItems(2).Text)
        ' About fifty pump rounds let the stopped transfer settle before the partial length is
        ' read.
        Pump(50)
        Dim partLength As Long = New FileInfo(dir & "Downloads/slow.bin.dg!").Length
        ' The partial file must be at least 40000 bytes and short of the full 400000. The resumed
        ' download must add to it and still give an exact copy.
        Assert.InRange(partLength, 40000, 399999)
        main.SpeedLimitEnabled = False
        StartAll(main)
        WaitUntil(Function() main.ListView1.Items.Count = 0)
        Assert.Equal(File.ReadAllBytes(Path.Combine(Site, "slow.bin")), File.ReadAllBytes(dir & "Downloads/slow.bin"))
    End Sub

    <Fact>
    Public Sub KeptFileGetsCounterAndNoteIsWritten()
        Dim dir As String = NewWorkDir()
        Serve("n.zip", RandomBytes(3000))
        SetIni(57, "True")
        Directory.CreateDirectory(dir & "Downloads")
        File.WriteAllText(dir & "Downloads/n.zip", "old")
        Serve("nodot", RandomBytes(2000))
        File.WriteAllText(dir & "Downloads/nodot", "old")
        Dim main = ShowMain()
        AddRow(main, "http://data.hu/get/4/n.zip", "my note")
        AddRow(main, "http://data.hu/get/5/nodot")
        StartAll(main)
        WaitUntil(Function() main.ListView1.Items.Count = 0)
        Assert.Equal("old", File.ReadAllText(dir & "Downloads/n.zip"))
        Assert.Equal(File.ReadAllBytes(Path.Combine(Site, "n.zip")), File.ReadAllBytes(dir & "Downloads/n(1).zip"))
        Assert.Equal(File.ReadAllBytes(Path.Combine(Site, "nodot")), File.ReadAllBytes(dir & "Downloads/nodot(1)"))
        ' The note is written beside the download, under the counted name plus ".txt".
        Assert.Equal("my note", File.ReadAllText(dir & "Downloads/n(1).zip.txt").Trim())
    End Sub
    <Fact>
    Public Sub ImportReadsBothFormatsAndReportsBadLines()
        Dim dir As String = NewWorkDir()
        ' The .lft file holds one good line, one empty line and one bad line. The plain text file
        ' holds one good link and one bad line. Exactly two "Link Hiba" boxes are expected.
        File.WriteAllLines(dir & "old.lft", {"http://data.hu/get/1/a.zip|5%|1 MB|50 KB|D/|note", "", "rossz|sor"})
        File.WriteAllLines(dir & "links.txt", {"http://data.hu/get/2/b.bin", "rossz sor"})
        Dim main = ShowMain()
        ' Both answer helpers start their timers before Button10 is activated, because the modal
        ' dialog blocks that call until it is answered.
        Dim linkErrors = AnswerMessageBoxes("Link Hiba", 2)
        AnswerFileDialog(main.OpenFileDialog1, dir & "old.lft")
        main.Button10.PerformActivate()
        ' Filter 3 makes the import read plain links. Such a link gets 0%, the paused status and
        ' the Downloads/ folder, while the .lft row keeps its own values.
        main.OpenFileDialog1.FilterIndex = 3
        AnswerFileDialog(main.OpenFileDialog1, dir & "links.txt")
        main.Button10.PerformActivate()
        Assert.Equal({"http://data.hu/get/1/a.zip|5%|Szünetel|1 MB|50 KB| | |D/|note", "http://data.hu/get/2/b.bin|0%|Szünetel| | | | |Downloads/| "}, Rows(main.ListView1))
        Assert.Equal(2, linkErrors())
    End Sub

    <Fact>
    Public Sub ManualColumnWidthsSurviveARestart()
        NewWorkDir()
        SetIni(66, "False")
        SetIni(33, "111")
        Dim main = ShowMain()
        Assert.Equal(111, main.ListView1.Columns(0).Width)
        main.ListView1.Columns(5).Width = 77
        ' Close saves the widths. DropMain then clears the default instance, so ShowMain builds a
        ' new Form1 that reads them back.
        main.Close()
        DropMain()
        main = ShowMain()
        Assert.Equal({111, 77}, {main.ListView1.Columns(0).Width, main.ListView1.Columns(5).Width})
    End Sub
    ''' <summary>
    ''' Only the link column, for tests where the other columns do not matter.
    ''' </summary>
    Private Shared Function Links(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub DeleteMovesRowsToDeletedLinksThenRemovesThem()
        NewWorkDir()
        File.WriteAllLines("DataGet.lft", {"http://data.hu/get/1/a|0%| | |D/| ", "http://data.hu/get/2/b|0%| | |D/| "})
        Dim main = ShowMain()
        main.ListView1.Items(1).Selected = True
        ' In the queue, delete moves the row to the deleted list (ListView3) and does not drop it.
        main.Button4.PerformActivate()
        Assert.Equal({"http://data.hu/get/1/a"}, Links(main.ListView1))
        Assert.Equal({"http://data.hu/get/2/b"}, Links(main.ListView3))
        ' Selecting the second child of the first tree node makes the deleted list the one Button4
        ' acts on. There, delete removes the row for good.
        main.TreeView1.SelectedNode = main.TreeView1.Nodes(0).Nodes(1)
        main.ListView3.Items(0).Selected = True
        main.Button4.PerformActivate()
        Assert.Empty(Links(main.ListView3))
    End Sub

    <Fact>
    Public Sub MoveButtonsReorderTheQueue()
        NewWorkDir()
        File.WriteAllLines("DataGet.lft", {"a|0%| | |D/| ", "b|0%| | |D/| ", "c|0%| | |D/| ", "d|0%| | |D/| "})
        Dim main = ShowMain()
        ' The selection stays on "c" through every move. It goes from index 2 up to 1, down to 2,
        ' to the top at 0, then to the bottom at 3.
        main.ListView1.Items(2).Selected = True
        main.Button5.PerformActivate()
        Assert.Equal({"a", "c", "b", "d"}, Links(main.ListView1))
        main.Button6.PerformActivate()
        Assert.Equal({"a", "b", "c", "d"}, Links(main.ListView1))
        main.Button22.PerformActivate()
        Assert.Equal({"c", "a", "b", "d"}, Links(main.ListView1))
        main.Button23.PerformActivate()
        Assert.Equal({"a", "b", "d", "c"}, Links(main.ListView1))
    End Sub

    <Fact>
    Public Sub StartAndStopTakeOnlyTheSelectedRows()
        NewWorkDir()
        Serve("s1.bin", RandomBytes(400000))
        File.WriteAllLines("DataGet.lft", {"http://data.hu/get/1/s1.bin|0%| | |Downloads/| ", "b|0%| | |Downloads/| ", "c|0%| | |Downloads/| "})
        SetIni(45, "10")
        SetIni(76, "True")
        Dim main = ShowMain()
        main.Button1.PerformActivate()
        main.ListView1.Items(0).Selected = True
        main.ListView1.Items(2).Selected = True
        main.Button1.PerformActivate()
        ' Of the selected rows only one downloads at a time, so the third waits.
        Assert.Equal({"Letöltés", "Szünetel", "Várakozás"}, main.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
        ' Stop acts on the still selected first and third rows. Every row ends paused and no
        ' download is counted as running.
        main.Button2.PerformActivate()
        Assert.Equal({"Szünetel", "Szünetel", "Szünetel"}, main.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
        Assert.Equal(0, main.CurrSimDownloads)
    End Sub

    <Fact>
    Public Sub CopyAndExportGiveTheLinks()
        Dim dir As String = NewWorkDir()
        File.WriteAllLines("DataGet.lft", {"http://data.hu/get/1/a|0%| | |D/| ", "http://data.hu/get/2/b|0%| | |D/|n"})
        Dim main = ShowMain()
        main.ListView1.Items(0).Selected = True
        main.ListView1.Items(1).Selected = True
        main.Button7.PerformActivate()
        ' Copy joins the selected links with the platform newline.
        Assert.Equal("http://data.hu/get/1/a" & vbNewLine & "http://data.hu/get/2/b", Clipboard.GetText())
        File.WriteAllText(dir & "list.lft", "old")
        ' list.lft already exists, so saving raises a confirmation titled "Save", which is
        ' answered with OK.
        Dim overwrite = AnswerMessageBoxes("Save", 1, "OK")
        AnswerFileDialog(main.SaveFileDialog1, dir & "list.lft")
        main.Button11.PerformActivate()
        Assert.Equal(1, overwrite())
        ' The .lft export writes the queue lines in the same format they were loaded from.
        Assert.Equal({"http://data.hu/get/1/a|0%| | |D/| ", "http://data.hu/get/2/b|0%| | |D/|n"}, File.ReadAllLines(dir & "list.lft"))
        ' Filter 3 exports only the links.
        main.SaveFileDialog1.FilterIndex = 3
        AnswerFileDialog(main.SaveFileDialog1, dir & "list.txt")
        main.Button11.PerformActivate()
        Assert.Equal({"http://data.hu/get/1/a", "http://data.hu/get/2/b"}, File.ReadAllLines(dir & "list.txt"))
    End Sub

    <Fact>
    Public Sub DraggingRowsOntoTheTreeMovesThemBetweenLists()
        NewWorkDir()
        File.WriteAllLines("DataGet.his", {"http://data.hu/get/3/c|5 MB|Sikeresen letöltve"})
        Dim main = ShowMain()
        main.TreeView1.SelectedNode = main.TreeView1.Nodes(0).Nodes(0)
        main.ListView2.Items(0).Selected = True
        Dim target As TreeNode = main.TreeView1.Nodes(0)
        ' DragEventArgs carries screen coordinates, so the point inside the target node is
        ' converted from tree coordinates.
        Dim point As Point = main.TreeView1.PointToScreen(New Point(target.Bounds.X + 5, target.Bounds.Y + 5))
        Dim drop As New DragEventArgs(New DataObject(DataFormats.StringFormat, main.GetItemText(main.ListView2)), 0, point.X, point.Y, DragDropEffects.Move, DragDropEffects.Move)
        ' Text made by GetItemText from a list is accepted as a move. Plain text that is not such
        ' a list is refused, and so is a file drop on the queue.
        Assert.Equal(DragDropEffects.Move, DragEnter(main.TreeView1, drop.Data))
        Assert.Equal(DragDropEffects.None, DragEnter(main.TreeView1, New DataObject(DataFormats.StringFormat, "szöveg" & vbCrLf)))
        Assert.Equal(DragDropEffects.None, DragEnter(main.ListView1, New DataObject(DataFormats.FileDrop, {"/tmp/a.zip"})))
        GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.TreeView1, {drop})
        Assert.Empty(Links(main.ListView2))
        ' A row moved from history into the queue starts over at 0%, paused, in Downloads/.
        Assert.Equal({"http://data.hu/get/3/c|0%|Szünetel| | | | |Downloads/| "}, Rows(main.ListView1))
    End Sub

    <Fact>
    Public Sub RibbonSettingsTabAndTrayMenuChangeTheWindow()
        NewWorkDir()
        Dim main = ShowMain()
        ' The ribbon's header buttons sit in the one FlowLayoutPanel of Ribbon1 that is not a
        ' RibbonTab.
        Dim header As Control = main.Ribbon1.Controls.OfType(Of FlowLayoutPanel).First(Function(p) TypeOf p IsNot Divelements.SandRibbon.RibbonTab)
        header.Controls.OfType(Of Button).First(Function(b) b.Text = "Beállítások").PerformClick()
        Pump()
        Assert.True(main.RibbonTab3.Visible)
        main.CheckBox3.Checked = True
        main.WindowsComboBox1.SelectedIndex = 2
        main.WindowsComboBox2.SelectedIndex = 3
        ' These asserts check the flags and numbers that the checkbox and the two combo boxes
        ' above set on the form.
        Assert.Equal({True, True}, {main.WatchClipboard, main.AfterDownload})
        Assert.Equal({3, 2}, {main.SimDownloads, main.AfterDownloadDoWhat})
        main.Button25.PerformActivate()
        main.Slider1.Value = 5
        Assert.Equal({True, True}, {main.SpeedLimitEnabled, main.Slider1.Visible})
        ' The slider value appears both as SpeedLimitSlider and in the slider text, in KB/s.
        Assert.Equal({"5", "Sebességkorlát: 5KB/s"}, {CStr(main.SpeedLimitSlider), main.Slider1.Text})
        main.WindowState = FormWindowState.Minimized
        main.DataGetFőablakToolStripMenuItem.PerformClick()
        Assert.Equal(FormWindowState.Normal, main.WindowState)
    End Sub

    <Fact>
    Public Sub MinimizingOffTheTaskbarKeepsTheLists()
        NewWorkDir()
        File.WriteAllLines("DataGet.lft", {"a|0%| | |D/| ", "b|0%| | |D/| "})
        SetIni(51, "True")
        Dim main = ShowMain()
        For i As Integer = 1 To 2
            main.WindowState = FormWindowState.Minimized
            Pump()
            Assert.False(main.ShowInTaskbar)
            main.DataGetFőablakToolStripMenuItem.PerformClick()
            Pump()
        Next
        Assert.Equal({True, True}, {main.Visible, main.ShowInTaskbar})
        Assert.Equal(FormWindowState.Normal, main.WindowState)
        Assert.Equal({"a", "b"}, Links(main.ListView1))
    End Sub

    <Fact>
    Public Sub FinishedFileOfAListedTypeGoesToTheVirusChecker()
        Dim dir As String = NewWorkDir()
        Serve("v.bin", RandomBytes(2000))
        SetIni(9, "/bin/cp")
        SetIni(10, "%1 checked.bin")
        SetIni(11, ".exe|.bin")
        SetIni(75, "True")
        Dim main = ShowMain()
        AddRow(main, "http://data.hu/get/6/v.bin")
        StartAll(main)
        ' The test waits for the full 2000 bytes, not just for the file to exist, since cp may
        ' still be writing.
        WaitUntil(Function() File.Exists(dir & "checked.bin") AndAlso New FileInfo(dir & "checked.bin").Length = 2000)
        Assert.Equal(File.ReadAllBytes(Path.Combine(Site, "v.bin")), File.ReadAllBytes(dir & "checked.bin"))
    End Sub

    <Fact>
    Public Sub DownloadGoesThroughTheProxyOfTheSettings()
        Dim dir As String = NewWorkDir()
        Serve("p.bin", RandomBytes(3000))
        Dim proxySite As String = Path.Combine(Site, "proxy")
        ' A second host serves a different file under the same name. RandomBytes seeds with the
        ' count, so 3000 and 4000 bytes differ. Getting the 4000-byte file shows the request went
        ' through the proxy of the settings, not the default one.
        Dim port As Integer = LaunchHost(proxySite)
        File.WriteAllBytes(Path.Combine(proxySite, "p.bin"), RandomBytes(4000))
        SetIni(12, "127.0.0.1")
        SetIni(13, CStr(port))
        SetIni(77, "True")
        Dim main = ShowMain()
        AddRow(main, "http://data.hu/get/5/p.bin")
        StartAll(main)
        WaitUntil(Function() main.ListView1.Items.Count = 0)
        Assert.Equal(File.ReadAllBytes(Path.Combine(proxySite, "p.bin")), File.ReadAllBytes(dir & "Downloads/p.bin"))
    End Sub
End Class
