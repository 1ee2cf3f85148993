' Event handlers for the main form's ribbon buttons, context menus and settings controls, mostly
' acting on the download rows in ListView1. Each row uses subitems as columns: 0 the link, 1 the
' percent, 2 the status text, 3 and 4 sizes, 5 and 6 a running row's data with its slot number in
' 6, 7 the target folder and 8 a note. Handlers read and write form-level fields such as
' SimDownloads, CurrSimDownloads, ShowGraphZone and WatchClipboard, which the menus, the ribbon
' tab and other forms share. Many ribbon and menu entries simply call another handler here, and
' handlers that change the download state finish with ListView1_SelectedIndexChanged,
' ListViewUpdate and Allapot, in that order.
Imports Divelements.SandRibbon
Imports Microsoft.Win32
Imports System.IO

Partial Public Class Form1
    Inherits Divelements.SandRibbon.RibbonForm

#Region "ContextMenu"
    ''' <summary>
    ''' Runs each time the menu opens, so its check marks always mirror the shared fields, even when
    ''' they were changed from the ribbon.
    ''' </summary>
    Private Sub ContextMenuStrip2_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
        If ShowGraphZone = True Then
            GraphZoneMutatásaToolStripMenuItem.Checked = True
        Else
            GraphZoneMutatásaToolStripMenuItem.Checked = False
        End If
        If WatchClipboard = True Then
            VágólapFigyeléseToolStripMenuItem.Checked = True
        Else
            VágólapFigyeléseToolStripMenuItem.Checked = False
        End If
        If ScheuldeEnabled = True Then
            IdőzítőToolStripMenuItem.Checked = True
        Else
            IdőzítőToolStripMenuItem.Checked = False
        End If
        If SpeedLimitEnabled = True Then
            ToolStripMenuItem1.Checked = True
        Else
            ToolStripMenuItem1.Checked = False
        End If
        ' Every row lands in exactly one of the two counters, so stopped + notStopped always
        ' equals Items.Count.
        Dim stopped, notStopped As Integer
        stopped = 0
        notStopped = 0
        For c = ListView1.Items.Count - 1 To 0 Step -1
            If ListView1.Items.Item(c).SubItems(2).Text = "Szünetel" Then
                stopped += 1
            Else
                notStopped += 1
            End If
        Next
        ' An empty list makes stopped equal Count (both 0), so the first branch applies. Otherwise
        ' item 8 stays enabled whenever some row is paused and item 9 whenever some row is not. Both
        ' are addressed by position, so reordering the menu changes which items this touches.
        If stopped = ListView1.Items.Count Then
            ContextMenuStrip2.Items(8).Enabled = True
            ContextMenuStrip2.Items(9).Enabled = False
        ElseIf notStopped = ListView1.Items.Count Then
            ContextMenuStrip2.Items(8).Enabled = False
            ContextMenuStrip2.Items(9).Enabled = True
        Else
            ContextMenuStrip2.Items(8).Enabled = True
            ContextMenuStrip2.Items(9).Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The field takes the item's Checked state as it is when Click fires. Turning the option off
    ''' disposes GraphZone rather than hiding it.
    ''' </summary>
    Private Sub GraphZoneMutatásaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraphZoneMutatásaToolStripMenuItem.Click
        ShowGraphZone = GraphZoneMutatásaToolStripMenuItem.Checked
        If ShowGraphZone Then
            GraphZone.Show()
        Else
            GraphZone.Dispose()
        End If
    End Sub
    Private Sub VágólapFigyeléseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VágólapFigyeléseToolStripMenuItem.Click
        WatchClipboard = VágólapFigyeléseToolStripMenuItem.Checked
    End Sub
    Private Sub DekriptálásToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DekriptálásToolStripMenuItem.Click
        Decrypter.Show()
    End Sub
    Private Sub LinkellenörzőToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkellenörzőToolStripMenuItem.Click
        LinkChecker.Show()
    End Sub
    Private Sub KarbantartásToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KarbantartásToolStripMenuItem.Click
        Maintance.Show()
    End Sub
    Private Sub FeltöltésToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeltöltésToolStripMenuItem.Click

    End Sub
    Private Sub LinkHozzáadásaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkHozzáadásaToolStripMenuItem.Click
        AddLinks.Show()
    End Sub
    ''' <summary>
    ''' The RSS form is reset before each Show: restored window, first combo entry, first set to
    ''' True and Timer1 stopped. Button21_Activate does the same steps, so keep the two in step.
    ''' </summary>
    Private Sub RSSReaderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RSSReaderToolStripMenuItem.Click
        RSSFeed.WindowState = FormWindowState.Normal
        RSSFeed.ShowInTaskbar = True
        RSSFeed.ComboBox1.SelectedIndex = 0
        RSSFeed.first = True
        RSSFeed.Timer1.Enabled = False
        RSSFeed.ComboBox1.Enabled = True
        RSSFeed.Show()
    End Sub
    ''' <summary>
    ''' Menu counterparts of the ribbon's move-to-top and move-to-bottom buttons.
    ''' </summary>
    Private Sub ÁthelyezésListaElejéreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÁthelyezésListaElejéreToolStripMenuItem.Click
        Button22_Activate()
    End Sub
    Private Sub ÁthelyezésListaVégéreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÁthelyezésListaVégéreToolStripMenuItem.Click
        Button23_Activate()
    End Sub
#End Region

#Region "ListButtons"
    ''' <summary>
    ''' Starts each selected row while free slots remain. Otherwise it gives the row the "Várakozás"
    ''' status text and image key 1. The slot comparison is repeated for every selected row.
    ''' </summary>
    Public Sub Button1_Activate() Handles Button1.Activate
        If Not ListView1.SelectedItems.Count = 0 Then
            ' Each selected row is taken in order, so rows between selected ones stay as they are.
            For Each c As Integer In ListView1.SelectedIndices
                If CurrSimDownloads < SimDownloads Then
                    ThreadStarting(ListView1.Items(c).SubItems(0).Text, c)
                Else
                    ListView1.Items(c).SubItems(2).Text = "Várakozás"
                    ListView1.Items(c).ImageKey = ImageList1.Images.Keys(1)
                End If
            Next
        End If
        ' These run even when nothing is selected, so the UI is refreshed in every case.
        ListView1_SelectedIndexChanged()
        ListViewUpdate()
        Allapot()
    End Sub
    ''' <summary>
    ''' Stops the selected rows. Column 6 holds the slot number as text, and a single space means
    ''' the row has no slot.
    ''' </summary>
    Private Sub Button2_Activate() Handles Button2.Activate
        If Not ListView1.SelectedItems.Count = 0 Then
            For Each c As Integer In ListView1.SelectedIndices
                If Not ListView1.Items(c).SubItems(6).Text = " " Then
                    ' Slots 1 to 3 each abort their own thread, clear their DownloadThreads entry,
                    ' give back one CurrSimDownloads and set their currentspeed to -1. Any other
                    ' number skips this but still clears columns 5 and 6, and non-numeric text
                    ' other than " " makes Convert.ToInt32 throw.
                    Select Case Convert.ToInt32(ListView1.Items(c).SubItems(6).Text)
                        Case Is = 1
                            trd1.Abort()
                            DownloadThreads(1) = 0
                            CurrSimDownloads -= 1
                            currentspeed(1) = -1
                        Case Is = 2
                            trd2.Abort()
                            DownloadThreads(2) = 0
                            CurrSimDownloads -= 1
                            currentspeed(2) = -1
                        Case Is = 3
                            trd3.Abort()
                            DownloadThreads(3) = 0
                            CurrSimDownloads -= 1
                            currentspeed(3) = -1
                    End Select
                    ListView1.Items(c).SubItems(6).Text = " "
                    ListView1.Items(c).SubItems(5).Text = " "
                End If
                ' Every selected row gets "Szünetel" and image key 0, whether or not it had a
                ' slot.
                ListView1.Items(c).SubItems(2).Text = "Szünetel"
                ListView1.Items(c).ImageKey = ImageList1.Images.Keys(0)
            Next
        End If
        ' Freed slots go to "Várakozás" rows in list order from the top, until CurrSimDownloads
        ' reaches SimDownloads.
        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).SubItems(2).Text = "Várakozás" And CurrSimDownloads < SimDownloads Then
                ThreadStarting(ListView1.Items(i).SubItems(0).Text, i)
            End If
        Next
        ListView1_SelectedIndexChanged()
        ListViewUpdate()
        Allapot()
    End Sub
    Private Sub Button3_Activate() Handles Button3.Activate
        AddLinks.Show()
        AddLinks.Activate()
    End Sub
    ''' <summary>
    ''' Removes the selected rows of the list shown in front (ListViewFront 1, 2 or 3). Rows from
    ''' lists 1 and 2 go to the top of ListView3 with image 5, and rows in ListView3 are dropped for
    ''' good.
    ''' </summary>
    Private Sub Button4_Activate() Handles Button4.Activate
        If ListViewFront = 1 Then
            ' Button2_Activate acts on the same selection, so running selected rows lose their
            ' threads and slots before the rows vanish.
            If CurrSimDownloads > 0 Then
                Button2_Activate()
            End If
            ' Walking from the last selected index down keeps the lower indices valid after each
            ' RemoveAt. Inserting at 0 in reverse keeps the moved rows in order: selected rows 2
            ' and 5 end as rows 0 and 1.
            For a = ListView1.SelectedIndices.Count - 1 To 0 Step -1
                ListView3.Items.Insert(0, ListView1.Items(ListView1.SelectedIndices(a)).Text, 5)
                ListView1.Items.RemoveAt(ListView1.SelectedIndices(a))
            Next
        End If
        If ListViewFront = 2 Then
            For a = ListView2.SelectedIndices.Count - 1 To 0 Step -1
                ListView3.Items.Insert(0, ListView2.Items(ListView2.SelectedIndices(a)).Text, 5)
                ListView2.Items.RemoveAt(ListView2.SelectedIndices(a))
            Next
        End If
        If ListViewFront = 3 Then
            For a = ListView3.SelectedIndices.Count - 1 To 0 Step -1
                ListView3.Items.RemoveAt(ListView3.SelectedIndices(a))
            Next
        End If
        Allapot()
    End Sub
    ''' <summary>
    ''' Moves each selected row up one place. Row 0 is never moved. Example: a lone selected row 3
    ''' becomes row 2 and is scrolled into view.
    ''' </summary>
    Private Sub Button5_Activate() Handles Button5.Activate
        Dim IndexMatrix As ListView.SelectedIndexCollection
        Dim movedItem As ListViewItem
        IndexMatrix = ListView1.SelectedIndices()
        For a = 0 To ListView1.Items.Count - 1
            If IndexMatrix.Contains(a) = True And Not a = 0 Then
                movedItem = ListView1.Items(a)
                ListView1.Items.RemoveAt(a)
                ListView1.Items.Insert(a - 1, movedItem)
                ListView1.Items(a - 1).EnsureVisible()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of Button5_Activate, scanning from the bottom. The last row is never moved. Example:
    ''' in 10 rows, a selected row 4 becomes row 5.
    ''' </summary>
    Private Sub Button6_Activate() Handles Button6.Activate
        Dim IndexMatrix As ListView.SelectedIndexCollection
        Dim movedItem As ListViewItem
        IndexMatrix = ListView1.SelectedIndices()
        For a = ListView1.Items.Count - 1 To 0 Step -1
            If IndexMatrix.Contains(a) = True And Not a = ListView1.Items.Count - 1 Then
                movedItem = ListView1.Items(a)
                ListView1.Items.RemoveAt(a)
                ListView1.Items.Insert(a + 1, movedItem)
                ListView1.Items(a + 1).EnsureVisible()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Copies the selected links of the front list to the clipboard, one per line, and stores the
    ''' same text in Clip. A ListViewFront other than 1 to 3, or no selection, copies nothing.
    ''' </summary>
    Private Sub Button7_Activate() Handles Button7.Activate
        Dim links As String
        Select Case ListViewFront
            Case Is = 1
                If Not ListView1.Items.Count = 0 Then
                    With ListView1
                        If .SelectedItems.Count > 0 Then
                            links = ""
                            For i = 0 To .SelectedIndices.Count - 1
                                links = links & ListView1.Items(ListView1.SelectedIndices(i)).Text & vbNewLine
                            Next
                            ' Drops the trailing vbNewLine (two characters). Example: links "a"
                            ' and "b" build "a", CR LF, "b", CR LF, and this leaves "a", CR LF,
                            ' "b".
                            links = Strings.Left(links, Len(links) - 2)
                            Clip = links
                            Clipboard.SetText(links)
                        End If
                    End With
                End If
            Case Is = 2
                If Not ListView2.Items.Count = 0 Then
                    With ListView2
                        If .SelectedItems.Count > 0 Then
                            links = ""
                            For i = 0 To .SelectedIndices.Count - 1
                                links = links & ListView2.Items(ListView2.SelectedIndices(i)).Text & vbNewLine
                            Next
                            links = Strings.Left(links, Len(links) - 2)
                            Clip = links
                            Clipboard.SetText(links)
                        End If
                    End With
                End If
            Case Is = 3
                If Not ListView3.Items.Count = 0 Then
                    With ListView3
                        If .SelectedItems.Count > 0 Then
                            links = ""
                            For i = 0 To .SelectedIndices.Count - 1
                                links = links & ListView3.Items(ListView3.SelectedIndices(i)).Text & vbNewLine
                            Next
                            links = Strings.Left(links, Len(links) - 2)
                            Clip = links
                            Clipboard.SetText(links)
                        End If
                    End With
                End If
        End Select
    End Sub
