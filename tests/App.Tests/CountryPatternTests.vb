Imports System.Reflection
Imports Xunit

''' <summary>The rule by which the Search button accepts the country text (MainForm2.CheckPageMatch).</summary>
Public Class CountryPatternTests
    Private Shared Function CheckPageMatch(form As MainForm2, pattern As String) As Boolean
        Dim method As MethodInfo = GetType(MainForm2).GetMethod("CheckPageMatch", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return CBool(method.Invoke(form, New Object() {pattern}))
    End Function

    <Fact>
    Public Sub CountryTextMustMatchThePatternWhole()
        Using form As New MainForm2()
            form.Controls("_comboCountry").Text = "GR"
            Assert.True(CheckPageMatch(form, "[A-Z]{2}"))
            Assert.False(CheckPageMatch(form, "[A-Z"))
            form.Controls("_comboCountry").Text = "GRX"
            Assert.False(CheckPageMatch(form, "[A-Z]{2}"))
        End Using
    End Sub
End Class
