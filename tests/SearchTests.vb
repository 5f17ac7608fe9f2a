Imports Xunit

''' <summary>Patient search: the patient, the admission and the packages applied to it.</summary>
Public Class SearchTests
    Public Sub New()
        Seed()
    End Sub

    Private Shared Function Search(ByVal patientNo As String) As PageSession
        Return New PageSession().Open().Post("btnPatientSearch", "txtPatientID", patientNo)
    End Function

    <Fact>
    Public Sub SearchFillsThePatientAndItsPackages()
        Dim page As PageSession = Search("p1001")
        Assert.Equal("P1001", page.Value("txtPatientID"))
        Assert.Equal("Anil Kumar", page.Value("txtName"))
        Assert.Equal("IP1", page.Value("txtIpno"))
        Assert.Equal("P-201", page.Value("txtBed"))
        Assert.Equal("Dr Rao", page.Value("txtDocAdmitted"))
        Assert.Equal(Date.Today.AddDays(-6).ToString("dd/MM/yyyy"), page.Value("txtAdmissionDate"))
        Assert.Equal("G", page.Value("hidCopaybased"))
        Dim codes As List(Of String) = page.RowFields("rptPackage", "hidPkcode")
        Assert.Single(codes)
        Assert.Equal("PK1", page.Value(codes(0)))
        ' Then a patient marked for a package, with none applied yet and no insurance.
        Sql("UPDATE ip_admission SET pkc_status = 'Y' WHERE ipd_ipno = 'IP3'")
        page = page.Post("btnPatientSearch", "txtPatientID", "P1003")
        Assert.Equal("Chetan Das", page.Value("txtName"))
        Assert.Empty(page.RowFields("rptPackage", "hidPkcode"))
        Assert.Equal("", page.Value("hidCopaybased"))
    End Sub
End Class

''' <summary>The search's checks, in the order the page makes them.</summary>
Public Class SearchCheckTests
    Public Sub New()
        Seed()
    End Sub

    <Theory>
    <InlineData("", "Please enter Patient ID")>
    <InlineData("X999", "No such patient is available")>
    <InlineData("P1002", "ShowError('Warning() ','Records pending with Dr O\u0027Brien');")>
    <InlineData("P1003", "Patient is not marked for Package")>
    <InlineData("P1004", "Patient already billed")>
    <InlineData("P1005", "Patient not discharged")>
    Public Sub EachCheckWarnsAndLoadsNoPatient(ByVal patientNo As String, ByVal warning As String)
        Dim page As PageSession = New PageSession().Open().Post("btnPatientSearch", "txtPatientID", patientNo)
        Assert.Contains(warning, page.Html)
        Assert.Equal("", page.Value("txtName"))
        Assert.Empty(page.RowFields("rptPackage", "hidPkcode"))
    End Sub

    <Fact>
    Public Sub DischargeBillingLoadsABilledStay()
        Sql("INSERT INTO patient_package VALUES ('IP4', 'PK2', current_date - 3, current_date, NULL, 0, NULL)")
        Dim page As PageSession = New PageSession().Open("?CallFrom=DISBILL").Post("btnPatientSearch", "txtPatientID", "P1004")
        Assert.Equal("Divya Rao", page.Value("txtName"))
        Assert.Single(page.RowFields("rptPackage", "hidPkcode"))
    End Sub
End Class

''' <summary>The page method that shows one package's contents with what the stay has billed of it.</summary>
Public Class PackageDetailTests
    Public Sub New()
        Seed()
    End Sub

    <Fact>
    Public Sub ShowsAllowanceBilledAndBalance()
        Sql("UPDATE bill_line SET pk_code = 'PK1', pkc_status = 'Y' WHERE billno = 'SB1'")
        ' A visit billed under the package with quantity 0; the surgery, listed after the visits, has no quantity.
        Sql("UPDATE bill_line SET pk_code = 'PK1', pkc_status = 'Y', qty = 0 WHERE billno = 'VB1'")
        Sql("UPDATE package_detail SET pdn_qty = NULL WHERE pdc_type = 'SUR'")
        Dim body As New Net.Http.StringContent("{""paramData"":{""pkCode"":""PK1"",""IpNo"":""IP1"",""ShowBillQty"":""Y""}}", Text.Encoding.UTF8, "application/json")
        Dim answer As String = New Net.Http.HttpClient().PostAsync(BaseUrl & "/IP/IpPackageBilling.aspx/GetPackageDetails", body).Result.Content.ReadAsStringAsync().Result
        Dim detail As String = Text.Json.JsonDocument.Parse(answer).RootElement.GetProperty("d").GetProperty("Detail").GetString()
        Assert.Contains("<th class='TAL W2'>Billed Qty</th>", detail)
        ' X-Ray Knee: two allowed, one billed under the package, one left.
        Assert.Matches("X-Ray Knee</td>\s*<td class='TAL W2'>2</td>\s*<td class='TAL W2'>1</td>\s*<td class='TAL W2'>1</td>", detail)
        ' Room: three days allowed, none billed yet.
        Assert.Matches("Ward</td>\s*<td class='TAL W2'>3</td>\s*<td class='TAL W2'>0</td>\s*<td class='TAL W2'>3</td>", detail)
        Assert.Matches("Consultation</td>\s*<td class='TAL W2'>2</td>\s*<td class='TAL W2'>0</td>\s*<td class='TAL W2'>2</td>", detail)
        Assert.Matches("Surgery</td>\s*<td class='TAL W2'></td>\s*<td class='TAL W2'>0</td>\s*<td class='TAL W2'>0</td>", detail)
    End Sub
End Class
