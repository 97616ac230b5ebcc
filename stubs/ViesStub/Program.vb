' Stand-in for the EU VIES checkVat service, which can't be reached here. It answers the SOAP
' checkVat requests that XmlRequestSender sends by looking the number up in its own made-up
' register, register.txt (country|number|name|address, one a line). Runs reach it through Mono's
' proxy setting, http_proxy=http://127.0.0.1:8765; the port is the first argument, 8765 when none.
Imports System.IO
Imports System.Net
Imports System.Security
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml

Module Program
    Sub Main(args As String())
        Dim register As String() = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "register.txt"))
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://*:" & If(args.Length > 0, args(0), "8765") & "/")
        listener.Start()
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim body As String
            Using reader As New StreamReader(context.Request.InputStream)
                body = reader.ReadToEnd()
            End Using
            Dim reply As Byte() = Encoding.UTF8.GetBytes(Answer(body, register))
            context.Response.ContentType = "text/xml; charset=utf-8"
            context.Response.ContentLength64 = reply.Length
            context.Response.OutputStream.Write(reply, 0, reply.Length)
            context.Response.Close()
        Loop
    End Sub

    ''' <summary>The checkVatResponse for the request's country and number, or a Fault for bad input.</summary>
    Function Answer(body As String, register As String()) As String
        Dim request As New XmlDocument()
        request.LoadXml(body)
        Dim country As String = Field(request, "countryCode")
        Dim number As String = Field(request, "vatNumber")
        If Not Regex.IsMatch(country, "^[A-Z]{2}$") OrElse number = "" Then
            Return Envelope("<soap:Fault><faultcode>soap:Server</faultcode><faultstring>INVALID_INPUT</faultstring></soap:Fault>")
        End If
        Dim entry As String() = {country, number, "---", "---"}
        Dim valid As String = "false"
        For Each line As String In register
            Dim parts As String() = line.Split("|"c)
            If parts.Length = 4 AndAlso parts(0) = country AndAlso parts(1) = number Then
                entry = parts
                valid = "true"
            End If
        Next
        Return Envelope("<checkVatResponse xmlns=""urn:ec.europa.eu:taxud:vies:services:checkVat:types"">" &
            "<countryCode>" & SecurityElement.Escape(country) & "</countryCode>" &
            "<vatNumber>" & SecurityElement.Escape(number) & "</vatNumber>" &
            "<requestDate>" & Date.Today.ToString("yyyy-MM-dd") & "</requestDate>" &
            "<valid>" & valid & "</valid>" &
            "<name>" & SecurityElement.Escape(entry(2)) & "</name>" &
            "<address>" & SecurityElement.Escape(entry(3)) & "</address></checkVatResponse>")
    End Function

    Function Field(request As XmlDocument, localName As String) As String
        Dim node As XmlNode = request.SelectSingleNode("//*[local-name()='" & localName & "']")
        Return If(node Is Nothing, "", node.InnerText)
    End Function

    Function Envelope(content As String) As String
        Return "<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" & content & "</soap:Body></soap:Envelope>"
    End Function
End Module
