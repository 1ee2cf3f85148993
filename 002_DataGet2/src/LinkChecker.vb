' Checks a list of links, typed or pasted one per line, on a background worker and shows each link
' in an owner-drawn list in green or red. The worker splits the text at carriage returns and calls
' LinkStatus.Main for each line. It then synchronously invokes ListBoxInsert on the UI thread,
' which reads the shared LinkStatus.isAlive value. The clear button requests cancellation, which
' stops both the loop and any pending insert.
Imports System.Drawing
Imports System.ComponentModel

Public Class LinkChecker

    ''' <summary>
    ''' Holds the characters of the current line inside the worker; it is reset at the start of each
    ''' run and after every line break.
    ''' </summary>
    Private temp As String

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' A click while an earlier check is still running starts nothing.
        If BackgroundWorker1.IsBusy Then Exit Sub
        ' Adds a line break when the text lacks one at its end, because the worker checks a line
        ' only when it reaches a carriage return; without this the last link would never be
        ' checked.
        If Len(TextBox1.Text) > 0 AndAlso TextBox1.Text(Len(TextBox1.Text) - 1) <> vbCr AndAlso Strings.Right(TextBox1.Text, 2) <> vbCrLf Then
            TextBox1.Text += vbCrLf
        End If
        Label1.Text = "Linkek ellenőrzése..."
        ' The worker gets the text itself, as it must not read the text box.
        BackgroundWorker1.RunWorkerAsync(TextBox1.Text)

    End Sub

    Private Sub OnDrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ListBox1.DrawItem
        Dim colorName As String
        Dim r As Rectangle = e.Bounds
        Dim brush As SolidBrush

        Dim font As Font

        ' The list can ask to draw with index -1, which has no item.
        If e.Index < 0 Then Exit Sub

        ' Items are CheckedLink objects whose fields are read late-bound below.
        Dim itm = ListBox1.Items.Item(e.Index)
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            e.Graphics.FillRectangle(SystemBrushes.Highlight, r)
        Else
            e.Graphics.FillRectangle(SystemBrushes.Window, r)
        End If

        ' Dead is True when the page lacked the marker, so those links are drawn red and bold.
        If itm.Dead Then
            colorName = "Red"
        Else
            colorName = "Green"
        End If

        brush = New SolidBrush(Color.FromName(colorName))

        If itm.Dead = True Then
            font = New Font(e.Font, FontStyle.Bold)
        Else
            font = e.Font.Clone
        End If

        e.Graphics.DrawString(itm.Name.ToString, font, brush, r.X + 1, r.Y + 2)
        ' A new brush and font are made for every drawn item, so both are disposed here.
        brush.Dispose()
        font.Dispose()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' This only requests a stop; the DoWork loop and ListBoxInsert check the pending flag
        ' themselves.
        BackgroundWorker1.CancelAsync()
        Label1.Text = "Várakozás..."
        TextBox1.Clear()
        ListBox1.Items.Clear()
        TextBox1.Focus()
        ' The button stays disabled until TextChanged sees new, non-empty text.
        Button3.Enabled = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Dispose()
        Form1.Activate()

    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim j As Integer
        Dim Inv As ChangeTextsSafe
        Dim links As String = e.Argument
        temp = ""
        If links = Nothing Then
        Else
            For j = 0 To Len(links) - 1
                ' The cancel button stops the check before the next line.
                If BackgroundWorker1.CancellationPending Then Exit For
                If links(j) <> vbCr Then
                    temp += links(j)
                Else
                    ' Only collected text longer than four characters is checked; shorter text is
                    ' dropped.
                    If Len(temp) > 4 Then
                        ' The LF of a CRLF pair begins the next segment, so it is removed here.
                        ' For "a.hu/x\r\nb.hu/y\r\n", the second segment "\nb.hu/y" becomes
                        ' "b.hu/y".
                        If temp(0) = vbLf Then temp = Strings.Right(temp, Len(temp) - 1)
                        LinkStatus.Main(temp)
                        Inv = AddressOf Me.ListBoxInsert
                        ' Invoke waits for ListBoxInsert to finish, so isAlive is read before the
                        ' next link overwrites it.
                        Me.Invoke(Inv, temp)
                    End If
                    temp = ""
                End If
            Next
        End If

    End Sub

    Private Sub ListBoxInsert(ByVal mit As String)
        ' A result that comes after the cancel button is dropped.
        If BackgroundWorker1.CancellationPending Then Exit Sub
        ' isAlive is -1 when the marker was not found, which includes pages that could not be
        ' fetched.
        If LinkStatus.isAlive <> -1 Then
            ListBox1.Items.Add(New CheckedLink(False, mit))
        Else
            ListBox1.Items.Add(New CheckedLink(True, mit))
        End If
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Label1.Text = "Várakozás..."
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        If Clipboard.ContainsText() Then
            ' Setting the text raises TextChanged, which enables the check button when the pasted
            ' text is not empty.
            TextBox1.Text = Clipboard.GetText()
        End If

    End Sub

    Private Sub LinkChecker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LocalRenderer = Form1.RibbonManager1.Renderer

        Me.StatusBar1.LocalRenderer = Form1.RibbonManager1.Renderer
        Label1.Text = "Várakozás..."
        Button3.Enabled = False
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text <> "" Then
            ' This handler never disables the button; only Button2 and the Load handler do.
            Button3.Enabled = True
        End If
    End Sub

    Public Class CheckedLink
        Public Sub New(ByVal Dead As Boolean, ByVal Name As String)
            Me.Dead = Dead
            Me.Name = Name
        End Sub
        ''' <summary>
        ''' This constructor leaves Dead False and Name Nothing.
        ''' </summary>
        Public Sub New()
        End Sub
        Public Dead As Boolean
        Public Name As String

    End Class
End Class
