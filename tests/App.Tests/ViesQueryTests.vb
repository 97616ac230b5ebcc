Imports Xunit

''' <summary>
''' The VIES query as MainForm2.CheckForUpdates joins it, sent to the VIES stand-in that the test
''' command starts behind http_proxy.
''' </summary>
Public Class ViesQueryTests
    Private Shared Function Query(countryCode As String, vatNumber As String) As UpdateChecker
        Return New UpdateChecker(New XmlRequestSender(countryCode, vatNumber, "099999991", "EL").Send())
    End Function

    <Fact>
    Public Sub RegisteredNumberIsValidWithItsName()
        Dim reply As UpdateChecker = Query("DE", "999999990")
        ' A valid reply carries no Fault, so the faultstring and faultcode lookups both give "".
        Assert.Equal("", reply.get_fingerprining_id())
        Assert.Equal("", reply.get_encrypted_fingerprining_id())
        Assert.Equal("true", reply.get_license_status())
        Assert.Contains("Beispiel Handel GmbH", reply.get_item_values().Cast(Of String)())
        ' Envelope and Body hold child elements, so countryCode is the first field.
        Assert.Equal("DE", reply.get_license_detail1())
        ' The reply has six fields, so position 8 lies past the end.
        Assert.Equal("", reply.get_license_detail8())
        Assert.Equal("name", reply.get_derived_detail("Beispiel Handel GmbH"))
        ' Names and values grow in step, so one index pairs a field's name with its text.
        Assert.Equal(reply.get_item_names().IndexOf("name"), reply.get_item_values().IndexOf("Beispiel Handel GmbH"))
        Assert.Equal(Net.SecurityProtocolType.Tls12, Net.ServicePointManager.SecurityProtocol)
    End Sub

    <Fact>
    Public Sub UnknownNumberIsNotValid()
        Assert.Equal("false", Query("DE", "123456789").get_license_status())
    End Sub

    <Fact>
    Public Sub EmptyNumberIsRefused()
        Dim reply As UpdateChecker = Query("DE", "")
        Assert.Equal("INVALID_INPUT", reply.get_fingerprining_id())
        Assert.Equal("", reply.get_license_status())
    End Sub
End Class
