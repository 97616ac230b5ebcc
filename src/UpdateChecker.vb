Imports System.Xml

''' <summary>
''' Reads the SOAP reply of the checkVat service that XmlRequestSender.Send returns. A field is an
''' element of the reply that holds text and no child element; fields keep their document order.
''' </summary>
Public NotInheritable Class UpdateChecker
    Private ReadOnly _names As New ArrayList()
    Private ReadOnly _values As New ArrayList()

    Public Sub New(reply As String)
        Dim document As New XmlDocument()
        document.LoadXml(reply)
        For Each element As XmlElement In document.GetElementsByTagName("*")
            If element.HasChildNodes AndAlso element.SelectSingleNode("*") Is Nothing Then
                _names.Add(element.LocalName)
                _values.Add(element.InnerText)
            End If
        Next
    End Sub

    ''' <summary>The text of the first field with this local name, "" when there is none.</summary>
    Private Function FieldText(localName As String) As String
        Dim index As Integer = _names.IndexOf(localName)
        Return If(index < 0, "", CStr(_values(index)))
    End Function

    ''' <summary>The text of the field at this 1-based position, "" past the last one.</summary>
    Private Function Detail(position As Integer) As String
        Return If(position <= _values.Count, CStr(_values(position - 1)), "")
    End Function

    Public Function get_fingerprining_id() As String
        Return FieldText("faultstring")
    End Function

    Public Function get_encrypted_fingerprining_id() As String
        Return FieldText("faultcode")
    End Function

    Public Function get_license_status() As String
        Return FieldText("valid")
    End Function

    Public Function get_license_detail1() As String
        Return Detail(1)
    End Function

    Public Function get_license_detail2() As String
        Return Detail(2)
    End Function

    Public Function get_license_detail3() As String
        Return Detail(3)
    End Function

    Public Function get_license_detail4() As String
        Return Detail(4)
    End Function

    Public Function get_license_detail5() As String
        Return Detail(5)
    End Function

    Public Function get_license_detail6() As String
        Return Detail(6)
    End Function

    Public Function get_license_detail7() As String
        Return Detail(7)
    End Function

    Public Function get_license_detail8() As String
        Return Detail(8)
    End Function

    ''' <summary>The name of the first field whose text is text, "" when there is none.</summary>
    Public Function get_derived_detail(text As String) As String
        Dim index As Integer = _values.IndexOf(text)
        Return If(index < 0, "", CStr(_names(index)))
    End Function

    Public Function get_item_names() As ArrayList
        Return _names
    End Function

    Public Function get_item_values() As ArrayList
        Return _values
    End Function
End Class
