''' <summary>
''' Downloads the newest program file from the update server as soon as the window loads, and shows
''' its progress and outcome. The file goes to the user's Documents folder, named from the program
''' name and strProgramNewVersion, which fnctCheckUpdate sets, and strSavePath keeps that path for
''' the status text.
''' </summary>
Public Class frmDownload

    Private WithEvents wbcDownload As New Net.WebClient
    Friend strSavePath As String

    Private Sub frmDownload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = strProgramName & " | Download"
        strSavePath = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), _
                                      strProgramName & "-" & strProgramNewVersion & ".exe")
        ' The download runs in the background and its events arrive at the two handlers below, so
        ' Load returns at once.
        wbcDownload.DownloadFileAsync(New Uri(strUpdateServer & "TelnoMex.exe"), strSavePath)
    End Sub

    Private Sub wbcDownload_DownloadProgressChanged(ByVal sender As System.Object, ByVal e As Net.DownloadProgressChangedEventArgs) Handles wbcDownload.DownloadProgressChanged
        pgbDownload.Value = e.ProgressPercentage
    End Sub

    Private Sub wbcDownload_DownloadFileCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles wbcDownload.DownloadFileCompleted
        If e.Error Is Nothing Then
            ' Progress events may stop short of 100, so the bar is filled when the download
            ' succeeds.
            pgbDownload.Value = 100
            lblStatus.Text = "The newest version has been saved to " & strSavePath
        Else
            lblStatus.Text = "The download has failed: " & e.Error.Message
        End If
    End Sub
End Class
