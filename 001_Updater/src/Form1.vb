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
        Dim v1, v3 As String
        Dim v11, v22 As String
        Dim probak As Integer = 0

        ' Without the new layout ("n|n|n") in the update page's title nothing is changed.
        If InStr(title, "|") = 0 Then
            MsgBox("Nem végezhető el a frissítés: Nem érhetők el a frissítési információk. Frissítés megszakítva.", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If
        v11 = ""
        v1 = Microsoft.VisualBasic.Left(title, InStr(title, "|") - 1)
        v3 = Microsoft.VisualBasic.Right(title, Len(title) - InStrRev(title, "|"))
        For i = Len(v1) + 1 To Len(title) - Len(v3) - 2
            v11 = v11 + title(i)
        Next

        ProgressBar1.Value = 33

        Dim TempFile As System.IO.StreamReader
        Dim TempFileUjIni As System.IO.StreamWriter

        Dim myDarab, myDot, myMar As Integer
        myDarab = Val(v1)
        myDot = Val(v11)
        myMar = Val(v3)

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

            ProgressBar1.Value = ProgressBar1.Value + 33.333333333333336
        Else

            MsgBox("Nem végezhető el a frissítés: Nincs letöltve frissített futtatható állomány. Frissítés megszakítva.", MsgBoxStyle.Critical)
            Me.Dispose()
            End
        End If

        TempFile = System.IO.File.OpenText(System.IO.Directory.GetCurrentDirectory & "\DataGet.ini")
        title = TempFile.ReadLine
        ' An ini whose first line has no "|" is in no known layout, and is left as it is.
        If InStr(title, "|") = 0 Then
            TempFile.Close()
            Me.Dispose()
            Exit Sub
        End If

        v22 = ""
        v1 = Microsoft.VisualBasic.Left(title, InStr(title, "|") - 1)
        v3 = Microsoft.VisualBasic.Right(title, Len(title) - InStrRev(title, "|"))
        For i = Len(v1) + 1 To Len(title) - Len(v3) - 2
            v22 = v22 + title(i)
        Next

        Dim Darab, Dot, mar As Integer
        Darab = Val(v1)
        Dot = Val(v22)
        mar = Val(v3)

        TempFileUjIni = System.IO.File.CreateText(System.IO.Directory.GetCurrentDirectory & "\DataGet.new")
        TempFileUjIni.WriteLine(myDarab & "|" & myDot & "|" & myMar)

        For i = 1 To Darab
            TempFileUjIni.WriteLine(TempFile.ReadLine)

        Next
        For i = 1 To myDarab - Darab
            TempFileUjIni.WriteLine("Nincs file")
        Next

        For j = 1 To Dot
            TempFileUjIni.WriteLine(TempFile.ReadLine)
        Next
        For j = 1 To myDot - Dot
            TempFileUjIni.WriteLine("0")
        Next

        For j = 1 To mar
            TempFileUjIni.WriteLine(TempFile.ReadLine)
        Next

        For j = 1 To myMar - mar
            TempFileUjIni.WriteLine("False")
        Next

        TempFileUjIni.Close()
        TempFile.Close()

        My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.CurrentDirectory & "\DataGet.ini")
        My.Computer.FileSystem.RenameFile(My.Computer.FileSystem.CurrentDirectory & "\DataGet.new", "DataGet.ini")

        ProgressBar1.Value = 100

        Me.Dispose()
    End Sub

End Class
