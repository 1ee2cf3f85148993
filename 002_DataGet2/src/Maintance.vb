''' <summary>
''' Keeps a list of data.hu download links in the file DataGet.mte in the current directory, and
''' runs a maintenance pass that briefly starts a download of each link and then cancels it. The
''' load handler reads the file into ListBox1 and shows the last and next maintenance state held on
''' Form1. Button4 adds links from the clipboard, Button3 removes the selected ones, and
''' MaintanceFileMentes writes the list back. Button1 starts BackgroundWorker1, which walks the list
''' and moves the bar through Invoke. RunWorkerCompleted then records today as the last maintenance
''' date and, in automatic mode with the form hidden, closes the form through Button2_Click.
''' </summary>
Public Class Maintance
    ''' <summary>
    ''' Percentage added to the bar for each processed link; Button1_Click sets it before the worker
    ''' starts, and ProgressBarChange reads it.
    ''' </summary>
    Public Pstep As Integer
    ''' <summary>
    ''' Single target path for every download in a pass; Button2_Click deletes it when the form
    ''' closes.
    ''' </summary>
    Public tempfile As String

    Private Sub Maintance_Load() Handles MyBase.Load
        Me.LocalRenderer = Form1.RibbonManager1.Renderer
        StatusBar1.LocalRenderer = Form1.RibbonManager1.Renderer
        ' A date in 1990 marks "never maintained". This check looks only at the year, while the
        ' next one compares against the exact date 1/1/1990.
        If Form1.LastMaintanceDate.Year = 1990 Then
            Label5.Text = "Soha"
        Else
            Label5.Text = Convert.ToString(Form1.LastMaintanceDate)
        End If
        If Form1.LastMaintanceDate <> #1/1/1990# Then
            Label6.Text = Convert.ToString(Form1.NextMaintance) + " nap múlva"
        Else
            Label6.Text = "-"
        End If
        If Form1.AutoMaintance = True Then
            Label7.Text = "Igen"
        Else
            Label7.Text = "Nem"
        End If
        Label8.Text = Form1.MaintanceFiles
        ' The folder string is joined without a separator, so MaintanceFiles must already end with
        ' one for the file to land inside that folder.
        tempfile = Form1.MaintanceFiles + "mtcetempfile.tmp"
        Label9.Text = "Várakozás..."
        ProgressBar1.Value = 0
        Dim objReader As IO.StreamReader
        ' Each line of the list file becomes one ListBox entry, blank lines included.
        objReader = IO.File.OpenText(IO.Directory.GetCurrentDirectory + "\DataGet.mte")
        Do While objReader.Peek <> -1
            Dim info As String = objReader.ReadLine()
            ListBox1.Items.Add(info)
        Loop
        objReader.Close()
        ' An empty list leaves nothing to maintain or remove. The date is reset to the 1990
        ' marker, so the inner test always takes the "-" branch.
        If ListBox1.Items.Count < 1 Then
            Button1.Enabled = False
            Button3.Enabled = False
            Form1.LastMaintanceDate = #1/1/1990#
            Label5.Text = "Soha"
            If Form1.LastMaintanceDate <> #1/1/1990# Then
                Label6.Text = Convert.ToString(Form1.NextMaintance) + " nap múlva"
            Else
                Label6.Text = "-"
            End If
        End If
    End Sub
    Sub Button1_Click() Handles Button1.Click
        If ListBox1.Items.Count > 0 Then
            ' Every button stays disabled while the worker reads the list; RunWorkerCompleted
            ' enables them again.
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            Label9.Text = "Karbantartás..."
            ProgressBar1.Maximum = 100
            ' The step is rounded, so the bar rarely ends at exactly 100. 3 links give 33 each (99
            ' in total), and 6 links give 17 each, which ProgressBarChange stops at 100.
            Pstep = CInt(100 / ListBox1.Items.Count)
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, _
                                         ByVal e As System.ComponentModel.DoWorkEventArgs) _
                                         Handles BackgroundWorker1.DoWork
        Dim i As Integer
        For i = 0 To ListBox1.Items.Count - 1
            ' LinkExtractor.Main is given the list entry, and its downloadlink field then supplies
            ' the URL that is fetched.
            LinkExtractor.Main(CStr(ListBox1.Items.Item(i)))
            WebClient1.DownloadFileAsync(New Uri(LinkExtractor.downloadlink), tempfile)
            ' The download runs asynchronously. Each link gets a fixed 5 seconds before
            ' cancellation, so a pass over n links takes about 5n seconds.
            Sleep(5000)
            WebClient1.CancelAsync()
            WebClient1.Dispose()
            Dim Changer As ChangeProgressBar = AddressOf ProgressBarChange
            ' Invoke runs ProgressBarChange on the UI thread and waits for it to finish before the
            ' next link starts.
            Me.Invoke(Changer)
        Next
    End Sub
    Private Sub ProgressBarChange()
        ' With 6 links the sixth step would reach 85 + 17 = 102, and Math.Min clamps it to 100.
        ProgressBar1.Value = Math.Min(ProgressBar1.Value + Pstep, ProgressBar1.Maximum)
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim i, j As Integer
        Dim clipboardtext As String
        Dim withoutLf As String
        Dim badLink As Boolean = False
        Dim line As String = ""
        If Clipboard.ContainsText = True Then
            clipboardtext = Clipboard.GetText(TextDataFormat.Text)
            ' The text is split on CR only. Every line after a CRLF therefore starts with the LF,
            ' and the branch below drops that first character. An empty line, or the lone LF of
            ' one, is skipped.
            For j = 0 To Len(clipboardtext) - 1
                If clipboardtext(j) <> Chr(13) Then
                    line = line + clipboardtext(j)
                Else
                    If line.Trim() = "" Then
                    ElseIf CStr(line(0)) = "h" Then
                        If InStr(line, "http://data.hu/get/") = 1 Then
                            If Strings.Right(line, 5) = ".html" Then
                                line = Strings.Left(line, InStr(line, ".html") - 1)
                            End If
                            ListBox1.Items.Add(line)
                        Else
                            badLink = True
                        End If
                    Else
                        withoutLf = ""
                        ' The first character is dropped whatever it is, so a line that starts
                        ' with a space is tested without that space.
                        For i = 1 To Len(line) - 1
                            withoutLf += line(i)
                        Next
                        If InStr(withoutLf, "http://data.hu/get/") = 1 Then
                            If Strings.Right(withoutLf, 5) = ".html" Then
                                withoutLf = Strings.Left(withoutLf, InStr(withoutLf, ".html") - 1)
                            End If
                            ListBox1.Items.Add(withoutLf)
                        Else
                            badLink = True
                        End If
                    End If
                    line = ""
                End If
            Next
            ' The last line has no CR after it, so it goes through the same checks after the loop.
            If line.Trim() = "" Then
            ElseIf CStr(line(0)) = "h" Then
                If InStr(line, "http://data.hu/get/") = 1 Then
                    If Strings.Right(line, 5) = ".html" Then
                        line = Strings.Left(line, InStr(line, ".html") - 1)
                    End If
                    ListBox1.Items.Add(line)
                Else
                    badLink = True
                End If
            Else
                withoutLf = ""
                For i = 1 To Len(line) - 1
                    withoutLf += line(i)
                Next
                If InStr(withoutLf, "http://data.hu/get/") = 1 Then
                    If Strings.Right(withoutLf, 5) = ".html" Then
                        withoutLf = Strings.Left(withoutLf, InStr(withoutLf, ".html") - 1)
                    End If
                    ListBox1.Items.Add(withoutLf)
                Else
                    badLink = True
                End If
            End If
        End If
        ' One message covers all rejected lines, and accepted lines are still added. The list is
        ' only written out later, by Button3 or Button2.
        If badLink = True Then
            MsgBox("Egy, vagy több link nem felelt meg az alábbi feltétel(ek)nek: " + vbNewLine + "- data.hu-s letöltő link (http://data.hu/get/xxxxx/w.xyz)" + vbNewLine + "- link formátum (http://....)", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Link Hiba")
        End If
        If ListBox1.Items.Count > 0 Then
            Button1.Enabled = True
            Button3.Enabled = True
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim i As Integer
        ' Removing from the highest selected index down keeps the indices still to be removed from
        ' shifting.
        For i = ListBox1.SelectedIndices.Count - 1 To 0 Step -1
            ListBox1.Items.RemoveAt(ListBox1.SelectedIndices(i))
        Next
        If ListBox1.Items.Count < 1 Then
            Button1.Enabled = False
            Button3.Enabled = False
            Form1.LastMaintanceDate = #1/1/1990#
            Label5.Text = "Soha"
            If Form1.LastMaintanceDate <> #1/1/1990# Then
                Label6.Text = Convert.ToString(Form1.NextMaintance) + " nap múlva"
            Else
                Label6.Text = "-"
            End If
        End If
        MaintanceFileMentes()
    End Sub
    Public Sub MaintanceFileMentes()
        Dim i As Integer
        Dim objWriter As IO.StreamWriter
        ' CreateText replaces the file, so an empty list leaves an empty file, which the load
        ' handler then treats as having no links.
        objWriter = IO.File.CreateText(IO.Directory.GetCurrentDirectory + "\DataGet.mte")
        If ListBox1.Items.Count > 0 Then
            For i = 0 To ListBox1.Items.Count - 1
                objWriter.WriteLine(ListBox1.Items(i))
            Next
        End If
        objWriter.Close()
    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Label9.Text = "Várakozás..."
        ProgressBar1.Value = 0
        ' This handler runs on the UI thread, so the form does not respond during the pause.
        Sleep(2000)
        Form1.LastMaintanceDate = Today()
        ' Each successful pass sets the next maintenance to 90, and Label6 shows that number with
        ' the unit text.
        Form1.NextMaintance = 90
        Label6.Text = Convert.ToString(Form1.NextMaintance) + " nap múlva"
        Label5.Text = CStr(Form1.LastMaintanceDate)
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True
        ' The balloon appears only when notices and automatic maintenance are both on and the form
        ' is hidden. The form then closes itself.
        If Form1.NoticeNearByMaintance = True And Form1.AutoMaintance = True And Me.Visible = False Then
            Form1.NotifyIcon1.BalloonTipTitle = "DataGet - Automatikus karbantartás"
            Form1.NotifyIcon1.BalloonTipText = "Az automatikus karbantartás sikeresen befejeződött."
            Form1.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
            Form1.NotifyIcon1.ShowBalloonTip(10000)
            Button2_Click()
        End If
    End Sub
    Private Sub Button2_Click() Handles Button2.Click
        ' Order matters: the temp file is removed and the list saved before Dispose, then Form1
        ' gets focus again.
        If My.Computer.FileSystem.FileExists(tempfile) Then
            My.Computer.FileSystem.DeleteFile(tempfile)
        End If
        MaintanceFileMentes()
        Me.Dispose()
        Form1.Activate()
    End Sub

    Private Sub Sleep(ByVal dwMilliseconds As Long)
        ' Converts the Long to an Integer millisecond count; CInt raises OverflowException above
        ' Integer.MaxValue.
        Threading.Thread.Sleep(CInt(dwMilliseconds))
    End Sub
End Class
