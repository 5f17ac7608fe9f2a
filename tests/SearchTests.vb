Imports Xunit

''' <summary>Patient search (issue 4): the patient, the admission and the packages applied to it.</summary>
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
    End Sub
End Class
