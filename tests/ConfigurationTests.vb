''' <summary>
''' Checks that Configuration edits stay in memory until SaveConfiguration writes them, and that
''' frmMain shows what the file holds. Each test copies the text of pinkieConfig.xml first and
''' writes it back in Finally, so the shared file is restored even when an assertion fails.
''' </summary>
Public Class ConfigurationTests

    <Fact>
    Public Sub SavedChangesAreReadBackAndUnsavedOnesAreNot()
        Dim config As New Configuration
        Dim original As String = File.ReadAllText(config.configPath & "pinkieConfig.xml")
        Try
            config.setRegDetails("email", "ada@example.org")
            config.setCryptoKey(Configuration.keyTypes.licKey, "K1234567890abcde", "iv345678")
            ' A second instance loads the file again and so sees the file's original, empty email,
            ' not the unsaved edit.
            Assert.Equal("", New Configuration().getRegDetails("email"))

            config.SaveConfiguration()
            Dim reread As New Configuration
            Assert.Equal("ada@example.org", reread.getRegDetails("email"))
            Assert.Equal("K1234567890abcde", reread.getCryptoKey(Configuration.keyTypes.licKey).Attributes("key").Value)
            Assert.Equal("iv345678", reread.getCryptoKey(Configuration.keyTypes.licKey).Attributes("iv").Value)
            ' comKey wasn't edited, so saving must write it back unchanged.
            Assert.Equal(config.getCryptoKey(Configuration.keyTypes.comKey).OuterXml, reread.getCryptoKey(Configuration.keyTypes.comKey).OuterXml)
        Finally
            File.WriteAllText(config.configPath & "pinkieConfig.xml", original)
        End Try
    End Sub

    <Fact>
    Public Sub RegistrationWindowShowsTheSettingsFile()
        Dim config As New Configuration
        Dim original As String = File.ReadAllText(config.configPath & "pinkieConfig.xml")
        Dim names As String() = {"firstName", "lastName", "email", "companyName", "regNumber", "volumeKey"}
        Try
            For Each name As String In names
                config.setRegDetails(name, name & " value")
            Next
            config.SaveConfiguration()
            ' Clearing the default instance makes the next access build a new frmMain, which loads
            ' the settings just saved.
            Global.My.MyProject.Forms.frmMain = Nothing
            Dim mainWindow As frmMain = Global.My.MyProject.Forms.frmMain
            mainWindow.Show()

            Dim shown As String = Nothing
            ' The menu opens frmRegInfo modally, and the inspect action reads its text boxes
            ' before closeModal closes it.
            closeModal(Sub() mainWindow.mnuRegInfo.PerformClick(), _
                Sub(window As frmRegInfo) shown = String.Join(",", New String() {window.txtFirstname.Text, _
                    window.txtLastname.Text, window.txtEmail.Text, window.txtCompany.Text, _
                    window.txtRegNumber.Text, window.txtVolumeKey.Text}))
            Assert.Equal(String.Join(",", names.Select(Function(name) name & " value")), shown)
        Finally
            File.WriteAllText(config.configPath & "pinkieConfig.xml", original)
            ' Cleared again, so later tests don't get the window built from the edited file.
            Global.My.MyProject.Forms.frmMain = Nothing
        End Try
    End Sub
End Class
