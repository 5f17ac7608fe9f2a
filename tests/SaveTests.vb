Imports Xunit

''' <summary>Saving the package billing, and clearing the screen.</summary>
Public Class SaveTests
    Public Sub New()
        Seed()
    End Sub

    <Fact>
    Public Sub SavedLinesComeBackAppliedUnderThePackage()
        ' The general ward split at the package's three days, its first part ticked into the package.
        Dim page As PageSession = TransactionTests.ChoosePackage().Post("btSplit", "hidSelRmslno", "1", "hidSelOccupby", "P", "hidSelDays", "3")
        ' The save posts a reason and ticks the first room row into PK1.
        page = page.Post("btSave", "hidReason", "Agreed with insurer", "rptRomDetl$ctl01$chkInclude", "on", "rptRomDetl$ctl01$hidRomPkcode", "PK1")
        Assert.Contains("Data saved successfully.", page.Html)
        ' After the save, the services section shows no rows.
        Assert.Empty(page.RowFields("rptSvcDetl", "hidNet"))
        Assert.Equal("34024.00", page.Value("rptPackage$ctl01$hidAppAmount"))
        ' The split is stored: three occupancy rows, the ward's two parts and the private room.
        Assert.Equal(3L, CLng(Sql("SELECT count(*) FROM room_occupancy")))
        Assert.Equal("Agreed with insurer", CStr(Sql("SELECT ppc_reason FROM patient_package")))

        ' A fresh search and package choice show what was saved: coloured rows and ticks for the
        ' lines now under the package.
        page = TransactionTests.ChoosePackage()
        Assert.Equal({"Y", "Y", "N", "N", "N"}, TransactionTests.Column(page, "rptSvcDetl", "hidColor"))
        Assert.Equal({True, True, False, False, False}, TransactionTests.Included(page, "rptSvcDetl"))
        Assert.Equal({"Y", "N", "N"}, TransactionTests.Column(page, "rptRomDetl", "hidColor"))
        ' The split amounts come back as they were before the save.
        Assert.Equal({"3000.000", "1000.000", "6000.000"}, TransactionTests.Column(page, "rptRomDetl", "hidNet"))
    End Sub

    <Fact>
    Public Sub SaveWithoutAPackageOnlyWarns()
        ' The patient is searched but no package is chosen before saving.
        Dim page As PageSession = New PageSession().Open().Post("btnPatientSearch", "txtPatientID", "P1001").Post("btSave", "hidReason", "x")
        Assert.Contains("Select any package from applied package list", page.Html)
        ' The warning is all that happens: no bill line gets tied to PK1.
        Assert.Equal(0L, CLng(Sql("SELECT count(*) FROM bill_line WHERE pk_code = 'PK1'")))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheScreen()
        ' Clear is posted after a full package load, so every section has something to empty.
        Dim page As PageSession = TransactionTests.ChoosePackage().Post("btClear")
        Assert.Equal("", page.Value("txtName"))
        Assert.Equal("", page.Value("txtPackname"))
        Assert.Empty(page.RowFields("rptPackage", "hidPkcode"))
        Assert.Empty(page.RowFields("rptRomDetl", "hidNet"))
    End Sub
End Class
