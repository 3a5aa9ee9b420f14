' Stand-in for the vendor's web service (licence server and news), which can't be had here.
' A console program on HttpListener at the address that App.config (the first argument) names.
' It reads each SOAP request and answers activateLicense with false, always, and getNews with the
' text of the news file (the second argument), read anew on each request.
Module WebService

    Sub Main(ByVal args() As String)
        Dim settings As New XmlDocument
        settings.Load(args(0))
        Dim url As New Uri(settings.SelectSingleNode("//setting[@name='pinkieWebService']/value").InnerText)
        Dim listener As New HttpListener
        listener.Prefixes.Add(url.GetLeftPart(UriPartial.Authority) & "/")
        listener.Start()
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim request As New XmlDocument
            request.Load(context.Request.InputStream)
            Dim operation As String = request.GetElementsByTagName("Body", "http://schemas.xmlsoap.org/soap/envelope/")(0).FirstChild.LocalName
            Dim result As String = "false"
            If operation = "getNews" Then result = Security.SecurityElement.Escape(File.ReadAllText(args(1)))

            Dim reply As Byte() = Encoding.UTF8.GetBytes(String.Format( _
                "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/"">" & _
                "<soap:Body><{0}Response xmlns=""http://tempuri.org/""><{0}Result>{1}</{0}Result></{0}Response></soap:Body></soap:Envelope>", _
                operation, result))
            context.Response.ContentType = "text/xml; charset=utf-8"
            context.Response.OutputStream.Write(reply, 0, reply.Length)
            context.Response.Close()
        Loop
    End Sub
End Module
