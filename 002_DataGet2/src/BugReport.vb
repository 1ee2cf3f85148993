Public Class BugReport

    Private Sub BugReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LocalRenderer = Form1.RibbonManager1.Renderer
    End Sub

    ''' <summary>
    ''' Copies the description with the program and system versions to the clipboard, then opens
    ''' the forum page as Idea does. Any failure is shown and the dialog stays open.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Clipboard.SetText(TextBox1.Text & vbCrLf & vbCrLf & "DataGet " & Form1.Version & vbCrLf & Environment.OSVersion.ToString)
            Process.Start("http://forum.example/index.php?showtopic=1000&view=getlastpost")
            MsgBox("Jelentés átmásolva vágólapra.", MsgBoxStyle.Information, "Hiba jelentése")
            Me.Dispose()
        Catch ex As Exception
            MsgBox("A jelentés nem küldhető el. Hiba oka:" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Hiba jelentése")
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub
End Class
