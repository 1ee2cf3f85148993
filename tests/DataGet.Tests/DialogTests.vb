''' <summary>
''' Opens the program's dialogs from the main window and checks what each one writes back: queued
''' links, file properties, version text, the bug-report clipboard text, saved settings, file
''' browsing and the clipboard watcher. Tests fill controls and click buttons directly. Message
''' boxes and file dialogs are answered through helpers set up before the click that shows them.
''' Results are read from the main window, the clipboard or the ini file.
''' </summary>
Public Class DialogTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        DropMain()
    End Sub

    <Fact>
    Public Sub AddLinksTakesTheClipboardLinksIntoTheQueue()
        NewWorkDir()
        Dim main = ShowMain()
        ' The returned function is read later, and the test expects 2 answered boxes: one for the
        ' "not a link" line on each of the two clicks below.
        Dim linkErrors = AnswerMessageBoxes("Link Hiba", 2)
        Clipboard.SetText("http://data.hu/get/1/a.zip" & vbCrLf & "not a link" & vbCrLf & "http://data.hu/get/2/b.bin.html")
        main.Button3.PerformActivate()
        Dim dialog As DataGet2.AddLinks = DataGet2.My.MyProject.Forms.AddLinks
        dialog.Button2_Click()
        dialog.Button2_Click()
        Assert.Equal(2, linkErrors())
        Clipboard.Clear()
        ' With the clipboard empty, this click is expected to add nothing more to the list.
        dialog.Button2_Click()
        dialog.TextBox1.Text = "jegyzet"
        dialog.Button1.PerformClick()
        ' Only two rows are expected after two clicks on the same clipboard, so a link is not
        ' queued twice. The trailing ".html" is dropped from the second link, and the note typed
        ' once is given to every added row.
        Assert.Equal({"http://data.hu/get/1/a.zip|0%|Szünetel| | | | |Downloads/|jegyzet", "http://data.hu/get/2/b.bin|0%|Szünetel| | | | |Downloads/|jegyzet"}, Rows(main.ListView1))
    End Sub

    <Fact>
    Public Sub FilePropsWritesFolderAndNoteBack()
        NewWorkDir()
        ' The file line has six fields, but the expected rows below have nine columns, with the
        ' status "Szünetel" and blank columns filled in when the list is loaded.
        File.WriteAllLines("DataGet.lft", {"http://data.hu/get/1/a.zip|0%|1 MB|0 KB|Downloads/| "})
        Dim main = ShowMain()
        main.ListView1.Items(0).Selected = True
        main.TulajdonsáToolStripMenuItem.PerformClick()
        Dim props As DataGet2.FileProps = DataGet2.My.MyProject.Forms.FileProps
        ' The size label is built from the file line's third field, "1 MB".
        Assert.Equal("Méret: 1 MB", props.Label2.Text)
        props.TextBox1.Text = "Other/"
        props.TextBox2.Text = "note"
        props.Button1.PerformClick()
        ' Only the folder and note columns change; the other columns keep what was loaded.
        Assert.Equal("http://data.hu/get/1/a.zip|0%|Szünetel|1 MB|0 KB| | |Other/|note", Rows(main.ListView1)(0))
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        NewWorkDir()
        ShowMain().Button14.PerformActivate()
        Assert.Equal("DataGet 2.09", DataGet2.My.MyProject.Forms.About.Label1.Text)
    End Sub

    <Fact>
    Public Sub BugReportCopiesDescriptionWithVersions()
        NewWorkDir()
        AnswerMessageBoxes("Hiba jelentése", 1)
        ShowMain().Button26.PerformActivate()
        Dim report As DataGet2.BugReport = DataGet2.My.MyProject.Forms.BugReport
        report.TextBox1.Text = "Elakad a letöltés."
        report.Button1.PerformClick()
        ' The copied text is the description, a blank line, the program's version, then
        ' Environment.OSVersion.
        Assert.Equal("Elakad a letöltés." & vbCrLf & vbCrLf & "DataGet 2.09" & vbCrLf & Environment.OSVersion.ToString, Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub SettingsSaveReachesTheMainWindowAndSurvivesARestart()
        NewWorkDir()
        Dim main = ShowMain()
        main.Button15.PerformActivate()
        Dim settings As DataGet2.Settings = DataGet2.My.MyProject.Forms.Settings
        ' These are the defaults expected in a fresh work folder with no saved settings.
        Assert.Equal("Downloads/", settings.Label2.Text)
        Assert.Equal(1D, settings.NumericUpDown1.Value)
        settings.Label2.Text = "Other/"
        settings.NumericUpDown1.Value = 3
        settings.CheckBox27.Checked = True
        settings.TextBox6.Text = "proxy.test"
        settings.Button1.PerformClick()
        ' CheckBox27 is expected to end up in ScheuldeDays(7), and NumericUpDown1 in SimDownloads.
        Assert.Equal({"Other/", "3", "True", "proxy.test"}, {main.Target, CStr(main.SimDownloads), CStr(main.ScheuldeDays(7)), main.ProxyServerIP})
        main.Close()
        ' Closing the main window writes the ini with 77 lines.
        Assert.Equal(77, File.ReadAllLines("DataGet.ini").Length)
        DropMain()
        ' A new main window has to read the saved values back from the ini, with nothing kept from
        ' the closed one.
        main = ShowMain()
        Assert.Equal({"Other/", "3", "True", "proxy.test"}, {main.Target, CStr(main.SimDownloads), CStr(main.ScheuldeDays(7)), main.ProxyServerIP})
    End Sub

    <Fact>
    Public Sub BrowsingForTheVirusCheckerOffersPrograms()
        Dim dir As String = NewWorkDir()
        File.WriteAllText(dir & "ok.wav", "")
        File.WriteAllText(dir & "scan.exe", "")
        ShowMain().Button15.PerformActivate()
        Dim settings As DataGet2.Settings = DataGet2.My.MyProject.Forms.Settings
        ' Windows Forms' Button.PerformClick does nothing unless the button can be selected, so
        ' the tab page holding the button is made the selected tab first.
        Dim click = Sub(button As Windows.Forms.Button)
                        Dim page As Control = button
                        While TypeOf page IsNot TabPage
                            page = page.Parent
                        End While
                        CType(page.Parent, TabControl).SelectedTab = CType(page, TabPage)
                        button.PerformClick()
                    End Sub
        AnswerFileDialog(settings.OpenFileDialog1, dir & "ok.wav")
        click(settings.Button5)
        settings.CheckBox29.Checked = True
        ' Calling filter() gives the Filter the dialog held when it was answered. The expected
        ' "Alkalmazások|*.exe" shows the dialog was switched from the sound file's filter to
        ' programs.
        Dim filter = AnswerFileDialog(settings.OpenFileDialog1, dir & "scan.exe")
        click(settings.Button12)
        Assert.Equal({"Alkalmazások|*.exe", dir & "scan.exe"}, {filter(), settings.TextBox3.Text})
    End Sub

    <Fact>
    Public Sub WatchedClipboardLinkOpensAddLinks()
        NewWorkDir()
        SetIni(53, "True")
        Dim main = ShowMain()
        Clipboard.SetText("http://data.hu/get/8/w.zip")
        Dim dialog As DataGet2.AddLinks = DataGet2.My.MyProject.Forms.AddLinks
        ' The dialog is expected to open and list the link without any button being clicked, so
        ' the test polls its list.
        WaitUntil(Function() dialog.ListBox1.Items.Count = 1)
        Assert.Equal("http://data.hu/get/8/w.zip", dialog.ListBox1.Items(0))
    End Sub
End Class
