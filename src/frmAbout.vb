''' <summary>
''' Fills the About window as it loads, with a title, version, identifier, icon and description
''' built from shared program values, and closes the window when the Close button is clicked.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = strProgramName & " | About.."

        Dim FirstStartKey As String = ""
        ' FirstStartKey starts empty and is shown afterwards, so the label stays empty unless
        ' fnctGenerateIdentifier takes it ByRef and fills it.
        fnctGenerateIdentifier(FirstStartKey)

        lblVersionInfo.Text = strProgramVersion
        lblIdentifierInfo.Text = FirstStartKey
        ' The icon is read into memory, so the file is not kept locked; this throws if the path
        ' does not exist.
        PictureBox1.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strInfoIconPath)))
        ' The text's line breaks are set here with vbCrLf.
        Label2.Text = "TelnoMex is a free conversion utility for video and audio. " & vbCrLf & _
                      "It has been created to make conversion easy, free, and" & vbCrLf & _
                      "can convert all core formats, like AVI, MPG, MP3, WAV, ..." & vbCrLf & _
                      vbCrLf & _
                      "Copyright (c) LanmeLor, all rights reserved" & vbCrLf & _
                      "This application has been licensed under the terms of the " & vbCrLf & _
                      "GNU Lesser General Public License as published by the Free " & vbCrLf & _
                      "Software Foundation, either version 3 of the License, or" & vbCrLf & _
                      "any later version."
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Close disposes a form shown modelessly, but only hides one shown with ShowDialog.
        Me.Close()
    End Sub
End Class
