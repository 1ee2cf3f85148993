' Shows a small movable overlay form that draws the summed download speed as a scrolling 36-column
' bar graph and cycles a label through the progress text of active downloads. Timer1 adds one
' speed sample per tick to bars and repaints. Paint draws the bars and picks the label text from
' the readings counter, which Timer1 advances and Paint resets. Dragging moves the form and saves
' its position to Form1, while WndProc snaps every position change to the working area's edges.
Imports System.Runtime.InteropServices
Imports System.Drawing.Graphics

Public Class GraphZone

    ''' <summary>
    ''' Snap tolerance in pixels: an edge snaps when it comes within 10 pixels on either side of a
    ''' working-area edge.
    ''' </summary>
    Private Const mSnapOffset As Integer = 10

    Private Const WM_WINDOWPOSCHANGING As Integer = &H46
#Region "WINDOWPOS Structure"
    ''' <summary>
    ''' Field order and types must match the native WINDOWPOS layout, because the struct is read
    ''' from and written back to the message's LParam memory.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> Public Structure WINDOWPOS
        Public hwnd As IntPtr
        Public hwndInsertAfter As IntPtr
        Public x As Integer
        Public y As Integer
        Public cx As Integer
        Public cy As Integer
        Public flags As Integer
    End Structure
#End Region

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            Case WM_WINDOWPOSCHANGING
                ' Snapping runs before MyBase.WndProc, so the base handling and the system see the
                ' adjusted x and y.
                SnapToDesktopBorder(Me, m.LParam, 0)
        End Select
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Shared and given the form explicitly; widthAdjustment is not read by the body.
    ''' </summary>
    Public Shared Sub SnapToDesktopBorder(clientForm As Form, LParam As IntPtr, widthAdjustment As Integer)

        If clientForm Is Nothing Then
            Throw New ArgumentNullException("clientForm")
        End If

        Try
            Dim winPos As New WINDOWPOS()
            winPos = DirectCast(Marshal.PtrToStructure(LParam, GetType(WINDOWPOS)), WINDOWPOS)

            ' We don’t want to snap to the borders in the upper left 
            ' hand corner of the screen. Doing so tends to eliminate 
            ' the form’s title bar, and we don’t want that.
            If winPos.y = 0 OrElse winPos.x = 0 Then
                Return
            End If

            ' Determine the screen coordinates of the form’s border.
            Dim formBorder As Rectangle = clientForm.RectangleToScreen(clientForm.ClientRectangle)
            formBorder.Width = 38 ' Adjust the width of the form’s border box.
            formBorder.Height = 38 ' Adjust the height of the form’s border box.

            ' Retrieve the bounds within which the window 
            ' can be positioned (e.g., the desktop).
            Dim workingArea As Rectangle = Screen.GetWorkingArea(clientForm)

            ' If one of the form's left corners gets 
            ' close to the left side of the working area, 
            ' snap it.
            If winPos.x >= (workingArea.X - mSnapOffset) AndAlso _
               winPos.x <= (workingArea.X + mSnapOffset) Then
                ' Example: with workingArea.X = 0, a requested x of 7 becomes 0. An exact 0 never
                ' gets here because of the early return above.
                winPos.x = workingArea.X
            End If


            ' Get the rectangle that represents the primary display.
            Dim displayRect As Rectangle = Screen.GetBounds(Screen.PrimaryScreen.Bounds)

            ' If there is more than one monitor the height of the working area will
            ' be less than the display height for all monitors.
            Dim difference As Integer = displayRect.Height - workingArea.Height

            ' The window is anchored to the bottom of the screen if the 
            ' WinPos.Y equals the offset for the second screen plus the difference,
            ' and the bottom equals WinPos.Y + Height.
            If (winPos.y >= -10 AndAlso workingArea.Y > 0 AndAlso winPos.y <= (difference + mSnapOffset)) OrElse (workingArea.Y <= 0 AndAlso winPos.y <= (mSnapOffset)) Then
                ' If difference is greater than 0, we are snapping to the 
                ' bottom of the screen. If difference equals 0, we are 
                ' snapping to the top of the screen.
                If difference > 0 Then
                    ' Example: a 1080-pixel primary display whose working area starts at Y = 40
                    ' with height 1040 gives difference 40. A requested y of 45 lies within -10 to
                    ' 50, so y becomes 40.
                    winPos.y = workingArea.Y
                Else
                    winPos.y = 0
                End If
            End If

            ' Right-edge snap: with workingArea.Right = 1920 and width 38, an x from 1872 to 1892
            ' becomes 1882.
            If winPos.x + formBorder.Width <= workingArea.Right + mSnapOffset AndAlso winPos.x + formBorder.Width >= workingArea.Right - mSnapOffset Then
                winPos.x = (workingArea.Right - formBorder.Width)
            End If

            ' Bottom snap: with workingArea.Bottom = 1040 and height 38, a y from 992 to 1012
            ' becomes 1002.
            If winPos.y + formBorder.Height <= workingArea.Bottom + mSnapOffset AndAlso _
             winPos.y + formBorder.Height >= workingArea.Bottom - mSnapOffset Then
                winPos.y = (workingArea.Bottom - formBorder.Height)
            End If

            ' Writes the adjusted struct back into the message buffer, which is how the new
            ' position takes effect.
            Marshal.StructureToPtr(winPos, LParam, True)
        Catch ex As ArgumentException
            ' Do nothing.
        End Try
    End Sub
    Dim newPoint As New Point
    ''' <summary>
    ''' Cursor offset from the form's top-left corner, captured on MouseDown so dragging keeps the
    ''' grab point under the cursor.
    ''' </summary>
    Dim mouseX, mouseY As Integer

    Private Sub GraphZone_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        mouseX = MousePosition.X - Me.Location.X
        mouseY = MousePosition.Y - Me.Location.Y
    End Sub
    Private Sub GraphZone_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            newPoint = MousePosition
            newPoint.X = newPoint.X - mouseX
            newPoint.Y = newPoint.Y - mouseY
            ' Setting Location raises WM_WINDOWPOSCHANGING, so edge snapping also applies while
            ' dragging.
            Me.Location = newPoint
            ' Stored on Form1 so GraphZone_Load can restore the position the next time the form
            ' loads.
            Form1.GraphZoneX = newPoint.X
            Form1.GraphZoneY = newPoint.Y
        End If
    End Sub
    ''' <summary>
    ''' Created with Form1's colour at construction and recoloured again in GraphZone_Load.
    ''' </summary>
    Public GraphPen As New Pen(Form1.GraphZoneGraphColor)
    ''' <summary>
    ''' Slots 1 to 36 hold one column height each, with 36 the newest; slot 0 is unused.
    ''' </summary>
    Dim bars(36) As Integer
    ''' <summary>
    ''' Divisor chosen in Paint from Form1.ConnectionSpeed and used by Timer1_Tick to scale a sample
    ''' into a column height.
    ''' </summary>
    Dim oszto As Integer
    Dim readings As Integer
    Dim graphShown As Boolean
    ''' <summary>
    ''' Slots 1 to 5 hold the progress text of active downloads in list order; slot 0 is unused.
    ''' </summary>
    Dim percentage(5) As String

    Private Sub GraphZone_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim g As System.Drawing.Graphics = e.Graphics
        ' Setting 0 maps to 2, and every other setting from 1 to 10 maps to five times its value.
        ' Any other value leaves oszto as it was.
        Select Case Form1.ConnectionSpeed
            Case 0
                oszto = 2
            Case 1
                oszto = 5
            Case 2
                oszto = 10
            Case 3
                oszto = 15
            Case 4
                oszto = 20
            Case 5
                oszto = 25
            Case 6
                oszto = 30
            Case 7
                oszto = 35
            Case 8
                oszto = 40
            Case 9
                oszto = 45
            Case 10
                oszto = 50
        End Select

        Dim i, ii As Integer

        ii = 1

        ' Clearing first means a slot with no matching row shows as empty, not as text from an
        ' earlier paint.
        For i = 1 To 5
            percentage(i) = ""
        Next
        For i = 0 To Form1.ListView1.Items.Count - 1
            If Form1.ListView1.Items.Item(i).SubItems(2).Text = "Letöltés" Then
                percentage(ii) = Form1.ListView1.Items.Item(i).SubItems(1).Text
                ii = ii + 1
            End If
        Next

        ' Frame spans pixels 0 to 37, the same 38-pixel box that SnapToDesktopBorder assumes.
        e.Graphics.DrawRectangle(Pens.Black, 0, 0, 37, 37)


        If graphShown = True Then

            ' Column i is drawn from the baseline y = 36 upward by bars(i) pixels; a bar of 20
            ' reaches y = 16.
            For i = 36 To 1 Step -1
                e.Graphics.DrawLine(GraphPen, i, 36, i, 36 - bars(i))
            Next i
            ' Each download's text shows for a band of readings: 1 to 2, 4 to 6, 8 to 10, 12 to 14
            ' and 16 to 18. Readings 3, 7, 11 and 15 fall in no band, so the label keeps its
            ' previous text.
            If readings > 0 And readings < 3 Then
                Label1.ForeColor = Form1.GraphZoneLabelColor
                Label1.Text = percentage(1)
                If Form1.CurrSimDownloads = 1 Then readings = 0
            End If
            If readings > 3 And readings < 7 Then
                Label1.ForeColor = Color.LightGreen
                Label1.Text = percentage(2)
                If Form1.CurrSimDownloads = 2 And readings = 6 Then readings = 0
            End If
            If readings > 7 And readings < 11 Then
                Label1.ForeColor = Color.Yellow
                Label1.Text = percentage(3)
                If Form1.CurrSimDownloads = 3 And readings = 10 Then readings = 0
            End If
            If readings > 11 And readings < 15 Then
                Label1.ForeColor = Color.LightCoral
                Label1.Text = percentage(4)
                If Form1.CurrSimDownloads = 4 And readings = 14 Then readings = 0
            End If
            If readings > 15 And readings < 19 Then
                Label1.ForeColor = Color.LightSlateGray
                Label1.Text = percentage(5)
                If Form1.CurrSimDownloads = 5 And readings = 18 Then readings = 0
            End If
        End If
        ' Once readings passes the last band needed for the current download count, it restarts at
        ' 0. With two downloads, 8 resets, so the label alternates between the first and second
        ' text.
        If Form1.CurrSimDownloads = 1 And readings > 3 Then readings = 0
        If Form1.CurrSimDownloads = 2 And readings > 7 Then readings = 0
        If Form1.CurrSimDownloads = 3 And readings > 11 Then readings = 0
        If Form1.CurrSimDownloads = 4 And readings > 15 Then readings = 0
        If Form1.CurrSimDownloads = 5 And readings > 19 Then readings = 0
   End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Form1.ShowGraphZone = True Then
            Dim currentSpeed As Double
            Dim i As Integer

            For i = 1 To 5
                currentSpeed = currentSpeed + Form1.currentspeed(i)
            Next

            ' With no speed, the graph is cleared, the background image returns, and the timer
            ' disables itself. The readings counter still advances below.
            If currentSpeed <= 0 Then
                Me.BackgroundImage = My.Resources.download_arrow_copy
                Timer1.Enabled = False
                For i = 36 To 1 Step -1
                    bars(i) = 0
                Next i
                Label1.Text = ""
                graphShown = False
            Else
                Me.BackgroundImage = Nothing
                ' Shifting each column one slot left drops the oldest sample and frees slot 36 for
                ' the new one.
                For i = 2 To 36 'shift left
                    bars(i - 1) = bars(i)
                Next i
                ' Example: a summed speed of 204800 with oszto 10 gives 204800 / 1024 / 10 = 20, a
                ' 20-pixel column.
                bars(36) = CInt((currentSpeed / 1024) / oszto)
                graphShown = True
                Me.Refresh()

            End If
            ' Counts ticks for Paint's label rotation and runs whether or not a sample was added.
            readings = readings + 1
        End If
    End Sub

    Private Sub GraphZone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ContextMenuStrip = Form1.ContextMenuStrip2
        Me.Location = New Point(Form1.GraphZoneX, Form1.GraphZoneY)
        GraphPen.Color = Form1.GraphZoneGraphColor
        Me.BackColor = Form1.GraphZoneBackColor
        Label1.ForeColor = Form1.GraphZoneLabelColor
        Me.Opacity = Form1.GraphZoneOpacity
        ' The counter restarts on every load, so the label rotation begins with the first
        ' download's text.
        readings = 0
    End Sub

    Private Sub GraphZone_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseHover
        If Form1.CurrSimDownloads = 0 Then
            ToolTip1.Show("DataGet", Me)
        Else
            Dim strTemp As String = ""
            Dim i As Integer
            For i = 0 To Form1.ListView1.Items.Count - 1
                If Form1.ListView1.Items.Item(i).SubItems(2).Text = "Letöltés" Then
                    strTemp = strTemp + Form1.ListView1.Items.Item(i).SubItems(0).Text + "(" + Form1.ListView1.Items.Item(i).SubItems(1).Text + ")" + vbCrLf
                End If
            Next i
            ' Removes the trailing vbCrLf (two characters) added after the last line.
            strTemp = Microsoft.VisualBasic.Left(strTemp, Len(strTemp) - 2)
            ToolTip1.Show(strTemp, Me)
        End If
    End Sub

    Private Sub GraphZone_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form1.DataGetFőablakToolStripMenuItem_Click()
        End If
    End Sub

    Private Sub GraphZone_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        ' Only text is accepted, the one format the drop handler reads.
        e.Effect = If(e.Data.GetDataPresent(DataFormats.StringFormat), DragDropEffects.Move, DragDropEffects.None)
    End Sub

    Private Sub GraphZone_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' The clipboard is set before AddLinks.Button2_Click runs, so the dropped text is already
        ' there when that handler executes.
        Clipboard.SetText(e.Data.GetData(DataFormats.StringFormat))

        AddLinks.Show()
        AddLinks.Button2_Click()
        AddLinks.Activate()
        Form1.Clip = e.Data.GetData(DataFormats.StringFormat)
    End Sub

End Class
