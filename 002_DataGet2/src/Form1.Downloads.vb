' Runs the download queue held in ListView1. ThreadStarting claims one of three worker slots and
' starts DownloadThread on a background thread. DownloadThread resolves the link and streams it
' into a partial ".dg!" file, with resume and retry, and reports back to the UI thread through
' Invoke. Progress goes to ChangeTexts, and each run ends in HalottLink on failure or
' DownloadFileCompleted when the stream ends. Both of those free the slot, decrement
' CurrSimDownloads, move the row into the ListView2 history or back to waiting, and start waiting
' rows. FileokMentese saves the lists and settings after every start and before the after-download
' action.
Imports System.IO
Imports System.Threading
Imports System.Threading.Thread
Imports System.Net
Imports System.Data.OleDb
Imports System.GC
Imports System.Net.Sockets
Imports System.Diagnostics.Process
Imports System.Media.SoundPlayer


Partial Public Class Form1
    Inherits Divelements.SandRibbon.RibbonForm

    ''' <summary>
    ''' Writes four files into the current working directory. FileMode.Create truncates each one, so
    ''' every call writes a full snapshot rather than appending. Queue and history rows are
    ''' pipe-separated, so a "|" inside a cell would add a field when the line is split back up.
    ''' </summary>
    Private Sub FileokMentese()
        Dim i As Int32
        Dim st As StreamWriter
        str = File.Open(Directory.GetCurrentDirectory() + "\DataGet.lft", FileMode.Create, FileAccess.Write, FileShare.ReadWrite)
        st = New StreamWriter(str)
        st.BaseStream.Seek(0, SeekOrigin.Begin)
        If ListView1.Items.Count > 0 Then
            For i = 0 To ListView1.Items.Count - 1
                ' Keeps only columns 0, 1, 3, 4, 7 and 8 of each queue row; the status, speed and
                ' slot columns (2, 5 and 6) are not stored.
                st.WriteLine(ListView1.Items(i).Text + "|" + ListView1.Items(i).SubItems(1).Text + "|" + ListView1.Items(i).SubItems(3).Text + "|" + ListView1.Items(i).SubItems(4).Text + "|" + ListView1.Items(i).SubItems(7).Text + "|" + ListView1.Items(i).SubItems(8).Text)
            Next
        End If
        st.Close()
        str = File.Open(Directory.GetCurrentDirectory() + "\DataGet.his", FileMode.Create, FileAccess.Write, FileShare.ReadWrite)
        st = New StreamWriter(str)
        st.BaseStream.Seek(0, SeekOrigin.Begin)
        If ListView2.Items.Count > 0 Then
            For i = 0 To ListView2.Items.Count - 1
                ' Each history row is stored as name, size text and result text.
                st.WriteLine(ListView2.Items(i).Text + "|" + ListView2.Items(i).SubItems(1).Text + "|" + ListView2.Items(i).SubItems(2).Text)
            Next
        End If
        st.Close()
        str = File.Open(Directory.GetCurrentDirectory() + "\DataGet.dli", FileMode.Create, FileAccess.Write, FileShare.ReadWrite)
        st = New StreamWriter(str)
        st.BaseStream.Seek(0, SeekOrigin.Begin)
        If ListView3.Items.Count > 0 Then
            For i = 0 To ListView3.Items.Count - 1
                ' Only the first column of ListView3 is stored.
                st.WriteLine(ListView3.Items(i).Text)
            Next
        End If
        st.Close()
        ' The settings file has no keys: each value is one line, known only by its position. Any
        ' reader must take the lines in this exact order, and inserting or moving a line shifts
        ' every value after it.
        str = File.Open(Directory.GetCurrentDirectory() + "\DataGet.ini", FileMode.Create, FileAccess.Write, FileShare.ReadWrite)
        st = New StreamWriter(str)
        st.BaseStream.Seek(0, SeekOrigin.Begin)
        st.WriteLine("12|32|32")
        st.WriteLine(Target)
        st.WriteLine(TempTarget)
        st.WriteLine(SoundOK)
        st.WriteLine(SoundError)
        st.WriteLine(MaintanceFiles)
        st.WriteLine(FTPUserName)
        st.WriteLine(FTPPassword)
        st.WriteLine(AntiVirusPath)
        st.WriteLine(AntiVirusArgs)
        st.WriteLine(AntiVirusFileTypes)
        st.WriteLine(ProxyServerIP)
        st.WriteLine(ProxyServerPort)
        st.WriteLine(Convert.ToString(SimDownloads))
        st.WriteLine(Convert.ToString(AfterDownloadDoWhat))
        st.WriteLine(Convert.ToString(SoundAt))
        st.WriteLine(Convert.ToString(LastMaintanceDate))
        st.WriteLine(WindowState)
        st.WriteLine(Location.X)
        st.WriteLine(Location.Y)
        st.WriteLine(Height)
        st.WriteLine(Width)
        st.WriteLine(GraphZoneX)
        st.WriteLine(GraphZoneY)
        st.WriteLine(ConnectionSpeed)
        ' Opacity is stored scaled by 100, so 0.8 is written as 80.
        st.WriteLine(GraphZoneOpacity * 100)
        ' Colours are stored as the signed ARGB integers from ToArgb.
        st.WriteLine(Convert.ToString(GraphZoneBackColor.ToArgb))
        st.WriteLine(Convert.ToString(GraphZoneGraphColor.ToArgb))
        st.WriteLine(Convert.ToString(GraphZoneLabelColor.ToArgb))
        st.WriteLine(Theme)
        st.WriteLine(RSSFeedChannelAtStart)
        ' Written divided by 1000, so 30000 is stored as 30.
        st.WriteLine((RSSSearchTime / 1000))
        ' Exactly six width entries are written, Cell(1) to Cell(6).
        For i = 1 To 6
            st.WriteLine(Cell(i))
        Next
        st.WriteLine(Ribbon1.ToolBarPosition)
        st.WriteLine(ScheuldeMode)
        st.WriteLine(ScheuldeStartTime)
        st.WriteLine(ScheuldeStopTime)
        st.WriteLine(ScheuldeStartDate)
        st.WriteLine(ScheuldeStopDate)
        st.WriteLine(SpeedLimitSlider)
        st.WriteLine(StartDLAfterAdd)
        st.WriteLine(StartWithWindows)
        st.WriteLine(StartMinimized)
        st.WriteLine(StartDLatStart)
        st.WriteLine(UpdateAtStart)
        st.WriteLine(DonTShowAtTaskBarWhenMinimized)
        st.WriteLine(StatusAtBorder)
        st.WriteLine(WatchClipboard)
        st.WriteLine(AfterDownload)
        st.WriteLine(CheckFreeSpaceBeforeDL)
        st.WriteLine(PutBackInListIfDLBroke)
        st.WriteLine(DonTOverwriteExistingFiles)
        st.WriteLine(ShowBubbleAtDLFinished)
        st.WriteLine(AutoMaintance)
        st.WriteLine(NoticeNearByMaintance)
        st.WriteLine(ShowGraphZone)
        st.WriteLine(BubbleAfterUpload)
        st.WriteLine(InstantCopyToMainTance)
        st.WriteLine(ShutdownAfterFinishedUpload)
        st.WriteLine(RSSFeedStart)
        st.WriteLine(AutomaticCellSize)
        st.WriteLine(ScheuldeEnabled)
        ' ScheuldeDays is written from index 1 to 7, one line per entry.
        For i = 1 To 7
            st.WriteLine(ScheuldeDays(i))
        Next
        st.WriteLine(AntiVirusEnabled)
        st.WriteLine(SpeedLimitEnabled)
        st.WriteLine(ProxyEnabled)
        st.Close()
    End Sub

    ''' <summary>
    ''' Starts at most one download per call, in the first free slot of three; DownloadThreads(n) =
    ''' 1 marks slot n busy. If all three slots are busy nothing starts, but the lists are still
    ''' saved. The slot number goes into column 6 and into the thread name, which is how the
    ''' callbacks find the row and index currentspeed.
    ''' </summary>
    Private Sub ThreadStarting(ByVal temp As String, ByVal i As Integer)
        If DownloadThreads(1) = 0 Then
            ' As background threads, the workers do not keep the process alive once the foreground
            ' threads end.
            trd1 = New Thread(AddressOf DownloadThread)
            trd1.IsBackground = True
            ListView1.Items(i).SubItems(2).Text = "Letöltés"
            ListView1.Items(i).ImageKey = ImageList1.Images.Keys(2)
            ListView1.Items(i).SubItems(6).Text = "1"
            trd1.Name = "1"
            CurrSimDownloads += 1
            ' The worker receives "link|folder", with the folder taken from column 7. temp is
            ' ByVal, so the caller's string is unchanged.
            temp = temp + "|" + ListView1.Items(i).SubItems(7).Text
            trd1.Start(temp)
            DownloadThreads(1) = 1
        ElseIf DownloadThreads(2) = 0 Then
            trd2 = New Thread(AddressOf DownloadThread)
            trd2.IsBackground = True
            ListView1.Items(i).SubItems(2).Text = "Letöltés"
            ListView1.Items(i).ImageKey = ImageList1.Images.Keys(2)
            ListView1.Items(i).SubItems(6).Text = "2"
            trd2.Name = "2"
            CurrSimDownloads += 1
            temp = temp + "|" + ListView1.Items(i).SubItems(7).Text
            trd2.Start(temp)
            DownloadThreads(2) = 1
        ElseIf DownloadThreads(3) = 0 Then
            trd3 = New Thread(AddressOf DownloadThread)
            trd3.IsBackground = True
            ListView1.Items(i).SubItems(2).Text = "Letöltés"
            ListView1.Items(i).ImageKey = ImageList1.Images.Keys(2)
            ListView1.Items(i).SubItems(6).Text = "3"
            trd3.Name = "3"
            CurrSimDownloads += 1
            temp = temp + "|" + ListView1.Items(i).SubItems(7).Text
            trd3.Start(temp)
            DownloadThreads(3) = 1
        End If
        ' Saves the lists and settings on every call, including when no slot was free.
        FileokMentese()
    End Sub
    ''' <summary>
    ''' Runs on a worker thread and touches the form only through Me.Invoke, which waits until the
    ''' UI thread has run the delegate. A failed link resolution, a failed request or too little
    ''' disk space ends in HalottLink. A stream that ends normally or breaks ends in
    ''' DownloadFileCompleted.
    ''' </summary>
    Private Sub DownloadThread(ByVal linkAndFolder As String)
        Dim lenghtofdownload As Long
        Dim request As System.Net.HttpWebRequest
        Dim response As System.Net.HttpWebResponse
        Dim downloadway As String = ""
        Dim mit, WebFile As String
        Dim ev As Deadlinks
        Dim isresume As Boolean = False
        Dim kello As Stopwatch
        Dim currentstreamreadpercent As Integer
        Dim osszessult As Long = 0
        Dim probak As Integer = 0
        Dim ChTextsSafe As ChangeTextsSafe
        Dim error1 As Exception
        Dim SafeDL As DownloadCompleteSafe
        Dim realfilesize As Long
        Dim proxy As WebProxy
        mit = Strings.Left(linkAndFolder, InStr(linkAndFolder, "|") - 1)
        downloadway = Strings.Right(linkAndFolder, Len(linkAndFolder) - InStrRev(linkAndFolder, "|"))
        If Not My.Computer.FileSystem.DirectoryExists(downloadway) Then
            My.Computer.FileSystem.CreateDirectory(downloadway)
        End If
        ' LinkExtractor turns the queued link into the real download URL. A result of "|" means
        ' none was found and is reported as a dead link (Miert = True).
        LinkExtractor.Main(mit)
        WebFile = LinkExtractor.downloadlink
        If WebFile = "|" Then
            ev = New Deadlinks(AddressOf HalottLink)
            Me.Invoke(ev, mit, True, CurrentThread.Name)
            Exit Sub
        End If
        mit = Strings.Right(mit, Len(mit) - InStrRev(mit, "/"))
        ' An existing partial file means resume. Its length is both the Range start and the write
        ' position, so bytes already on disk are not fetched again.
        If My.Computer.FileSystem.FileExists(downloadway + mit + ".dg!") Then
            lenghtofdownload = My.Computer.FileSystem.GetFileInfo(downloadway + mit + ".dg!").Length
            isresume = True
        End If
NEWDL:
        Try
            request = HttpWebRequest.Create(WebFile)
            If ProxyEnabled Then
                proxy = New WebProxy(ProxyServerIP, CInt(ProxyServerPort))
                request.Proxy = proxy
            End If
            If isresume Then
                ' AddRange with a single value asks the server for the bytes from that offset to
                ' the end.
                request.AddRange(lenghtofdownload)
            End If
            response = CType(request.GetResponse, HttpWebResponse)
        Catch error1
            ' Any exception while creating or sending the request jumps back to NEWDL and repeats
            ' the same request a second later. After five failures the link counts as dead.
            probak += 1
            If probak < 5 Then
                Thread.Sleep(1000)
                GoTo NEWDL
            End If
            ev = New Deadlinks(AddressOf HalottLink)
            Me.Invoke(ev, mit, True, CurrentThread.Name)
            Exit Sub
        End Try
        ' On resume ContentLength covers only the bytes still to come, so the bytes on disk are
        ' added. For example, 3,000,000 on disk plus 7,000,000 sent gives 10,000,000.
        If isresume = False Then
            realfilesize = response.ContentLength
        Else
            realfilesize = response.ContentLength + lenghtofdownload
        End If
        ' Only with CheckFreeSpaceBeforeDL on is the drive taken from the first character of the
        ' folder, which must then start with a drive letter. The total size is compared.
        If CheckFreeSpaceBeforeDL AndAlso realfilesize > My.Computer.FileSystem.GetDriveInfo(Strings.Left(downloadway, 1)).AvailableFreeSpace Then
            response.Close()
            ev = New Deadlinks(AddressOf HalottLink)
            ' Miert = False selects the not-enough-space history text in HalottLink.
            Me.Invoke(ev, mit, False, CurrentThread.Name)
            MsgBox("Nincs elég szabad hely a letöltéshez a " + Strings.Left(downloadway, 1) + ": meghajtón!")
            Exit Sub
        End If
        ChTextsSafe = New ChangeTextsSafe(AddressOf ChangeTexts)
        ' Sets the row to 0% and shows the total size before any data arrives.
        Me.Invoke(ChTextsSafe, "0%", CurrentThread.Name, realfilesize, 0)
        Dim output As FileStream
        If isresume = False Then
            ' A new download creates or truncates the partial file; a resume opens it and appends
            ' at its current end.
            output = New FileStream(downloadway + mit + ".dg!", FileMode.Create)
        Else
            output = New FileStream(downloadway + mit + ".dg!", FileMode.Open)
            output.Position = lenghtofdownload
        End If
        kello = New Stopwatch
        ' A value of -1 makes ChangeTexts leave the speed column blank until the first
        ' measurement.
        currentspeed(Convert.ToInt32(CurrentThread.Name)) = -1
        Dim kellobuff As Integer = 0
        If isresume = True Then
            ' Starts the byte counter at the bytes already on disk, so the percentage covers the
            ' whole file.
            osszessult = osszessult + lenghtofdownload
        End If
        Try
            Do
                kello.Start()
                Dim buffer(4096) As Byte
                Dim bytesRead As Integer = response.GetResponseStream.Read(buffer, 0, 4096)
                osszessult = osszessult + bytesRead
                ' Percentage of the whole file: 2,500,000 of 10,000,000 bytes gives 2,500,000 /
                ' 100,000 = 25.
                currentstreamreadpercent = Math.Round(osszessult / (realfilesize / 100))
                ' Reported after every read, including the final zero-byte read, so the last
                ' update shows the finished total.
                Me.Invoke(ChTextsSafe, Convert.ToString(currentstreamreadpercent) + "%", CurrentThread.Name, realfilesize, osszessult)
                ' A zero-byte read means the server has sent everything; this is the normal way
                ' out of the loop.
                If bytesRead = 0 Then
                    Exit Do
                End If
                output.Write(buffer, 0, bytesRead)
                If SpeedLimitEnabled Then
                    ' The pause per read grows with the number of active downloads and shrinks as
                    ' the slider rises. Slider 16 with two downloads sleeps 1600 / 16 * 2 = 200 ms
                    ' after each read.
                    Thread.Sleep(Math.Round(1600 / SpeedLimitSlider * CurrSimDownloads))
                End If
                kello.Stop()
                kellobuff += 1
                ' The speed is recalculated every 12 reads, once some time has passed. A value of
                ' -1 means no measurement yet.
                If kellobuff >= 12 AndAlso kello.ElapsedMilliseconds > 0 Then
                    ' Counts each of the 12 reads as 4096 bytes. 49,152 bytes over 500 ms gives
                    ' 98,304 bytes per second, which ChangeTexts shows as 96 KB/s. The speed-limit
                    ' sleep falls inside the timed span, so throttling lowers the measured speed.
                    currentspeed(Convert.ToInt32(CurrentThread.Name)) = ((4096 * 12) / (kello.ElapsedMilliseconds / 1000))
                    kello.Reset()
                    kellobuff = 0
                End If
            Loop
        Catch error2 As Threading.ThreadAbortException
            ' A ThreadAbortException is raised again at the end of this handler, so the code after
            ' End Try is not reached and an aborted thread reports no completion.
            response.GetResponseStream.Close()
            output.Close()
        Catch error3 As Exception When TypeOf error3 Is IOException OrElse TypeOf error3 Is WebException
            ' The connection broke or timed out. What was read is kept, and DownloadFileCompleted
            ' compares its size.
        End Try
        ' Reached after a normal end or a broken connection. In both cases DownloadFileCompleted
        ' decides, from the file length, whether the download is complete.
        response.GetResponseStream.Close()
        output.Close()
        SafeDL = New DownloadCompleteSafe(AddressOf DownloadFileCompleted)
        Me.Invoke(SafeDL, mit, CurrentThread.Name, downloadway, realfilesize)
    End Sub
    ''' <summary>
    ''' Runs on the UI thread for a failed download and finds the row by slot number and "Letöltés"
    ''' status. If no row matches, s stays 0 and the first row is used. Miert = True records a dead
    ''' or missing link, and False a lack of disk space.
    ''' </summary>
    Private Sub HalottLink(ByVal mit As String, ByVal Miert As Boolean, ByVal ThreadName As String)
        Dim i As Integer
        Dim s As Integer
        Dim temp As String
        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).SubItems(6).Text = ThreadName And ListView1.Items(i).SubItems(2).Text = "Letöltés" Then s = i
        Next
        ' Frees the slot first so the ThreadStarting calls below can reuse it.
        DownloadThreads(Convert.ToInt32(ListView1.Items(s).SubItems(6).Text)) = 0
        ' The failed row goes to the top of the history with image 5 and "0 KB", then leaves the
        ' queue, so it is not retried.
        ListView2.Items.Insert(0, ListView1.Items(s).Text, 5)
        ListView2.Items(0).SubItems.Add("0 KB")
        If Miert Then
            ListView2.Items(0).SubItems.Add("Halott/Nem létező Link")
        Else
            ListView2.Items(0).SubItems.Add("Nem volt elég szabad hely a letöltéshez")
        End If
        ListView1.Items.RemoveAt(s)
        If (SoundAt = 2 Or SoundAt = 3) AndAlso My.Computer.FileSystem.FileExists(SoundError) Then
            My.Computer.Audio.Play(SoundError)
        End If
        If CurrSimDownloads <> 0 And ShowBubbleAtDLFinished Then
            NotifyIcon1.BalloonTipTitle = "DataGet - Letöltés állapota"
            NotifyIcon1.BalloonTipText = "Sikertelen letöltés: " + mit
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
            NotifyIcon1.ShowBalloonTip(2000)
        End If
        ' Decremented before waiting rows are scanned so the freed capacity is counted.
        CurrSimDownloads -= 1
        ' Each start raises CurrSimDownloads and sets the row to "Letöltés". The scan therefore
        ' stops starting rows once SimDownloads is reached and never starts the same row twice.
        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).SubItems(2).Text = "Várakozás" And CurrSimDownloads < SimDownloads Then
                temp = ListView1.Items(i).SubItems(0).Text
                ThreadStarting(temp, i)
            End If
        Next
        ' SoundAt 4 plays the OK sound only once nothing is running, even when the last run
        ' failed.
        If CurrSimDownloads = 0 And SoundAt = 4 AndAlso My.Computer.FileSystem.FileExists(SoundOK) Then
            My.Computer.Audio.Play(SoundOK)
        End If
        If CurrSimDownloads = 0 And ShowBubbleAtDLFinished Then
            NotifyIcon1.BalloonTipTitle = "DataGet - letöltés állapota"
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
            NotifyIcon1.BalloonTipText = "Sikertelen letöltés: " + mit + vbCrLf + "Az összes letöltés befelyeződött."
            NotifyIcon1.ShowBalloonTip(2000)
        End If
        ' With AfterDownload on, the last finish saves first and then either shows ShutDown or,
        ' for value 2, disposes the form.
        If CurrSimDownloads = 0 And AfterDownload And AfterDownloadDoWhat <> 2 Then
            FileokMentese()
            ShutDown.Show()
        End If
        If CurrSimDownloads = 0 And AfterDownload And AfterDownloadDoWhat = 2 Then
            FileokMentese()
            Me.Dispose()
        End If
        Allapot()
    End Sub
    ''' <summary>
    ''' Called on the UI thread after every read to update the row's progress columns. The speed
    ''' column and Allapot are refreshed only once ElapsedTime has reached 1000, and ElapsedTime is
    ''' then reset to 0.
    ''' </summary>
    Private Sub ChangeTexts(ByVal percent As String, ByVal ThreadName As String, ByVal Size As Long, ByVal CurrentMB As Long)
        Dim i As Integer
        Dim s As Integer
        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).SubItems(6).Text = ThreadName And ListView1.Items(i).SubItems(2).Text = "Letöltés" Then s = i
        Next
        ListView1.Items(s).SubItems(1).Text = percent
        ' Sizes are truncated, not rounded, and shown in MB from 1 MiB up, otherwise in KB. For
        ' example, 1,572,864 bytes shows "1 MB" and 900,000 bytes shows "878 KB".
        If Math.Truncate(Size / 1024 / 1024) > 0 Then
            ListView1.Items(s).SubItems(3).Text = Convert.ToString(Math.Truncate(Size / 1024 / 1024)) + " MB"
        Else
            ListView1.Items(s).SubItems(3).Text = Convert.ToString(Math.Truncate(Size / 1024)) + " KB"
        End If
        If Math.Truncate(CurrentMB / 1024 / 1024) > 0 Then
            ListView1.Items(s).SubItems(4).Text = Convert.ToString(Math.Truncate(CurrentMB / 1024 / 1024)) + " MB"
        Else
            ListView1.Items(s).SubItems(4).Text = Convert.ToString(Math.Truncate(CurrentMB / 1024)) + " KB"
        End If
        If ElapsedTime >= 1000 Then
            ' currentspeed is indexed by the thread name, which is the slot number. A value of -1,
            ' or under 1024 bytes per second, truncates to 0 and leaves the column blank.
            If Math.Truncate(currentspeed(ThreadName) / 1024) > 0 Then
                ListView1.Items(s).SubItems(5).Text = Math.Truncate(currentspeed(ThreadName) / 1024) & " KB/s"
            Else
                ListView1.Items(s).SubItems(5).Text = " "
            End If
            Allapot()
            ElapsedTime = 0
        End If
    End Sub
    ''' <summary>
    ''' Runs on the UI thread once a worker's stream ends. fileTotalsize is the whole expected size,
    ''' compared with the partial file's length to tell a finished download from a broken one.
    ''' </summary>
    Private Sub DownloadFileCompleted(ByVal mit As String, ByVal ThreadName As String, ByVal ActualTarget As String, ByVal fileTotalsize As Long)
        Dim i As Integer
        Dim s As Integer
        Dim sw As StreamWriter
        Dim sw2 As StreamWriter
        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).SubItems(6).Text = ThreadName And ListView1.Items(i).SubItems(2).Text = "Letöltés" Then s = i
        Next
        DownloadThreads(Convert.ToInt32(ListView1.Items(s).SubItems(6).Text)) = 0
        CurrSimDownloads -= 1
        currentspeed(ThreadName) = -1
        ' With PutBackInListIfDLBroke on, a short file sets the row back to "Várakozás" and keeps
        ' the ".dg!" file. The scan below can then restart the row at once, and DownloadThread
        ' resumes from the bytes on disk. With the setting off, a short file is treated as
        ' finished.
        If PutBackInListIfDLBroke = True And fileTotalsize <> My.Computer.FileSystem.GetFileInfo(ActualTarget + mit + ".dg!").Length Then
            ListView1.Items(s).SubItems(2).Text = "Várakozás"
        Else
            If (SoundAt = 1 Or SoundAt = 3) AndAlso My.Computer.FileSystem.FileExists(SoundOK) Then
                My.Computer.Audio.Play(SoundOK)
            End If
            If ShowBubbleAtDLFinished = True Then
                NotifyIcon1.BalloonTipTitle = "DataGet - Letöltés állapota"
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.BalloonTipText = mit + " sikeresen letöltődött."
                NotifyIcon1.ShowBalloonTip(2000)
            End If
            ' The history row gets image 4, the size text from column 3 and the success text.
            ListView2.Items.Insert(0, ListView1.Items(s).Text, 4)
            ListView2.Items(0).SubItems.Add(ListView1.Items(s).SubItems(3).Text)
            ListView2.Items(0).SubItems.Add("Sikeresen letöltve")
            ' Adds a counter before the last dot, or at the end of a name without one, until the
            ' name is free, for example "a.zip" becomes "a(1).zip", then "a(2).zip".
            If DonTOverwriteExistingFiles Then
                Dim ss As Integer = 1
                Dim testmit As String = mit
                Dim leftamit As String = Path.GetFileNameWithoutExtension(mit)
                Dim rightamit As String = Path.GetExtension(mit)
                While My.Computer.FileSystem.FileExists(ActualTarget + mit)
                    mit = leftamit + "(" + Convert.ToString(ss) + ")" + rightamit
                    ss += 1
                End While
                ' testmit keeps the name the partial file was saved under, and RenameFile takes
                ' only the new name within the same folder. From here mit holds the final name,
                ' used for the note file, the antivirus step and the balloon.
                My.Computer.FileSystem.RenameFile(ActualTarget + testmit + ".dg!", mit)
                ' A single space in column 8 means no note; any other text is saved beside the
                ' file as the name plus ".txt".
                If Not ListView1.Items(s).SubItems(8).Text = " " Then
                    sw = File.CreateText(ActualTarget + mit + ".txt")
                    sw.WriteLine(ListView1.Items(s).SubItems(8).Text)
                    sw.Close()
                End If
            Else
                ' An existing file of the same name is deleted first, because the rename fails
                ' while the target exists.
                If My.Computer.FileSystem.FileExists(ActualTarget + mit) Then
                    My.Computer.FileSystem.DeleteFile(ActualTarget + mit)
                End If
                My.Computer.FileSystem.RenameFile(ActualTarget + mit + ".dg!", mit)
                If Not ListView1.Items(s).SubItems(8).Text = " " Then
                    sw2 = File.CreateText(ActualTarget + mit + ".txt")
                    sw2.WriteLine(ListView1.Items(s).SubItems(8).Text)
                    sw2.Close()
                End If
            End If
            ' The row leaves the queue only on success; a row put back for retry stays.
            ListView1.Items.RemoveAt(s)
            If AntiVirusEnabled Then
                ' The extension includes its dot, such as ".zip", and is searched for as plain
                ' text anywhere in AntiVirusFileTypes.
                If InStr(AntiVirusFileTypes, My.Computer.FileSystem.GetFileInfo(ActualTarget + mit).Extension) Then
                    Dim p As New Diagnostics.Process
                    Dim args As String = ""
                    p.StartInfo.FileName = AntiVirusPath
                    ' %1 is replaced with the quoted full path. If the arguments already wrap it
                    ' in quotes, the quoted form is replaced whole, so both /scan "%1" and /scan
                    ' %1 become /scan "C:\dl\a.zip". Without %1 the arguments pass unchanged.
                    If InStr(AntiVirusArgs, "%1") Then
                        Dim quotedpath As String = """" + ActualTarget + mit + """"
                        If InStr(AntiVirusArgs, """%1""") Then
                            args = Replace(AntiVirusArgs, """%1""", quotedpath)
                        Else
                            args = Replace(AntiVirusArgs, "%1", quotedpath)
                        End If
                    Else
                        args = AntiVirusArgs
                    End If
                    p.StartInfo.Arguments = args
                    ' The scanner is started and not waited for.
                    p.Start()
                End If
            End If
        End If
        ' The same restart scan as in HalottLink; a row just put back as "Várakozás" can start
        ' again here.
        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).SubItems(2).Text = "Várakozás" And CurrSimDownloads < SimDownloads Then
                Dim temp As String = ListView1.Items(i).SubItems(0).Text
                ThreadStarting(temp, i)
            End If
        Next
        If CurrSimDownloads = 0 And SoundAt = 4 AndAlso My.Computer.FileSystem.FileExists(SoundOK) Then
            My.Computer.Audio.Play(SoundOK)
        End If
        If CurrSimDownloads = 0 And ShowBubbleAtDLFinished Then
            NotifyIcon1.BalloonTipTitle = "DataGet - Letöltés állapota"
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
            NotifyIcon1.BalloonTipText = mit + " sikeresen letöltődött." + vbCrLf + "Az összes letöltés befelyeződött."
            NotifyIcon1.ShowBalloonTip(2000)
        End If
        If CurrSimDownloads = 0 And AfterDownload And AfterDownloadDoWhat <> 2 Then
            FileokMentese()
            ShutDown.Show()
        End If
        If CurrSimDownloads = 0 And AfterDownload And AfterDownloadDoWhat = 2 Then
            FileokMentese()
            ' Here the after-download value 2 closes the form after saving.
            Me.Close()
        End If
        Allapot()
    End Sub

    ''' <summary>
    ''' Re-lays out the lists on every size change. While the form is minimized, taskbar visibility
    ''' follows DonTShowAtTaskBarWhenMinimized. In any other state, that state is stored in
    ''' PrevWindowsStat, so it holds the last non-minimized state.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ListViewUpdate()
        If WindowState = FormWindowState.Minimized Then
            If DonTShowAtTaskBarWhenMinimized Then
                ShowInTaskbar = False
            Else
                ShowInTaskbar = True
            End If
        Else
            PrevWindowsStat = WindowState
        End If
    End Sub
    ''' <summary>
    ''' Sets column widths only when AutomaticCellSize is on; otherwise the user's widths are left
    ''' as they are. A width of -2 tells Windows Forms to autosize the column to its header.
    ''' </summary>
    Public Sub ListViewUpdate()
        If AutomaticCellSize Then
            ListView1.BeginUpdate()
            ListView1.Columns(0).Width = -2

            ' The percentage column keeps a fixed 40 pixels, and ListView1 columns beyond 5 are
            ' not touched.
            ListView1.Columns(1).Width = 40
            ListView1.Columns(2).Width = -2
            ListView1.Columns(3).Width = -2
            ListView1.Columns(4).Width = -2
            ListView1.Columns(5).Width = -2
            ListView1.EndUpdate()
            ' The history and ListView3 columns are sized only when those lists have rows.
            If Not ListView2.Items.Count = 0 Then
                ListView2.BeginUpdate()
                ListView2.Columns(0).Width = -2
                ListView2.Columns(1).Width = -2
                ListView2.Columns(2).Width = -2
                ListView2.EndUpdate()
            End If
            If Not ListView3.Items.Count = 0 Then
                ListView3.BeginUpdate()
                ListView3.Columns(0).Width = -2
                ListView3.EndUpdate()
            End If
        End If
        TreeView1.ExpandAll()
        Allapot()
        Refresh()
    End Sub
    ''' <summary>
    ''' In manual mode, widths the user drags are kept in Cell so FileokMentese can save them;
    ''' column i is kept in Cell(i + 1), where Form1_Load restores it from.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged
        If AutomaticCellSize = False Then
            Cell(e.ColumnIndex + 1) = ListView1.Columns(e.ColumnIndex).Width
        End If
    End Sub
    ''' <summary>
    ''' Re-lays out the lists after the splitter moves, the same as after a resize.
    ''' </summary>
    Private Sub SplitContainer1_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs)
        ListViewUpdate()
    End Sub
End Class
