'Shared values of the update dialog: the calling program sets the first ones before it shows
'frm_updates, and reads savedFile, downloadComplete and isInstallUpdate after it closes.
Public Module mdl_updates
    Public programNameDownload As String
    Public versioType As String
    Public ownVersion As String
    Public internetVersion As String
    Public urlDownloadExe As String
    Public exeFile As String
    Public ArtsPath As String
    Public savedFile As String
    Public downloadComplete As Boolean
    Public isInstallUpdate As Boolean
End Module

'Record 1 of ArtsPath + "update.txt": the downloaded installer and "don't check automatically".
Public Structure registro
    <VBFixedString(260)> Public path As String
    <VBFixedString(5)> Public remember As String
End Structure
