Public Class ToolsTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        DropMain()
    End Sub

    <Fact>
    Public Sub DecrypterResolvesLiveAndDeadLinks()
        NewWorkDir()
        Serve("a.zip", RandomBytes(1000))
        Serve("b.bin", RandomBytes(1000))
        ShowMain().Button8.PerformActivate()
        Dim decrypter As DataGet2.Decrypter = DataGet2.My.MyProject.Forms.Decrypter
        Clipboard.SetText("http://data.hu/get/1/a.zip" & vbCrLf & "http://data.hu/get/2/b.bin.html" & vbCrLf & "http://data.hu/get/9/dead.zip")
        decrypter.Button3.PerformClick()
        decrypter.Button2.PerformClick()
        WaitUntil(Function() decrypter.Button4.Enabled)
        decrypter.Button4.PerformClick()
        Assert.Equal("http://dlp1.data.hu/1/a.zip" & vbCrLf & "http://dlp1.data.hu/2/b.bin" & vbCrLf & "Halott link", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub LinkCheckerMarksDeadLinks()
        NewWorkDir()
        Serve("a.zip", RandomBytes(1000))
        ShowMain().Button9.PerformActivate()
        Dim checker As DataGet2.LinkChecker = DataGet2.My.MyProject.Forms.LinkChecker
        checker.TextBox1.Text = "http://data.hu/get/1/a.zip" & vbCrLf & "http://data.hu/get/9/dead.zip"
        checker.Button3.PerformClick()
        WaitUntil(Function() checker.ListBox1.Items.Count = 2)
        Dim results = checker.ListBox1.Items.Cast(Of DataGet2.LinkChecker.TestClass)
        Assert.Equal({"http://data.hu/get/1/a.zip", "http://data.hu/get/9/dead.zip"}, results.Select(Function(t) t.Name))
        Assert.Equal({False, True}, results.Select(Function(t) t.Active))
    End Sub

    <Fact>
    Public Sub MaintenanceDownloadsEachLinkAndRecordsTheDate()
        Dim dir As String = NewWorkDir()
        Serve("m.zip", RandomBytes(50000))
        File.WriteAllLines("DataGet.mte", {"http://data.hu/get/5/m.zip"})
        Directory.CreateDirectory("Downloads")
        Dim main = ShowMain()
        main.Button12.PerformActivate()
        Dim maintenance As DataGet2.Maintance = DataGet2.My.MyProject.Forms.Maintance
        Assert.Equal("Soha", maintenance.Label5.Text)
        maintenance.Button1.PerformClick()
        WaitUntil(Function() main.LastMaintanceDate = Today, 20)
        Assert.Equal(90, main.NextMaintance)
        Assert.Equal(File.ReadAllBytes(Path.Combine(Site, "m.zip")), File.ReadAllBytes(dir & "Downloads/mtcetempfile.tmp"))
        maintenance.Button2.PerformClick()
        Assert.False(File.Exists(dir & "Downloads/mtcetempfile.tmp"))
        Assert.Equal({"http://data.hu/get/5/m.zip"}, File.ReadAllLines(dir & "DataGet.mte"))
    End Sub
End Class
