' Drives the main window's three link lists, its tray icon and its shutdown: choosing the list in
' front, dragging selected rows between lists onto tree nodes, keyboard, double-click and
' context-menu shortcuts, tray balloon clicks and a clipboard watcher. The shared field
' ListViewFront (1, 2 or 3) records which list is in front; tree selection sets it, and
' drag-enter, drop and window restore read it, often through Choose, to pick ListView1, ListView2
' or ListView3. Dragging turns the selection into text with GetItemText, and the drop handler
' parses that same text back, so the two formats must stay in step. Menu, key and mouse commands
' mostly call the shared ButtonN_Activate routines.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits Divelements.SandRibbon.RibbonForm

#Region "TreeView1"

    ''' <summary>
    ''' Every action button is disabled first; the new front list starts with whatever selection it
    ''' had, and the later ListViewUpdate and Allapot calls run after the switch. A node whose text
    ''' matches none of the three labels leaves ListViewFront and the stacking order unchanged.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Button1.Enabled = False
        Button2.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = False
        Button6.Enabled = False
        Button22.Enabled = False
        Button23.Enabled = False
        Button7.Enabled = False

        ' The node text is the only key here, so renaming a tree node in the designer breaks both
        ' this switch and the drop targets in TreeView1_DragDrop.
        If e.Node.Text = "DataGet" Then
            ListView1.BringToFront()
            ListViewFront = 1
        End If

        If e.Node.Text = "Letöltött linkek" Then
            ListView2.BringToFront()
            ListViewFront = 2
        End If

        If e.Node.Text = "Törölt linkek" Then
            ListView3.BringToFront()
            ListViewFront = 3
        End If
        ListViewUpdate()
        Allapot()
    End Sub

