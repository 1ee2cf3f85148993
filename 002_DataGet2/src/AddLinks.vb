''' <summary>
''' Takes data.hu links from the clipboard, then adds them to the download list with the chosen
''' folder and note.
''' </summary>
Public Class AddLinks

    Private Sub AddLinks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LocalRenderer = Form1.RibbonManager1.Renderer
        Label2.Text = Form1.Target
    End Sub

    ''' <summary>
    ''' Public and without arguments, because the clipboard watch and the drop handlers of Form1
    ''' and GraphZone call it right after Show. A link already listed is not added again.
    ''' </summary>
    Public Sub Button2_Click() Handles Button2.Click
        Dim line As String
        Dim badLink As Boolean = False
        If Clipboard.ContainsText = True Then
            ' Lines are split on CR, and the LF of a CRLF is dropped from the next line.
            For Each line In Clipboard.GetText(TextDataFormat.Text).Split(Chr(13))
                line = line.Trim(Chr(10))
                If line = "" Then Continue For
                If InStr(line, "http://data.hu/get/") = 1 Then
                    If Strings.Right(line, 5) = ".html" Then
                        line = Strings.Left(line, (InStr(line, ".html") - 1))
                    End If
                    If Not ListBox1.Items.Contains(line) Then ListBox1.Items.Add(line)
                Else
                    badLink = True
                End If
            Next
        End If
        If badLink = True Then
            MsgBox("Egy, vagy több link nem felelt meg az alábbi feltétel(ek)nek: " & Chr(13) & Chr(10) & "- data.hu-s letöltő link (http://data.hu/get/xxxxx/w.xyz)" & Chr(13) & Chr(10) & "- link formátum (http://....)", MsgBoxStyle.Critical, "Link Hiba")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim OldDir As String = My.Computer.FileSystem.CurrentDirectory
        FolderBrowserDialog1.SelectedPath = Label2.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Label2.Text = FolderBrowserDialog1.SelectedPath
            If Strings.Right(Label2.Text, 1) <> "\" Then Label2.Text += "\"
        End If
        My.Computer.FileSystem.CurrentDirectory = OldDir
    End Sub

    ''' <summary>
    ''' Each link becomes a paused row with the nine columns the download list reads; column 8
    ''' holds the note, or " " for none.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim first As Integer = Form1.ListView1.Items.Count
        Dim note As String = TextBox1.Text
        If note = "" Then note = " "
        For Each link As String In ListBox1.Items
            With Form1.ListView1.Items.Add(link, 0).SubItems
                .Add("0%")
                .Add("Szünetel")
                .Add(" ")
                .Add(" ")
                .Add(" ")
                .Add(" ")
                .Add(Label2.Text)
                .Add(note)
            End With
        Next
        If Form1.StartDLAfterAdd AndAlso Form1.ListView1.Items.Count > first Then
            Form1.ListView1.SelectedItems.Clear()
            For i As Integer = first To Form1.ListView1.Items.Count - 1
                Form1.ListView1.Items(i).Selected = True
            Next
            Form1.Button1_Activate()
        End If
        Form1.ListViewUpdate()
        Me.Dispose()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Dispose()
    End Sub
End Class
