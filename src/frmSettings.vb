''' <summary>
''' Edits the settings kept in the INI file at strConfigPath. On load, each stored key is read into
''' a control. The CheckedChanged handlers keep dependent controls in step while the user edits.
''' Save reloads the file, writes every control's state back, copies the same choices into the
''' shared bln flags, saves the file, then shows frmRecode and closes. Cancel returns to frmRecode
''' without writing anything, and it stays disabled while firstBoot is 1.
''' </summary>
Public Class frmSettings

    ''' <summary>
    ''' Both update options depend on internet access, so unchecking it clears and locks them.
    ''' Re-checking only unlocks them and leaves them unchecked for the user to choose again.
    ''' </summary>
    Private Sub chkEnableInternet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableInternet.CheckedChanged
        If Not chkEnableInternet.Checked Then
            chkEnableUpdate.Checked = False
            chkEnableUpdate.Enabled = False
            chkUpdateOnload.Checked = False
            chkUpdateOnload.Enabled = False
        Else
            chkUpdateOnload.Enabled = True
            chkEnableUpdate.Enabled = True
        End If
    End Sub

    Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = strProgramName & " | Settings"
        Dim newIni As New INIFile
        newIni.LoadINI(strConfigPath)
        ' Only a stored 0 selects toast. Any other value falls to popup, which hides the timing
        ' labels and list.
        If newIni.GetSection("Visual").GetKey("notificationType").value = 0 Then
            radToast.Checked = True
            radPopup.Checked = False
            Label1.Visible = True
            Label2.Visible = True
            ComboBox1.Visible = True
        Else
            radPopup.Checked = True
            radToast.Checked = False
            Label1.Visible = False
            Label2.Visible = False
            ComboBox1.Visible = False
        End If
        If newIni.GetSection("Connection").GetKey("updateOnload").value = 0 Then
            chkUpdateOnload.Checked = False
        Else
            chkUpdateOnload.Checked = True
        End If
        If newIni.GetSection("Connection").GetKey("enableUpdateFunction").value = 0 Then
            chkEnableUpdate.Checked = False
        Else
            chkEnableUpdate.Checked = True
        End If
        ' Runs after the two update keys so that internet being off overrides whatever they
        ' stored, clearing and locking both boxes.
        If newIni.GetSection("Connection").GetKey("enableInternet").value = 0 Then
            chkEnableInternet.Checked = False
            chkEnableUpdate.Checked = False
            chkUpdateOnload.Checked = False
            chkEnableUpdate.Enabled = False
            chkUpdateOnload.Enabled = False
        Else
            chkEnableInternet.Checked = True
        End If
        ' Unlike the Connection keys, where any nonzero value counts as on, this key and firstBoot
        ' are on only when exactly 1.
        If newIni.GetSection("Privacy").GetKey("sendStats").value = 1 Then
            chkAnonymousInfo.Checked = True
        Else
            chkAnonymousInfo.Checked = False
        End If
        ' On first boot the user must save once to leave this form. Save writes firstBoot as 0 and
        ' re-enables Cancel.
        If newIni.GetSection("Random").GetKey("firstBoot").value = 1 Then
            btnCancel.Enabled = False
        Else
            btnCancel.Enabled = True
        End If
        ' If the stored time is not one of the list's items, IndexOf gives -1 and nothing is
        ' selected.
        ComboBox1.SelectedIndex = ComboBox1.Items.IndexOf(newIni.GetSection("Visual").GetKey("NotificationTime").value)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Reloads the file rather than reusing the copy read on load, so keys this form does not
        ' touch keep their saved values.
        Dim newIni As New INIFile
        newIni.LoadINI(strConfigPath)
        If radPopup.Checked Then
            newIni.GetSection("Visual").GetKey("notificationType").value = "1"
            blnToast = False
        Else
            newIni.GetSection("Visual").GetKey("notificationType").value = "0"
            blnToast = True
        End If
        If chkEnableInternet.Checked Then
            newIni.GetSection("Connection").GetKey("enableInternet").value = "1"
            blnEnableInternet = True
        Else
            ' The two update keys written here are overwritten by the checkbox blocks below. They
            ' still end as 0 because turning internet off has already unchecked both boxes.
            newIni.GetSection("Connection").GetKey("enableInternet").value = "0"
            newIni.GetSection("Connection").GetKey("enableUpdateFunction").value = "0"
            newIni.GetSection("Connection").GetKey("updateOnload").value = "0"
            blnEnableInternet = False
            blnUpdateEnabled = False
            blnUpdateOnload = False
        End If
        If chkEnableUpdate.Checked Then
            newIni.GetSection("Connection").GetKey("enableUpdateFunction").value = "1"
            blnUpdateEnabled = True
        Else
            newIni.GetSection("Connection").GetKey("enableUpdateFunction").value = "0"
            blnUpdateEnabled = False
        End If
        If chkUpdateOnload.Checked Then
            newIni.GetSection("Connection").GetKey("updateOnload").value = "1"
            blnUpdateOnload = True
        Else
            newIni.GetSection("Connection").GetKey("updateOnload").value = "0"
            blnUpdateOnload = False
        End If
        If chkAnonymousInfo.Checked Then
            newIni.GetSection("Privacy").GetKey("sendStats").value = "1"
            blnSendStats = False
        Else
            newIni.GetSection("Privacy").GetKey("sendStats").value = "0"
            blnSendStats = True
        End If
        ' After any save, later openings of this form allow Cancel.
        newIni.GetSection("Random").GetKey("firstBoot").value = "0"
        ' With nothing selected, the stored time stays as it is.
        If ComboBox1.SelectedItem IsNot Nothing Then
            newIni.GetSection("Visual").GetKey("NotificationTime").value = ComboBox1.SelectedItem.ToString
        End If
        blnFirstTime = False
        newIni.SaveINI(strConfigPath)
        btnCancel.Enabled = True
        frmRecode.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Discards the edits: the INI file and the shared flags stay as they were.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        frmRecode.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Uses the same visibility rule as load, so the timing controls appear only while toast is
    ''' selected.
    ''' </summary>
    Private Sub radToast_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radToast.CheckedChanged
        If radToast.Checked Then
            Label1.Visible = True
            Label2.Visible = True
            ComboBox1.Visible = True
        Else
            Label1.Visible = False
            Label2.Visible = False
            ComboBox1.Visible = False
        End If
    End Sub

End Class
