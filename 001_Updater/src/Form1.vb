''' <summary>
''' Replaces the DataGet2.exe program with a downloaded DataGetUpdate.exe and then grows the
''' DataGet.ini settings file to a new layout. On load the form runs Main on a BackgroundWorker;
''' when the worker completes, the shared title value is split at its first and last "|" into three
''' counts of text, number and flag lines. The executable swap is retried while the old file is
''' locked, then the ini is copied section by section into DataGet.new, each section padded with
''' default lines up to the new count, and DataGet.new is renamed over DataGet.ini. Each failure
''' path disposes the form.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Main()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim i, j As Integer
        Dim kell As Boolean = True
        Dim firstPart, lastPart As String
        Dim newMiddle, oldMiddle As String
        Dim probak As Integer = 0

        ' Without the new layout ("n|n|n") in the update page's title nothing is changed.
        If InStr(title, "|") = 0 Then
            MsgBox("Nem végezhető el a frissítés: Nem érhetők el a frissítési információk. Frissítés megszakítva.", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If
        newMiddle = ""
        firstPart = Microsoft.VisualBasic.Left(title, InStr(title, "|") - 1)
        lastPart = Microsoft.VisualBasic.Right(title, Len(title) - InStrRev(title, "|"))
        ' Copies the characters between the first and last "|"; title(i) is zero-based. For
        ' "12|5|3" the loop runs i = 3 to 3 and gives "5". With only one "|", as in "12|3", it
        ' runs from 3 to 1 and does not run at all, so the middle count is Val("") = 0.
        For i = Len(firstPart) + 1 To Len(title) - Len(lastPart) - 2
            newMiddle = newMiddle + title(i)
        Next

        ProgressBar1.Value = 33

        Dim OldIni As System.IO.StreamReader
        Dim NewIni As System.IO.StreamWriter

        Dim newTexts, newNumbers, newFlags As Integer
        ' Val yields 0 for text that does not start with a number, so a malformed part counts as
        ' an empty section.
        newTexts = Val(firstPart)
        newNumbers = Val(newMiddle)
        newFlags = Val(lastPart)

        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.CurrentDirectory & "\DataGetUpdate.exe") Then
            While kell

                Try
                    If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.CurrentDirectory & "\DataGet2.exe") Then
                        My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.CurrentDirectory & "\DataGet2.exe")
                    End If
                    My.Computer.FileSystem.RenameFile(My.Computer.FileSystem.CurrentDirectory & "\DataGetUpdate.exe", "DataGet2.exe")
                    kell = False
                Catch ex As Exception
                    ' DataGet2 may still hold its file while it closes: tried again every 100 ms,
                    ' for 10 s at most.
                    kell = True
                    probak += 1
                    If probak = 100 Then
                        MsgBox("Nem végezhető el a frissítés: " & ex.Message & " Frissítés megszakítva.", MsgBoxStyle.Critical)
                        Me.Dispose()
                        Exit Sub
                    End If
                    Threading.Thread.Sleep(100)
                End Try
            End While

            ProgressBar1.Value = ProgressBar1.Value + 33
        Else

            ' Unlike the other failure paths, End stops the whole process here instead of only
            ' returning from the handler.
            MsgBox("Nem végezhető el a frissítés: Nincs letöltve frissített futtatható állomány. Frissítés megszakítva.", MsgBoxStyle.Critical)
            Me.Dispose()
            End
        End If

        OldIni = System.IO.File.OpenText(System.IO.Directory.GetCurrentDirectory & "\DataGet.ini")
        ' Reusing title discards the update-page header, which is safe only because the new counts
        ' were already parsed into integers above.
        title = OldIni.ReadLine
        ' An ini whose first line has no "|" is in no known layout, and is left as it is.
        If InStr(title, "|") = 0 Then
            OldIni.Close()
            Me.Dispose()
            Exit Sub
        End If

        oldMiddle = ""
        firstPart = Microsoft.VisualBasic.Left(title, InStr(title, "|") - 1)
        lastPart = Microsoft.VisualBasic.Right(title, Len(title) - InStrRev(title, "|"))
        For i = Len(firstPart) + 1 To Len(title) - Len(lastPart) - 2
            oldMiddle = oldMiddle + title(i)
        Next

        Dim oldTexts, oldNumbers, oldFlags As Integer
        oldTexts = Val(firstPart)
        oldNumbers = Val(oldMiddle)
        oldFlags = Val(lastPart)

        ' The merged file is written to DataGet.new first; DataGet.ini is deleted and replaced
        ' only after every section has been written.
        NewIni = System.IO.File.CreateText(System.IO.Directory.GetCurrentDirectory & "\DataGet.new")
        NewIni.WriteLine(newTexts & "|" & newNumbers & "|" & newFlags)

        ' The sections must be read in the order text, number, flag, because the old lines are
        ' taken from one sequential reader.
        For i = 1 To oldTexts
            NewIni.WriteLine(OldIni.ReadLine)

        Next
        ' Pads a section whose count grew: with oldTexts = 10 and newTexts = 12, two "Nincs file"
        ' lines follow. When the count did not grow, the loop runs zero times.
        For i = 1 To newTexts - oldTexts
            NewIni.WriteLine("Nincs file")
        Next

        For j = 1 To oldNumbers
            NewIni.WriteLine(OldIni.ReadLine)
        Next
        For j = 1 To newNumbers - oldNumbers
            NewIni.WriteLine("0")
        Next

        For j = 1 To oldFlags
            NewIni.WriteLine(OldIni.ReadLine)
        Next

        For j = 1 To newFlags - oldFlags
            NewIni.WriteLine("False")
        Next

        NewIni.Close()
        OldIni.Close()

        My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.CurrentDirectory & "\DataGet.ini")
        My.Computer.FileSystem.RenameFile(My.Computer.FileSystem.CurrentDirectory & "\DataGet.new", "DataGet.ini")

        ProgressBar1.Value = 100

        Me.Dispose()
    End Sub

End Class
