''' <summary>
''' Shows the program's name and version, and the logo read from strLogoPath into memory.
''' </summary>
Public Class frmSplash

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblName.Text = strProgramName & " " & strProgramVersion
        picLogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strLogoPath)))
    End Sub
End Class
