' Shows the registration details held in frmMain.softwareRegInfo by copying each field into a text
' box when the form loads, and closes when its button is clicked.
Namespace Pinkie
Public Class frmRegInfo

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmRegInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The values are copied once at load, so later changes to softwareRegInfo appear only when
        ' the form loads again.
        txtFirstname.Text = frmMain.softwareRegInfo.firstName
        txtLastname.Text = frmMain.softwareRegInfo.lastName
        txtEmail.Text = frmMain.softwareRegInfo.email
        txtCompany.Text = frmMain.softwareRegInfo.companyName
        txtRegNumber.Text = frmMain.softwareRegInfo.regNumber
        txtVolumeKey.Text = frmMain.softwareRegInfo.volumeKey
    End Sub
End Class
End Namespace
