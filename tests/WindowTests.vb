''' <summary>
''' Drives the windows as a user would and checks the settings file, the globals and which windows
''' are visible. The tests cover the first start, saving and cancelling the settings window, its
''' dependent controls, About, the identifier, the status log and INIFile itself. All tests but the
''' identifier and INIFile ones start with fnctUseSettings, and Dispose disposes every window so the
''' default instances are created again.
''' </summary>
Public Class WindowTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        fnctCloseAll()
    End Sub

    <Fact>
    Public Sub FirstStartOpensSettingsFirstAndSaveBringsUpTheMainWindow()
        ' The changes are applied after the firstBoot=0 that fnctUseSettings puts first, so this
        ' one wins; sendStats=1 is the opt-out, which makes blnSendStats False.
        fnctUseSettings("Random/firstBoot=1", "Privacy/sendStats=1")
        ' The value is cleared first, so the Null check further down shows that the details stay
        ' unread when statistics are opted out.
        strComputerProcessorCount = Nothing
        Dim frmMain As frmRecode = fnctStartProgram()
        Dim frmFirst As frmSettings = Application.OpenForms.OfType(Of frmSettings)().Single()

        Assert.True(frmFirst.Visible)
        Assert.False(frmFirst.btnCancel.Enabled)
        ' Shown called btnSettings_Click, which hid the main window.
        Assert.False(frmMain.Visible)
        Assert.True(blnFirstTime)
        Assert.False(blnSendStats)
        Assert.Null(strComputerProcessorCount)
        frmFirst.btnSave.PerformClick()
        Assert.True(frmMain.Visible)
        ' Save clears the first-start flag in the file, so the next start goes straight to the
        ' main window.
        Assert.Equal("0", fnctReadSetting("Random", "firstBoot"))

        ' A later start goes straight to the main window.
        fnctCloseAll()
        frmMain = fnctStartProgram()
        Assert.True(frmMain.Visible)
        Assert.False(fnctIsOpen(Of frmSettings)())
    End Sub

    <Fact>
    Public Sub SettingsShowTheStoredValuesAndSaveWritesFileAndGlobals()
        fnctUseSettings("Visual/notificationType=1", "Visual/NotificationTime=10")
        Dim frmMain As frmRecode = fnctStartProgram()
        ' The shipped settings have internet and the update function on, which the Cancel test
        ' also expects.
        Assert.True(frmMain.btnUpdate.Visible)
        frmMain.btnSettings.PerformClick()
        Dim frmOpened As frmSettings = Application.OpenForms.OfType(Of frmSettings)().Single()

        Assert.False(frmMain.Visible)
        Assert.True(frmOpened.radPopup.Checked)
        ' notificationType=1 selects the popup, and the popup hides the seconds choice.
        Assert.False(frmOpened.ComboBox1.Visible)
        Assert.Equal("10", frmOpened.ComboBox1.SelectedItem)
        Assert.True(frmOpened.btnCancel.Enabled)
        frmOpened.radToast.Checked = True
        frmOpened.chkEnableInternet.Checked = False
        ' Checking this box writes sendStats=1, the opt-out.
        frmOpened.chkAnonymousInfo.Checked = True
        frmOpened.btnSave.PerformClick()

        Assert.True(frmMain.Visible)
        ' VisibleChanged runs again when the main window comes back and reads the new
        ' blnUpdateEnabled.
        Assert.False(frmMain.btnUpdate.Visible)
        Assert.True(blnToast)
        Assert.False(blnEnableInternet Or blnUpdateEnabled Or blnUpdateOnload Or blnSendStats)
        Assert.Equal("0", fnctReadSetting("Visual", "notificationType"))
        ' Turning internet off also writes the update function as off.
        Assert.Equal("0", fnctReadSetting("Connection", "enableUpdateFunction"))
        Assert.Equal("1", fnctReadSetting("Privacy", "sendStats"))
    End Sub

    <Fact>
    Public Sub SaveKeepsAStoredTimeThatNoItemMatches()
        fnctUseSettings("Visual/NotificationTime=7")
        ' The settings window is opened on its own, without the main window.
        Dim frmOpened As frmSettings = TelnoMex.My.MyProject.Forms.frmSettings
        frmOpened.Show()
        ' 7 is not one of the combo box items, so nothing is selected, yet Save keeps the stored
        ' 7.
        Assert.Null(frmOpened.ComboBox1.SelectedItem)
        frmOpened.btnSave.PerformClick()

        Assert.True(frmOpened.IsDisposed)
        Assert.Equal("7", fnctReadSetting("Visual", "NotificationTime"))
    End Sub

    <Fact>
    Public Sub CancelKeepsTheFileAndTheGlobals()
        fnctUseSettings()
        Dim frmMain As frmRecode = fnctStartProgram()
        ' The exact text is kept so that any rewrite by Cancel would show.
        Dim strBefore As String = IO.File.ReadAllText(strConfigPath)
        frmMain.btnSettings.PerformClick()
        Dim frmOpened As frmSettings = Application.OpenForms.OfType(Of frmSettings)().Single()
        frmOpened.radPopup.Checked = True
        frmOpened.chkEnableInternet.Checked = False
        frmOpened.btnCancel.PerformClick()

        Assert.True(frmMain.Visible)
        Assert.True(frmOpened.IsDisposed)
        Assert.True(blnToast And blnEnableInternet And blnUpdateEnabled)
        Assert.Equal(strBefore, IO.File.ReadAllText(strConfigPath))
    End Sub

    <Fact>
    Public Sub InternetOffLocksTheUpdateOptionsAndPopupHidesTheSeconds()
        fnctUseSettings("Connection/enableInternet=0", "Connection/enableUpdateFunction=1", "Connection/updateOnload=1")
        Dim frmOpened As frmSettings = TelnoMex.My.MyProject.Forms.frmSettings
        frmOpened.Show()

        ' Both stored update options are 1, but with internet off they are shown unchecked and
        ' locked.
        Assert.False(frmOpened.chkEnableUpdate.Checked Or frmOpened.chkUpdateOnload.Checked)
        Assert.False(frmOpened.chkEnableUpdate.Enabled Or frmOpened.chkUpdateOnload.Enabled)
        frmOpened.chkEnableInternet.Checked = True
        ' Turning internet back on unlocks both boxes but leaves them unchecked.
        Assert.True(frmOpened.chkEnableUpdate.Enabled And frmOpened.chkUpdateOnload.Enabled)
        Assert.False(frmOpened.chkEnableUpdate.Checked Or frmOpened.chkUpdateOnload.Checked)

        Assert.True(frmOpened.ComboBox1.Visible)
        frmOpened.radPopup.Checked = True
        ' Choosing the popup hides both labels and the seconds choice.
        Assert.False(frmOpened.Label1.Visible Or frmOpened.Label2.Visible Or frmOpened.ComboBox1.Visible)
    End Sub

    <Fact>
    Public Sub AboutShowsVersionIdentifierAndIconAndCloses()
        fnctUseSettings()
        strComputerProcessorCount = Nothing
        Dim frmMain As frmRecode = fnctStartProgram()
        ' With the shipped settings, Load reads the computer details.
        Assert.Equal(Environment.ProcessorCount.ToString(), strComputerProcessorCount)
        ' The identifier is built from strComputernaam, so a fixed name gives a fixed beginning.
        strComputernaam = "Pentium"
        frmMain.btnAbout.PerformClick()
        Dim frmOpened As frmAbout = Application.OpenForms.OfType(Of frmAbout)().Single()

        Assert.Equal(strProgramVersion, frmOpened.lblVersionInfo.Text)
        Assert.StartsWith("Oamtiu-|", frmOpened.lblIdentifierInfo.Text)
        Assert.NotNull(frmOpened.PictureBox1.Image)
        Assert.Contains("free conversion utility", frmOpened.Label2.Text)
        frmOpened.btnClose.PerformClick()
        Assert.True(frmOpened.IsDisposed)
    End Sub

    <Fact>
    Public Sub IdentifierChangesEachCharacterOnce()
        strComputernaam = "aAeEdDfFrR-mMnNoOpP ©®™"
        strComputerOS = "x"
        Dim strIdentifier As String = ""
        ' The string is passed by reference and filled from strComputernaam and strComputerOS;
        ' here the OS shows up as the "x" between bars.
        fnctGenerateIdentifier(strIdentifier)
        Assert.StartsWith(" $aAeEdDfFr-~mMnNoO*<><<>><<>>><|x|", strIdentifier)
    End Sub

    <Fact>
    Public Sub StatusLogHidesOnCloseAndKeepsItsText()
        fnctUseSettings()
        Dim frmMain As frmRecode = fnctStartProgram()
        frmMain.btnStatus.PerformClick()
        Dim frmLog As frmStatus = Application.OpenForms.OfType(Of frmStatus)().Single()
        frmLog.txtLog.AppendText("kept line")
        ' Close only hides the log window, so the same instance and its text come back.
        frmLog.btnClose.PerformClick()
        Assert.False(frmLog.Visible)

        frmMain.btnStatus.PerformClick()
        Assert.True(frmLog.Visible)
        Assert.Equal("kept line", frmLog.txtLog.Text)
    End Sub

    <Fact>
    Public Sub IniFileWritesChangedKeysAndKeepsTheRest()
        Dim strPath As String = IO.Path.GetTempFileName()
        ' The file uses LF line ends, spaces around "=" and a value that holds "=".
        IO.File.WriteAllText(strPath, "[Mine]" & vbLf & "color = blue" & vbLf & "[Other]" & vbLf & "a=1=2" & vbLf)
        Dim newIni As New INIFile
        newIni.LoadINI(strPath)
        ' Both the section and the key are found regardless of case.
        Assert.Equal("blue", newIni.GetSection("mine").GetKey("COLOR").value)
        Assert.Equal("1=2", newIni.GetSection("Other").GetKey("a").value)
        newIni.GetSection("Other").GetKey("a").value = "3"
        ' The missing section and key are created on request and written by SaveINI.
        newIni.GetSection("New").GetKey("b").value = "4"
        newIni.SaveINI(strPath)

        Dim reloaded As New INIFile
        reloaded.LoadINI(strPath)
        ' Reloading from disk shows that the unchanged key survived the save.
        Assert.Equal("blue", reloaded.GetSection("Mine").GetKey("color").value)
        Assert.Equal("3", reloaded.GetSection("Other").GetKey("a").value)
        Assert.Equal("4", reloaded.GetSection("New").GetKey("b").value)
    End Sub

End Class
