Public Class Idea

    Private Sub Idea_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LocalRenderer = Form1.RibbonManager1.Renderer
    End Sub

    ''' <summary>
    ''' Copies the text to the clipboard, then opens the chosen page in the default browser. Any
    ''' failure is shown and the dialog stays open.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Clipboard.SetText(TextBox1.Text)
            If RadioButton1.Checked = True Then
                Process.Start("http://forum.example/index.php?showtopic=1000&view=getlastpost")
            Else
                Process.Start("http://forum.example/index.php?act=Msg&CODE=4&MID=1000")
            End If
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
