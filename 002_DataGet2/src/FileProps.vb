''' <summary>
''' Shows the selected paused row of the download list; OK writes the folder (column 7) and the
''' note (column 8, " " for none) back to the row.
''' </summary>
Public Class FileProps

    Private Sub FileProps_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LocalRenderer = Form1.RibbonManager1.Renderer
        With Form1.ListView1.SelectedItems(0)
            Label1.Text = "Link: " & .Text
            Label2.Text = "Méret: " & .SubItems(3).Text
            Label3.Text = "Állapot: " & .SubItems(2).Text
            TextBox1.Text = .SubItems(7).Text
            TextBox2.Text = Trim(.SubItems(8).Text)
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        With Form1.ListView1.SelectedItems(0)
            .SubItems(7).Text = TextBox1.Text
            If TextBox2.Text = "" Then
                .SubItems(8).Text = " "
            Else
                .SubItems(8).Text = TextBox2.Text
            End If
        End With
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub
End Class
