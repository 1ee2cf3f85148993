Imports System.Net
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a work folder holding the shipped data files as the current directory,
''' the stand-in web host as the proxy, the real default Form1, and a message pump. The folders of
''' a run lie under Root, which is removed with the web hosts when the run ends.
''' </summary>
Public Module Harness
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "dataget-" & Process.GetCurrentProcess().Id)
    Public ReadOnly Site As String = Path.Combine(Root, "site")
    Private hostPort As Integer
    Private ReadOnly hosts As New List(Of Process)
    Private ReadOnly unanswered As New List(Of String)
    Private ReadOnly thrown As New List(Of Exception)
    Private watchdog As Windows.Forms.Timer

    ''' <summary>Starts the web host once on a free port, serving Site, and makes it the proxy.</summary>
    Public Sub StartHost()
        If hostPort <> 0 Then Return
        hostPort = LaunchHost(Site)
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", hostPort)
    End Sub

    ''' <summary>
    ''' Starts a web host serving folder on a free port, and returns the port. A shell holds it and,
    ''' once the end of this process closes the shell's input, stops it and removes Root.
    ''' </summary>
    Public Function LaunchHost(ByVal folder As String) As Integer
        Directory.CreateDirectory(folder)
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        hosts.Add(Process.Start(New ProcessStartInfo("sh", "-c 'mono ""$0"" ""$1"" $2 & read _; kill $!; rm -rf ""$3""' """ & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WebHost.exe") & """ """ & folder & """ " & port & " """ & Root & """") With {.UseShellExecute = False, .RedirectStandardInput = True}))
        WaitUntil(Function()
                      Try
                          Using New Sockets.TcpClient("127.0.0.1", port)
                          End Using
                          Return True
                      Catch ex As Sockets.SocketException
                          Return False
                      End Try
                  End Function)
        Return port
    End Function

    ''' <summary>Writes a file the web host serves, under Site.</summary>
    Public Sub Serve(ByVal name As String, ByVal bytes As Byte())
        StartHost()
        Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Site, name)))
        File.WriteAllBytes(Path.Combine(Site, name), bytes)
    End Sub

    Public Function RandomBytes(ByVal count As Integer) As Byte()
        Dim bytes(count - 1) As Byte
        Dim r As New Random(count)
        r.NextBytes(bytes)
        Return bytes
    End Function

    ''' <summary>
    ''' A fresh folder with the shipped data files, made the current directory. A dialog or message
    ''' box still open at two checks 10 s apart is one the test does not answer: it is closed, and
    ''' DropMain fails the test.
    ''' </summary>
    Public Function NewWorkDir() As String
        Dim dir As String = Path.Combine(Root, Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        For Each name As String In {"DataGet.ini", "DataGet.lft", "DataGet.his", "DataGet.dli", "DataGet.mte"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(dir, name))
        Next
        Directory.SetCurrentDirectory(dir)
        WindowsFormsSynchronizationContext.AutoInstall = False
        SynchronizationContext.SetSynchronizationContext(New ThreadContext())
        If watchdog IsNot Nothing Then watchdog.Dispose()
        Dim seen As New List(Of Form)
        watchdog = New Windows.Forms.Timer With {.Interval = 10000}
        AddHandler watchdog.Tick, Sub()
                                      For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o.Modal).ToArray()
                                          If seen.Contains(f) Then
                                              unanswered.Add(f.Text)
                                              f.Close()
                                          End If
                                          seen.Add(f)
                                      Next
                                  End Sub
        watchdog.Start()
        Return dir & "/"
    End Function

    ''' <summary>Sets line n (1-based) of DataGet.ini in the current directory.</summary>
    Public Sub SetIni(ByVal n As Integer, ByVal value As String)
        Dim lines As String() = File.ReadAllLines("DataGet.ini")
        lines(n - 1) = value
        File.WriteAllLines("DataGet.ini", lines)
    End Sub

    ''' <summary>Shows the default Form1 the way My.MyApplication creates it.</summary>
    Public Function ShowMain() As DataGet2.Form1
        Dim main As DataGet2.Form1 = DataGet2.My.MyProject.Forms.Form1
        main.Show()
        Pump()
        Return main
    End Function

    ''' <summary>
    ''' Drops the default Form1 without closing it, so nothing is saved; fails on a dialog left
    ''' unanswered, or on an exception that a posted callback threw.
    ''' </summary>
    Public Sub DropMain()
        DataGet2.My.MyProject.Forms.Form1 = Nothing
        Pump()
        Dim titles As String() = unanswered.ToArray()
        unanswered.Clear()
        Dim errors As Exception() = thrown.ToArray()
        thrown.Clear()
        Assert.Empty(titles)
        Assert.Empty(errors)
    End Sub

    Public Sub Pump(Optional ByVal rounds As Integer = 5)
        For i As Integer = 1 To rounds
            Application.DoEvents()
            Thread.Sleep(10)
        Next
    End Sub

    Public Sub WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim clock As Stopwatch = Stopwatch.StartNew()
        While Not condition() AndAlso clock.Elapsed.TotalSeconds < seconds
            Pump(1)
        End While
        Assert.True(condition(), "timed out")
    End Sub

    ''' <summary>
    ''' Closes up to count message boxes titled title, or presses their button of that text, as a
    ''' person would; returns how many it answered.
    ''' </summary>
    Public Function AnswerMessageBoxes(ByVal title As String, ByVal count As Integer, Optional ByVal button As String = Nothing) As Func(Of Integer)
        Dim seen As Integer = 0
        Dim timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       Dim answer As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) button IsNot Nothing AndAlso b.Text = button)
                                       If f.Text = title AndAlso (button Is Nothing OrElse answer IsNot Nothing) Then
                                           seen += 1
                                           If answer Is Nothing Then f.Close() Else answer.PerformClick()
                                           If seen = count Then timer.Stop()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return Function() seen
    End Function

    ''' <summary>
    ''' Answers the file dialog with the file name, as a person would, and returns the filter the
    ''' dialog showed. It opens in the file's folder, since the last folder Mono keeps for its
    ''' dialogs may be gone. Mono titles an open dialog without a title "Open".
    ''' </summary>
    Public Function AnswerFileDialog(ByVal fileDialog As FileDialog, ByVal fileName As String) As Func(Of String)
        fileDialog.InitialDirectory = Path.GetDirectoryName(fileName)
        Dim shown As String = Nothing
        Dim timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = If(fileDialog.Title = "", "Open", fileDialog.Title))
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   shown = fileDialog.Filter
                                   Dim all As New List(Of Control)
                                   Dim walk As Action(Of Control) = Sub(c)
                                                                        all.Add(c)
                                                                        For Each child As Control In c.Controls
                                                                            walk(child)
                                                                        Next
                                                                    End Sub
                                   walk(dialog)
                                   all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                   all.OfType(Of Button).First(Function(b) b.Text.Contains("Open") OrElse b.Text.Contains("Save")).PerformClick()
                               End Sub
        timer.Start()
        Return Function() shown
    End Function

    ''' <summary>Drags data over the control as another program would; returns the effect it takes.</summary>
    Public Function DragEnter(ByVal target As Control, ByVal data As IDataObject) As DragDropEffects
        Dim drag As New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        GetType(Control).GetMethod("OnDragEnter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {drag})
        Return drag.Effect
    End Function

    ''' <summary>
    ''' Posts to the thread that made it, as WindowsFormsSynchronizationContext does under .NET. Under
    ''' Mono that one posts to the first thread that made one, and xunit may run a test on another;
    ''' so it is not installed by each new control. What a callback throws, which .NET raises in
    ''' the message loop and Mono drops, is kept for DropMain.
    ''' </summary>
    Private Class ThreadContext
        Inherits SynchronizationContext
        Private ReadOnly target As New Control()

        Public Sub New()
            target.CreateControl()
        End Sub

        Public Overrides Sub Post(ByVal d As SendOrPostCallback, ByVal state As Object)
            target.BeginInvoke(Sub()
                                   Try
                                       d(state)
                                   Catch ex As Exception
                                       thrown.Add(ex)
                                   End Try
                               End Sub)
        End Sub

        Public Overrides Function CreateCopy() As SynchronizationContext
            Return Me
        End Function
    End Class

    ''' <summary>The texts of the rows of a list view, columns joined by "|".</summary>
    Public Function Rows(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function
End Module
