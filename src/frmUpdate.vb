Public Class frmUpdate

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        ' Open the download window before this one closes.
        frmDownload.Show()
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = strProgramName + " | There's a new update available.."
        lblNewVersion.Text = "New version: " + strProgramNewVersion + " | Your version: " + strProgramVersion
        ' The logo is read into memory, so the file is not kept locked; this throws if the logo
        ' file is missing.
        picUpdater.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strLogoPath)))
    End Sub
End Class
