''' <summary>
''' Shows the program version from Form1 in a label and the change-log box, uses Form1's ribbon
''' renderer, and closes by disposing itself on Button1.
''' </summary>
Public Class About

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LocalRenderer = Form1.RibbonManager1.Renderer
        Label1.Text = "DataGet " & Form1.Version
        TextBox1.Text = "Change Log" & vbCrLf & vbCrLf & Form1.Version & " - jelenlegi verzió"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Dispose()
    End Sub
End Class
