Imports System.Net
Imports System.Reflection
Imports System.Reflection.Emit
Imports System.Threading

'The jobs of frm_updates, each driven as a user would through a dialog shown modally, as the calling program shows it.
Public Class frm_updatesTests
    ''' <summary>
    ''' Each test instance gets its own new temporary folder, so the update.txt record that the
    ''' dialog keeps under ArtsPath starts out absent for every test.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    ''' <summary>
    ''' The shared module values persist between tests and dialogs, so each one is reset here;
    ''' versioType and urlDownloadExe are left for each test to set.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(folder)
        ' ArtsPath is joined to "update.txt" by plain concatenation, so it must end in a
        ' separator.
        ArtsPath = folder & "/"
        programNameDownload = "MyProgram"
        ownVersion = "1.0.0"
        internetVersion = "1.2.0"
        ' exeFile holds only the extension: "MyProgram" & "1.2.0" & ".exe" gives the proposed name
        ' "MyProgram1.2.0.exe", which AnswerSaveDialog and Serve both look for.
        exeFile = ".exe"
        savedFile = Nothing
        downloadComplete = False
        isInstallUpdate = False
    End Sub

    ''' <summary>
    ''' Each row gives the state, the one panel of the four that must be visible, and "name=text"
    ''' pairs; for example "lbl_newVersion=1.2.0" splits into the control lbl_newVersion and its
    ''' expected text 1.2.0.
    ''' </summary>
    <Theory>
    <InlineData("New", "pn_newAvilable", "lbl_CurrentVersion=1.0.0", "lbl_newVersion=1.2.0")>
    <InlineData("UpToDate", "pn_updtodate")>
    <InlineData("Install", "pn_InstallVersion", "lbl_latestVersion=1.2.0")>
    Public Sub OpensInTheStateTheCallerSet(state As String, panel As String, ParamArray labels As String())
        versioType = state
        ShowDialog(Sub(dialog)
                       Assert.Equal("Update for MyProgram", dialog.Text)
                       For Each name In {"pn_newAvilable", "pn_updtodate", "pn_InstallVersion", "pn_DownloadUpdate"}
                           ' name = panel is True only for the expected panel, so the check
                           ' requires that panel to be visible and the other three hidden.
                           Assert.Equal(name = panel, Find(dialog, name).Visible)
                       Next
                       For Each label In labels
                           Assert.Equal(label.Split("="c)(1), Find(dialog, label.Split("="c)(0)).Text)
                       Next
                       dialog.Close()
                   End Sub)
    End Sub

    ''' <summary>
    ''' Three dialogs run in a row, and each reads what the previous one left in update.txt: first
    ''' checked, then cleared. This proves that both True and False are stored, rather than only the
    ''' default.
    ''' </summary>
    <Fact>
    Public Sub RemembersDontCheckAutomatically()
        versioType = "UpToDate"
        ShowDialog(Sub(dialog)
                       CType(Find(dialog, "CheckBox1"), CheckBox).Checked = True
                       dialog.Close()
                   End Sub)
        ShowDialog(Sub(dialog)
                       Assert.True(CType(Find(dialog, "CheckBox1"), CheckBox).Checked)
                       CType(Find(dialog, "CheckBox1"), CheckBox).Checked = False
                       dialog.Close()
                   End Sub)
        ShowDialog(Sub(dialog)
                       Assert.False(CType(Find(dialog, "CheckBox1"), CheckBox).Checked)
                       dialog.Close()
                   End Sub)
    End Sub

    ''' <summary>
    ''' 2,000,000 seeded random bytes are served in two halves, and the server blocks after the
    ''' first 1,000,000 until secondHalf is set, which holds the progress at a known point.
    ''' </summary>
    <Fact>
    Public Sub DownloadsTheUpdateAndOffersToInstallIt()
        Dim update(1999999) As Byte
        Call New Random(7).NextBytes(update)
        Dim secondHalf As New ManualResetEventSlim()
        Serve(Sub(response)
                  ' The declared length gives the client its total, which lbl_Total and the
                  ' percentage depend on.
                  response.ContentLength64 = update.Length
                  response.OutputStream.Write(update, 0, 1000000)
                  response.OutputStream.Flush()
                  ' The 20-second limit keeps the server thread from waiting forever if the test
                  ' fails before secondHalf is set.
                  secondHalf.Wait(20000)
                  response.OutputStream.Write(update, 1000000, 1000000)
              End Sub)
        versioType = "New"
        Dim target = Path.Combine(folder, "saved.exe")
        ShowDialog(Sub(dialog)
                       ' Checking the box here lets the final read of update.txt confirm that
                       ' remember is stored alongside the path.
                       CType(Find(dialog, "CheckBox1"), CheckBox).Checked = True
                       ' Cancelling the first Save dialog must leave the new-version panel showing
                       ' and start no download.
                       AnswerSaveDialog(Nothing)
                       CType(Find(dialog, "Button4"), Button).PerformClick()
                       Assert.True(Find(dialog, "pn_newAvilable").Visible AndAlso Not Find(dialog, "pn_DownloadUpdate").Visible)
                       AnswerSaveDialog(target)
                       CType(Find(dialog, "Button4"), Button).PerformClick()
                       ' 1,000,000 of 2,000,000 bytes is 50 percent, shown as "1 MB" of "2 MB".
                       WaitFor(Function() CType(Find(dialog, "ProgressBar1"), ProgressBar).Value = 50)
                       Assert.True(Find(dialog, "pn_DownloadUpdate").Visible)
                       Assert.Equal("1 MB", Find(dialog, "lbl_counter").Text)
                       Assert.Equal("2 MB", Find(dialog, "lbl_Total").Text)
                       ' Releasing the server lets the last 1,000,000 bytes arrive, after which
                       ' the install panel appears.
                       secondHalf.Set()
                       WaitFor(Function() Find(dialog, "pn_InstallVersion").Visible)
                       Assert.Equal("1.2.0", Find(dialog, "lbl_latestVersion").Text)
                       dialog.Close()
                   End Sub)
        Assert.Equal(target, savedFile)
        Assert.Equal(update, File.ReadAllBytes(target))
        'A download that fails is reported and leaves the dialog, and the recorded path, as they were.
        Serve(Sub(response) response.StatusCode = 404)
        ' message is filled in by the timer callback on this thread, and WaitFor pumps messages
        ' until that happens.
        Dim message As String = Nothing
        ShowDialog(Sub(dialog)
                       AnswerSaveDialog(Path.Combine(folder, "failed.exe"))
                       CType(Find(dialog, "Button4"), Button).PerformClick()
                       AnswerMessageBox(Sub(text) message = text)
                       WaitFor(Function() message IsNot Nothing)
                       Assert.Contains("404", message)
                       Assert.True(Find(dialog, "pn_newAvilable").Visible AndAlso Not Find(dialog, "pn_InstallVersion").Visible)
                       dialog.Close()
                   End Sub)
        ' Record 1 is read the same way the dialog's record is laid out, with length Len(record)
        ' from the fixed-string sizes; Trim removes the padding. The path must still be the first
        ' target after the failed second attempt.
        Dim record As New registro
        Dim number = FreeFile()
        FileOpen(number, ArtsPath + "update.txt", OpenMode.Random, , , Len(record))
        FileGet(number, record, 1)
        FileClose(number)
        Assert.Equal(target, Trim(record.path))
        Assert.Equal("True", Trim(record.remember))
    End Sub

    ''' <summary>
    ''' Up to 300 chunks of 1,000 zero bytes are sent, one every 100 ms, against a declared
    ''' 1,000,000 bytes. The download therefore runs for about 30 seconds and never completes, which
    ''' leaves time to cancel it partway through.
    ''' </summary>
    <Fact>
    Public Sub CancelStopsTheDownloadAndDeletesThePartialFile()
        Serve(Sub(response)
                  response.ContentLength64 = 1000000
                  For i = 1 To 300
                      response.OutputStream.Write(New Byte(999) {}, 0, 1000)
                      response.OutputStream.Flush()
                      Thread.Sleep(100)
                  Next
              End Sub)
        versioType = "New"
        Dim target = Path.Combine(folder, "partial.exe")
        Dim message As String = Nothing
        ShowDialog(Sub(dialog)
                       AnswerSaveDialog(target)
                       CType(Find(dialog, "Button4"), Button).PerformClick()
                       ' Waiting for both the counter text and the file ensures the download is
                       ' already writing to target before Cancel is clicked.
                       WaitFor(Function() Find(dialog, "lbl_counter").Text <> "" AndAlso File.Exists(target))
                       ' The answer is armed before the click, so its timer is already running
                       ' when the message box opens.
                       AnswerMessageBox(Sub(text) message = text)
                       CType(Find(dialog, "Button5"), Button).PerformClick()
                   End Sub)
        ' act does not close the dialog here, so ShowDialog returns only after the dialog closes
        ' itself following the cancel; the message and the file removal are still awaited.
        WaitFor(Function() message IsNot Nothing AndAlso Not File.Exists(target))
        Assert.Equal("Download Canceled", message)
    End Sub

    <Fact>
    Public Sub InstallEndsTheDrawingProgramAndStartsTheInstaller()
        ' A copy of /bin/sleep under the name the dialog ends gives a real process that lasts 60
        ' seconds; exiting within 10 seconds shows that the dialog ended it.
        Dim drawingProgram = Path.Combine(folder, "CorelDRW")
        File.Copy("/bin/sleep", drawingProgram)
        Dim running = Process.Start(drawingProgram, "60")
        Dim mark = Path.Combine(folder, "installed")
        ' The emitted installer proves it was started by creating the mark file.
        savedFile = WriteInstaller(Path.Combine(folder, "installer.exe"), mark)
        versioType = "Install"
        ShowDialog(Sub(dialog) CType(Find(dialog, "Button1"), Button).PerformClick())
        Assert.True(running.WaitForExit(10000))
        Assert.True(isInstallUpdate)
        WaitFor(Function() File.Exists(mark))
    End Sub

    'Shows a new frm_updates modally; act runs on it once it is on screen, and closes it.
    Private Shared Sub ShowDialog(act As Action(Of frm_updates))
        ' The Windows Forms context makes anything posted through SynchronizationContext.Current
        ' on this thread run on its message loop.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim dialog As New frm_updates
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        ' act runs from Shown, inside the modal loop. An exception there is captured and the
        ' dialog is closed so that ShowDialog returns; the exception is then rethrown with its
        ' original stack.
        AddHandler dialog.Shown, Sub()
                                     Try
                                         act(dialog)
                                     Catch ex As Exception
                                         failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                                         dialog.Close()
                                     End Try
                                 End Sub
        dialog.ShowDialog()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Private Shared Function Find(dialog As Form, name As String) As Control
        ' The search covers nested containers; a missing name throws on the empty result and fails
        ' the test.
        Return dialog.Controls.Find(name, True)(0)
    End Function

    'Runs the message loop until the condition holds, for 20 seconds at most.
    Private Shared Sub WaitFor(condition As Func(Of Boolean))
        ' DoEvents lets the dialog's timers, painting and callbacks run while the test waits, and
        ' the final assert fails the test on timeout.
        Dim until = Date.Now.AddSeconds(20)
        While Not condition() AndAlso Date.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Assert.True(condition())
    End Sub

    'Mono's Save dialog and MessageBox are forms of their own: a timer finds the next one that opens and answers it.
    Private Shared Sub Answer(answer As Action(Of Form))
        ' A Windows Forms timer ticks on the UI thread, so it can scan OpenForms while a modal
        ' dialog runs its loop. It stops at the first visible form that is not frm_updates, so it
        ' answers only once.
        Dim timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each form As Form In Application.OpenForms
                                       If Not TypeOf form Is frm_updates AndAlso form.Visible Then
                                           timer.Stop()
                                           answer(form)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    'Saves as target, typed over the file name that the dialog proposes; cancels when target is Nothing or that name is not proposed.
    Private Shared Sub AnswerSaveDialog(target As String)
        Answer(Sub(form)
                   ' The combo box showing the proposed name identifies the file-name field; if
                   ' that name is not proposed, the save is cancelled instead.
                   Dim name = form.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(box) box.Text = "MyProgram1.2.0.exe")
                   If name IsNot Nothing AndAlso target IsNot Nothing Then name.Text = target Else target = Nothing
                   form.Controls.OfType(Of Button)().First(Function(button) button.Text = If(target Is Nothing, "Cancel", "Save")).PerformClick()
               End Sub)
    End Sub

    'Closes the next MessageBox that opens, and hands on its text.
    Private Shared Sub AnswerMessageBox(read As Action(Of String))
        Answer(Sub(form)
                   ' msgbox_text is a non-public instance field of the message box form, so it is
                   ' read by reflection.
                   read(form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form))
                   form.Close()
               End Sub)
    End Sub

    'Serves one request for the update on 127.0.0.1 and points urlDownloadExe at it.
    Private Shared Sub Serve(respond As Action(Of HttpListenerResponse))
        ' Binding to port 0 lets the system pick a free port, which is then released and used in
        ' the HttpListener prefix; prefixes must end in a slash.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        urlDownloadExe = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        Dim listener As New HttpListener()
        listener.Prefixes.Add(urlDownloadExe)
        listener.Start()
        ' Exactly one request is answered, and any path other than /MyProgram1.2.0.exe gets a 404.
        ' Errors from a client that disconnects early are ignored, and the listener is stopped
        ' after that single request.
        Call New Thread(Sub()
                            Dim context = listener.GetContext()
                            Try
                                If context.Request.Url.AbsolutePath = "/MyProgram1.2.0.exe" Then respond(context.Response) Else context.Response.StatusCode = 404
                                context.Response.Close()
                            Catch ex As Exception
                            End Try
                            listener.Stop()
                        End Sub) With {.IsBackground = True}.Start()
    End Sub

    'Writes a small program that leaves the file mark when it runs.
    Private Shared Function WriteInstaller(exe As String, mark As String) As String
        ' This emits a program whose Main writes "ran" to mark. Save writes it beside exe under
        ' that file name, so the returned path is the runnable installer.
        Dim builder = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName("installer"), AssemblyBuilderAccess.Save, Path.GetDirectoryName(exe))
        Dim program = builder.DefineDynamicModule("installer", Path.GetFileName(exe)).DefineType("Program")
        Dim main = program.DefineMethod("Main", MethodAttributes.Public Or MethodAttributes.Static, GetType(Void), Type.EmptyTypes)
        Dim il = main.GetILGenerator()
        il.Emit(OpCodes.Ldstr, mark)
        il.Emit(OpCodes.Ldstr, "ran")
        il.Emit(OpCodes.Call, GetType(File).GetMethod("WriteAllText", {GetType(String), GetType(String)}))
        il.Emit(OpCodes.Ret)
        program.CreateType()
        builder.SetEntryPoint(main)
        builder.Save(Path.GetFileName(exe))
        Return exe
    End Function
End Class
