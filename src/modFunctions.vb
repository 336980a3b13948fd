''' <summary>
''' Gathers facts about the local machine, shows file dialogs with filters built from an extension
''' list, and fetches web pages. getComputerInfo fills module-level strComputer* fields; it reads
''' the registry and WMI only when blnSendStats is True, and it always reads environment variables.
''' fnctGenerateIdentifier joins those fields with "|" and then rewrites the characters, so it must
''' run after getComputerInfo. The two dialog functions return the chosen path, or the literal
''' string "False" when the user cancels.
''' </summary>
Module modFunctions

    ''' <summary>
    ''' Builds a filter from the extensions, for example "Text" and {".txt",".csv"} give
    ''' "Text(*.txt;*.csv)|*.txt;*.csv|Alle Bestanden|*.*".
    ''' </summary>
    Public Function fnctOpenFileDialog(ByRef dlgOpenen As OpenFileDialog, _
                                           ByVal strInitialDirectory As String, _
                                           ByVal strTitle As String, _
                                           ByVal strFilterTekst As String, _
                                           ByVal arrFilterExtensies() As String, _
                                           Optional ByVal boolEnableAllFiles As Boolean = True) As String

        Dim i As Integer = 0
        dlgOpenen.InitialDirectory = strInitialDirectory
        dlgOpenen.FileName = ""
        Dim strTmp As String = strFilterTekst & "("
        For i = 0 To arrFilterExtensies.GetUpperBound(0)
            strTmp &= "*" & arrFilterExtensies(i) & ";"
        Next i
        ' Drops the trailing ";" left by the loop before closing the display part.
        strTmp = strTmp.Substring(0, strTmp.Length - 1)
        strTmp &= ")|"
        For i = 0 To arrFilterExtensies.GetUpperBound(0)
            strTmp &= "*" & arrFilterExtensies(i) & ";"
        Next i
        ' Trims the separator after the last pattern so "|Alle Bestanden" attaches cleanly.
        strTmp = strTmp.Substring(0, strTmp.Length - 1)
        If boolEnableAllFiles = True Then
            strTmp &= "|Alle Bestanden|*.*"
        End If
        dlgOpenen.Filter = strTmp
        dlgOpenen.Title = strTitle
        If dlgOpenen.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return dlgOpenen.FileName
        Else : Return "False"
        End If

    End Function

    ''' <summary>
    ''' Works like fnctOpenFileDialog, but the display part lists extensions with commas and the
    ''' pattern part uses ";", giving "Text (*.txt,*.csv)|*.txt;*.csv|Alle Bestanden(*.*)|*.*".
    ''' </summary>
    Public Function fnctSaveFileDialog(ByRef dlgSave As SaveFileDialog, _
                                           ByVal strInitialDirectory As String, _
                                           ByVal strTitle As String, _
                                           ByVal strFilterTekst As String, _
                                           ByVal arrFilterExtensies() As String, _
                                           Optional ByVal boolEnableAllFiles As Boolean = True, _
                                           Optional ByVal strNaam As String = "") As String
        Dim i As Integer = 0
        dlgSave.InitialDirectory = strInitialDirectory
        ' Prefills the suggested name, so a caller can offer a default file name.
        dlgSave.FileName = strNaam
        Dim strTmp As String = strFilterTekst & " ("
        For i = 0 To arrFilterExtensies.GetUpperBound(0)
            strTmp &= "*" & arrFilterExtensies(i) & ","
        Next i
        strTmp = strTmp.Substring(0, strTmp.Length - 1)
        strTmp &= ")|"
        For i = 0 To arrFilterExtensies.GetUpperBound(0)
            strTmp &= "*" & arrFilterExtensies(i) & ";"
        Next i
        strTmp = strTmp.Substring(0, strTmp.Length - 1)
        If boolEnableAllFiles = True Then
            strTmp &= "|Alle Bestanden(*.*)|*.*"
        End If
        dlgSave.Filter = strTmp
        dlgSave.Title = strTitle
        If dlgSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return dlgSave.FileName
        Else : Return "False"

        End If

    End Function

    ''' <summary>
    ''' Reads the fields set by getComputerInfo and writes the result back through the ByRef
    ''' parameter.
    ''' </summary>
    Public Sub fnctGenerateIdentifier(ByRef strGet As String)
        strGet = strComputernaam & "|" & strComputerOS & "|" & strComputerOSVersion _
                & "|" & strComputerOSName & "|" & strComputerUser _
                & "|" & strComputerProcessorArchitecture & "|" & strComputerProcessorIdentifier _
                & "|" & strComputerProcessorType & "|" & strComputerProcessorCount _
                & "|" & strComputerProcessorClock & "|" & strComputerDefaultBrowser _
                & "|" & strComputerMemoryTotal & "|" & strComputerDiskSize & "|" & strComputerDiskFree
        ' Spaces become "*" first, so any space in the result can only come from an "a" replaced
        ' below.
        strGet = strGet.Replace(" ", "*")
        strGet = strGet.Replace("©", "<><")
        strGet = strGet.Replace("®", "<>><")
        strGet = strGet.Replace("™", "<>>><")
        ' Each Replace works on the output of the one before, so order matters: "de" becomes "da"
        ' at the e step and then "ea" at the d step. Each letter is moved onto the character freed
        ' just before it.
        strGet = strGet.Replace("a", " ")
        strGet = strGet.Replace("A", "$")
        strGet = strGet.Replace("e", "a")
        strGet = strGet.Replace("E", "A")
        strGet = strGet.Replace("d", "e")
        strGet = strGet.Replace("D", "E")
        strGet = strGet.Replace("f", "d")
        strGet = strGet.Replace("F", "D")
        strGet = strGet.Replace("r", "f")
        strGet = strGet.Replace("R", "F")
        ' Runs after "r" was turned into "f" and before "m" becomes "-", so hyphens and m's do not
        ' collide.
        strGet = strGet.Replace("-", "r")
        strGet = strGet.Replace("m", "-")
        strGet = strGet.Replace("M", "~")
        strGet = strGet.Replace("n", "m")
        strGet = strGet.Replace("N", "M")
        strGet = strGet.Replace("o", "n")
        strGet = strGet.Replace("O", "N")
        strGet = strGet.Replace("p", "o")
        strGet = strGet.Replace("P", "O")
    End Sub

    ''' <summary>
    ''' Sends a late-bound COM HTTP GET and returns the response body as text.
    ''' </summary>
    Function getWebsite(ByVal strUrl As String) As String
        Dim objHTTP As Object
        objHTTP = CreateObject("MSXML2.ServerXMLHTTP")
        ' False makes the request synchronous, so send blocks until the response arrives.
        objHTTP.open("GET", strUrl, False)
        objHTTP.send()
        Return objHTTP.responseText
    End Function

    Public Sub getComputerInfo()
        If blnSendStats = True Then
            Dim objItem As Management.ManagementObject
            Dim strSystemDrive As String
            ' Any failure here skips the rest of the block without notice, and later fields keep
            ' their earlier values.
            Try
                strComputerProcessorType = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("HARDWARE").OpenSubKey("DESCRIPTION").OpenSubKey("SYSTEM").OpenSubKey("CentralProcessor").OpenSubKey("0").GetValue("ProcessorNameString").ToString()
                strComputerProcessorClock = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("HARDWARE").OpenSubKey("DESCRIPTION").OpenSubKey("SYSTEM").OpenSubKey("CentralProcessor").OpenSubKey("0").GetValue("~Mhz").ToString()
                ' Cuts the HTTP open command after ".exe" and keeps what follows the last "\". For
                ' "C:\Apps\b.exe" "%1" the result is "b.exe". The last "\" is found in the full
                ' command, so this relies on the arguments holding no backslash.
                strComputerDefaultBrowser = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("HTTP").OpenSubKey("shell").OpenSubKey("open").OpenSubKey("command").GetValue("").ToString().Substring(0, Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("HTTP").OpenSubKey("shell").OpenSubKey("open").OpenSubKey("command").GetValue("").ToString().IndexOf(".exe") + 4).Substring(Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("HTTP").OpenSubKey("shell").OpenSubKey("open").OpenSubKey("command").GetValue("").ToString().LastIndexOf("\") + 1)
                'Browser
                Dim compSysObj1 As New Management.ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystem")
                ' If several instances are returned, the last one wins.
                For Each objItem In compSysObj1.Get
                    strComputerMemoryTotal = objItem("totalphysicalmemory").ToString
                Next

                'RAM
                Dim compSysObj2 As New Management.ManagementObjectSearcher("select * from Win32_OperatingSystem")
                For Each objItem In compSysObj2.Get
                    strSystemDrive = objItem("SystemDrive").ToString
                    ' The Name value holds "|"-separated parts; only the first part is kept.
                    strComputerOSName = objItem("name").split("|"c)(0)
                Next

                ' Uses the drive found in the previous loop, such as "C:", to query only that
                ' disk.
                Dim disk As New Management.ManagementObjectSearcher("select * from Win32_LogicalDisk WHERE DeviceID = '" & strSystemDrive & "'")
                For Each objItem In disk.Get
                    strComputerDiskFree = objItem.Item("FreeSpace")
                    strComputerDiskSize = objItem.Item("Size")
                Next

            Catch ex As Exception

            End Try

            ' Sits outside the Try, so it runs even when the registry or WMI reads failed.
            strComputerOSVersion = Environment.OSVersion.ToString
            strComputerProcessorCount = Environment.ProcessorCount.ToString
        End If
        ' Environ returns an empty string for a variable that is not set.
        strComputernaam = Environ("computername")
        strComputerOS = Environ("OS")
        strComputerUser = Environ("USERNAME")
        strComputerProcessorIdentifier = Environ("PROCESSOR_IDENTIFIER")
        strComputerProcessorArchitecture = Environ("PROCESSOR_ARCHITECTURE")

    End Sub

End Module
