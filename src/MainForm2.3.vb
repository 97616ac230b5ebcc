' Asks a remote service about the licence for the account typed into the form and shows the
' answer. CheckForUpdates sets TLS 1.2, sends a request built from the form's fields, and wraps
' the reply in UpdateChecker, whose getters it then reads in order. Fingerprint, encrypted
' fingerprint and licence status work as gates: an unexpected value shows a message box and ends
' the method. Only when all three pass are the licence details and item name/value pairs joined
' into one text for _resultBox.
Imports System.Net

Partial Public Class MainForm2
    Inherits Form

    Private Sub CheckForUpdates()
        Try
            ' If setting the protocol throws, the user is told to check the connection and no
            ' request is sent.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Catch ex As Exception
            Dim result As DialogResult = MessageBox.Show("Error Due To Internet Connection , Check Your internet Connection And Try Again", "Internet Connection ", MessageBoxButtons.OK, MessageBoxIcon.[Error])
            Return
        End Try
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Try
            Dim pc As New XmlRequestSender(_comboCountry.Text, _afmSearchBox.Text, _afmUserBox.Text, _comboCountry.Text)
            Dim aut As New UpdateChecker(pc.Send())
            Dim fingerprinting_id As String = aut.get_fingerprining_id()


            ' Any text left after removing every occurrence of resource string 10608 is treated as
            ' an error message, shown as it is, and the method stops.
            If Replace(fingerprinting_id, ResourceStrings.GetString(10608), "") <> "" Then
                Dim answer As DialogResult = MessageBox.Show(fingerprinting_id, ResourceStrings.GetString(11575))
                Return
            End If


            Dim en_fingerprinting_id As String = aut.get_encrypted_fingerprining_id()


            ' The server-problem reply is exempt here, so that reply goes on to the licence status
            ' check instead of stopping at this point.
            If Replace(en_fingerprinting_id, ResourceStrings.GetString(10608), "") <> "We have a problem with our server. Please try again later." And Replace(en_fingerprinting_id, ResourceStrings.GetString(10608), "") <> "" Then
                MessageBox.Show(ResourceStrings.GetString(11643) & _afmUserBox.Text & ResourceStrings.GetString(11674) & en_fingerprinting_id & ResourceStrings.GetString(11753), ResourceStrings.GetString(11758), MessageBoxButtons.OK, MessageBoxIcon.[Error])
                Return

            End If


            Dim license_status As String = aut.get_license_status()


            ' The status passes only if, after the same stripping, it equals resource string 11799
            ' or is empty.
            If Replace(license_status, ResourceStrings.GetString(10608), "") <> ResourceStrings.GetString(11799) And Replace(license_status, ResourceStrings.GetString(10608), "") <> "" Then
                ' The encrypted fingerprint read earlier is reused in this message.
                MessageBox.Show(ResourceStrings.GetString(11643) & _afmUserBox.Text & ResourceStrings.GetString(11674) & en_fingerprinting_id & ResourceStrings.GetString(11753), ResourceStrings.GetString(11820), MessageBoxButtons.OK, MessageBoxIcon.[Error])
                Return

            End If


            Dim license_info As String = ""

            ' In detail 4, one resource string is swapped for another, and the final field is
            ' computed by UpdateChecker from detail 8.
            license_info = ResourceStrings.GetString(11863) & CStr(aut.get_license_detail1()) &
                ResourceStrings.GetString(11978) & CStr(aut.get_license_detail2()) &
                ResourceStrings.GetString(12003) & CStr(aut.get_license_detail3()) &
                ResourceStrings.GetString(12010) & Replace(CStr(aut.get_license_detail4()), ResourceStrings.GetString(12035), ResourceStrings.GetString(10608)) &
                ResourceStrings.GetString(12040) & CStr(aut.get_license_detail5()) &
                ResourceStrings.GetString(12065) & CStr(aut.get_license_detail6()) &
                ResourceStrings.GetString(12090) & CStr(aut.get_license_detail7()) &
                ResourceStrings.GetString(12115) & CStr(aut.get_license_detail8()) &
                ResourceStrings.GetString(12140) & CStr(aut.get_derived_detail(CStr(aut.get_license_detail8())))

            ' Item failures are caught here, so the licence details still reach the result box.
            Try
                Dim item_values As New ArrayList()
                item_values.Clear()
                ' The empty list made above is replaced by the one UpdateChecker returns.
                item_values = aut.get_item_values()
                Dim item_names As New ArrayList()
                item_names.Clear()
                item_names = aut.get_item_names()
                license_info &= ResourceStrings.GetString(12165)
                Dim items_text As String = ""

                ' Each value is read at the same index as its name, so the values list needs at
                ' least as many entries as the names list. For example, two names give name0,
                ' string 12003, value0, string 12268, name1, string 12003, value1.
                For i As Integer = 0 To item_names.Count - 1
                    ' The first pair gets no leading separator.
                    If items_text = "" Then
                        items_text = CStr(item_names(i)) & ResourceStrings.GetString(12003) & CStr(item_values(i))
                    Else
                        items_text = items_text & ResourceStrings.GetString(12268) & CStr(item_names(i)) & ResourceStrings.GetString(12003) & CStr(item_values(i))
                    End If
                Next

                license_info &= items_text
            Catch ex As Exception
            End Try

            ' Any earlier exception skips this line silently, leaving the result box unchanged.
            _resultBox.Text = license_info

        Catch ex As Exception

        End Try

    End Sub

End Class
