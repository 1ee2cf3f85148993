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
    End Sub

    Private Shared Sub AddRow(ByVal main As DataGet2.Form1, ByVal link As String, Optional ByVal note As String = " ")
        With main.ListView1.Items.Add(link, 0).SubItems
            .AddRange({"0%", "Szünetel", " ", " ", " ", " ", main.Target, note})
        End With
    End Sub

    Private Shared Sub StartAll(ByVal main As DataGet2.Form1)
        For Each item As ListViewItem In main.ListView1.Items
            item.Selected = True
        Next
        main.Button1.PerformActivate()
    End Sub

    <Fact>
    Public Sub TwoDownloadsRunInTurnAndEndByteExactInHistory()
        Dim dir As String = NewWorkDir()
        Serve("a.zip", RandomBytes(300000))
        Serve("b.bin", RandomBytes(5000))
        Dim main = ShowMain()
        AddRow(main, "http://data.hu/get/1/a.zip")
        AddRow(main, "http://data.hu/get/2/b.bin")
        StartAll(main)
        Assert.Equal({"Letöltés", "Várakozás"}, main.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
        WaitUntil(Function() main.ListView1.Items.Count = 0)
        Assert.Equal(File.ReadAllBytes(Path.Combine(Site, "a.zip")), File.ReadAllBytes(dir & "Downloads/a.zip"))
        Assert.Equal(File.ReadAllBytes(Path.Combine(Site, "b.bin")), File.ReadAllBytes(dir & "Downloads/b.bin"))
        Assert.Equal({"http://data.hu/get/2/b.bin|4 KB|Sikeresen letöltve", "http://data.hu/get/1/a.zip|292 KB|Sikeresen letöltve"}, Rows(main.ListView2))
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
        WaitUntil(Function() File.Exists(dir & "Downloads/slow.bin.dg!") AndAlso New FileInfo(dir & "Downloads/slow.bin.dg!").Length > 40000)
        main.Button2.PerformActivate()
        Assert.Equal("Szünetel", main.ListView1.Items(0).SubItems(2).Text)
        Pump(50)
        Dim partLength As Long = New FileInfo(dir & "Downloads/slow.bin.dg!").Length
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
        Dim main = ShowMain()
        AddRow(main, "http://data.hu/get/4/n.zip", "my note")
        StartAll(main)
        WaitUntil(Function() main.ListView1.Items.Count = 0)
        Assert.Equal("old", File.ReadAllText(dir & "Downloads/n.zip"))
        Assert.Equal(File.ReadAllBytes(Path.Combine(Site, "n.zip")), File.ReadAllBytes(dir & "Downloads/n(1).zip"))
        Assert.Equal("my note", File.ReadAllText(dir & "Downloads/n(1).zip.txt").Trim())
    End Sub
    <Fact>
    Public Sub ImportReadsBothFormatsAndReportsBadLines()
        Dim dir As String = NewWorkDir()
        File.WriteAllLines(dir & "old.lft", {"http://data.hu/get/1/a.zip|5%|1 MB|50 KB|D/|note"})
        File.WriteAllLines(dir & "links.txt", {"http://data.hu/get/2/b.bin", "rossz sor"})
        Dim main = ShowMain()
        Dim linkErrors = AnswerMessageBoxes("Link Hiba", 1)
        AnswerFileDialog("Link lista importálása", dir & "old.lft")
        main.Button10.PerformActivate()
        main.OpenFileDialog1.FilterIndex = 3
        AnswerFileDialog("Link lista importálása", dir & "links.txt")
        main.Button10.PerformActivate()
        Assert.Equal({"http://data.hu/get/1/a.zip|5%|Szünetel|1 MB|50 KB| | |D/|note", "http://data.hu/get/2/b.bin|0%|Szünetel| | | | |Downloads/| "}, Rows(main.ListView1))
        Assert.Equal(1, linkErrors())
    End Sub

    <Fact>
    Public Sub ManualColumnWidthsSurviveARestart()
        NewWorkDir()
        SetIni(66, "False")
        SetIni(33, "111")
        Dim main = ShowMain()
        Assert.Equal(111, main.ListView1.Columns(0).Width)
        main.ListView1.Columns(5).Width = 77
        main.Close()
        DropMain()
        main = ShowMain()
        Assert.Equal({111, 77}, {main.ListView1.Columns(0).Width, main.ListView1.Columns(5).Width})
    End Sub
End Class