#End Region

    ''' <summary>
    ''' Shutdown order matters: the window state is restored first, running downloads are stopped
    ''' before FileokMentese saves, so the saved data is written after the stop, and the updater is
    ''' launched last.
    ''' </summary>
    Private Sub Form1_FormClosed() Handles Me.FormClosed
        Me.WindowState = PrevWindowsStat

        ' CurrSimDownloads is tested as a truth value; any non-zero or True value triggers the
        ' stop-all path, which selects every row of ListView1 and calls Button2_Activate.
        If CurrSimDownloads Then
            ÖsszesLeállításaToolStripMenuItem_Click()
        End If

        FileokMentese()
        ' The tray icon is disposed here: Mono does not dispose it with the form's components.
        NotifyIcon1.Dispose()
        If RunUpdateAfterClose Then
            ' The updater is taken from the program's folder and works in the current directory.
            Shell(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Updater.exe"), AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' These handlers only ever enable Button4 and Button7; nothing here disables them when the
    ''' selection is cleared. They are disabled again in TreeView1_AfterSelect.
    ''' </summary>
    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
        If ListView2.SelectedIndices.Count > 0 Then
            Button4.Enabled = True
            Button7.Enabled = True
        End If
    End Sub

    Private Sub ListView3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView3.SelectedIndexChanged
        If ListView3.SelectedIndices.Count > 0 Then
            Button4.Enabled = True
            Button7.Enabled = True
        End If
    End Sub

#Region "DragDrop"

    ''' <summary>
    ''' Builds one line per selected row as the item text, a bar and the row index, each ending in
    ''' CR LF. For rows "hA" at index 0 and "hB" at index 3 the result is "hA|0" CR LF "hB|3" CR LF.
    ''' An empty selection gives the empty string. Rows follow SelectedIndices order, which the drop
    ''' handler relies on when it shifts indices.
    ''' </summary>
    Function GetItemText(ByVal LVIEW As ListView) As String
        Dim selectedIndexCount As Integer = LVIEW.SelectedIndices.Count
        Dim i As Integer
        If selectedIndexCount <= 0 Then
            Return ""
        End If
        GetItemText = ""
        For i = 0 To selectedIndexCount - 1
            GetItemText = GetItemText & LVIEW.Items(LVIEW.SelectedIndices(i)).Text _
            & "|" & Convert.ToString(LVIEW.Items(LVIEW.SelectedIndices(i)).Index) & vbCrLf
        Next
    End Function

    ''' <summary>
    ''' Only Move is offered, and the payload is a plain string, so the drop target reads it back
    ''' with DataFormats.StringFormat.
    ''' </summary>
    Private Sub ListView1_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles ListView1.ItemDrag
        DoDragDrop(GetItemText(ListView1), DragDropEffects.Move)
    End Sub

    Private Sub ListView2_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles ListView2.ItemDrag
        DoDragDrop(GetItemText(ListView2), DragDropEffects.Move)
    End Sub

    Private Sub ListView3_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles ListView3.ItemDrag
        DoDragDrop(GetItemText(ListView3), DragDropEffects.Move)
    End Sub

    Private Sub TreeView1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView1.DragEnter
        ' Only the rows that ItemDrag hands over from the list in front are taken.
        e.Effect = If(e.Data.GetDataPresent(DataFormats.StringFormat) AndAlso e.Data.GetData(DataFormats.StringFormat) = GetItemText(Choose(ListViewFront, ListView1, ListView2, ListView3)), DragDropEffects.Move, DragDropEffects.None)
    End Sub
    ''' <summary>
    ''' e.X and e.Y are screen coordinates, so they are converted to the tree's client space before
    ''' the node under the pointer is looked up. A drop on empty tree space does nothing. Each
    ''' allowed source and target pair parses the dropped text in its own block; any other pair
    ''' changes no list but still reaches Allapot.
    ''' </summary>
    Private Sub TreeView1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView1.DragDrop
        Dim tv As TreeView = sender

        Dim nNode As TreeNode
        Dim pPoint As Point
        pPoint = New Point(e.X, e.Y)
        pPoint = tv.PointToClient(pPoint)
        nNode = tv.GetNodeAt(pPoint)
        If nNode Is Nothing Then
            Exit Sub
        End If

        ' Walks the dropped text one character at a time and collects characters until a CR. The
        ' LF that follows each CR is collected into the next entry, so every entry after the first
        ' begins with LF.
        If ListViewFront = 1 AndAlso nNode.Text = "Törölt linkek" Then
            Dim removed As Integer
            Dim entry As String
            Dim rowIndex As String
            Dim charIndex As Integer
            Dim row As String
            removed = 0
            entry = ""
            For charIndex = 0 To Len(e.Data.GetData(DataFormats.StringFormat)) - 1
                If e.Data.GetData(DataFormats.StringFormat)(charIndex) <> Chr(13) Then
                    entry = entry + e.Data.GetData(DataFormats.StringFormat)(charIndex)
                Else
                    ' The text is taken up to the first bar, and the index after the last bar, so
                    ' a bar inside the text shortens the moved text but leaves the index correct.
                    ' When the text does not start with "h", the first character is dropped, which
                    ' strips the leftover LF.
                    row = Strings.Left(entry, InStr(entry, "|") - 1)
                    If row(0) <> "h" Then
                        row = Strings.Right(row, Strings.Len(row) - 1)
                    End If
                    rowIndex = Strings.Right(entry, Len(entry) - InStrRev(entry, "|"))
                    ' Moved rows go to the top of ListView3 with image index 5, so a multi-row
                    ' drop ends up in reverse order there.
                    ListView3.Items.Insert(0, row, 5)
                    ' rowIndex is a string; with Option Strict Off it is converted to a number
                    ' before the subtraction. Each earlier removal shifts later rows up by one, so
                    ' the count of rows already removed is subtracted. Example: for rows 2 and 5,
                    ' row 2 is removed first, row 5 is now at 4, and 5 - 1 = 4 is removed. This
                    ' needs the indices in ascending order.
                    ListView1.Items.RemoveAt(Convert.ToInt32(rowIndex - removed))
                    entry = ""
                    removed = removed + 1
                End If
            Next
        End If

        If ListViewFront = 2 Then
            If nNode.Text = "DataGet" Then
                Dim removed As Integer
                Dim entry As String
                Dim rowIndex As String
                Dim charIndex As Integer
                Dim row As String
                removed = 0
                entry = ""
                For charIndex = 0 To Len(e.Data.GetData(DataFormats.StringFormat)) - 1
                    If e.Data.GetData(DataFormats.StringFormat)(charIndex) <> Chr(13) Then
                        entry = entry + e.Data.GetData(DataFormats.StringFormat)(charIndex)
                    Else
                        row = Strings.Left(entry, InStr(entry, "|") - 1)
                        If row(0) <> "h" Then
                            row = Strings.Right(row, Strings.Len(row) - 1)
                        End If
                        rowIndex = Strings.Right(entry, Len(entry) - InStrRev(entry, "|"))
                        ' A row moved back into ListView1 is rebuilt with nine columns: text, "0%"
                        ' at 1, the paused status "Szünetel" at 2, which the double-click and
                        ' context-menu code test, blanks at 3 to 6, the current Target at 7 and a
                        ' blank at 8. It uses image index 0 and is appended at the end.
                        ListView1.Items.Add(row, 0)
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("0%")
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("Szünetel")
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Target)
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                        ListView2.Items.RemoveAt(Convert.ToInt32(rowIndex - removed))
                        entry = ""
                        removed = removed + 1
                    End If
                Next
            End If

            ' Same parsing and index shift as above, with ListView2 as the source; rows again go
            ' to the top of ListView3 with image 5.
            If nNode.Text = "Törölt linkek" Then
                Dim removed As Integer
                Dim entry As String
                Dim rowIndex As String
                Dim charIndex As Integer
                Dim row As String
                removed = 0
                entry = ""
                For charIndex = 0 To Len(e.Data.GetData(DataFormats.StringFormat)) - 1
                    If e.Data.GetData(DataFormats.StringFormat)(charIndex) <> Chr(13) Then
                        entry = entry + e.Data.GetData(DataFormats.StringFormat)(charIndex)
                    Else
                        row = Strings.Left(entry, InStr(entry, "|") - 1)
                        If row(0) <> "h" Then
                            row = Strings.Right(row, Strings.Len(row) - 1)
                        End If
                        rowIndex = Strings.Right(entry, Len(entry) - InStrRev(entry, "|"))
                        ListView3.Items.Insert(0, row, 5)
                        ListView2.Items.RemoveAt(Convert.ToInt32(rowIndex - removed))
                        entry = ""
                        removed = removed + 1
                    End If
                Next
            End If
        End If

        ' Mirror of the ListView2 to DataGet case with ListView3 as the source; moved rows get the
        ' same nine fresh columns and the paused status.
        If ListViewFront = 3 AndAlso nNode.Text = "DataGet" Then
            Dim removed As Integer
            Dim entry As String
            Dim rowIndex As String
            Dim charIndex As Integer
            Dim row As String
            removed = 0
            entry = ""
            For charIndex = 0 To Len(e.Data.GetData(DataFormats.StringFormat)) - 1
                If e.Data.GetData(DataFormats.StringFormat)(charIndex) <> Chr(13) Then
                    entry = entry + e.Data.GetData(DataFormats.StringFormat)(charIndex)
                Else
                    row = Strings.Left(entry, InStr(entry, "|") - 1)
                    If row(0) <> "h" Then
                        row = Strings.Right(row, Strings.Len(row) - 1)
                    End If
                    rowIndex = Strings.Right(entry, Len(entry) - InStrRev(entry, "|"))
                    ListView1.Items.Add(row, 0)
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("0%")
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("Szünetel")
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Target)
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                    ListView3.Items.RemoveAt(Convert.ToInt32(rowIndex - removed))
                    entry = ""
                    removed = removed + 1
                End If
            Next
        End If

        Allapot()
    End Sub

#End Region

#Region "NotifyIconClick"

    ''' <summary>
    ''' The balloon's current title and text decide what a click opens, so the code that shows a
    ''' balloon must set these exact strings for the click to work.
    ''' </summary>
    Private Sub NotifyIcon1_BalloonTipClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.BalloonTipClicked

        If NotifyIcon1.BalloonTipTitle = "DataGet - Automatikus karbantartás" Or NotifyIcon1.BalloonTipTitle = "DataGet - Karbantartási riasztás" Then
            ' For the two maintenance titles, Maintance is opened for every text except the exact
            ' success message.
            If NotifyIcon1.BalloonTipText <> "Az automatikus karbantartás sikeresen befejeződött." Then
                Maintance.Show()
            End If
        End If

        ' RSSFeed is reset before it is shown: normal window, back in the taskbar, first combo
        ' entry, first set to True and its timer stopped. With Option Strict Off the 0 assigned to
        ' Enabled converts to False.
        If NotifyIcon1.BalloonTipTitle = "DataGet - RSS tartalomváltozás" Then
            RSSFeed.WindowState = FormWindowState.Normal
            RSSFeed.ShowInTaskbar = True
            RSSFeed.ComboBox1.SelectedIndex = 0
            RSSFeed.first = True
            RSSFeed.Timer1.Enabled = 0
            RSSFeed.ComboBox1.Enabled = True
            RSSFeed.Show()
        End If
    End Sub

#End Region

#Region "Timer"

    ''' <summary>
    ''' Clip holds the last clipboard text acted on, so the same text does not reopen AddLinks on
    ''' every tick. Only text that starts with the prefix in the code (InStr returns 1) triggers it.
    ''' AddLinks is shown before Button2_Click is called on it and then brought forward.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If WatchClipboard Then
            If Clip <> Clipboard.GetText AndAlso InStr(Clipboard.GetText, "http://data.hu/get/") = 1 Then
                Clip = Clipboard.GetText
                AddLinks.Show()
                AddLinks.Button2_Click()
                AddLinks.Activate()
            End If
        End If
        ' ElapsedTime steps by 1000 each tick and wraps: 20000 is still kept, and the next tick
        ' makes 21000, which resets it to 0, so it cycles through 21 values.
        ElapsedTime = ElapsedTime + 1000
        If ElapsedTime > 20000 Then
            ElapsedTime = 0
        End If
    End Sub

#End Region

#Region "KeyDown"

    ''' <summary>
    ''' Delete, Space, Ctrl+C and Ctrl+A are checked one after another, not as alternatives. "="
    ''' binds tighter than "And", so each test is a Boolean And of its parts. Space only runs
    ''' Button1_Activate while Button1 is enabled and otherwise runs Button2_Activate.
    ''' </summary>
    Private Sub ListView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyCode = Keys.Delete And ListView1.SelectedItems.Count > 0 Then
            Button4_Activate()
        End If
        If e.KeyCode = Keys.Space And ListView1.SelectedItems.Count > 0 Then
            If Button1.Enabled Then
                Button1_Activate()
            Else
                Button2_Activate()
            End If
        End If
        If e.Control And e.KeyCode = Keys.C And ListView1.SelectedItems.Count > 0 Then
            Button7_Activate()
        End If
        ' Ctrl+A selects each row one by one, which raises a selection change per row. It runs
        ' even on an empty list, where the loop body never executes.
        If e.Control And e.KeyCode = Keys.A Then
            Dim row As Integer
            For row = 0 To ListView1.Items.Count - 1
                ListView1.Items(row).Selected = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same keys as ListView1 without the Space toggle; Delete and Ctrl+C go to the shared
    ''' Button4_Activate and Button7_Activate routines.
    ''' </summary>
    Private Sub ListView2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView2.KeyDown
        If e.KeyCode = Keys.Delete And ListView2.SelectedItems.Count > 0 Then
            Button4_Activate()
        End If
        If e.Control And e.KeyCode = Keys.C And ListView2.SelectedItems.Count > 0 Then
            Button7_Activate()
        End If
        If e.Control And e.KeyCode = Keys.A Then
            Dim row As Integer
            For row = 0 To ListView2.Items.Count - 1
                ListView2.Items(row).Selected = True
            Next
        End If
    End Sub

    Private Sub ListView3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView3.KeyDown
        If e.KeyCode = Keys.Delete And ListView3.SelectedItems.Count > 0 Then
            Button4_Activate()
        End If
        If e.Control And e.KeyCode = Keys.C And ListView3.SelectedItems.Count > 0 Then
            Button7_Activate()
        End If
        If e.Control And e.KeyCode = Keys.A Then
            Dim row As Integer
            For row = 0 To ListView3.Items.Count - 1
                ListView3.Items(row).Selected = True
            Next
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The row is found from the current cursor position rather than from event data. It is
    ''' selected first so the Activate routines act on it, and the status column (index 2) decides
    ''' between Button1_Activate and Button2_Activate.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Dim relativeMousePosition As Point = ListView1.PointToClient(Cursor.Position)
        Dim item As ListViewItem = ListView1.GetItemAt(relativeMousePosition.X, relativeMousePosition.Y)
        Dim nIndex As Integer = item.Index
        ListView1.Items(nIndex).Selected = True
        If ListView1.Items(nIndex).SubItems(2).Text = "Szünetel" Then
            Button1_Activate()
        Else
            Button2_Activate()
        End If
    End Sub

