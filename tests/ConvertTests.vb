''' <summary>
''' Runs real conversions through the main window with ffmpeg and checks the file that is written,
''' the status log and how the result is announced. fnctConvert fills in both paths, clicks Convert
''' and waits until the button is enabled again, which RunWorkerCompleted does before it announces
''' the result. Each test writes its own settings first, and Dispose closes every window so the next
''' test gets new default forms.
''' </summary>
Public Class ConvertTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        fnctCloseAll()
    End Sub

    Private Function fnctConvert(ByVal strInput As String, ByVal strOutput As String) As frmRecode
        fnctConvert = fnctStartProgram()
        fnctConvert.txtInput.Text = strInput
        fnctConvert.txtOutput.Text = strOutput
        fnctConvert.btnConvert.PerformClick()
        Dim frmMain As frmRecode = fnctConvert
        fnctWaitFor(Function() frmMain.btnConvert.Enabled)
    End Function

    <Fact>
    Public Sub ConvertsWavToMp3AndTellsWithAToast()
        ' notificationType=0 picks the toast, and NotificationTime=3 gives a timer interval of 3 ×
        ' 1000 = 3000 ms.
        fnctUseSettings("Visual/notificationType=0", "Visual/NotificationTime=3")
        Dim strInput As String = IO.Path.Combine(IO.Path.GetTempPath(), "telnomex-test.wav")
        Dim strOutput As String = IO.Path.ChangeExtension(strInput, ".mp3")
        IO.File.Delete(strOutput)
        ' ffmpeg's lavfi sine source writes a one-second tone as the WAV input.
        Diagnostics.Process.Start("ffmpeg", "-nostdin -loglevel error -y -f lavfi -i sine=d=1 """ & strInput & """").WaitForExit()

        fnctConvert(strInput, strOutput)
        ' The MP3 that ffmpeg writes starts with an ID3 tag, so its first three bytes read "ID3".
        Dim arrHeader() As Byte = IO.File.ReadAllBytes(strOutput).Take(3).ToArray()
        Assert.Equal("ID3", Text.Encoding.ASCII.GetString(arrHeader))
        ' This line comes from ffmpeg's stderr, which DoWork relays to the log one line at a time.
        Assert.Contains("Output #0, mp3", TelnoMex.My.MyProject.Forms.frmStatus.txtLog.Text)
        Assert.Contains("has finished.", TelnoMex.My.MyProject.Forms.frmStatus.txtLog.Text)
        ' The toast stays for the chosen NotificationTime, 3 seconds.
        Dim frmToast As Form = Application.OpenForms.OfType(Of Form)().Single(Function(frmOpen) frmOpen.GetType().Name = "BalloonWindow")
        Assert.Equal("The conversion to telnomex-test.mp3 has finished.", frmToast.Text)
        Dim datShown As Date = Now
        fnctWaitFor(Function() Not frmToast.Visible)
        ' The 3000 ms timer hides the icon, and the range leaves room for the timer and the
        ' polling.
        Assert.InRange((Now - datShown).TotalSeconds, 2.5, 6)
    End Sub

    <Fact>
    Public Sub AFailedConversionIsReportedAsFailedInAPopup()
        fnctUseSettings("Visual/notificationType=1")
        ' Text that holds no media makes ffmpeg exit with a nonzero code, so the result is
        ' reported as failed.
        Dim strInput As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(strInput, "no media here")
        ' The answering timer is started before the conversion, because MsgBox blocks until the
        ' box is closed.
        Dim fnctMessage As Func(Of String) = fnctAnswerMessage()

        fnctConvert(strInput, strInput & ".avi")
        fnctWaitFor(Function() fnctMessage() IsNot Nothing)
        Assert.Equal("The conversion to " & IO.Path.GetFileName(strInput) & ".avi has failed.", fnctMessage())
        Assert.Contains("has failed.", TelnoMex.My.MyProject.Forms.frmStatus.txtLog.Text)
    End Sub

End Class
