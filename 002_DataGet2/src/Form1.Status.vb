' Refreshes the form's status indicators from the current download state: the total speed label,
' the tray icon tooltip, the status text for whichever list view is in front, and the window
' title. The speed label appears, and GraphZone's timer is switched on, only while the summed
' speed is above zero. For the second list, each item's size column is read as "number unit" to
' build an approximate total in megabytes.
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits Divelements.SandRibbon.RibbonForm

    Sub Allapot()
        Dim allapotszoveg As String
        Dim teljessebesseg As Double = 0
        ' Only slots 1 to 3 of currentspeed are added up.
        For i = 1 To 3
            teljessebesseg += currentspeed(i)
        Next
        If teljessebesseg > 0 Then
            With GraphZone
                .Timer1.Enabled = True
            End With
            Me.Label2.Visible = True
            ' The sum is divided by 1024 and rounded, so 153600 shows as "150 KB/s".
            Me.Label2.Text = Convert.ToString(Math.Round(teljessebesseg / 1024)) & " KB/s"
        Else
            Me.Label2.Text = ""
            Me.Label2.Visible = False
        End If
        If Me.CurrSimDownloads = 0 Then
            Me.NotifyIcon1.Text = "DataGet"
        ElseIf Me.CurrSimDownloads <> 0 Then
            Me.NotifyIcon1.Text = Convert.ToString(Me.CurrSimDownloads) & " fájl letöltése folyamatban"
        End If

        ' This appends a second tooltip line while the RSS reader is active.
        If RSSFeed.RSSReading Then NotifyIcon1.Text &= vbNewLine & "RSS tartalom figyelése"

        allapotszoveg = ""
        Select Case ListViewFront
            Case 1
                allapotszoveg = Me.ListView1.Items.Count & " fájl, " & Me.CurrSimDownloads & " töltődik"
            Case 2
                Dim kiteregelt As String
                Dim mbben As Integer = 0
                If ListView2.Items.Count > 0 Then
                    For i = 0 To ListView2.Items.Count - 1
                        ' The unit is the text after the last space, so "700 MB" yields "MB".
                        kiteregelt = Microsoft.VisualBasic.Right(ListView2.Items(i).SubItems(1).Text, Len(ListView2.Items(i).SubItems(1).Text) - InStrRev(ListView2.Items(i).SubItems(1).Text, " "))
                        If kiteregelt = "MB" Then
                            mbben += Convert.ToInt32(Microsoft.VisualBasic.Left(ListView2.Items(i).SubItems(1).Text, _
                          InStr(ListView2.Items(i).SubItems(1).Text, " ")))
                        Else
                            ' Any unit other than MB is treated as kilobytes and rounded per item,
                            ' so "2048 KB" adds 2 and "300 KB" adds 0.
                            mbben += Math.Round(Convert.ToInt32(Microsoft.VisualBasic.Left(ListView2.Items(i).SubItems(1).Text, _
                          InStr(ListView2.Items(i).SubItems(1).Text, " "))) / 1024)
                        End If
                    Next
                End If
                allapotszoveg = Me.ListView2.Items.Count & " fájl, ~" & mbben & " MB"

            Case 3
                allapotszoveg = Me.ListView3.Items.Count & " fájl"

        End Select
        ' The download count goes into the title only when StatusAtBorder is set.
        If Me.StatusAtBorder Then
            If Me.CurrSimDownloads = 0 Then
                Me.ApplicationText = "DataGet"
            Else
                Me.ApplicationText = "DataGet - " & Convert.ToString(Me.CurrSimDownloads) & " fájl letöltése"
            End If
        Else
            Me.ApplicationText = "DataGet"
        End If

        Me.Label1.Text = allapotszoveg
    End Sub

End Class
