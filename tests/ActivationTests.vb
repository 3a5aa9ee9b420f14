''' <summary>
''' Drives the activation window and the main window through their controls, and checks the captions
''' of the modal boxes they raise. makeLicence writes a licence file encrypted with the settings
''' file's comKey and returns a matching code. activate pastes a code and presses Activate, and
''' closeModal returns the caption of the box that follows. The tests rely on the settings file, the
''' news file, and a web service that answers every activation with false.
''' </summary>
Public Class ActivationTests
    Private ReadOnly cryptor As New Crypto
    Private ReadOnly config As New Configuration

    ''' <summary>
    ''' Writes a licence file for the given board serial, encrypted as the vendor's would be, and
    ''' returns the activation code that carries its licence key and IV.
    ''' </summary>
    Private Function makeLicence(ByVal boardSerial As String) As String
        ' The licence and code are made with whatever comKey the settings file holds.
        Dim comKey As Xml.XmlNode = config.getCryptoKey(Configuration.keyTypes.comKey)
        Dim key As String = comKey.Attributes("key").Value, iv As String = comKey.Attributes("iv").Value
        Dim regInfo As String = String.Format("<regNumber>R-100</regNumber><email>ada@example.org</email>" & _
            "<hardwareKeys><key type=""B"" value=""{0}"" /></hardwareKeys>", boardSerial)
        ' The inner regInfo is encrypted with the licence key and IV that the returned code
        ' carries, then Base64-encoded inside XML that is itself encrypted with comKey.
        Dim licence As String = "<licenseDetails><regInfo>" & _
            Convert.ToBase64String(cryptor.Encrypt(Encoding.UTF8.GetBytes(regInfo), "L1cK3y0123456789", "L1cIV012")) & _
            "</regInfo></licenseDetails>"
        File.WriteAllBytes(config.configPath & config.getLicFileName, cryptor.Encrypt(Encoding.UTF8.GetBytes(licence), key, iv))
        ' The code is the licence key and IV joined by a bar, encrypted with comKey and
        ' Base64-encoded.
        Return Convert.ToBase64String(cryptor.Encrypt(Encoding.UTF8.GetBytes("L1cK3y0123456789|L1cIV012"), key, iv))
    End Function

    Private Function activate(ByVal code As String) As String
        Using window As New frmActivatePinkie
            window.Show()
            window.txtActivationCode.Text = code
            ' The click shows a modal box, which closeModal closes before returning its caption.
            Return closeModal(Sub() window.btnActivate.PerformClick())
        End Using
    End Function

    <Fact>
    Public Sub ActivateIsEnabledOnlyWithACode()
        Using window As New frmActivatePinkie
            window.Show()
            Assert.False(window.btnActivate.Enabled)
            window.txtActivationCode.Text = "   "
            Assert.False(window.btnActivate.Enabled)
            window.txtActivationCode.Text = "ABCD"
            Assert.True(window.btnActivate.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LicenceServerRefusesAndNothingIsSaved()
        ' The serial is the one HardwareInfo reads on this machine, so the result rests on the web
        ' service's reply.
        Assert.Equal("Activation Failed", activate(makeLicence(File.ReadAllText("/etc/machine-id").Trim)))
        ' A fresh Configuration rereads the file, so an empty licKey means nothing was saved.
        Assert.Equal("", New Configuration().getCryptoKey(Configuration.keyTypes.licKey).Attributes("key").Value)
        Assert.False(Global.My.MyProject.Forms.frmMain.softwareRegistered)
    End Sub

    <Fact>
    Public Sub LicenceForAnotherBoardIsInvalid()
        ' Only the board serial differs from the previous test, and that alone changes the
        ' caption.
        Assert.Equal("Invalid activation code", activate(makeLicence("another board")))
    End Sub

    <Fact>
    Public Sub CodeThatIsNotBase64IsAValidationError()
        Assert.Equal("Validation Error", activate("not a code!"))
    End Sub

    <Fact>
    Public Sub MainWindowShowsTheNews()
        Using window As New frmMain
            window.Show()
            Dim waited As Stopwatch = Stopwatch.StartNew
            ' Pumps messages so the news reply can raise its event, and gives up after ten
            ' seconds.
            While window.lblNews.Text = "" AndAlso waited.ElapsedMilliseconds < 10000
                Application.DoEvents()
            End While
            ' The path climbs four folders from configPath to reach the news file.
            Assert.Equal(File.ReadAllText(Path.Combine(config.configPath, "../../../../stubs/news.txt")), window.lblNews.Text)
        End Using
    End Sub
End Class
