Imports System.Text

''' <summary>
''' Tests the built-in update check and the separate Updater program, which swaps executables and
''' extends the settings file.
''' </summary>
Public Class UpdateTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        DropMain()
    End Sub

    ''' <summary>
    ''' Serves an update page whose title carries the newest version and whose body has the download
    ''' link on its own line. It then opens the checker and waits until Label5 shows either outcome.
    ''' </summary>
    Private Shared Function CheckFor(ByVal newest As String) As DataGet2.Updater
        Serve("updates.example/index.html", Encoding.UTF8.GetBytes("<html><head><title>" & newest & "</title></head>" & vbCrLf & "<body>" & vbCrLf & "http://data.hu/get/7/DataGetUpdate.exe" & vbCrLf & "</body></html>"))
        Dim main = ShowMain()
        main.Button13.PerformActivate()
        Dim check As DataGet2.Updater = DataGet2.My.MyProject.Forms.Updater
        WaitUntil(Function() check.Label5.Text.StartsWith("A legújabb") OrElse check.Label5.Text.StartsWith("Új"))
        Return check
    End Function

    <Fact>
    Public Sub SameVersionNeedsNoUpdate()
        NewWorkDir()
        Dim check = CheckFor("2.09")
        Assert.Equal("A legújabb verziót használja!", check.Label5.Text)
        ' With no newer version, the download button stays disabled.
        Assert.False(check.Button2.Enabled)
    End Sub

    <Fact>
    Public Sub NewerVersionIsDownloadedIntoTheCurrentFolder()
        Dim dir As String = NewWorkDir()
        Serve("DataGetUpdate.exe", RandomBytes(20000))
        Dim check = CheckFor("2.10")
        Assert.Equal("Új verzió található!", check.Label5.Text)
        Assert.Equal("2.10", check.Label4.Text)
        ' Button2 marks the main form to run the updater on close and queues the update download;
        ' the list empties once the file has arrived.
        check.Button2.PerformClick()
        Dim main = DataGet2.My.MyProject.Forms.Form1
        Assert.True(main.RunUpdateAfterClose)
        WaitUntil(Function() main.ListView1.Items.Count = 0)
        Assert.Equal(File.ReadAllBytes(Path.Combine(Site, "DataGetUpdate.exe")), File.ReadAllBytes(dir & "DataGetUpdate.exe"))
    End Sub

    <Fact>
    Public Sub UpdaterWithoutTheNewLayoutChangesNothing()
        NewWorkDir()
        ' A page title without the pipe-separated counts is treated as an unknown layout.
        Serve("update.example/updater.html", Encoding.UTF8.GetBytes("<html><head><title>data.hu</title></head><body></body></html>"))
        File.WriteAllText("DataGet2.exe", "old exe")
        File.WriteAllText("DataGetUpdate.exe", "new exe")
        Dim aborted = AnswerMessageBoxes("Updater", 1)
        Dim updater As Global.Updater.Form1 = Global.Updater.My.MyProject.Forms.Form1
        updater.Show()
        WaitUntil(Function() updater.IsDisposed)
        ' Exactly one message box is answered before the updater closes itself.
        Assert.Equal(1, aborted())
        ' Neither executable is touched, and the settings file keeps its 77 lines.
        Assert.Equal({"old exe", "new exe", 77}, {File.ReadAllText("DataGet2.exe"), File.ReadAllText("DataGetUpdate.exe"), CObj(File.ReadAllLines("DataGet.ini").Length)})
    End Sub

    <Fact>
    Public Sub ClosingWithAnUpdateRunsTheUpdaterOfTheProgramFolder()
        Dim dir As String = NewWorkDir()
        Serve("update.example/updater.html", Encoding.UTF8.GetBytes("<html><head><title>12|32|32</title></head><body></body></html>"))
        File.WriteAllText("DataGetUpdate.exe", "new exe")
        ' The proxy address is exported through the environment so that the updater started on
        ' close reaches the same served pages.
        Environment.SetEnvironmentVariable("http_proxy", CType(Net.WebRequest.DefaultWebProxy, Net.WebProxy).Address.ToString())
        Dim main = ShowMain()
        main.RunUpdateAfterClose = True
        main.Close()
        WaitUntil(Function() Not File.Exists(dir & "DataGetUpdate.exe"))
        ' Once the update file is gone, its content has replaced DataGet2.exe in the working
        ' folder.
        Assert.Equal("new exe", File.ReadAllText(dir & "DataGet2.exe"))
    End Sub

    <Fact>
    Public Sub UpdaterSwapsTheExeAndMigratesTheSettings()
        Dim dir As String = NewWorkDir()
        Serve("update.example/updater.html", Encoding.UTF8.GetBytes("<html><head><title>12|32|32</title></head><body></body></html>"))
        ' The old header "10|30|30" precedes 10 text entries, 30 numeric entries and 30 "True"
        ' flags, in that order.
        Dim old As New List(Of String) From {"10|30|30"}
        old.AddRange(Enumerable.Range(1, 10).Select(Function(i) "text" & i))
        old.AddRange(Enumerable.Range(1, 30).Select(Function(i) CStr(i)))
        old.AddRange(Enumerable.Range(1, 30).Select(Function(i) "True"))
        File.WriteAllLines("DataGet.ini", old)
        File.WriteAllText("DataGet2.exe", "old exe")
        File.WriteAllText("DataGetUpdate.exe", "new exe")
        Dim updater As Global.Updater.Form1 = Global.Updater.My.MyProject.Forms.Form1
        updater.Show()
        WaitUntil(Function() updater.IsDisposed)
        ' Each block keeps its values and gains two defaults: texts grow 10 to 12, numbers 30 to
        ' 32 with "0", flags 30 to 32 with "False". The header becomes "12|32|32", for 1 + 12 + 32
        ' + 32 = 77 lines.
        Dim expected As New List(Of String) From {"12|32|32"}
        expected.AddRange(old.Skip(1).Take(10))
        expected.AddRange({"Nincs file", "Nincs file"})
        expected.AddRange(old.Skip(11).Take(30))
        expected.AddRange({"0", "0"})
        expected.AddRange(old.Skip(41).Take(30))
        expected.AddRange({"False", "False"})
        Assert.Equal(expected, File.ReadAllLines(dir & "DataGet.ini"))
        Assert.Equal("new exe", File.ReadAllText(dir & "DataGet2.exe"))
        ' The update file is consumed by the swap and no longer exists afterwards.
        Assert.False(File.Exists(dir & "DataGetUpdate.exe"))
    End Sub
End Class
