' Handles the search button for the form: when the VIES option is selected and the whole country
' text passes a regex check, it calls CheckForUpdates.
Imports System.Text.RegularExpressions
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class MainForm2
    Inherits System.Windows.Forms.Form

    Private _searchClient As PageDataService = New PageDataService()

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns True only when the first regex match equals the entire combo text. For example,
    ''' "[A-Z]{2}" accepts "DE" but rejects "DEU", because the first match is "DE". An exception,
    ''' such as an invalid pattern, leaves the result False.
    ''' </summary>
    Private Function CountryTextMatches(ByVal sPattern As String) As Boolean
        Dim b_Return As Boolean = False

        Try
            Dim countryText As String = Me._comboCountry.Text
            Dim re As Regex = New Regex(sPattern)
            Dim match As Match = re.Match(countryText)

            If match.Success = True Then
                If match.Value <> countryText Then
                    b_Return = False
                Else
                    b_Return = True
                End If

            Else
                b_Return = False
            End If

        Catch ex As Exception
        End Try

        Return b_Return

    End Function

    ''' <summary>
    ''' Sends the VIES query when VIES is chosen and the country text is a two-letter code.
    ''' </summary>
    Private Sub HandleSearchClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _buttonSearch.Click
        ' The pattern is case-sensitive, so "de" fails and no call is made.
        If _radioVies.Checked AndAlso CountryTextMatches("[A-Z]{2}") Then
            CheckForUpdates()
        End If
    End Sub

End Class
