''' <summary>
''' Holds the program-wide state that the windows read: the program's name and version, file paths
''' beside the program, the update server address, the settings flags and the computer details.
''' fnctLoadSettings fills the flags and the server address from the settings file, and frmRecode's
''' Load calls it before anything reads them.
''' </summary>
Module modGlobals

    Public strProgramName As String = "TelnoMex"
    ''' <summary>
    ''' fnctCheckUpdate parses this with Version, so it has to stay a dotted number.
    ''' </summary>
    Public strProgramVersion As String = "1.0.0"
    Public strProgramNewVersion As String = ""
    ' The settings file and the art stand beside the program.
    Public strConfigPath As String = IO.Path.Combine(Application.StartupPath, "settings.ini")
    Public strLogoPath As String = IO.Path.Combine(Application.StartupPath, "logo.png")
    Public strInfoIconPath As String = IO.Path.Combine(Application.StartupPath, "info.png")
    ''' <summary>
    ''' The names version.txt and TelnoMex.exe are appended to it directly, so a stored address
    ''' needs its trailing slash.
    ''' </summary>
    Public strUpdateServer As String = ""

    Public blnToast As Boolean
    Public blnEnableInternet As Boolean
    Public blnUpdateEnabled As Boolean
    Public blnUpdateOnload As Boolean
    Public blnSendStats As Boolean
    Public blnFirstTime As Boolean

    Public strComputernaam, strComputerOS, strComputerOSVersion, strComputerOSName, strComputerUser, _
           strComputerProcessorArchitecture, strComputerProcessorIdentifier, strComputerProcessorType, _
           strComputerProcessorCount, strComputerProcessorClock, strComputerDefaultBrowser, _
           strComputerMemoryTotal, strComputerDiskSize, strComputerDiskFree As String

    ''' <summary>
    ''' Reads the settings file into the globals the way frmSettings' Save sets them: internet off
    ''' turns both update options off, and sendStats = 1 is the opt-out.
    ''' </summary>
    Public Sub fnctLoadSettings()
        Dim newIni As New INIFile
        newIni.LoadINI(strConfigPath)
        ' Comparing the text with a number converts it, so notificationType=0 gives a toast and
        ' any other number a message box.
        blnToast = (newIni.GetSection("Visual").GetKey("notificationType").value = 0)
        blnEnableInternet = (newIni.GetSection("Connection").GetKey("enableInternet").value = 1)
        ' Internet off wins: enableInternet=0 with enableUpdateFunction=1 gives False And True,
        ' which is False.
        blnUpdateEnabled = blnEnableInternet And (newIni.GetSection("Connection").GetKey("enableUpdateFunction").value = 1)
        blnUpdateOnload = blnEnableInternet And (newIni.GetSection("Connection").GetKey("updateOnload").value = 1)
        blnSendStats = (newIni.GetSection("Privacy").GetKey("sendStats").value = 0)
        blnFirstTime = (newIni.GetSection("Random").GetKey("firstBoot").value = 1)
        strUpdateServer = newIni.GetSection("Connection").GetKey("updateServer").value
    End Sub

End Module
