''' <summary>
''' Drives the main window through its public fields and timers to check what happens around
''' downloads: the shutdown countdown, the scheduled start and stop window, and closing once the
''' last download ends. Each test begins in a fresh work folder. xUnit creates one instance per test
''' and calls Dispose after it, so DropMain runs after every test.
''' </summary>
Public Class AfterDownloadTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        DropMain()
    End Sub

    <Fact>
    Public Sub ShutDownCountdownReachesWmiWithFlags12()
        NewWorkDir()
        Dim main = ShowMain()
        main.AfterDownloadDoWhat = 0
        Dim output As New StringWriter
        Dim console0 As TextWriter = Console.Out
        ' Standard output is captured because the Wmi stub reports Win32Shutdown by writing a line
        ' there. The Finally puts the old writer back even when WaitUntil fails.
        Console.SetOut(output)
        Try
            Dim shutDown As DataGet2.ShutDown = DataGet2.My.MyProject.Forms.ShutDown
            shutDown.Show()
            ' A 10 ms tick lets the countdown finish within the wait.
            shutDown.Timer1.Interval = 10
            WaitUntil(Function() output.ToString().Contains("Win32Shutdown"))
        Finally
            Console.SetOut(console0)
        End Try
        ' Comparing the whole trimmed output also proves Win32Shutdown was called exactly once.
        Assert.Equal("Win32Shutdown(12, 0)", output.ToString().Trim())
        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Public Sub SchedulerStartsInsideTheWindowAndStopsAfterIt()
        NewWorkDir()
        Serve("s.bin", RandomBytes(400000))
        File.WriteAllLines("DataGet.lft", {"http://data.hu/get/6/s.bin|0%| | |Downloads/| "})
        SetIni(45, "10")
        SetIni(76, "True")
        Dim main = ShowMain()
        main.ScheuldeEnabled = True
        main.ScheuldeMode = 0
        ' This maps DayOfWeek, where Sunday is 0, to 1 for Monday through 7 for Sunday. For
        ' example, Wednesday (3) gives 9 Mod 7 + 1 = 3, and Sunday (0) gives 6 + 1 = 7.
        main.ScheuldeDays((Now.DayOfWeek + 6) Mod 7 + 1) = True
        main.ScheuldeStartTime = Today
        ' The window covers all of today, from midnight to 23:59:59.
        main.ScheuldeStopTime = Today.AddSeconds(86399)
        main.Timer2.Interval = 50
        WaitUntil(Function() main.ScheuldeStarted)
        Assert.Equal("Letöltés", main.ListView1.Items(0).SubItems(2).Text)
        ' Moving the stop time into the past makes the next Timer2 tick end the window, which
        ' should pause the row and drop the running count to zero.
        main.ScheuldeStopTime = Now.AddSeconds(-1)
        WaitUntil(Function() Not main.ScheuldeStarted)
        Assert.Equal("Szünetel", main.ListView1.Items(0).SubItems(2).Text)
        Assert.Equal(0, main.CurrSimDownloads)
    End Sub

    <Fact>
    Public Sub CloseDataGetAfterTheLastDownloadSavesTheFiles()
        NewWorkDir()
        Serve("c.bin", RandomBytes(3000))
        File.WriteAllLines("DataGet.lft", {"http://data.hu/get/8/c.bin|0%| | |Downloads/| "})
        SetIni(15, "2")
        SetIni(54, "True")
        SetIni(49, "True")
        Dim main = ShowMain()
        WaitUntil(Function() main.IsDisposed)
        ' 3000 bytes is expected as "2 KB", so the size is cut down to whole kilobytes rather than
        ' rounded.
        Assert.Equal({"http://data.hu/get/8/c.bin|2 KB|Sikeresen letöltve"}, File.ReadAllLines("DataGet.his"))
        Assert.Empty(File.ReadAllLines("DataGet.lft"))
    End Sub
End Class
