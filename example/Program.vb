'Example caller of the update dialog. Arguments, in this order:
'versioType ownVersion internetVersion programNameDownload urlDownloadExe exeFile ArtsPath [savedFile]
Module Program
    Sub Main(args As String())
        versioType = args(0)
        ownVersion = args(1)
        internetVersion = args(2)
        programNameDownload = args(3)
        urlDownloadExe = args(4)
        exeFile = args(5)
        ArtsPath = args(6)
        If args.Length > 7 Then savedFile = args(7)
        Dim caller As New Form With {.Text = "Calling program", .StartPosition = FormStartPosition.CenterScreen}
        AddHandler caller.Shown, Sub() Call New frm_updates().ShowDialog(caller)
        Application.Run(caller)
        Console.WriteLine("savedFile: " & savedFile)
        Console.WriteLine("isInstallUpdate: " & isInstallUpdate)
    End Sub
End Module
