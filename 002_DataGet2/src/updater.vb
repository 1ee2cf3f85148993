''' <summary>
''' Checks for a newer version: a BackgroundWorker runs UpdatePage.Main, then the completion handler
''' compares title with Form1.Version in Label3. On a match it reports being current and closes
''' itself if Form1.UpdaterClose is set. Otherwise Button2 queues UpdatePage.body as a paused
''' download in Form1 and flags an update after close.
''' </summary>
Public Class Updater
    Inherits Divelements.SandRibbon.RibbonForm

    Private Sub Updater_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LocalRenderer = Form1.RibbonManager1.Renderer
        Label3.Text = Form1.Version
        BackgroundWorker1.RunWorkerAsync()
        ' Stays disabled until the completion handler finds a differing version.
        Button2.Enabled = False
    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs on the worker thread, so it touches no controls, and its results are read in the
        ' completed handler.
        UpdatePage.Main()
    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Label4.Text = title
        ' Plain string equality, so any difference, older or newer, counts as a new version.
        If Label3.Text = Label4.Text Then
            Label5.Text = "A legújabb verziót használja!"
            If Form1.UpdaterClose = True Then
                Me.Dispose()
            End If
            ' Cleared in either case, so later opens of this form stay visible.
            Form1.UpdaterClose = False
        Else
            Label5.Text = "Új verzió található!"
            Button2.Enabled = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.Activate()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form1.ListView1.Items.Insert(0, Trim(UpdatePage.body), 0)
        ' The eight added subitems must line up with the list's columns: status goes second and
        ' the current directory with a trailing backslash goes seventh.
        With Form1.ListView1.Items(0).SubItems
            .Add(" ")
            .Add("Szünetel")
            .Add(" ")
            .Add(" ")
            .Add(" ")
            .Add(" ")
            .Add(My.Computer.FileSystem.CurrentDirectory & "\")
            .Add(" ")
        End With
        Form1.ListView1.Items(0).Selected = True
        Form1.Button1_Activate()
        Form1.RunUpdateAfterClose = True
        Me.Dispose()
        Form1.Activate()
    End Sub
End Class
