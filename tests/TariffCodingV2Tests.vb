Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Xunit

Public Class TariffCodingV2Tests
    <Fact>
    Public Sub BillingScreenOpensInsideTheMastersForm()
        Using client As New HttpClient()
            ' A plain GET without a session cookie, as the first request a browser makes.
            Dim answer As HttpResponseMessage = client.GetAsync(BaseUrl & "/TariffCodingV2/ip_IpPackageBilling.aspx").Result
            Dim html As String = answer.Content.ReadAsStringAsync().Result
            Assert.Equal(HttpStatusCode.OK, answer.StatusCode)
            ' The greedy group with Singleline spans from the first form tag to the last closing
            ' tag, so the checks below only pass for markup inside the form.
            Dim form As Match = Regex.Match(html, "<form\b[^>]*>(.*)</form>", RegexOptions.Singleline)
            ' The page's HTML is the failure message, so a missing form shows what came back
            ' instead.
            Assert.True(form.Success, html)
            Assert.Contains("<h2 class=""contenttitle"">Billing</h2>", form.Groups(1).Value)
            ' Both selection dialogs must start hidden inside the form.
            Assert.Contains("<div id=""billpkg-sel-dialog"" style=""display: none"">", form.Groups(1).Value)
            Assert.Contains("<div id=""billpkg-sel-dialogx"" style=""display: none"">", form.Groups(1).Value)
        End Using
    End Sub
End Class
