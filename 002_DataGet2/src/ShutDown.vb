''' <summary>
''' Counts down thirty seconds, then either powers the computer off through WMI or hibernates it,
''' chosen by Form1.AfterDownloadDoWhat, where zero means shut down. Timer1 ticks update the label
''' and decrement CountDown, Button1 performs the same action at once, and Button2 stops the timer
''' and closes the form.
''' </summary>
Public Class ShutDown
    Inherits Divelements.SandRibbon.RibbonForm

    Private Sub ShutDown_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LocalRenderer = Form1.RibbonManager1.Renderer
        Timer1.Enabled = True
        ' The timer is enabled first, but its ticks are handled on the UI thread only after Load
        ' returns, so CountDown is already 30 by the first tick.
        CountDown = 30
    End Sub
    Private CountDown As Integer
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Values 30 down to 2 are shown, and the tick that finds 1 acts, so the action fires on
        ' the thirtieth tick.
        If CountDown > 1 Then
            Label1.Text = "A számítógép " & CountDown & " másodperc múlva leáll."
            CountDown -= 1
        Else
            If My.Forms.Form1.AfterDownloadDoWhat = 0 Then
                ' Both forms are disposed before the shutdown request, so any error box below
                ' appears without them.
                Me.Dispose()
                Form1.Dispose()
                Dim objWMIService As Object, objItem As Object, objItems As Object, intReturn As Single
                objWMIService = GetObject("Winmgmts:{impersonationLevel=impersonate,(Debug,Shutdown)}")
                objItems = objWMIService.InstancesOf("Win32_OperatingSystem")
                For Each objItem In objItems
                    ' Each Win32_OperatingSystem instance gets the call, and any non-zero result
                    ' shows an error box.
                    intReturn = objItem.Win32Shutdown(12, 0)
                    Select Case intReturn
                        Case Is <> 0
                            MsgBox("Hiba történt a számítógép leállítása közben.")
                    End Select
                Next
            Else
                ' Stopped first so later ticks do not repeat the hibernate request.
                Timer1.Stop()
                Windows.Forms.Application.SetSuspendState(PowerState.Hibernate, True, True)
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Timer1.Enabled = False
        Me.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Timer1.Stop()
        If My.Forms.Form1.AfterDownloadDoWhat = 0 Then
            Me.Dispose()
            Form1.Dispose()
            Dim objWMIService As Object, objItem As Object, objItems As Object, intReturn As Single
            objWMIService = GetObject("Winmgmts:{impersonationLevel=impersonate,(Debug,Shutdown)}")
            objItems = objWMIService.InstancesOf("Win32_OperatingSystem")
            For Each objItem In objItems
                intReturn = objItem.Win32Shutdown(12, 0)
                Select Case intReturn
                    Case Is <> 0
                        MsgBox("Hiba történt a számítógép leállítása közben.")
                End Select
            Next
        Else
            Windows.Forms.Application.SetSuspendState(PowerState.Hibernate, True, True)
        End If

    End Sub
End Class
