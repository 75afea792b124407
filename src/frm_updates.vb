Imports System.ComponentModel
Imports System.Net
Public Class frm_updates
    Dim urlToDownload As String
    ''' <summary>
    ''' Set True while Load copies the saved choice into CheckBox1, so that CheckBox1_CheckedChanged
    ''' returns early and does not write the value it just read back to update.txt.
    ''' </summary>
    Dim checkedFlag As Boolean
    ''' <summary>
    ''' Sizes the form, shows the panel that matches versioType, then loads the saved "remember"
    ''' choice from record 1 of update.txt.
    ''' </summary>
    Private Sub frm_updates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Size = New Size(490, 270)
        StartPosition = FormStartPosition.CenterParent
        ' Centres the form on the screen's working area with integer division; for example, a
        ' 1920-pixel-wide area and a 490-pixel form give Left = 960 - 245 = 715.
        Top = My.Computer.Screen.WorkingArea.Height \ 2 - Height \ 2
        Left = My.Computer.Screen.WorkingArea.Width \ 2 - Width \ 2
        Me.Text = "Update for " + programNameDownload
        If versioType = "New" Then
            showPanel("New")
        End If
        If versioType = "Install" Then
            showPanel("Install")
        End If
        If versioType = "UpToDate" Then
            showPanel("UpToDate")
        End If
        Dim registro As New registro
        Dim fichero As Integer
        fichero = FreeFile()
        ' Opens update.txt as a random-access file whose record length is the size of registro;
        ' record 1 holds both the downloaded path and the remember flag.
        FileOpen(fichero, ArtsPath + "update.txt", OpenMode.Random, , , Len(registro))
        Seek(fichero, 1)
        FileGet(fichero, registro, 1)
        ' The flag is stored as text, and Trim removes the padding of the fixed-length field
        ' before it is compared with "True".
        If "True" = Trim(registro.remember) Then
            checkedFlag = True
            CheckBox1.Checked = True
            checkedFlag = False
        End If
        FileClose(fichero)
    End Sub
    ''' <summary>
    ''' Setting downloadComplete here makes the next progress event cancel a running download, and
    ''' the completion handler then treats it as a cancellation.
    ''' </summary>
    Private Sub frm_updates_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        downloadComplete = True
    End Sub

    ''' <summary>
    ''' Hides all four panels, then shows only the chosen one at the top-left corner; an
    ''' unrecognised value leaves every panel hidden.
    ''' </summary>
    Private Sub showPanel(from As String)
        pn_DownloadUpdate.Visible = False
        pn_InstallVersion.Visible = False
        pn_newAvilable.Visible = False
        pn_updtodate.Visible = False
        Select Case from
            Case "Install"
                pn_InstallVersion.Top = 0
                pn_InstallVersion.Left = 0
                pn_InstallVersion.Visible = True
                lbl_latestVersion.Text = internetVersion
            Case "Download"
                pn_DownloadUpdate.Top = 0
                pn_DownloadUpdate.Left = 0
                pn_DownloadUpdate.Visible = True
            Case "New"
                pn_newAvilable.Top = 0
                pn_newAvilable.Left = 0
                pn_newAvilable.Visible = True
                lbl_CurrentVersion.Text = ownVersion
                lbl_newVersion.Text = internetVersion
            Case "UpToDate"
                pn_updtodate.Top = 0
                pn_updtodate.Left = 0
                pn_updtodate.Visible = True
        End Select


    End Sub

    Private Sub btn_okUpToDate_Click(sender As Object, e As EventArgs) Handles btn_okUpToDate.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Cleared first so the progress handler does not cancel the new download at once.
        downloadComplete = False
        ' Proposes the last "/"-separated segment of name, version and extension as the file name;
        ' for example, "tools/App" + "2.1" + ".exe" gives "App2.1.exe".
        SaveFileDialog1.FileName = (programNameDownload + internetVersion + exeFile).Split("/"c)(((programNameDownload + internetVersion + exeFile).Split("/"c)).Length - 1)
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            savedFile = SaveFileDialog1.FileName
            showPanel("Download")
            Dim client As New WebClient()
            AddHandler client.DownloadProgressChanged, AddressOf client_ProgressChanged
            AddHandler client.DownloadFileCompleted, AddressOf client_DownloadCompleted
            ' The download runs asynchronously, so the progress and completion handlers do the
            ' rest; the URL is built from the same pieces as the file name.
            client.DownloadFileAsync(New Uri(urlDownloadExe + programNameDownload + internetVersion + exeFile), SaveFileDialog1.FileName)
        Else
        End If
    End Sub
    Private Sub client_ProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        Dim bytesIn As Double = e.BytesReceived
        Dim totalBytes As Double = e.TotalBytesToReceive

        ' For example, 2,500,000 of 10,000,000 bytes gives 25, and the labels show 2.5 MB of 10
        ' MB, using 1,000,000 bytes per MB.
        Dim percentage As Double = bytesIn / totalBytes * 100
        lbl_Total.Text = Math.Round(totalBytes / 1000000, 2) & " MB"
        lbl_counter.Text = Math.Round(bytesIn / 1000000, 2) & " MB"
        ' The guard keeps the bar from receiving a negative or non-finite value when the server
        ' reports no total size.
        If totalBytes > 0 Then ProgressBar1.Value = Math.Truncate(percentage)
        If downloadComplete = True Then
            ' sender is the WebClient; cancelling it still raises DownloadFileCompleted, which
            ' then follows the cancelled branch.
            sender.CancelAsync()
        End If
    End Sub

    Private Sub client_DownloadCompleted(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
        Dim credatos As New registro
        Dim dato As New registro
        ' Cancellation is checked before the error check, so a cancelled download deletes its
        ' partly written file.
        If downloadComplete = True Then
            MessageBox.Show("Download Canceled")
            Kill(savedFile)
            Dir(savedFile)
        ElseIf e.Error IsNot Nothing Then
            MessageBox.Show("Download Failed: " + e.Error.Message)
            showPanel("New")
        Else
            ' Rewrites record 1 with the new path and keeps the stored remember flag, so the
            ' Install panel can start this file.
            Dim fichero As Integer
            fichero = FreeFile()
            FileOpen(fichero, ArtsPath + "update.txt", OpenMode.Random, , , Len(credatos))
            Seek(fichero, 1)
            FileGet(fichero, credatos, 1)
            dato.path = savedFile
            dato.remember = credatos.remember
            FilePut(fichero, dato, 1)
            FileClose(fichero)
            showPanel("Install")
        End If

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        downloadComplete = True
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Ends every process with this name before the installer starts; if the start fails, the
        ' form stays open and isInstallUpdate stays unchanged.
        Dim processes() As Process = Process.GetProcessesByName("CorelDRW")
        For Each runningProcess As Process In processes
            runningProcess.Kill()
        Next

        Try
            Process.Start(savedFile)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        isInstallUpdate = True
        Me.Close()
    End Sub


    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If checkedFlag = True Then Exit Sub
        Dim rta As String
        Dim registro As New registro
        Dim credatos1 As New registro
        Dim fichero As Integer
        fichero = FreeFile()
        FileOpen(fichero, ArtsPath + "update.txt", OpenMode.Random, , , Len(registro))
        Seek(fichero, 1)
        FileGet(fichero, registro, 1)
        rta = Trim(registro.remember)
        ' An empty record gets a single-space placeholder path along with the checkbox state.
        If rta = "" Then
            credatos1.path = " "
            credatos1.remember = CheckBox1.Checked
            FilePut(fichero, credatos1, 1)
        Else

            ' The stored text is compared with the checkbox state by conversion, so the file is
            ' rewritten only when the two differ.
            If rta = CheckBox1.Checked Then
            Else
                credatos1.path = registro.path
                credatos1.remember = CheckBox1.Checked
                FilePut(fichero, credatos1, 1)
            End If
        End If
        FileClose(fichero)
    End Sub

    Private Sub frm_updates_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

End Class
