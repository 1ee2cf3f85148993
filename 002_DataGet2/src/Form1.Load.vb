' Restores the main window's saved state once at startup by reading four text files from the
' current working directory: the settings file, the download queue, the history and a plain link
' list. The settings file is read only when it has exactly 77 lines; otherwise the fields keep
' their defaults. Each value is read in a fixed order, one line per value, so the line position
' alone decides which field a value fills. The queue, history and list files fill ListView1,
' ListView2 and ListView3 in turn. After that, the maintenance countdown, start-minimized,
' auto-start downloads and updater options are applied in that order.
Imports Divelements.SandRibbon
Imports System.Net

Partial Public Class Form1
    Inherits Divelements.SandRibbon.RibbonForm

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono raises Load again each time ShowInTaskbar rebuilds the window; the state is read once.
        Static loaded As Boolean
        If loaded Then Exit Sub Else loaded = True
        ' Sets the process-wide limit on concurrent connections per host for System.Net requests
        ' to five.
        System.Net.ServicePointManager.DefaultConnectionLimit = 5
        CurrSimDownloads = 0
        ' Keeps the clipboard text as it was at startup in Clip.
        Clip = Clipboard.GetText
        ScheuldeStarted = False
        UpdaterClose = False
        ' These buttons start disabled; nothing in this method enables them again.
        Button1.Enabled = False
        Button2.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = False
        Button6.Enabled = False
        Button22.Enabled = False
        Button23.Enabled = False
        Button7.Enabled = False
        RunUpdateAfterClose = False
        ' The per-slot arrays use indexes 1 to 3, the same range that SimDownloads is capped to
        ' below; -1 is the starting value of each speed slot.
        For j As Integer = 1 To 3
            DownloadThreads(j) = 0
            currentspeed(j) = -1
        Next
        'Beállítások beolvasása
        str = System.IO.File.Open(System.IO.Directory.GetCurrentDirectory & "\DataGet.ini", IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
        ' Opened with FileShare.ReadWrite so another handle may hold the file while it is read; a
        ' missing file makes File.Open throw.
        oRead = New IO.StreamReader(str)
        oRead.BaseStream.Seek(0, IO.SeekOrigin.Begin)
        Dim i As Integer
        ' First pass only counts the lines, so i is zero for an empty file.
        While oRead.Peek <> -1
            oRead.ReadLine()
            i = i + 1
        End While
        str.Close()
        oRead.Close()
        ' Exactly 77 lines are required; any other count skips the whole block and every setting
        ' keeps its default value.
        If i = 77 Then
            str = System.IO.File.Open(System.IO.Directory.GetCurrentDirectory & "\DataGet.ini", IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            oRead = New IO.StreamReader(str)
            oRead.BaseStream.Seek(0, IO.SeekOrigin.Begin)
            ' The first line is skipped and not stored.
            oRead.ReadLine()
            Target = oRead.ReadLine
            TempTarget = oRead.ReadLine
            SoundOK = oRead.ReadLine()
            SoundError = oRead.ReadLine()
            MaintanceFiles = oRead.ReadLine
            FTPUserName = oRead.ReadLine
            ' An entry equal to the placeholder text "Nincs file" is replaced by a default value,
            ' here and for the entries that follow.
            If FTPUserName = "Nincs file" Then
                FTPUserName = "FTP felhasználónév"
            End If
            FTPPassword = oRead.ReadLine
            If FTPPassword = "Nincs file" Then
                FTPPassword = "FTP felhasználónév"
            End If
            AntiVirusPath = oRead.ReadLine
            If AntiVirusPath = "Nincs file" Then
                AntiVirusPath = "Nincs kiválasztva antivírus"
            End If
            AntiVirusArgs = oRead.ReadLine
            If AntiVirusArgs = "Nincs file" Then
                AntiVirusArgs = ""
            End If
            AntiVirusFileTypes = oRead.ReadLine
            If AntiVirusFileTypes = "Nincs file" Then
                AntiVirusFileTypes = ".exe|.rar|.zip"
            End If
            ProxyServerIP = oRead.ReadLine
            If ProxyServerIP = "Nincs file" Then
                ProxyServerIP = "203.0.113.10"
            End If
            ProxyServerPort = oRead.ReadLine
            If ProxyServerPort = "Nincs file" Then
                ProxyServerPort = "3128"
            End If
            ' Val returns 0 for blank or non-numeric text, and the cap keeps the value within the
            ' three slots of DownloadThreads and currentspeed.
            SimDownloads = Val(oRead.ReadLine)
            If SimDownloads > 3 Then SimDownloads = 3

            AfterDownloadDoWhat = Val(oRead.ReadLine)
            SoundAt = Val(oRead.ReadLine)
            ' Convert.ToDateTime parses with the current culture and throws on text it cannot
            ' parse.
            LastMaintanceDate = Convert.ToDateTime(oRead.ReadLine)
            ' The integer maps onto FormWindowState: 0 Normal, 1 Minimized, 2 Maximized.
            Me.WindowState = Val(oRead.ReadLine)
            Dim x As Integer = Val(oRead.ReadLine)
            Dim y As Integer = Val(oRead.ReadLine)
            Me.Location = New Point(x, y)
            Me.Height = Val(oRead.ReadLine)
            Me.Width = Val(oRead.ReadLine)
            GraphZoneX = Val(oRead.ReadLine)
            GraphZoneY = Val(oRead.ReadLine)
            ConnectionSpeed = Val(oRead.ReadLine)
            ' Opacity is stored as a percentage, so a saved 80 becomes 0.8.
            GraphZoneOpacity = Val(oRead.ReadLine) / 100

            ' The line is implicitly converted from String to Integer and treated as a packed ARGB
            ' value.
            GraphZoneBackColor = Color.FromArgb(oRead.ReadLine)
            GraphZoneGraphColor = Color.FromArgb(oRead.ReadLine)
            GraphZoneLabelColor = Color.FromArgb(oRead.ReadLine())
            Theme = Val(oRead.ReadLine)
            ' The same number drives both the ribbon color scheme and the SplitContainer2 color
            ' below; theme values outside 0 to 3 leave BackColor unchanged.
            RibbonManager1.Renderer.ColorScheme = Theme
            Select Case Theme
                Case 0
                    SplitContainer2.BackColor = Color.LightSteelBlue
                Case 1
                    SplitContainer2.BackColor = Color.FromArgb(-11842741)
                Case 2
                    SplitContainer2.BackColor = Color.FromArgb(-3683886)
                Case 3
                    SplitContainer2.BackColor = Color.FromName("Control")
            End Select
            RSSFeedChannelAtStart = Val(oRead.ReadLine)
            'FRISSÍTÉS
            x = Val(oRead.ReadLine)
            If x <= 0 Then x = 10
            RSSSearchTime = x * 1000
            RSSFeed.Timer1.Interval = RSSSearchTime
            ' Reuses i as the loop index, since the line count is no longer needed.
            For i = 1 To 6
                Cell(i) = Val(oRead.ReadLine)
            Next
            ' Unlike the Val calls, the text is assigned to x directly through implicit
            ' String-to-Integer conversion; 0 places the toolbar at position 0 and any other
            ' number at position 1.
            x = oRead.ReadLine
            If x = 0 Then
				Ribbon1.ToolBarPosition = 0
			Else
				Ribbon1.ToolBarPosition = 1
			End If
            ScheuldeMode = Val(oRead.ReadLine)

            Dim temp As String
            temp = oRead.ReadLine

            ' A stored "0" means no time is set and is replaced by a fixed sentinel date, the same
            ' for all four schedule fields.
            If temp = "0" Then
                ScheuldeStartTime = Convert.ToDateTime("1990. 01. 01. 0:00:00")
            Else
                ScheuldeStartTime = Convert.ToDateTime(temp)
            End If
            temp = oRead.ReadLine
            If temp = "0" Then
                ScheuldeStopTime = Convert.ToDateTime("1990. 01. 01. 0:00:00")
            Else
                ScheuldeStopTime = Convert.ToDateTime(temp)
            End If


            temp = oRead.ReadLine
            If temp = "0" Then
                ScheuldeStartDate = Convert.ToDateTime("1990. 01. 01. 0:00:00")
            Else
                ScheuldeStartDate = Convert.ToDateTime(temp)
            End If
            temp = oRead.ReadLine
            If temp = "0" Then
                ScheuldeStopDate = Convert.ToDateTime("1990. 01. 01. 0:00:00")
            Else
                ScheuldeStopDate = Convert.ToDateTime(temp)
            End If

            ' A zero limit is raised to 1, so the slider value assigned later is at least 1.
            SpeedLimitSlider = Val(oRead.ReadLine)
            If SpeedLimitSlider = 0 Then
                SpeedLimitSlider = 1
            End If
            ' Each flag is True only for the exact text "True"; "true", blank or any other text
            ' gives False.
            Dim flag As String = oRead.ReadLine
            If flag = "True" Then
                StartDLAfterAdd = True
            Else
                StartDLAfterAdd = False
            End If
            flag = oRead.ReadLine

            If flag = "True" Then
                StartWithWindows = True
            Else
                StartWithWindows = False
            End If

            flag = oRead.ReadLine
            If flag = "True" Then
                StartMinimized = True
            Else
                StartMinimized = False
            End If
            flag = oRead.ReadLine
            If flag = "True" Then
                StartDLatStart = True
            Else
                StartDLatStart = False
            End If
            flag = oRead.ReadLine
            If flag = "True" Then
                UpdateAtStart = True
            Else
                UpdateAtStart = False
            End If
            flag = oRead.ReadLine
            If flag = "True" Then
                DonTShowAtTaskBarWhenMinimized = True
            Else
                DonTShowAtTaskBarWhenMinimized = False
            End If
            flag = oRead.ReadLine
            If flag = "True" Then
                StatusAtBorder = True
            Else
                StatusAtBorder = False
            End If
            flag = oRead.ReadLine
            If flag = "True" Then
                WatchClipboard = True
            Else
                WatchClipboard = False
            End If
            flag = oRead.ReadLine
            If flag = "True" Then
                AfterDownload = True
            Else
                AfterDownload = False
            End If
            flag = oRead.ReadLine
            If flag = "True" Then
                CheckFreeSpaceBeforeDL = True
            Else
                CheckFreeSpaceBeforeDL = False
            End If
            flag = oRead.ReadLine
            If flag = "True" Then
                PutBackInListIfDLBroke = True
            Else
                PutBackInListIfDLBroke = False
            End If
            flag = oRead.ReadLine
            If flag = "True" Then
                DonTOverwriteExistingFiles = True
            Else
                DonTOverwriteExistingFiles = False
            End If
            flag = oRead.ReadLine
            If flag = "True" Then
                ShowBubbleAtDLFinished = True
            Else
                ShowBubbleAtDLFinished = False
            End If

            flag = oRead.ReadLine
            If flag = "True" Then
                AutoMaintance = True
            Else
                AutoMaintance = False
            End If

            flag = oRead.ReadLine
            If flag = "True" Then
                NoticeNearByMaintance = True
            Else
                NoticeNearByMaintance = False
            End If

            flag = oRead.ReadLine
            If flag = "True" Then
                ShowGraphZone = True
            Else
                ShowGraphZone = False
            End If

            flag = oRead.ReadLine
            If flag = "True" Then
                BubbleAfterUpload = True
            Else
                BubbleAfterUpload = False
            End If

            flag = oRead.ReadLine
            If flag = "True" Then
                InstantCopyToMainTance = True
            Else
                InstantCopyToMainTance = False
            End If

            flag = oRead.ReadLine
            If flag = "True" Then
                ShutdownAfterFinishedUpload = True
            Else
                ShutdownAfterFinishedUpload = False
            End If

            flag = oRead.ReadLine
            If flag = "True" Then
                RSSFeedStart = True
            Else
                RSSFeedStart = False
            End If

            flag = oRead.ReadLine
            If flag = "True" Then
                AutomaticCellSize = True
            Else
                AutomaticCellSize = False
            End If

            flag = oRead.ReadLine
            If flag = "True" Then
                ScheuldeEnabled = True
            Else
                ScheuldeEnabled = False
            End If

            ' One flag per weekday, stored in ScheuldeDays(1) to ScheuldeDays(7).
            For i = 1 To 7
                flag = oRead.ReadLine
                If flag = "True" Then
                    ScheuldeDays(i) = True
                Else
                    ScheuldeDays(i) = False
                End If
            Next

            flag = oRead.ReadLine
            If flag = "True" Then
                AntiVirusEnabled = True
            Else
                AntiVirusEnabled = False
            End If

            flag = oRead.ReadLine
            If flag = "True" Then
                SpeedLimitEnabled = True
            Else
                SpeedLimitEnabled = False
            End If

            flag = oRead.ReadLine
            If flag = "True" Then
                ProxyEnabled = True
            Else
                ProxyEnabled = False
            End If

            ' The slider is visible only when the speed limit is enabled.
            Button25.Checked = SpeedLimitEnabled
            Slider1.Visible = Button25.Checked
            ' Each unit of ConnectionSpeed gives 125 KB/s of slider range, so 8 gives a maximum of
            ' 1000. When it is 0, Math.Round(62.5) rounds half to even and gives 62.
            If ConnectionSpeed = 0 Then
                Slider1.Maximum = Math.Round(125 / 2)
            Else
                Slider1.Maximum = ConnectionSpeed * 125
            End If
            Slider1.Value = SpeedLimitSlider
            Slider1.Text = "Sebességkorlát: " & Slider1.Value & "KB/s"
        End If
        ' Closes the reader from the 77-line branch; when that branch was skipped, the first pass
        ' has already closed these objects.
        str.Close()
        oRead.Close()
        If ShowGraphZone Then
            GraphZone.Show()
        End If
        If RSSFeedStart Then
            RSSFeed.Show()
            ' The saved channel index picks the combo box entry before Button2_Click is called
            ' directly on the RSSFeed form.
            RSSFeed.ComboBox1.SelectedIndex = RSSFeedChannelAtStart
            RSSFeed.Button2_Click()
        End If
        'CELLAMÉRETEK BEALLÍTÁSA
        Dim a As Integer
        ' Column widths are applied only when automatic sizing is off.
        If AutomaticCellSize = False Then
            ' For an Integer, Nothing is 0, so a saved first width of 0 means no widths were
            ' saved. The current widths are then captured and automatic sizing is switched on.
            ' Cell(1) to Cell(6) hold the widths of ListView1's six columns 0 to 5.
            If Cell(1) <> Nothing Then
                For a = 1 To 6
                    ListView1.Columns.Item(a - 1).Width = Cell(a)
                Next
            Else
                AutomaticCellSize = True
                For a = 1 To 6
                    Cell(a) = ListView1.Columns.Item(a - 1).Width
                Next
            End If
        End If
        'TOPLISTA BETÖLTÉSE
        Dim x1, x2, x4 As Integer
        Dim lftLine, link, lastField, middle, inner, totalSize, percent, downloadedSize, folder, sizeText, hisLine As String
        ' Each line of the queue file holds link|percent|total|downloaded|folder|last field, and
        ' every line must contain a pipe, or Strings.Left receives -1 and throws.
        str = System.IO.File.Open(System.IO.Directory.GetCurrentDirectory & "\DataGet.lft", IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
        oRead = New IO.StreamReader(str)
        oRead.BaseStream.Seek(0, IO.SeekOrigin.Begin)
        While oRead.Peek <> -1
            lftLine = oRead.ReadLine
            middle = ""
            inner = ""
            ' The link is the text before the first pipe and the last field is the text after the
            ' last pipe. The loop copies the zero-based characters between them into middle. For
            ' "u|50|100|50|C:\d|x" (18 characters), indexes 2 to 15 give "50|100|50|C:\d".
            link = Strings.Left(lftLine, InStr(lftLine, "|") - 1)
            lastField = Strings.Right(lftLine, Len(lftLine) - InStrRev(lftLine, "|"))
            For x1 = Len(link) + 1 To Len(lftLine) - Len(lastField) - 2
                middle = middle & lftLine.Chars(x1)
            Next
            ' The same split is applied to middle: percent "50" and folder "C:\d", and indexes 3
            ' to 8 of middle give inner "100|50".
            percent = Strings.Left(middle, InStr(middle, "|") - 1)
            folder = Strings.Right(middle, Len(middle) - InStrRev(middle, "|"))
            For x2 = Len(percent) + 1 To Len(middle) - Len(folder) - 2
                inner = inner & middle.Chars(x2)
            Next
            ' Splitting inner on its first and last pipe gives total "100" and downloaded "50".
            totalSize = Strings.Left(inner, InStr(inner, "|") - 1)
            downloadedSize = Strings.Right(inner, Len(inner) - InStrRev(inner, "|"))
            ' Each row gets image 0 and subitems in this column order: percent, fixed status text,
            ' total, downloaded, two blank cells, folder and the last field.
            ListView1.Items.Add(link, 0)
            ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(percent)
            ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add("Szünetel")
            ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(totalSize)
            ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(downloadedSize)
            ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(" ")
            ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(" ")
            ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(folder)
            ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(lastField)
        End While
        str.Close()
        oRead.Close()
        'HISTORY BETÖLTÉSE
        str = System.IO.File.Open(System.IO.Directory.GetCurrentDirectory & "\DataGet.his", IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
        oRead = New IO.StreamReader(str)
        oRead.BaseStream.Seek(0, IO.SeekOrigin.Begin)
        While oRead.Peek <> -1
            hisLine = oRead.ReadLine
            sizeText = ""
            link = Strings.Left(hisLine, InStr(hisLine, "|") - 1)
            lastField = Strings.Right(hisLine, Len(hisLine) - InStrRev(hisLine, "|"))
            For x4 = Len(link) + 1 To Len(hisLine) - Len(lastField) - 2
                sizeText = sizeText & hisLine.Chars(x4)
            Next
            ' Only these three status texts add a row, with image 5 for the two failure texts and
            ' image 4 for the success text. The two SubItems.Add calls that follow always target
            ' the last row in ListView2.
            If lastField = "Halott/Nem létező Link" Then
                ListView2.Items.Add(link, 5)
            End If
            If lastField = "Nem volt elég szabad hely a letöltéshez" Then
                ListView2.Items.Add(link, 5)
            End If
            If lastField = "Sikeresen letöltve" Then
                ListView2.Items.Add(link, 4)
            End If
            ListView2.Items.Item(ListView2.Items.Count - 1).SubItems.Add(sizeText)
            ListView2.Items.Item(ListView2.Items.Count - 1).SubItems.Add(lastField)
        End While
        str.Close()
        oRead.Close()
        'DIALOGUE LIST BETÖLTÉSE
        Dim dliLine As String
        str = System.IO.File.Open(System.IO.Directory.GetCurrentDirectory & "\DataGet.dli", IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
        oRead = New IO.StreamReader(str)
        oRead.BaseStream.Seek(0, IO.SeekOrigin.Begin)
        ' Each line of the list file becomes one ListView3 row with image 5 and no subitems.
        While oRead.Peek <> -1
            dliLine = oRead.ReadLine
            ListView3.Items.Add(dliLine, 5)
        End While
        str.Close()
        oRead.Close()

        ListView1.BringToFront()
        ' Marks ListView1 as the list brought to the front.
        ListViewFront = 1
        Allapot()
        ListViewUpdate()

        ' Maintenance is due every 90 days. For example, a last run 88 days ago gives 90 - 88 = 2,
        ' which is under 5 and triggers the notice.
        If LastMaintanceDate.Year = 1990 Then
            NextMaintance = (90)
        Else
            NextMaintance = 90 - (My.Computer.Clock.GmtTime.Date - LastMaintanceDate.Date).Days

            ' With automatic maintenance off, only a warning balloon is shown. With it on, the run
            ' starts by itself, and only when the nearby-maintenance notice option is also on;
            ' with the notice option off, nothing happens here.
            If NextMaintance < 5 And NoticeNearByMaintance And AutoMaintance = False Then
                NotifyIcon1.BalloonTipTitle = "DataGet - Karbantartási riasztás"
                NotifyIcon1.BalloonTipText = "Már csak " & Convert.ToString(NextMaintance) & " napja maradt, hogy elvégezze" & Chr(13) & Chr(10) & "a linkek karbantartását! Kattintson ide az" & Chr(13) & Chr(10) & "azonnali karbantartáshoz!"
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Warning
                NotifyIcon1.ShowBalloonTip(5000)
            End If
            If NextMaintance < 5 And AutoMaintance = True And NoticeNearByMaintance = True Then
                NotifyIcon1.BalloonTipTitle = "DataGet - Automatikus karbantartás"
                NotifyIcon1.BalloonTipText = "A linkek automatikus karbantartása elindult." & Chr(13) & Chr(10) & "Kattintson ide a részletek megtekintéséhez."
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.ShowBalloonTip(5000)
                ' The maintenance form is shown and then hidden at once, and its Button1_Click is
                ' called directly, so the run starts without a visible window.
                Maintance.Show()
                Maintance.Visible = False
                Maintance.Button1_Click()
            End If
        End If
        ' Overrides the WindowState restored from the settings file.
        If StartMinimized = True Then
            Me.WindowState = FormWindowState.Minimized
        End If

        ' Every queued row is selected before Button1_Activate is called, so the start action
        ' covers the whole queue; nothing is done when the queue is empty.
        If StartDLatStart = True Then
            If ListView1.Items.Count > 0 Then
                For i = 0 To ListView1.Items.Count - 1
                    ListView1.Items.Item(i).Selected = True
                Next
                Button1_Activate()
            End If
        End If
        If UpdateAtStart Then

            ' UpdaterClose is set before the updater form is shown.
            UpdaterClose = True
            Updater.Show()
        End If
        
    End Sub
End Class
