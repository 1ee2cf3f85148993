' Handles Form1's timed start and stop of all downloads, text dropped onto the download list,
' button enabling from the list selection, and the speed-limit switches. On every tick,
' Timer2_Tick first calls FileokMentese. Then, while ScheuldeEnabled is set, it checks the local
' clock against either a weekly day mask (ScheuldeMode 0) or an inclusive date range, and calls
' the start-all or stop-all menu handlers. ScheuldeStarted is the shared flag that records whether
' the scheduler started the downloads, so each start or stop transition fires once and not on
' every tick. The ribbon button, the menu item and Slider1 keep SpeedLimitEnabled and
' SpeedLimitSlider up to date, and IdőzítőToolStripMenuItem sets ScheuldeEnabled.
Imports System
Imports System.Windows.Forms
Imports Divelements.SandRibbon
Imports IWshRuntimeLibrary

Partial Class Form1
    Inherits Divelements.SandRibbon.RibbonForm
    Delegate Sub ChangeTextsSafe(ByVal percent As String, ByVal ThreadName As String, ByVal Size As Long, ByVal CurrentMB As Long)
    Delegate Sub DownloadCompleteSafe(ByVal mit As String, ByVal ThreadName As String, ByVal ActualTarget As String, ByVal fileTotalSize As Long)
    Delegate Sub Deadlinks(ByVal mit As String, ByVal Miert As Boolean, ByVal ThreadName As String)


    ''' <summary>
    ''' The save call runs before any schedule check, so it happens on every tick even when the
    ''' scheduler is off. Each branch below shows a balloon only on a transition it causes, and it
    ''' flips ScheuldeStarted at the same time.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        FileokMentese()
        If ScheuldeEnabled = True Then
            If ScheuldeMode = 0 Then
                ' ScheuldeDays(1) to ScheuldeDays(7) hold Monday to Sunday, as Settings stores
                ' them. DayOfWeek gives Sunday = 0 through Saturday = 6, so Sunday is moved to 7.
                If ScheuldeDays((My.Computer.Clock.LocalTime.DayOfWeek + 6) Mod 7 + 1) = True Then
                    If ScheuldeStarted = False Then
                        ' Equal start and stop times mean there is no daily window, so downloads
                        ' start on the first tick of an enabled day. The stop branch below skips
                        ' this case, so the downloads then keep running until the day is no longer
                        ' enabled.
                        If ScheuldeStartTime = ScheuldeStopTime Then
                            ÖsszesIndításaToolStripMenuItem_Click()
                            NotifyIcon1.BalloonTipTitle = "DataGet - Időzító"
                            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                            NotifyIcon1.BalloonTipText = "Az időzítő elindította a letöltéseket."
                            NotifyIcon1.ShowBalloonTip(2000)
                            ScheuldeStarted = True
                            Exit Sub
                        End If
                        ' Ido is TimeOfDay cut at its fraction dot, so 09:15:30.1234567 becomes
                        ' 09:15:30.
                        Dim Ido As String = Strings.Left(My.Computer.Clock.LocalTime.TimeOfDay.ToString, InStr(My.Computer.Clock.LocalTime.TimeOfDay.ToString, ".") - 1)
                        ' Times are compared as text. TimeSpan.ToString gives zero-padded
                        ' hh:mm:ss, so string order matches clock order. With a window of 08:00:00
                        ' to 17:00:00, 09:15:30 starts the downloads, while 07:59:59 and 17:00:00
                        ' do not.
                        If Ido >= ScheuldeStartTime.TimeOfDay.ToString And Ido < ScheuldeStopTime.TimeOfDay.ToString Then
                            ÖsszesIndításaToolStripMenuItem_Click()
                            NotifyIcon1.BalloonTipTitle = "DataGet - Időzító"
                            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                            NotifyIcon1.BalloonTipText = "Az időzítő elindította a letöltéseket."
                            NotifyIcon1.ShowBalloonTip(2000)
                            ScheuldeStarted = True
                        End If
                    Else
                        If ScheuldeStartTime <> ScheuldeStopTime Then
                            Dim Ido As String = Strings.Left(My.Computer.Clock.LocalTime.TimeOfDay.ToString, InStr(My.Computer.Clock.LocalTime.TimeOfDay.ToString, ".") - 1)
                            ' Stopping needs a time strictly past the stop time. With a 17:00:00
                            ' stop, 17:00:00 does nothing and 17:00:01 stops the downloads.
                            ' Clearing the flag lets the start branch fire again the next time the
                            ' clock is inside the window.
                            If Ido > ScheuldeStopTime.TimeOfDay.ToString Then
                                ÖsszesLeállításaToolStripMenuItem_Click()
                                NotifyIcon1.BalloonTipTitle = "DataGet - Időzító"
                                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                                NotifyIcon1.BalloonTipText = "Az időzítő leállította a letöltéseket."
                                NotifyIcon1.ShowBalloonTip(2000)
                                ScheuldeStarted = False
                            End If
                        End If
                    End If
                Else
                    ' On a day outside the mask, downloads are stopped only if the scheduler
                    ' started them. Downloads started by hand are left alone.
                    If ScheuldeStarted = True Then
                        ÖsszesLeállításaToolStripMenuItem_Click()
                        NotifyIcon1.BalloonTipTitle = "DataGet - Időzító"
                        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                        NotifyIcon1.BalloonTipText = "Az időzítő leállította a letöltéseket."
                        NotifyIcon1.ShowBalloonTip(2000)
                        ScheuldeStarted = False
                    End If
                End If
            Else
                ' Date-range mode compares only the date part, and both ends are inclusive. Unlike
                ' weekly mode, it never checks the stop time while started, so downloads started
                ' inside the range stop only once the date leaves the range.
                If My.Computer.Clock.LocalTime.Date >= ScheuldeStartDate And My.Computer.Clock.LocalTime.Date <= ScheuldeStopDate Then
                    If ScheuldeStarted = False Then
                        ' As in weekly mode, equal start and stop times start the downloads at
                        ' once on the first tick inside the range.
                        If ScheuldeStartTime = ScheuldeStopTime Then
                            ÖsszesIndításaToolStripMenuItem_Click()
                            NotifyIcon1.BalloonTipTitle = "DataGet - Időzító"
                            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                            NotifyIcon1.BalloonTipText = "Az időzítő elindította a letöltéseket."
                            NotifyIcon1.ShowBalloonTip(2000)
                            ScheuldeStarted = True
                            Exit Sub
                        End If
                        Dim Ido As String = Strings.Left(My.Computer.Clock.LocalTime.TimeOfDay.ToString, InStr(My.Computer.Clock.LocalTime.TimeOfDay.ToString, ".") - 1)
                        If Ido >= ScheuldeStartTime.TimeOfDay.ToString And Ido < ScheuldeStopTime.TimeOfDay.ToString Then
                            ÖsszesIndításaToolStripMenuItem_Click()
                            NotifyIcon1.BalloonTipTitle = "DataGet - Időzító"
                            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                            NotifyIcon1.BalloonTipText = "Az időzítő elindította a letöltéseket."
                            NotifyIcon1.ShowBalloonTip(2000)
                            ScheuldeStarted = True
                        End If
                    End If
                Else
                    If ScheuldeStarted = True Then
                        ÖsszesLeállításaToolStripMenuItem_Click()
                        NotifyIcon1.BalloonTipTitle = "DataGet - Időzító"
                        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                        NotifyIcon1.BalloonTipText = "Az időzítő leállította a letöltéseket."
                        NotifyIcon1.ShowBalloonTip(2000)
                        ScheuldeStarted = False
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ListView1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragEnter
        ' Only text is accepted, the one format the drop handler reads.
        e.Effect = If(e.Data.GetDataPresent(DataFormats.StringFormat), DragDropEffects.Move, DragDropEffects.None)
    End Sub

    ''' <summary>
    ''' The dropped text replaces whatever was on the clipboard, and it is placed there before
    ''' AddLinks.Button2_Click is invoked. Clip receives the same text only after that call returns.
    ''' </summary>
    Private Sub ListView1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragDrop
        Clipboard.SetText(e.Data.GetData(DataFormats.StringFormat))
        AddLinks.Show()
        AddLinks.Button2_Click()
        AddLinks.Activate()
        Clip = e.Data.GetData(DataFormats.StringFormat)
    End Sub

    ''' <summary>
    ''' SettingsTab is assigned before Settings.Show, so the value is already set when the form
    ''' appears.
    ''' </summary>
    Private Sub Button24_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button24.Activate
        SettingsTab = 7
        Settings.Show()
    End Sub

    ''' <summary>
    ''' Timer2_Tick reads ScheuldeEnabled on each tick, so unchecking the item halts scheduling from
    ''' the next tick. It does not stop downloads that are already running.
    ''' </summary>
    Private Sub IdőzítőToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IdőzítőToolStripMenuItem.Click
        ScheuldeEnabled = IdőzítőToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' The buttons follow the status column (subitem 2). With one row, Button1 is enabled only for
    ''' the Szünetel text and Button2 only for any other text. With several rows, each button is
    ''' enabled if at least one selected row needs it.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged() Handles ListView1.SelectedIndexChanged
        If ListView1.SelectedIndices.Count > 0 Then
            If ListView1.SelectedIndices.Count = 1 Then
                Button4.Enabled = True
                Button5.Enabled = True
                Button6.Enabled = True
                Button22.Enabled = True
                Button23.Enabled = True
                Button7.Enabled = True
                If ListView1.Items(ListView1.SelectedIndices(0)).SubItems(2).Text = "Szünetel" Then
                    Button1.Enabled = True
                    Button2.Enabled = False
                Else
                    Button1.Enabled = False
                    Button2.Enabled = True
                End If
            Else
                ' With several rows selected, Button4, 5, 6, 7, 22 and 23 are not touched, so they
                ' keep the state the previous selection left.
                Dim Stopped As Integer = 0
                Dim NotStopped As Integer = 0
                ' Counts paused and non-paused rows. For example, three rows where two show
                ' Szünetel give Stopped 2 and NotStopped 1. That matches neither total, so both
                ' Button1 and Button2 are enabled.
                For i As Integer = ListView1.SelectedIndices.Count - 1 To 0 Step -1
                    If ListView1.Items(ListView1.SelectedIndices(i)).SubItems(2).Text = "Szünetel" Then
                        Stopped += 1
                    Else
                        NotStopped += 1
                    End If
                Next
                If Stopped = ListView1.SelectedItems.Count Then
                    Button1.Enabled = True
                    Button2.Enabled = False
                Else
                    If NotStopped = ListView1.SelectedItems.Count Then
                        Button2.Enabled = True
                        Button1.Enabled = False
                    Else
                        Button1.Enabled = True
                        Button2.Enabled = True
                    End If
                End If
            End If
        Else
            ' With nothing selected, all eight selection-dependent buttons are disabled.
            Button1.Enabled = False
            Button2.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False
            Button6.Enabled = False
            Button22.Enabled = False
            Button23.Enabled = False
            Button7.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The ribbon toggle shows or hides the slider and switches the limit together. It does not
    ''' update ToolStripMenuItem1.Checked.
    ''' </summary>
    Private Sub Button25_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button25.Activate
        Slider1.Visible = Button25.Checked
        SpeedLimitEnabled = Button25.Checked
    End Sub

    ''' <summary>
    ''' SpeedLimitSlider stores the raw slider value, and the caption shows it in KB/s. A value of
    ''' 256 gives "Sebességkorlát: 256KB/s".
    ''' </summary>
    Private Sub Slider1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Slider1.ValueChanged
        SpeedLimitSlider = Slider1.Value
        Slider1.Text = "Sebességkorlát: " & Slider1.Value & "KB/s"
    End Sub

    ''' <summary>
    ''' The menu item sets the same two states as Button25 and also copies its check state onto
    ''' Button25, so the ribbon shows the menu's choice.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        SpeedLimitEnabled = ToolStripMenuItem1.Checked
        Slider1.Visible = ToolStripMenuItem1.Checked
        Button25.Checked = ToolStripMenuItem1.Checked
    End Sub

    ''' <summary>
    ''' Button26 and MainMenuItem3 both open the same BugReport form.
    ''' </summary>
    Private Sub Button26_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button26.Activate
        BugReport.Show()
    End Sub

    Private Sub MainMenuItem3_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainMenuItem3.Activate
        BugReport.Show()
    End Sub

    Private Sub Button27_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button27.Activate
        Idea.Show()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' A ListView subclass that turns on OptimizedDoubleBuffer, which reduces flicker when the list
    ''' is redrawn often.
    ''' </summary>
    Public Class ListViewDoubleBuffered
        Inherits System.Windows.Forms.ListView
        Public Sub New()
            MyBase.New()
            Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        End Sub
    End Class

End Class
