Option Strict Off
Option Explicit On

''' <summary>
''' Sends a SOAP checkVat request for one VAT number, on behalf of a requester, to the EU VIES
''' service and returns the raw XML reply text. The constructor stores the four codes, and Send
''' passes them to SendRequest. SendRequest builds the envelope, creates the POST request, writes
''' the envelope as the request body and then reads the response. The reply is not parsed here.
''' </summary>
Public NotInheritable Class XmlRequestSender
    Private _countryCode As String
    Private _vatNumber As String
    Private _requesterVatNumber As String
    Private _requesterCountryCode As String

    Public Sub New(countryCode As String, vatNumber As String, requesterVatNumber As String, requesterCountryCode As String)
        _countryCode = countryCode
        _vatNumber = vatNumber
        _requesterVatNumber = requesterVatNumber
        _requesterCountryCode = requesterCountryCode
    End Sub

    Public Function Send() As String
        Return SendRequest(_countryCode, _vatNumber, _requesterVatNumber, _requesterCountryCode)
    End Function

    Private Function SendRequest(countryCode As String, vatNumber As String, requesterVatNumber As String, requesterCountryCode As String) As String
        ' SecurityProtocol is a process-wide static setting, so this affects every later web
        ' request in the application, not only this one.
        Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        Dim envelope As Xml.XmlDocument = CreateEnvelope(countryCode, vatNumber, requesterVatNumber, requesterCountryCode)
        Dim request As Net.HttpWebRequest = CreateWebRequest("http://vies.europa.eu/services/checkVatService", "POST")
        ' The body has to be written before GetResponse, because GetResponse sends the request and
        ' waits for the reply.
        WriteEnvelope(envelope, request)

        'Beantwoorden en resultaat weergeven
        Using response As Net.WebResponse = request.GetResponse
            Using reader = New IO.StreamReader(response.GetResponseStream)
                ' Returns the whole body unparsed. An HTTP error status makes GetResponse throw a
                ' WebException, so no string is returned in that case.
                Return reader.ReadToEnd
            End Using
        End Using
    End Function

    Private Shared Function CreateWebRequest(url As String, method As String) As Net.HttpWebRequest
        Dim request As Net.HttpWebRequest = Net.HttpWebRequest.Create(url)
        ' The override header and the Method property carry the same verb.
        request.Headers.Add("X-HTTP-Method-Override", method)
        request.ContentType = "text/xml; charset=utf-8"
        request.Accept = "text/xml"
        request.Method = method
        Return request
    End Function

    Private Shared Function CreateEnvelope(countryCode As String, vatNumber As String, requesterVatNumber As String, requesterCountryCode As String) As Xml.XmlDocument
        'Bericht samenstellen en opslaan
        Dim envelope = New Xml.XmlDocument
        ' Each value passes through SecurityElement.Escape, which turns characters such as < and &
        ' into entities so they cannot alter the XML structure. The requester country code element
        ' comes before the requester VAT number, which is the reverse of the parameter order.
        envelope.LoadXml(String.Concat(New String() {"<soap-env:Envelope xmlns:soap-env=""http://schemas.xmlsoap.org/soap/envelope/""><soap-env:Body><ns0:checkVat xmlns:ns0=""urn:ec.europa.eu:taxud:vies:services:checkVat:types""><ns0:countryCode>", Security.SecurityElement.Escape(countryCode), "</ns0:countryCode><ns0:vatNumber>", Security.SecurityElement.Escape(vatNumber), "</ns0:vatNumber><ns0:requesterCountryCode>", Security.SecurityElement.Escape(requesterCountryCode), "</ns0:requesterCountryCode><ns0:requesterVatNumber>", Security.SecurityElement.Escape(requesterVatNumber), "</ns0:requesterVatNumber></ns0:checkVat></soap-env:Body></soap-env:Envelope>"}))
        Return envelope
    End Function

    Private Shared Sub WriteEnvelope(envelope As Xml.XmlDocument, request As Net.HttpWebRequest)
        Using requestStream As IO.Stream = request.GetRequestStream
            ' Disposing the stream ends the request body.
            envelope.Save(requestStream)
        End Using
    End Sub
End Class