#Region "KontextusMenu"

    ''' <summary>
    ''' Menu items are addressed by position 0 to 8, so reordering ContextMenuStrip1 breaks this.
    ''' Items 0 and 1 follow the selection's paused or active status. With more than one row
    ''' selected, items 2 and 3 follow the selection too; otherwise they follow the whole list.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        If ListView1.SelectedItems.Count > 1 Then
            ContextMenuStrip1.Items(4).Enabled = True
            ContextMenuStrip1.Items(5).Enabled = True
            ContextMenuStrip1.Items(6).Enabled = True
            ContextMenuStrip1.Items(7).Enabled = True
            ContextMenuStrip1.Items(8).Enabled = False
            Dim stopped As Integer = 0
            Dim notStopped As Integer = 0

            ' Every selected row counts as either paused or not. All paused enables 0 and 2, none
            ' paused enables 1 and 3, and a mix enables all four. Item 8 is disabled for any
            ' multi-selection.
            For i As Integer = ListView1.SelectedIndices.Count - 1 To 0 Step -1
                If ListView1.Items.Item(ListView1.SelectedIndices.Item(i)).SubItems(2).Text = "Szünetel" Then
                    stopped = stopped + 1
                Else
                    notStopped = notStopped + 1
                End If
            Next
            If stopped = ListView1.SelectedItems.Count Then
                ContextMenuStrip1.Items(0).Enabled = True
                ContextMenuStrip1.Items(1).Enabled = False
                ContextMenuStrip1.Items(2).Enabled = True
                ContextMenuStrip1.Items(3).Enabled = False
            ElseIf notStopped = ListView1.SelectedItems.Count Then
                ContextMenuStrip1.Items(0).Enabled = False
                ContextMenuStrip1.Items(1).Enabled = True
                ContextMenuStrip1.Items(2).Enabled = False
                ContextMenuStrip1.Items(3).Enabled = True
            Else
                ContextMenuStrip1.Items(0).Enabled = True
                ContextMenuStrip1.Items(1).Enabled = True
                ContextMenuStrip1.Items(2).Enabled = True
                ContextMenuStrip1.Items(3).Enabled = True
            End If
        End If
        ' With one row, items 0, 1 and 8 follow that row's status, with 8 only for a paused row.
        ' Items 5 and 6 are not touched here and keep the state they had from the last opening.
        If ListView1.SelectedItems.Count = 1 Then
            If ListView1.Items.Item(ListView1.SelectedItems.Item(0).Index).SubItems(2).Text = "Szünetel" Then
                ContextMenuStrip1.Items(0).Enabled = True
                ContextMenuStrip1.Items(1).Enabled = False
                ContextMenuStrip1.Items(4).Enabled = True
                ContextMenuStrip1.Items(7).Enabled = True
                ContextMenuStrip1.Items(8).Enabled = True
            Else
                ContextMenuStrip1.Items(1).Enabled = True
                ContextMenuStrip1.Items(0).Enabled = False
                ContextMenuStrip1.Items(4).Enabled = True
                ContextMenuStrip1.Items(7).Enabled = True
                ContextMenuStrip1.Items(8).Enabled = False
            End If

            Dim stopped As Integer = 0
            Dim notStopped As Integer = 0

            ' Items 2 and 3 are chosen from the whole list. For an empty list both counts are 0
            ' and equal to Count, so the first branch wins: 2 enabled, 3 disabled.
            For i As Integer = ListView1.Items.Count - 1 To 0 Step -1
                If ListView1.Items.Item(i).SubItems(2).Text = "Szünetel" Then
                    stopped = stopped + 1
                Else
                    notStopped = notStopped + 1
                End If
            Next
            If stopped = ListView1.Items.Count Then
                ContextMenuStrip1.Items(2).Enabled = True
                ContextMenuStrip1.Items(3).Enabled = False
            ElseIf notStopped = ListView1.Items.Count Then
                ContextMenuStrip1.Items(2).Enabled = False
                ContextMenuStrip1.Items(3).Enabled = True
            Else
                ContextMenuStrip1.Items(2).Enabled = True
                ContextMenuStrip1.Items(3).Enabled = True
            End If
        End If

        ' With nothing selected, the row-specific items are disabled and items 2 and 3 again
        ' reflect the whole list.
        If ListView1.SelectedItems.Count < 1 Then
            ContextMenuStrip1.Items(0).Enabled = False
            ContextMenuStrip1.Items(1).Enabled = False
            ContextMenuStrip1.Items(4).Enabled = False
            ContextMenuStrip1.Items(7).Enabled = False
            ContextMenuStrip1.Items(8).Enabled = False

            Dim stopped As Integer = 0
            Dim notStopped As Integer = 0

            For i As Integer = ListView1.Items.Count - 1 To 0 Step -1
                If ListView1.Items.Item(i).SubItems(2).Text = "Szünetel" Then
                    stopped = stopped + 1
                Else
                    notStopped = notStopped + 1
                End If
            Next
            If stopped = ListView1.Items.Count Then
                ContextMenuStrip1.Items(2).Enabled = True
                ContextMenuStrip1.Items(3).Enabled = False
            ElseIf notStopped = ListView1.Items.Count Then
                ContextMenuStrip1.Items(2).Enabled = False
                ContextMenuStrip1.Items(3).Enabled = True
            Else
                ContextMenuStrip1.Items(2).Enabled = True
                ContextMenuStrip1.Items(3).Enabled = True
            End If
        End If
    End Sub

    Private Sub KijelöltekIndításaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KijelöltekIndításaToolStripMenuItem.Click
        Button1_Activate()
    End Sub

    Private Sub KijelöltekLeállításaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KijelöltekLeállításaToolStripMenuItem.Click
        Button2_Activate()
    End Sub

    ''' <summary>
    ''' Active downloads are stopped first by the stop-all routine, which leaves every row selected;
    ''' every row is then selected again and Button1_Activate starts the selection.
    ''' </summary>
    Private Sub ÖsszesIndításaToolStripMenuItem_Click() Handles ÖsszesIndításaToolStripMenuItem.Click
        If CurrSimDownloads Then
            ÖsszesLeállításaToolStripMenuItem_Click()
        End If

        Dim row As Integer
        For row = 0 To ListView1.Items.Count - 1
            ListView1.Items(row).Selected = True
        Next
        Button1_Activate()
    End Sub

    ''' <summary>
    ''' Also used by shutdown and start-all: it selects every row of ListView1 and runs
    ''' Button2_Activate on them.
    ''' </summary>
    Private Sub ÖsszesLeállításaToolStripMenuItem_Click() Handles ÖsszesLeállításaToolStripMenuItem.Click
        Dim row As Integer
        For row = 0 To ListView1.Items.Count - 1
            ListView1.Items(row).Selected = True
        Next
        Button2_Activate()
    End Sub

    Private Sub KijelöltekTörléseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KijelöltekTörléseToolStripMenuItem.Click
        Button4_Activate()
    End Sub

    Private Sub MásolásVágólapraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MásolásVágólapraToolStripMenuItem.Click
        Button7_Activate()
    End Sub

    Private Sub TulajdonsáToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TulajdonsáToolStripMenuItem.Click
        FileProps.Show()
    End Sub
    ''' <summary>
    ''' Restores the window and its taskbar entry from the tray; public so code outside this form
    ''' can call it. ListViewFront must be 1 to 3 for Choose to return a list.
    ''' </summary>
    Public Sub DataGetFőablakToolStripMenuItem_Click() Handles DataGetFőablakToolStripMenuItem.Click
        Me.WindowState = PrevWindowsStat
        Me.ShowInTaskbar = True
        ' Under Mono a change of ShowInTaskbar rebuilds the window with the lists stacked in another
        ' order; the list in front is put back on top.
        Choose(ListViewFront, ListView1, ListView2, ListView3).SendToBack()
        ' The front list is sent back and then brought forward again so it ends up on top of the
        ' other two.
        Choose(ListViewFront, ListView1, ListView2, ListView3).BringToFront()
        Me.Activate()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' The tray menu items reuse the context-menu routines, so both menus share one start-all and
    ''' one stop-all path.
    ''' </summary>
    Private Sub ÖsszesIndításaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖsszesIndításaToolStripMenuItem1.Click
        ÖsszesIndításaToolStripMenuItem_Click()
    End Sub

    Private Sub ÖsszesLeállításaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖsszesLeállításaToolStripMenuItem1.Click
        ÖsszesLeállításaToolStripMenuItem_Click()
    End Sub

    Private Sub BeállításokToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeállításokToolStripMenuItem1.Click
        Settings.Show()
    End Sub

    ''' <summary>
    ''' Closing goes through Form1_FormClosed, so exiting from the tray also stops downloads, saves
    ''' and may launch the updater.
    ''' </summary>
    Private Sub KilépésToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KilépésToolStripMenuItem1.Click
        Me.Close()
    End Sub

#End Region

End Class
