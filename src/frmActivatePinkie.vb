Imports System.Xml
Imports System.Text
Imports System.Convert

Namespace Pinkie
Public Class frmActivatePinkie
    Public pinkieWebSvc As New pinkieWeb.pinkieWebService
    Public activationCompleted As Boolean = False

    Private licDoc As New XmlDocument
    Private encoder As New UTF8Encoding
    Private cryptor As Crypto = New Crypto
    Private comKey As String
    Private comIV As String

    Private Sub frmActivatePinkie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Populate the registration details used on the registration pages.
        txtFirstname.Text = frmMain.savedConfig.getRegDetails("firstName")
        txtLastname.Text = frmMain.savedConfig.getRegDetails("lastName")
    End Sub

    Private Sub txtActivationCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtActivationCode.TextChanged
        ' Only enable the activate button if text has been entered into the activation code.
        Dim actvCode As String = txtActivationCode.Text.Trim
        btnActivate.Enabled = actvCode.Length > 0
    End Sub

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Try
            ' Make an attempt to activate the license and enable the software.
            ' Get the communication keys from the configuration class
            Dim keyElement As XmlNode = frmMain.savedConfig.getCryptoKey(Configuration.keyTypes.comKey)
            Dim decBytes, cBytes, lBytes, licMgrBytes, licDecBytes As Byte()
            Dim actCode, licFile, regInfo, regNum, email As String

            licFile = frmMain.savedConfig.getLicFileName
            comKey = keyElement.Attributes("key").Value
            comIV = keyElement.Attributes("iv").Value

            'Decrypt the provided activation code.
            cBytes = Convert.FromBase64String(txtActivationCode.Text.Trim)
            decBytes = cryptor.Decrypt(cBytes, comKey, comIV)
            actCode = encoder.GetString(decBytes)

            ' Determine the license key and IV
            Dim licKey As String = Mid(actCode, 1, 16)
            Dim licIV As String = Mid(actCode, 18, 8)

            ' Read and decrypt the license file using the generic crypto keys,
            ' then load the decrypted version into a memory structure.
            licMgrBytes = cryptor.ReadFileToByteArray(frmMain.savedConfig.configPath & licFile)
            licMgrBytes = cryptor.Decrypt(licMgrBytes, comKey, comIV)

            ' Load the decrypted xml file.
            licDoc = getSoftwareLicense(frmMain.savedConfig.configPath & licFile)

            ' Decrypt the registration key with the retrieved license key and IV
            Dim regKey As String = licDoc.SelectSingleNode("/licenseDetails/regInfo").InnerXml
            licDecBytes = Convert.FromBase64String(regKey)
            licDecBytes = cryptor.Decrypt(licDecBytes, licKey, licIV)

            ' Save the registration key to memory after decrypting it.
            licDoc.SelectSingleNode("/licenseDetails/regInfo").InnerXml = _
                encoder.GetString(licDecBytes)

            ' Validate the board serial on the license to the serial on the machine
            ' to confirm they are the sme.
            If getBoardSerial = getRegInfoAttributeValue("hardwareKeys/key[@type='B']", _
                "value") Then
                ' Retrieve the registration related details then encrypt them
                ' into a base64 string for sending to the activation process.
                Dim actString, actData, licData As String
                Dim actBytes() As Byte

                regNum = getRegInfoDetail("regNumber")
                email = getRegInfoDetail("email")

                actData = String.Format("<act><n>{0}</n><e>{1}</e></act>", regNum, email)
                actBytes = cryptor.Encrypt(encoder.GetBytes(actData), comKey, comIV)
                actString = ToBase64String(actBytes)

                ' Submit the information and wait for the response
                activationCompleted = pinkieWebSvc.activateLicense( _
                    My.Application.Info.Version.ToString, actString)

                If activationCompleted Then
                    ' Display the appropriate message and close, 
                    ' and start saving the registration details
                    MsgBox("Congratulations!" & vbCrLf & _
                        "Your copy of Pinkie has been successfully activated.", _
                        MsgBoxStyle.Information, "Software Activated")

                    ' If successful, update the registration keys.
                    frmMain.savedConfig.setCryptoKey(Configuration.keyTypes.licKey, licKey, licIV)

                    ' Update the last update to today.
                    frmMain.savedConfig.setRegDetails("dateLastChecked", CStr(Date.Today))

                    ' Save the configuration.
                    frmMain.savedConfig.SaveConfiguration()

                    ' Set the software to reregister and close
                    frmMain.softwareRegistered = activationCompleted
                    Me.Close()
                Else
                    MsgBox("Unable to activate the software license at this time." & _
                        vbCrLf & "Please try again later.", _
                        MsgBoxStyle.Exclamation, "Activation Failed")
                End If
            Else
                MsgBox("Unable to validate activation code.  " & _
                    "Please check it and try again.", MsgBoxStyle.Exclamation, _
                    "Invalid activation code")
            End If
        Catch ex As Exception
            MsgBox("Error encountered while validating activation code." & vbCrLf & _
                    ex.Message, MsgBoxStyle.Critical, "Validation Error")
        End Try

    End Sub

    Private Function getSoftwareLicense(ByVal licenseFilepath) As XmlDocument
        Dim xDoc As New XmlDocument
        Dim licBytes, licDecBytes As Byte()

        licBytes = cryptor.ReadFileToByteArray(CStr(licenseFilepath))
        licDecBytes = cryptor.Decrypt(licBytes, comKey, comIV)
        xDoc.LoadXml(encoder.GetString(licDecBytes))

        Return xDoc
    End Function

    Private Function getRegInfoDetail(ByVal key As String) As String
        ' returns the designated registration information detail from the 
        ' memory structure containing the license information
        Return licDoc.SelectSingleNode("/licenseDetails/regInfo/" & key).InnerXml
    End Function

    Private Function getRegInfoAttributeValue(ByVal key As String, ByVal attrib As String) As String
        ' returns the designated registration information detail from the 
        ' memory structure containing the license information
        Dim regNode As XmlNode
        regNode = licDoc.SelectSingleNode("/licenseDetails/regInfo/" & key)
        Return regNode.Attributes(attrib).Value
    End Function

    Private Function getBoardSerial() As String
        Dim myHWId As New HardwareInfo
        Dim boardSerial As String = CStr(myHWId.getBoardSerials()(0))
        myHWId = Nothing
        Return boardSerial
    End Function

End Class
End Namespace
