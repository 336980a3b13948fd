' Forms, globals and the settings file are shared by the whole program, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module TestHelpers

    Friend ReadOnly strTestFolder As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>
    ''' Points the program at a copy of the shipped settings file (later start, no update check) with
    ''' the changes given as "Section/key=value", and at the art beside the tests.
    ''' </summary>
    Friend Sub fnctUseSettings(ByVal ParamArray arrChanges() As String)
        strConfigPath = IO.Path.GetTempFileName()
        strLogoPath = IO.Path.Combine(strTestFolder, "logo.png")
        strInfoIconPath = IO.Path.Combine(strTestFolder, "info.png")
        IO.File.Copy(IO.Path.Combine(strTestFolder, "settings.ini"), strConfigPath, True)
        Dim newIni As New INIFile
        newIni.LoadINI(strConfigPath)
        For Each strChange As String In {"Random/firstBoot=0", "Connection/updateOnload=0"}.Concat(arrChanges)
            Dim arrParts() As String = strChange.Split(New Char() {"/"c, "="c}, 3)
            newIni.GetSection(arrParts(0)).GetKey(arrParts(1)).value = arrParts(2)
        Next
        newIni.SaveINI(strConfigPath)
    End Sub

    Friend Function fnctReadSetting(ByVal strSection As String, ByVal strKey As String) As String
        Dim newIni As New INIFile
        newIni.LoadINI(strConfigPath)
        Return newIni.GetSection(strSection).GetKey(strKey).value
    End Function

    ''' <summary>Runs the window's messages until fnctDone holds, or for at most dblSeconds.</summary>
    Friend Sub fnctWaitFor(ByVal fnctDone As Func(Of Boolean), Optional ByVal dblSeconds As Double = 30)
        Dim datEnd As Date = Now.AddSeconds(dblSeconds)
        Do Until fnctDone() OrElse Now > datEnd
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Friend Function fnctIsOpen(Of T As Form)() As Boolean
        Return Application.OpenForms.OfType(Of T)().Any(Function(frmOpen) frmOpen.Visible)
    End Function

    ''' <summary>
    ''' Starts the main window as My.Application does and lets its Load and Shown run.
    ''' </summary>
    Friend Function fnctStartProgram() As frmRecode
        fnctStartProgram = TelnoMex.My.MyProject.Forms.frmRecode
        fnctStartProgram.Show()
        fnctWaitFor(Function() False, 1)
    End Function

    ''' <summary>
    ''' Clicks a message box's button once one opens, and gives back a function that tells its text.
    ''' </summary>
    Friend Function fnctAnswerMessage() As Func(Of String)
        Dim strText As String = Nothing
        Dim tmrAnswer As New Timer With {.Interval = 100}
        AddHandler tmrAnswer.Tick, _
            Sub()
                Dim frmMessage As Form = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(frmOpen) frmOpen.Modal)
                If frmMessage Is Nothing Then Return
                tmrAnswer.Stop()
                ' Mono's message box draws its text and keeps it in this field.
                strText = frmMessage.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frmMessage)
                frmMessage.Close()
            End Sub
        tmrAnswer.Start()
        Return Function() strText
    End Function

    ''' <summary>Disposes every window, so that the next test gets new default instances.</summary>
    Friend Sub fnctCloseAll()
        For Each frmOpen As Form In Application.OpenForms.OfType(Of Form)().ToArray()
            frmOpen.Dispose()
        Next
        TelnoMex.My.MyProject.Forms.frmStatus = Nothing
    End Sub

End Module
