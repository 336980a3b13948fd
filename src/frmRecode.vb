Public Class frmRecode

    ' The formats that the file pickers offer; ffmpeg takes the output format from the extension.
    Private arrFormats() As String = {".avi", ".mpg", ".mp3", ".wav"}

    Private Sub frmRecode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = strProgramName
        fnctLoadSettings()
        getComputerInfo()
        niToast.Icon = Me.Icon
    End Sub

    Private Sub frmRecode_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' On first start the settings come first; their Save brings this window back.
        If blnFirstTime Then
            btnSettings_Click(sender, e)
        ElseIf blnUpdateEnabled And blnUpdateOnload Then
            fnctCheckUpdate(False)
        End If
    End Sub

    Private Sub frmRecode_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        btnUpdate.Visible = blnUpdateEnabled
    End Sub

    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettings.Click
        ' frmSettings shows this window again when it saves or cancels.
        Me.Hide()
        frmSettings.Show()
    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        frmAbout.Show()
    End Sub

    Private Sub btnStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatus.Click
        frmStatus.Show()
    End Sub

    Private Sub btnInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInput.Click
        Dim strFile As String = fnctOpenFileDialog(dlgOpen, "", "Choose the file to convert", "Video and audio", arrFormats)
        ' A cancelled dialog gives "False" and keeps the file chosen before.
        If strFile <> "False" Then txtInput.Text = strFile
    End Sub

    Private Sub btnOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutput.Click
        Dim strFile As String = fnctSaveFileDialog(dlgSave, "", "Save the converted file as", "Video and audio", arrFormats, _
                                                   strNaam:=IO.Path.GetFileNameWithoutExtension(txtInput.Text))
        If strFile <> "False" Then txtOutput.Text = strFile
    End Sub

    Private Sub btnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvert.Click
        btnConvert.Enabled = False
        frmStatus.txtLog.AppendText("Converting " & txtInput.Text & " to " & txtOutput.Text & vbCrLf)
        bgwConvert.RunWorkerAsync(New String() {txtInput.Text, txtOutput.Text})
    End Sub

    Private Sub bgwConvert_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwConvert.DoWork
        ' ffmpeg writes its report to stderr; each line goes to the log on the window's thread.
        Dim prcConvert As New Diagnostics.Process
        prcConvert.StartInfo = New Diagnostics.ProcessStartInfo("ffmpeg", "-nostdin -y -i """ & e.Argument(0) & """ """ & e.Argument(1) & """")
        prcConvert.StartInfo.UseShellExecute = False
        prcConvert.StartInfo.RedirectStandardError = True
        prcConvert.StartInfo.CreateNoWindow = True
        prcConvert.Start()
        Do Until prcConvert.StandardError.EndOfStream
            bgwConvert.ReportProgress(0, prcConvert.StandardError.ReadLine())
        Loop
        prcConvert.WaitForExit()
        e.Result = prcConvert.ExitCode
    End Sub

    Private Sub bgwConvert_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwConvert.ProgressChanged
        frmStatus.txtLog.AppendText(e.UserState & vbCrLf)
    End Sub

    Private Sub bgwConvert_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwConvert.RunWorkerCompleted
        Dim strMessage As String
        If e.Error Is Nothing AndAlso e.Result = 0 Then
            strMessage = "The conversion to " & IO.Path.GetFileName(txtOutput.Text) & " has finished."
        Else
            If e.Error IsNot Nothing Then frmStatus.txtLog.AppendText(e.Error.Message & vbCrLf)
            strMessage = "The conversion to " & IO.Path.GetFileName(txtOutput.Text) & " has failed."
        End If
        frmStatus.txtLog.AppendText(strMessage & vbCrLf)
        btnConvert.Enabled = True
        If blnToast Then
            Dim newIni As New INIFile
            newIni.LoadINI(strConfigPath)
            ' A balloon stays at least 10 seconds; hiding the icon ends it after the chosen time.
            tmrToast.Interval = newIni.GetSection("Visual").GetKey("NotificationTime").value * 1000
            niToast.Visible = True
            niToast.ShowBalloonTip(tmrToast.Interval, strProgramName, strMessage, ToolTipIcon.Info)
            tmrToast.Start()
        Else
            MsgBox(strMessage, MsgBoxStyle.Information, strProgramName)
        End If
    End Sub

    Private Sub tmrToast_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrToast.Tick
        tmrToast.Stop()
        niToast.Visible = False
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        fnctCheckUpdate(True)
    End Sub

    ''' <summary>
    ''' Reads the newest version from the update server; frmUpdate opens when it is newer than this
    ''' one. A check by hand also says when there is none, or when the server can't be reached.
    ''' </summary>
    Private Sub fnctCheckUpdate(ByVal blnByHand As Boolean)
        Try
            strProgramNewVersion = getWebsite(strUpdateServer & "version.txt").Trim()
            If New Version(strProgramNewVersion) > New Version(strProgramVersion) Then
                frmUpdate.Show()
            ElseIf blnByHand Then
                MsgBox("There's no newer version than " & strProgramVersion & ".", MsgBoxStyle.Information, strProgramName)
            End If
        Catch ex As Exception
            If blnByHand Then MsgBox("The update check has failed: " & ex.Message, MsgBoxStyle.Exclamation, strProgramName)
        End Try
    End Sub

End Class
