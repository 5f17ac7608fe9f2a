Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>Package transactions: the six sections laid out against the package.</summary>
Public Class TransactionTests
    Public Sub New()
        Seed()
    End Sub

    ''' <summary>Searches P1001 and chooses its package row as the page's script does.</summary>
    Friend Shared Function ChoosePackage(ParamArray changes() As String) As PageSession
        Dim page As PageSession = New PageSession().Open().Post("btnPatientSearch", "txtPatientID", "P1001")
        Dim row As String = page.RowFields("rptPackage", "hidPkcode")(0).Replace("hidPkcode", "")
        Dim fields As New List(Of String) From {"txtPackname", page.Value(row & "hidPkcdesc"), "hidPkcode", page.Value(row & "hidPkcode"),
            "txtAmount", page.Value(row & "hidAmount"), "hidTotAppamount", page.Value(row & "hidAppAmount"),
            "hidincludemedvalue", page.Value(row & "hidIncludeMedicine"), "hidincludeprocvalue", page.Value(row & "hidIncludeProcedure"),
            "txtStdate", page.Value(row & "hidStdate"), "txtDuration", page.Value(row & "hidDuration"), "txtEndDate", page.Value(row & "hidEndDate")}
        fields.AddRange(changes)
        Return page.Post("btnGetPackDetl", fields.ToArray())
    End Function

    ''' <summary>One field down a section's rows.</summary>
    Friend Shared Function Column(ByVal page As PageSession, ByVal repeater As String, ByVal id As String) As String()
        Return page.RowFields(repeater, id).Select(Function(n) page.Value(n)).ToArray()
    End Function

    ''' <summary>Which of a section's rows are marked as taken into the package.</summary>
    Friend Shared Function Included(ByVal page As PageSession, ByVal repeater As String) As Boolean()
        Return page.RowFields(repeater, "chkInclude").Select(Function(n) page.IsChecked(n)).ToArray()
    End Function

    <Fact>
    Public Sub FullLoadMarksWhatThePackageCoversAndTotalsIt()
        Dim page As PageSession = ChoosePackage()
        ' Services: two X-rays within the package dates, one after them, a blood count outside the package, an eye test of another package.
        Assert.Equal({True, True, False, False, False}, Included(page, "rptSvcDetl"))
        Assert.Equal({True}, Included(page, "rptSurDetl"))
        Assert.Equal({"4000.000", "6000.000"}, Column(page, "rptRomDetl", "hidNet"))
        Assert.Equal("0.000", page.Value("hidTotAppamount"))
        Assert.Equal("31024.000", page.Value("txtAppAmount"))
    End Sub

    <Fact>
    Public Sub SectionReloadKeepsMatchingOn()
        Dim page As PageSession = ChoosePackage().Post("btnGetDetails", "hidDetcode", "SVR")
        Assert.Equal({True, True, False, False, False}, Included(page, "rptSvcDetl"))
        Assert.Equal("1950.000", page.Value("txtSvcNet"))
    End Sub

    <Fact>
    Public Sub SplitsARoomStay()
        ' Four days in the general ward, which the package allows for three: the user splits at three.
        Dim page As PageSession = ChoosePackage().Post("btSplit", "hidSelRmslno", "1", "hidSelOccupby", "P", "hidSelDays", "3")
        Assert.Equal({"3000.000", "1000.000", "6000.000"}, Column(page, "rptRomDetl", "hidNet"))
        Assert.Equal({"E", "N", ""}, Column(page, "rptRomDetl", "hidAddrow"))
        ' Each part takes the 10 % discount of its own days.
        Assert.Equal({"300.000", "100.000", "0.000"}, Column(page, "rptRomDetl", "hidDiscount"))
        ' The private room is outside the package: split by the user's day.
        page = ChoosePackage().Post("btSplit", "hidSelRmslno", "2", "hidSelOccupby", "P", "hidSelDays", "1")
        Assert.Equal({"4000.000", "3000.000", "3000.000"}, Column(page, "rptRomDetl", "hidNet"))
    End Sub

    <Fact>
    Public Sub HalfDayRoomTypeChargesAPartDayAsHalf()
        ' The general ward stay ends four hours into its fifth day.
        Sql("UPDATE room_type SET rtc_calc = 'Y' WHERE rt_code = 'GEN'")
        Sql("UPDATE room_occupancy SET rmd_relesedate = rmd_relesedate + interval '5 hours' WHERE rm_slno = 1")
        Assert.Equal("4500.000", Column(ChoosePackage(), "rptRomDetl", "hidNet")(0))
    End Sub

    <Fact>
    Public Sub QuantitiesAreDrawnFromTheAllowanceWithinItsDates()
        Dim page As PageSession = ChoosePackage()
        ' Ten tablets allowed: two issues of six use them up, the third is outside the package.
        Assert.Equal({True, True, False, False}, Included(page, "rptPhbDetl"))
        Assert.Equal({True, False}, Included(page, "rptBillDetl"))
        ' Two visits allowed: a visit draws its own quantity, whatever the section before it ended on.
        Sql("UPDATE bill_line SET qty = 3 WHERE billno = 'SB3'")
        page = ChoosePackage()
        Assert.False(Included(page, "rptVstDetl")(2))
    End Sub

    <Fact>
    Public Sub MarkingTurnsRoundWhenProceduresOrMedicinesAreExcluded()
        Dim page As PageSession = ChoosePackage("hidincludeprocvalue", "N", "hidincludemedvalue", "N")
        Assert.Equal({False, True}, Included(page, "rptBillDetl"))
        Assert.Equal({False, False, True, False}, Included(page, "rptPhbDetl"))
    End Sub

    <Fact>
    Public Sub RoomDiscountFollowsTheCopayBasis()
        ' 4 days of 1000.000 with 10 % discount and 20 % copay.
        For Each basis In {New With {.Code = "G", .Discount = "400.000"}, New With {.Code = "N", .Discount = "400.000"}, New With {.Code = "D", .Discount = "320.000"}}
            Sql("UPDATE ip_insurance SET ip_coperbasedon = @p0", basis.Code)
            Assert.Equal(basis.Discount, Column(ChoosePackage(), "rptRomDetl", "hidDiscount")(0))
        Next
    End Sub

    <Fact>
    Public Sub LinesOfAnotherPackageStayDisabled()
        Dim page As PageSession = ChoosePackage()
        Assert.Matches("<input\b[^>]*name=""rptSvcDetl\$ctl04\$chkInclude""[^>]*disabled", page.Html)
        Assert.Equal("PK2", page.Value("rptSvcDetl$ctl04$hidSvcPkcode"))
    End Sub

    <Fact>
    Public Sub ExcludedItemsToggleHidesTheIncludedRows()
        Dim page As PageSession = ChoosePackage().Post("btnExcludeItem", "chkExludedItem", "on")
        Dim hidden As Integer = Regex.Matches(page.Html, "<tr\b[^>]*rptSvcDetl[^>]*rwSelected[^>]*display:none").Count
        Assert.Equal(2, hidden)
        page = page.Post("btnExcludeItem", "chkExludedItem", "")
        Assert.Equal(0, Regex.Matches(page.Html, "<tr\b[^>]*display:none").Count)
    End Sub
End Class
