Imports DataGet2.Form1
Imports System.IO
Imports Divelements.SandRibbon
Public Class RSSFeed
    Inherits RibbonForm

    Dim mit As String
    Public str As String
    Public first As Boolean
    Public RSSReading As Boolean
    Public rssData As New DataSet()
    Private Sub RSSFeed_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.LocalRenderer = Form1.RibbonManager1.Renderer
        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = True

        ' Setting the index raises SelectedIndexChanged, which picks the feed URL and starts the
        ' first fetch.
        ComboBox1.SelectedIndex() = 0

        ' While first is True, the next completed fetch only records the top entry and shows no
        ' balloon.
        first = True
        Timer1.Enabled = False
        ComboBox1.Enabled = True
        RSSReading = True


        Form1.Allapot()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged() Handles ComboBox1.SelectedIndexChanged

        Select Case ComboBox1.SelectedIndex
            Case 0
                mit = "http://www.pirateclub.hu/index.php?act=rssout&id=2"
            Case 1
                mit = "http://www.pirateclub.hu/index.php?act=rssout&id=4"
            Case 2
                mit = "http://www.pirateclub.hu/index.php?act=rssout&id=5"
            Case 3
                mit = "http://www.pirateclub.hu/index.php?act=rssout&id=6"
            Case 4
                mit = "http://www.pirateclub.hu/index.php?act=rssout&id=7"
            Case 5
                mit = "http://www.pirateclub.hu/index.php?act=rssout&id=8"
            Case 6
                mit = "http://www.pirateclub.hu/index.php?act=rssout&id=9"
            Case 7
                mit = "http://www.pirateclub.hu/index.php?act=rssout&id=10"
        End Select

        ' Only one fetch runs at a time. A change made while a fetch is running starts no new one
        ' and leaves its DataSet alone.
        If Not BackgroundWorker1.IsBusy() Then
            ' ReadXml adds to what the DataSet already holds, so its rows are cleared before each
            ' fetch. The grid is unbound first, since the worker refills the tables off the UI
            ' thread; RunWorkerCompleted binds it again.
            DataGridView1.DataSource = Nothing
            rssData.Clear()
            BackgroundWorker1.RunWorkerAsync()
        End If

        first = True


    End Sub


    ''' <summary>
    ''' Runs off the UI thread. Any network or parse error is swallowed, and the completion handler
    ''' then finds no entries to show.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork() Handles BackgroundWorker1.DoWork

        Dim Request As System.Net.HttpWebRequest
        Dim nTitleIndex, nDescriptionIndex As Integer
        Dim strDescription As String
        Dim arrItemArray As Object()


        Request = System.Net.WebRequest.Create(mit)
        Try
            ' The response is closed, so that its connection is free for the next fetch.
            Using response As System.Net.WebResponse = Request.GetResponse()
                rssData.ReadXml(response.GetResponseStream)
            End Using
            arrItemArray = rssData.Tables(1).Rows(0).ItemArray

            nTitleIndex = rssData.Tables(1).Columns("title").Ordinal
            nDescriptionIndex = rssData.Tables(1).Columns("description").Ordinal

            UpdatePage.title = arrItemArray.GetValue(nTitleIndex).ToString
            strDescription = arrItemArray.GetValue(nDescriptionIndex).ToString

        Catch ex As Exception

        End Try


    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' A failed fetch leaves no entry table, or an empty one: the grid stays unbound.
        If rssData.Tables.Count < 3 OrElse rssData.Tables(2).Rows.Count = 0 Then Exit Sub

        ' The table order comes from the schema ReadXml infers from the feed. Table 2 is the one
        ' whose rows are shown as entries.
        DataGridView1.DataSource = rssData.Tables(2)
        DataGridView1.Refresh()

        ' A balloon appears only after the first fetch, and only when the top row's first cell
        ' differs from the value remembered last time.
        If DataGridView1.Item(0, 0).Value <> str And Not first Then
            Dim msg As String
            With Form1.NotifyIcon1
                .BalloonTipTitle = "DataGet - RSS tartalomváltozás"
                msg = DataGridView1.Item(0, 0).Value + vbNewLine + DataGridView1.Item(1, 0).Value
                .BalloonTipText = msg
                .BalloonTipIcon = ToolTipIcon.Info
                .ShowBalloonTip(5000)
            End With
        End If

        DataGridView1.AutoResizeColumns()
        ' Remembered for the next comparison.
        str = DataGridView1.Item(0, 0).Value()

        first = False

    End Sub

    ''' <summary>
    ''' Fires every 10 seconds (Interval 10000) once Button2 enables it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If Not BackgroundWorker1.IsBusy() Then
            DataGridView1.DataSource = Nothing
            rssData.Clear()
            BackgroundWorker1.RunWorkerAsync()
        End If

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        ' Row index -1 is the column header.
        If e.RowIndex >= 0 Then
            Dim link As Uri = Nothing
            ' Only absolute http or https links are passed to Process.Start.
            If Uri.TryCreate(Convert.ToString(DataGridView1.Item(1, e.RowIndex).Value), UriKind.Absolute, link) _
                AndAlso (link.Scheme = Uri.UriSchemeHttp OrElse link.Scheme = Uri.UriSchemeHttps) Then
                System.Diagnostics.Process.Start(link.AbsoluteUri)
            End If
        End If

    End Sub


    Private Sub RSSFeed_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the height fixed at 375 on every resize.
        Me.Height = 375
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Form1.Activate()

        ' Cleared before Form1.Allapot runs, so it sees reading as stopped.
        RSSReading = False
        Dispose()

        Form1.Allapot()


    End Sub


    Public Sub Button2_Click() Handles Button2.Click

        ' The category stays fixed while the form is hidden. Hide keeps the form and its timer
        ' alive.
        ComboBox1.Enabled = False
        Timer1.Enabled = True
        Me.Hide()

    End Sub

End Class
