''' <summary>
''' A form that takes data.hu download links from the clipboard, queues them in ListBox1, resolves
''' them one at a time on BackgroundWorker1 into ListBox2, and copies the results back out. Button3
''' parses the clipboard. Button2 starts one worker run, which calls DirectLink.Main on the first
''' queued link and marshals AddLinks onto the UI thread. AddLinks reads the shared
''' DirectLink.downloadlink field and removes that link from the queue. RunWorkerCompleted calls
''' Button2_Click again, so the queue drains link by link; when it is empty, Button4 is enabled to
''' join ListBox2 into CRLF-separated text.
''' </summary>
Public Class Decrypter

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Dispose()
        Form1.Focus()
    End Sub

    Private Sub Decrypter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Form1's ribbon renderer is reused for this form and its status bar, so the form looks
        ' the same as the main window.
        Me.LocalRenderer = Form1.RibbonManager1.Renderer
        Me.StatusBar1.LocalRenderer = Form1.RibbonManager1.Renderer

        ' Resolving and copying stay off until links are pasted and results exist.
        Button2.Enabled = False
        Button4.Enabled = False

        Label2.Text = "Várakozás..."

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ' Both lists are now empty, so resolving and copying have nothing to act on.
        Button2.Enabled = False
        Button4.Enabled = False
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim clipped As String
        Dim counter As Integer
        Dim counter2 As Integer
        Dim line As String = ""
        Dim withoutLf As String
        Dim badLink As Boolean = False

        ' Without clipboard text nothing is added, badLink stays False and no message appears.
        If Clipboard.ContainsText = True Then
            clipped = Clipboard.GetText(TextDataFormat.Text)
            ' Lines are split on CR only. With CRLF text the LF stays at the start of the next
            ' line, and the else branch drops that first character. An empty line, or the lone LF
            ' of one, is skipped.
            For counter = 0 To (Len(clipped) - 1)

                If clipped(counter) <> (Chr(13)) Then
                    line = line & (clipped(counter))
                Else

                    If line.Trim() = "" Then
                    ElseIf line(0) = "h" Then
                        If InStr(line, "http://data.hu/get/") = 1 Then
                            If Strings.Right(line, 5) = ".html" Then
                                line = Strings.Left(line, (InStr(line, ".html") - 1))
                            End If
                            ListBox1.Items.Add(line)
                        Else
                            badLink = True
                        End If
                    Else
                        ' The first character is dropped because it is taken to be the LF left
                        ' over from a CRLF pair. A line that starts with any other character also
                        ' loses it, and it usually then fails the prefix test and sets badLink.
                        withoutLf = ""
                        For counter2 = 1 To (Len(line) - 1)
                            withoutLf = withoutLf + (line(counter2))
                        Next
                        If (InStr(withoutLf, "http://data.hu/get/")) = 1 Then
                            If Strings.Right(withoutLf, 5) = ".html" Then
                                withoutLf = Strings.Left(withoutLf, (InStr(withoutLf, ".html") - 1))
                            End If
                            ListBox1.Items.Add(withoutLf)
                        Else
                            badLink = True
                        End If
                    End If
                    line = ""
                End If
            Next

            ' Text after the last CR has no terminator, so it gets the same checks here. When the
            ' clipboard does not end in a newline, this is where the final link is handled.
            If line.Trim() = "" Then
            ElseIf line(0) = "h" Then
                If InStr(line, "http://data.hu/get/") = 1 Then
                    If Strings.Right(line, 5) = ".html" Then
                        line = Strings.Left(line, (InStr(line, ".html") - 1))
                    End If
                    ListBox1.Items.Add(line)
                Else
                    badLink = True
                End If
            Else
                withoutLf = ""
                For counter2 = 1 To (Len(line) - 1)
                    withoutLf = withoutLf + (line(counter2))
                Next
                If (InStr(withoutLf, "http://data.hu/get/")) = 1 Then
                    If Strings.Right(withoutLf, 5) = ".html" Then
                        withoutLf = Strings.Left(withoutLf, (InStr(withoutLf, ".html") - 1))
                    End If
                    ListBox1.Items.Add(withoutLf)
                Else
                    badLink = True
                End If
            End If

            ' The button is enabled only while the worker is idle, because RunWorkerAsync throws
            ' if a run is already in progress.
            Button2.Enabled = Not BackgroundWorker1.IsBusy

        End If
        If badLink = True Then
            ' The message is shown once, even when other links on the clipboard were accepted.
            MsgBox("Egy, vagy több link nem felelt meg az alábbi feltétel(ek)nek: " & Chr(13) & Chr(10) & "- data.hu-s letöltő link (http://data.hu/get/xxxxx/w.xyz)" & Chr(13) & Chr(10) & "- link formátum (http://....)", MsgBoxStyle.Critical, "Link Hiba")
        End If

    End Sub

    ''' <summary>
    ''' Takes no arguments so RunWorkerCompleted can call it. Each run resolves one link, and the
    ''' chain ends when ListBox1 is empty, which is when copying is enabled. The button stays off
    ''' while the chain runs.
    ''' </summary>
    Private Sub Button2_Click() Handles Button2.Click
        If ListBox1.Items.Count > 0 Then
            Button2.Enabled = False
            BackgroundWorker1.RunWorkerAsync()
            Label2.Text = "Dekriptálás, türelem!"
        Else
            Label2.Text = "Várakozás..."
            Button4.Enabled = True
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The result arrives through the module field DirectLink.downloadlink, not as a return
        ' value.
        Call DirectLink.Main(ListBox1.Items(0))
        Dim cl2 As New ChangeListbox2(AddressOf Me.AddLinks)

        ' Invoke blocks until AddLinks has run on the UI thread, so the link is dequeued before
        ' RunWorkerCompleted starts the next run.
        Me.Invoke(cl2)
    End Sub

    Private Sub AddLinks()
        ' An empty result means the fetch failed or a marker was missing.
        If DirectLink.downloadlink = "" Then
            ListBox2.Items.Add("Halott link")
        Else
            ListBox2.Items.Add(DirectLink.downloadlink)
        End If
        ' Removing the head moves the next link to index 0 for the next run.
        ListBox1.Items.RemoveAt(0)
        Label2.Text = "Dekriptálás, türelem!"
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        Call Button2_Click()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Dim clipped As String = ""
        Dim counter As Integer

        With ListBox2
            For counter = 0 To (ListBox2.Items.Count - 1)
                clipped = clipped & .Items(counter).ToString & Chr(13) & Chr(10)
            Next
        End With

        ' If ListBox2 is empty, the clipboard and Form1.Clip are left untouched.
        If Len(clipped) = 0 Then
            Exit Sub
        End If

        ' The trailing CRLF is removed. For example, the entries "a" and "b" give "a\r\nb\r\n",
        ' which becomes "a\r\nb".
        clipped = Strings.Left(clipped, Len(clipped) - 2)

        Form1.Clip = clipped

        Clipboard.SetText(clipped)

    End Sub

End Class
