''' <summary>
''' Tests the update path end to end against a local HTTP server on port 18765 that serves
''' version.txt and TelnoMex.exe from a temporary folder. fnctServe writes both files, starts the
''' server and points the settings at it, and every test calls it before starting the program.
''' Dispose closes the windows first and then the listener.
''' </summary>
Public Class UpdateTests
    Implements IDisposable

    Private objServer As UpdateServer
    Private strServed As String = IO.Path.Combine(IO.Path.GetTempPath(), "telnomex-served")

    ''' <summary>Starts the update server stand-in on this machine, serving the given version.</summary>
    Private Sub fnctServe(ByVal strVersion As String, ByVal ParamArray arrChanges() As String)
        IO.Directory.CreateDirectory(strServed)
        ' The trailing line feed is dropped by the Trim in fnctCheckUpdate before the text is
        ' parsed.
        IO.File.WriteAllText(IO.Path.Combine(strServed, "version.txt"), strVersion & vbLf)
        ' Each byte is i Mod 251, giving 300,000 bytes of known content that the download test
        ' compares byte for byte.
        IO.File.WriteAllBytes(IO.Path.Combine(strServed, "TelnoMex.exe"), Enumerable.Range(0, 300000).Select(Function(i) CByte(i Mod 251)).ToArray())
        objServer = New UpdateServer("http://localhost:18765/", strServed)
        ' The trailing slash matters, because the file names are appended to this address
        ' directly.
        fnctUseSettings({"Connection/updateServer=http://localhost:18765/"}.Concat(arrChanges).ToArray())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        fnctCloseAll()
        objServer.Close()
    End Sub

    <Fact>
    Public Sub ANewerVersionAtStartShowsTheNotification()
        ' Version 9.0 is greater than 1.0.0 because its major number is 9, not 1, so the check at
        ' start opens frmUpdate.
        fnctServe("9.0", "Connection/updateOnload=1")
        fnctStartProgram()
        Dim frmNotice As frmUpdate = Application.OpenForms.OfType(Of frmUpdate)().Single()

        Assert.Equal("New version: 9.0 | Your version: " & strProgramVersion, frmNotice.lblNewVersion.Text)
        Assert.NotNull(frmNotice.picUpdater.Image)
        frmNotice.Button1.PerformClick()
        Assert.True(frmNotice.IsDisposed)
    End Sub

    <Fact>
    Public Sub TheSameVersionOpensNothingAndACheckByHandSaysSo()
        ' Equal versions are not greater, so the check at start opens nothing and stays silent.
        fnctServe(strProgramVersion, "Connection/updateOnload=1")
        Dim frmMain As frmRecode = fnctStartProgram()
        Assert.False(fnctIsOpen(Of frmUpdate)())

        Dim fnctMessage As Func(Of String) = fnctAnswerMessage()
        ' The click returns only after the timer has closed the modal box, so fnctMessage already
        ' holds the text.
        frmMain.btnUpdate.PerformClick()
        Assert.Equal("There's no newer version than " & strProgramVersion & ".", fnctMessage())
        Assert.False(fnctIsOpen(Of frmUpdate)())
    End Sub

    <Fact>
    Public Sub WithInternetOffNoCheckRuns()
        ' With internet off, blnUpdateEnabled and blnUpdateOnload both come out False whatever the
        ' other two keys say.
        fnctServe("9.0", "Connection/enableInternet=0", "Connection/enableUpdateFunction=1", "Connection/updateOnload=1")
        Dim frmMain As frmRecode = fnctStartProgram()
        Assert.False(fnctIsOpen(Of frmUpdate)())
        ' VisibleChanged sets btnUpdate.Visible from blnUpdateEnabled.
        Assert.False(frmMain.btnUpdate.Visible)
    End Sub

    <Fact>
    Public Sub TheLinkDownloadsTheServedFile()
        fnctServe("9.0")
        Dim frmMain As frmRecode = fnctStartProgram()
        frmMain.btnUpdate.PerformClick()
        Dim frmNotice As frmUpdate = Application.OpenForms.OfType(Of frmUpdate)().Single()
        ' A Label has no PerformClick, so its protected OnClick is invoked through reflection.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmNotice.Label2, {EventArgs.Empty})
        Dim frmSave As frmDownload = Application.OpenForms.OfType(Of frmDownload)().Single()
        ' The wait ends once DownloadFileCompleted writes its success or failure text.
        fnctWaitFor(Function() frmSave.lblStatus.Text <> "Downloading the newest version..")

        Assert.True(frmNotice.IsDisposed)
        Assert.Equal("The newest version has been saved to " & frmSave.strSavePath, frmSave.lblStatus.Text)
        Assert.Equal(100, frmSave.pgbDownload.Value)
        Assert.Equal(IO.File.ReadAllBytes(IO.Path.Combine(strServed, "TelnoMex.exe")), IO.File.ReadAllBytes(frmSave.strSavePath))
        IO.File.Delete(frmSave.strSavePath)
    End Sub

End Class
