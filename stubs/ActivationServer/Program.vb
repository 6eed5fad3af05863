' Stand-in for the licence vendor's activation web service (the SOAP service that Fenvovo's generated client
' com.softwarekey.secure.activation.ActivationServer calls), which is not reachable here.
' A refusing licence server: it listens on 127.0.0.1 only (port from the first argument, default 8731) and
' answers every ActivateLicense request with an Activation whose ErrorCode is 1 and whose ErrorMessage says
' the activation is refused. It issues no registration codes.

Module Program

    Private Const ServiceNamespace As String = "http://secure.softwarekey.com/solo/webservices/"

    Private ReadOnly Refusal As String =
        "<?xml version=""1.0"" encoding=""utf-8""?>" &
        "<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">" &
        "<soap:Body>" &
        "<ActivateLicenseResponse xmlns=""" & ServiceNamespace & """>" &
        "<ActivateLicenseResult>" &
        "<ErrorCode>1</ErrorCode>" &
        "<ErrorMessage>Activation refused: this licence server accepts no licence.</ErrorMessage>" &
        "<LicenseID>0</LicenseID>" &
        "<Quantity>0</Quantity>" &
        "<RegCode1>0</RegCode1>" &
        "<RegCode2>0</RegCode2>" &
        "<UnlocksLeft>0</UnlocksLeft>" &
        "</ActivateLicenseResult>" &
        "</ActivateLicenseResponse>" &
        "</soap:Body>" &
        "</soap:Envelope>"

    Sub Main(ByVal args() As String)
        Dim port As Integer = 8731
        If args.Length > 0 Then port = Integer.Parse(args(0))
        Dim prefix As String = "http://127.0.0.1:" & port & "/"

        Dim listener As New HttpListener()
        listener.Prefixes.Add(prefix)
        listener.Start()
        Console.WriteLine("Activation server (refusing) listening on " & prefix)

        Dim body As Byte() = Encoding.UTF8.GetBytes(Refusal)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Using reader As New StreamReader(context.Request.InputStream)
                reader.ReadToEnd()
            End Using
            Console.WriteLine("refused " & context.Request.HttpMethod & " " & context.Request.Headers("SOAPAction"))
            context.Response.StatusCode = 200
            context.Response.ContentType = "text/xml; charset=utf-8"
            context.Response.ContentLength64 = body.Length
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Loop
    End Sub

End Module
