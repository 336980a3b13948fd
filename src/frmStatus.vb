''' <summary>
''' Status window titled from the shared program name, with a button that dismisses it.
''' </summary>
Public Class frmStatus

    Private Sub frmStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = strProgramName + " | Status"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Hiding instead of closing leaves the form undisposed, so it can be shown again later.
        Me.Hide()
    End Sub
End Class
