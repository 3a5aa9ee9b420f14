Namespace Pinkie
''' <summary>
''' The program's settings: registration details, crypto keys and the licence file's name, read
''' from the XML file pinkieConfig.xml in configPath and written back by SaveConfiguration.
''' </summary>
Public Class Configuration
    Public Enum keyTypes
        comKey
        licKey
    End Enum

    ' The program's folder, ending in a separator.
    Public configPath As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
    Private Const configFile As String = "pinkieConfig.xml"
    Private configDoc As New XmlDocument

    Public Sub New()
        configDoc.Load(configPath & configFile)
    End Sub

    Public Function getRegDetails(ByVal name As String) As String
        Return configDoc.SelectSingleNode("/configuration/regDetails/" & name).InnerText
    End Function

    Public Sub setRegDetails(ByVal name As String, ByVal value As String)
        configDoc.SelectSingleNode("/configuration/regDetails/" & name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns the key's element, whose attributes key and iv hold the key and its IV.
    ''' </summary>
    Public Function getCryptoKey(ByVal keyType As keyTypes) As XmlNode
        Return configDoc.SelectSingleNode("/configuration/cryptoKeys/" & keyType.ToString)
    End Function

    Public Sub setCryptoKey(ByVal keyType As keyTypes, ByVal key As String, ByVal iv As String)
        Dim keyElement As XmlNode = getCryptoKey(keyType)
        keyElement.Attributes("key").Value = key
        keyElement.Attributes("iv").Value = iv
    End Sub

    Public Function getLicFileName() As String
        Return configDoc.SelectSingleNode("/configuration/licFile").InnerText
    End Function

    Public Sub SaveConfiguration()
        configDoc.Save(configPath & configFile)
    End Sub
End Class
End Namespace
