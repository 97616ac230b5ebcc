Imports System.Reflection
Imports Xunit

''' <summary>The rule by which the Search button accepts the country text (MainForm2.CountryTextMatches).</summary>
Public Class CountryPatternTests
    ''' <summary>
    ''' Reaches the private instance method through reflection, passing the pattern as its only
    ''' argument; the Boolean comes back boxed, hence CBool.
    ''' </summary>
    Private Shared Function CountryTextMatches(form As MainForm2, pattern As String) As Boolean
        Dim method As MethodInfo = GetType(MainForm2).GetMethod("CountryTextMatches", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return CBool(method.Invoke(form, New Object() {pattern}))
    End Function

    <Fact>
    Public Sub CountryTextMustMatchThePatternWhole()
        Using form As New MainForm2()
            form.Controls("_comboCountry").Text = "GR"
            Assert.True(CountryTextMatches(form, "[A-Z]{2}"))
            ' A malformed pattern must be answered with False rather than an exception.
            Assert.False(CountryTextMatches(form, "[A-Z"))
            ' "[A-Z]{2}" matches "GR" but must not match "GRX", so a match has to cover the whole
            ' text.
            form.Controls("_comboCountry").Text = "GRX"
            Assert.False(CountryTextMatches(form, "[A-Z]{2}"))
        End Using
    End Sub
End Class