#End Region

#Region "RibbonChild"
    Private Sub Button8_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Activate
        Decrypter.Show()
    End Sub
    Private Sub Button9_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Activate
        LinkChecker.Show()
    End Sub
    ''' <summary>
    ''' Imports rows from a file. The current directory is saved first because the file dialog can
    ''' change it, and it is restored below so that paths built from it stay right.
    ''' </summary>
    Private Sub Button10_Activate() Handles Button10.Activate
        Dim dir, line As String
        Dim FileReader As StreamReader
        Dim badLink As Boolean
        dir = System.IO.Directory.GetCurrentDirectory()
        Dim a As DialogResult = OpenFileDialog1.ShowDialog()
        If a = Windows.Forms.DialogResult.OK Then
            FileReader = System.IO.File.OpenText(OpenFileDialog1.FileName)
            ' Filters 2 and 3 read a plain list of links, one per line. Any other filter reads
            ' rows saved with fields separated by "|".
            If OpenFileDialog1.FilterIndex = 2 Or OpenFileDialog1.FilterIndex = 3 Then
                Do While FileReader.Peek <> -1 'legfelsõ-linkekbõl újabb link hozzáörása
                    line = FileReader.ReadLine()
                    line = Trim(line)
                    ' InStr returns 1 only when the trimmed line starts with the prefix. Anything
                    ' else, blank lines included, sets badLink and is reported once after the whole
                    ' file is read.
                    If InStr(line, "http://data.hu/get/") = 1 Then
                        ' A new row gets all nine columns: the link, "0%", "Szünetel", four
                        ' blanks, the folder held in Target and an empty note, with image 0.
                        ListView1.Items.Add(line, 0)
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("0%")
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("Szünetel")
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Target)
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                    Else
                        badLink = True
                    End If
                Loop
                FileReader.Close()
            Else 'Link hozzáadása datgváges modban
                Do While FileReader.Peek <> -1
                    line = FileReader.ReadLine()
                    ' A line without the five "|" of a saved row is reported like a bad link.
                    If Split(line, "|").Length < 6 Then
                        badLink = True
                        Continue Do
                    End If
                    Dim middle, inner, percent, totalSize As String
                    middle = ""
                    inner = ""
                    Dim link, note, folder, downloadedSize As String
                    ' link is the text before the first "|" and note the text after the last
                    ' one. The middle fields fill columns 1, 3, 4 and 7, and note goes to
                    ' column 8.
                    link = Strings.Left(line, InStr(line, "|") - 1)
                    note = Strings.Right(line, Len(line) - InStrRev(line, "|"))
                    Dim i, o As Integer
                    ' String indexing starts at 0 while Len counts characters, so this loop copies
                    ' from just after the first "|" to just before the last. Example:
                    ' "L|P|T|D|F|N" has length 11, link "L" and note "N", so i runs 2 to 8 and
                    ' middle is "P|T|D|F".
                    For i = Len(link) + 1 To Len(line) - Len(note) - 2
                        middle = middle & line(i)
                    Next
                    percent = Strings.Left(middle, InStr(middle, "|") - 1)
                    folder = Strings.Right(middle, Len(middle) - InStrRev(middle, "|"))
                    ' The same trim one level in: middle "P|T|D|F" has length 7, so o runs 2 to 4
                    ' and inner is "T|D". With more than five "|", the extra fields stay inside
                    ' inner and only its first and last parts are used.
                    For o = Len(percent) + 1 To Len(middle) - Len(folder) - 2
                        inner = inner & middle(o)
                    Next
                    totalSize = Strings.Left(inner, InStr(inner, "|") - 1)
                    downloadedSize = Strings.Right(inner, Len(inner) - InStrRev(inner, "|"))

                    ' Imported rows always start as "Szünetel" with blank columns 5 and 6, so none
                    ' of them holds a slot, whatever state was saved.
                    ListView1.Items.Add(link, 0)
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(percent)
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("Szünetel")
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(totalSize)
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(downloadedSize)
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(" ")
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(folder)
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(note)
                Loop
                FileReader.Close()
            End If
        End If
        System.IO.Directory.SetCurrentDirectory(dir)
        ' One message covers all rejected lines, however many there were.
        If badLink = True Then
            MsgBox("Egy, vagy több link nem felelt meg az alábbi feltétel(ek)nek: " & vbNewLine & "- data.hu-s letöltő link (http://data.hu/get/xxxxx/w.xyz)" & vbNewLine & "- link formátum (http://....)", MsgBoxStyle.Critical, "Link Hiba")
        End If
        ListViewUpdate()
    End Sub
    ''' <summary>
    ''' Exports the list. FileokMentese runs before the dialog opens, and filter 1 then copies
    ''' DataGet.lft from the saved directory, overwriting the chosen file.
    ''' </summary>
    Private Sub Button11_Activate() Handles Button11.Activate
        Dim dir As String
        dir = System.IO.Directory.GetCurrentDirectory()
        Dim i As Integer
        FileokMentese()
        Dim a As DialogResult = SaveFileDialog1.ShowDialog()
        If a = Windows.Forms.DialogResult.OK Then
            If SaveFileDialog1.FilterIndex = 1 Then
                My.Computer.FileSystem.CopyFile(dir + "\DataGet.lft", SaveFileDialog1.FileName, True)
            End If
            ' Other filters write only column 0, one link per line, which is the plain format
            ' Button10_Activate reads with filters 2 and 3. An empty list creates no file.
            If SaveFileDialog1.FilterIndex > 1 AndAlso ListView1.Items.Count > 0 Then
                Dim FileWriter As StreamWriter
                FileWriter = System.IO.File.CreateText(SaveFileDialog1.FileName)
                For i = 0 To ListView1.Items.Count - 1
                    FileWriter.WriteLine(ListView1.Items(i).SubItems(0).Text)
                Next
                FileWriter.Close()
            End If
        End If
        System.IO.Directory.SetCurrentDirectory(dir)
    End Sub
    Private Sub Button12_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.Activate
        Maintance.Show()
    End Sub
    Private Sub Button13_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button13.Activate
        Updater.Show()
    End Sub
    Private Sub Button14_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button14.Activate
        About.Show()
    End Sub
    ''' <summary>
    ''' SettingsTab is set before Settings.Show. The RibbonChunk handlers below do the same with
    ''' tabs 1, 3 and 4.
    ''' </summary>
    Private Sub Button15_Activate() Handles Button15.Activate
        SettingsTab = 0
        Settings.Show()
    End Sub
    Private Sub Button16_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button16.Activate
        Button3_Activate()
    End Sub
    Private Sub Button17_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button17.Activate
        ÖsszesIndításaToolStripMenuItem_Click()
    End Sub
    Private Sub Button18_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button18.Activate
        ÖsszesLeállításaToolStripMenuItem_Click()
    End Sub
    Private Sub Button19_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button19.Activate
        Button15_Activate()
    End Sub
    Private Sub Button20_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button20.Activate

    End Sub
    Private Sub Button21_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Activate
        RSSFeed.WindowState = FormWindowState.Normal
        RSSFeed.ShowInTaskbar = True
        RSSFeed.ComboBox1.SelectedIndex = 0
        RSSFeed.first = True
        RSSFeed.Timer1.Enabled = False
        RSSFeed.ComboBox1.Enabled = True
        RSSFeed.Show()
    End Sub
    ''' <summary>
    ''' Moves the selected rows to the top. Each row is taken out at index a and put back at s,
    ''' which is never greater than a, so the rows after a keep their indices and the upward scan
    ''' still reaches them.
    ''' </summary>
    Private Sub Button22_Activate() Handles Button22.Activate
        Dim IndexMatrix As ListView.SelectedIndexCollection
        Dim movedItem As ListViewItem
        Dim s As Integer
        s = 0
        IndexMatrix = ListView1.SelectedIndices()
        For a = 0 To ListView1.Items.Count - 1
            If IndexMatrix.Contains(a) = True Then
                movedItem = ListView1.Items(a)
                ListView1.Items.RemoveAt(a)
                ' s counts rows already moved, so the selected rows keep their relative order at
                ' the top. Example: selected rows 0, 2 and 5 end at 0, 1 and 2.
                ListView1.Items.Insert(0 + s, movedItem)
                ' Scrolls to the top of the list, where the moved rows end up.
                ListView1.Items(0).EnsureVisible()
                s += 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Moves the selected rows to the bottom. The scan runs upward from the end and each row is put
    ''' back at Count - s, which is at least a, so the rows above a keep their indices.
    ''' </summary>
    Private Sub Button23_Activate() Handles Button23.Activate
        Dim IndexMatrix As ListView.SelectedIndexCollection
        Dim movedItem As ListViewItem
        Dim s As Integer
        s = 0
        IndexMatrix = ListView1.SelectedIndices()
        For a = ListView1.Items.Count - 1 To 0 Step -1
            If IndexMatrix.Contains(a) = True Then
                movedItem = ListView1.Items(a)
                ListView1.Items.RemoveAt(a)
                ' After RemoveAt, Count - s places the first moved row last and each later one
                ' just above the rows already moved. Example: in 10 rows with 3, 6 and 9 selected,
                ' row 9 stays at 9, row 6 goes to 8 and row 3 to 7.
                ListView1.Items.Insert(ListView1.Items.Count - s, movedItem)
                ListView1.Items(ListView1.Items.Count - 1).EnsureVisible()
                s += 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' The further-options buttons of chunks 6, 7, 8 and 9 open Settings on tabs 0, 1, 3 and 4.
    ''' </summary>
    Private Sub RibbonChunk6_ShowFurtherOptions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonChunk6.ShowFurtherOptions
        SettingsTab = 0
        Settings.Show()
    End Sub
    Private Sub RibbonChunk7_ShowFurtherOptions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonChunk7.ShowFurtherOptions
        SettingsTab = 1
        Settings.Show()
    End Sub
    Private Sub RibbonChunk8_ShowFurtherOptions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonChunk8.ShowFurtherOptions
        SettingsTab = 3
        Settings.Show()
    End Sub
    Private Sub RibbonChunk9_ShowFurtherOptions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonChunk9.ShowFurtherOptions
        SettingsTab = 4
        Settings.Show()
    End Sub
    ''' <summary>
    ''' Copies the shared fields into the tab's controls on every paint. Assigning a changed value
    ''' raises the matching handler below, which writes the same value back to its field, and for
    ''' CheckBox6 that also shows or disposes GraphZone.
    ''' </summary>
    Private Sub RibbonTab3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles RibbonTab3.Paint
        CheckBox1.Checked = StartDLatStart
        CheckBox2.Checked = StatusAtBorder
        CheckBox3.Checked = WatchClipboard
        ' The combo is 0-based and SimDownloads counts from 1: SimDownloads 3 selects index 2, the
        ' inverse of WindowsComboBox1_SelectedIndexChanged.
        WindowsComboBox1.SelectedIndex = SimDownloads - 1
        ' Index 0 stands for AfterDownload off, and any other index is AfterDownloadDoWhat + 1:
        ' AfterDownloadDoWhat 2 selects index 3.
        If AfterDownload = False Then
            WindowsComboBox2.SelectedIndex = 0
        Else
            WindowsComboBox2.SelectedIndex = AfterDownloadDoWhat + 1
        End If
        CheckBox4.Checked = AutoMaintance
        CheckBox5.Checked = NoticeNearByMaintance
        CheckBox6.Checked = ShowGraphZone
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        StartDLatStart = CheckBox1.Checked
    End Sub
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        StatusAtBorder = CheckBox2.Checked
    End Sub
    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        WatchClipboard = CheckBox3.Checked
    End Sub
    Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        AutoMaintance = CheckBox4.Checked
    End Sub
    Private Sub CheckBox5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        NoticeNearByMaintance = CheckBox5.Checked
    End Sub
    Private Sub CheckBox6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        ShowGraphZone = CheckBox6.Checked
        If CheckBox6.Checked Then
            GraphZone.Show()
        Else
            ' Clearing the box disposes GraphZone, as the context-menu toggle does.
            GraphZone.Dispose()
        End If
    End Sub
    Private Sub WindowsComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WindowsComboBox1.SelectedIndexChanged
        SimDownloads = WindowsComboBox1.SelectedIndex + 1
    End Sub
    ''' <summary>
    ''' Index 0 turns AfterDownload off and leaves AfterDownloadDoWhat at its last value.
    ''' </summary>
    Private Sub WindowsComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WindowsComboBox2.SelectedIndexChanged
        If WindowsComboBox2.SelectedIndex = 0 Then
            AfterDownload = False
        Else
            AfterDownload = True
            AfterDownloadDoWhat = WindowsComboBox2.SelectedIndex - 1
        End If
    End Sub
    ''' <summary>
    ''' The main menu's two entries reuse the export and import handlers.
    ''' </summary>
    Private Sub MainMenuItem1_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainMenuItem1.Activate
        Button11_Activate()
    End Sub
    Private Sub MainMenuItem2_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainMenuItem2.Activate
        Button10_Activate()
    End Sub
    ''' <summary>
    ''' A right-click shows ContextMenuStrip1 at the pointer, with coordinates taken relative to
    ''' ListView1.
    ''' </summary>
    Private Sub ListView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(ListView1, New Point(e.X, e.Y))
        End If
    End Sub
    ''' <summary>
    ''' Only the left button is handled here.
    ''' </summary>
    Private Sub NotifyIcon1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            DataGetFőablakToolStripMenuItem_Click()
        End If
    End Sub

#End Region

End Class
