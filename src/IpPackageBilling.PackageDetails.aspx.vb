' Builds the HTML shown for an inpatient package. For a package code it reads the package's items
' and splits them into one table per item group. When asked, it also shows how much of each item
' has already been billed for an admission and how much is left. GetPackageDetails is the single
' entry point, called as a page web method with a string dictionary of parameters. It walks the
' item rows in order, opens a new table whenever the group name changes, and uses a numeric group
' marker to choose which columns each row fills and which billing code it looks up. The markup and
' a success flag go back in a string dictionary; failures are logged and reported through the same
' flag.
Imports System.Web.Services
Imports System.Web.Script.Serialization
Imports System.Collections.Generic
Imports Cylaza.Mediware.CAS.Domain
Imports System.Data
Imports System.Text
Imports FD_DG_SLNO.CommonTemplateClass
Imports System.Web.UI
Imports System.Web.Security.AntiXss
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Core.OPAppSettings
Imports Cylaza.Mediware.CAS.Core.OPDataGridColAttribsConst
Imports Cylaza.Mediware.CAS.Core.CASAppSettings
Imports System.Web


Partial Class IP_IpPackageBilling
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Reads the keys pkCode, IpNo and ShowBillQty from paramData. Being Shared and marked as a web
    ''' method, it has no page instance state to use and returns everything through the dictionary.
    ''' </summary>
    <WebMethod()>
    Public Shared Function GetPackageDetails(paramData As Dictionary(Of String, String)) As Dictionary(Of String, String)
        ' Response contract: "success" holds "True" with the markup under "Detail", or holds a
        ' message text when no markup is returned.
        Dim dic As New Dictionary(Of String, String)
        ' Collects every group's table in one string, so later groups are appended after earlier
        ' ones in row order.
        Dim sbFR As New StringBuilder
        Dim packDt As DataTable
        Dim itemCode As String

        Dim curGroup As String
        ' prevGroup starts as Nothing, which VB treats as an empty string when comparing strings,
        ' so the first row with a non-empty group name counts as a group change.
        Dim prevGroup As String
        ' groupNo is a String but is assigned the integers 1 to 6 and later compared with
        ' integers, relying on VB's implicit conversion. It keeps its last value until a
        ' recognised group name sets it again, so rows of an unrecognised group are filled with
        ' the previous group's layout and lookup code.
        Dim groupNo As String
        Dim gf As New GenFunction

        ' Serial number for the Sl# column; reset to 1 at each group change and advanced once per
        ' row.
        Dim sno As Integer = 1


        Try

            ' The dictionary indexer throws when pkCode is absent rather than returning Nothing,
            ' so a missing key ends in the Catch branch, not in the else message below.
            If Not IsNothing(paramData("pkCode")) Then
                Dim ipDischargeBillObj As New IpDischargeBillBLL
                ' Rows are used in the order returned. Grouping only compares each row with the
                ' one before it, so rows of one Type must be adjacent, or that group comes out as
                ' several tables.
                packDt = ipDischargeBillObj.GetPackageDataDetails(paramData("pkCode").ToString())

                If packDt.Rows.Count > 0 Then

                    For index = 0 To packDt.Rows.Count - 1

                        ' for checking headers
                        curGroup = packDt.Rows(index)("Type").ToString()

                        ' A change of Type closes the table of the previous group before the next
                        ' header is written, and sno restarts so each table is numbered from 1.
                        If curGroup <> prevGroup Then
                            sbFR.AppendLine("</tbody></table>")
                            sno = 1
                            ' Each group name picks both the column layout and the groupNo branch
                            ' that fills its rows. The two must match column for column.
                            If curGroup = "Room Details" Then
                                ' Room rows carry two descriptions, so this table has one more
                                ' column than the visit, surgery and service tables.
                                sbFR.AppendLine("<table id='tblPack' border='0' cellspacing='0' cellpadding='4' class='CommonTable dataTable' style = 'margin-left: 0px; width:100%;'><thead> ")
                                sbFR.AppendLine("<tr role='row'> <th class='TAL W2'>Sl#</th><th class='TAL W2'>Room Category</th><th class='TAL W2'>Room Type</th>")
                                sbFR.AppendLine("<th class='TAL W2'>No of Days</th>")
                                ' Only the exact text "Y" adds the Billed and Balanced columns;
                                ' each row branch tests the same key, so header and cells stay
                                ' aligned.
                                If paramData("ShowBillQty") = "Y" Then
                                    sbFR.AppendLine("<th class='TAL W2'>Billed Days</th>")
                                    sbFR.AppendLine("<th class='TAL W2'>Balanced Days</th>")
                                End If
                                sbFR.AppendLine("</thead><tbody>")
                                ' colspan 6 matches the full column count with bill columns shown
                                ' (Sl#, category, type, days, billed, balanced). curGroup is
                                ' written unencoded, but here it can only equal the literal just
                                ' compared.
                                sbFR.AppendLine("<tr><td class='TAL W2' colspan='6'>" + curGroup + "</td></tr>")
                                groupNo = 1
                            End If

                            If curGroup = "Visit Details" Then
                                sbFR.AppendLine("<table id='tblPack' border='0' cellspacing='0' cellpadding='4' class='CommonTable dataTable' style = 'margin-left: 0px; width:100%;'><thead> ")
                                sbFR.AppendLine("<tr role='row'> <th class='TAL W2'>Sl#</th><th class='TAL W2'>Visit Type</th>")
                                sbFR.AppendLine("<th class='TAL W2'>No of Visit</th>")
                                If paramData("ShowBillQty") = "Y" Then
                                    sbFR.AppendLine("<th class='TAL W2'>Billed Qty</th>")
                                    sbFR.AppendLine("<th class='TAL W2'>Balanced Qty</th>")
                                End If
                                sbFR.AppendLine("</thead><tbody>")
                                ' colspan 5 covers Sl#, name and quantity plus the two bill
                                ' columns.
                                sbFR.AppendLine("<tr><td class='TAL W2' colspan='5'>" + curGroup + "</td></tr>")
                                groupNo = 2
                            End If
                            If curGroup = "Surgery Details" Then
                                sbFR.AppendLine("<table id='tblPack' border='0' cellspacing='0' cellpadding='4' class='CommonTable dataTable' style = 'margin-left: 0px; width:100%;'><thead> ")
                                sbFR.AppendLine("<tr role='row'> <th class='TAL W2'>Sl#</th><th class='TAL W2'>Surgery Name</th>")
                                sbFR.AppendLine("<th class='TAL W2'>Qty</th>")
                                If paramData("ShowBillQty") = "Y" Then
                                    sbFR.AppendLine("<th class='TAL W2'>Billed Qty</th>")
                                    sbFR.AppendLine("<th class='TAL W2'>Balanced Qty</th>")
                                End If
                                sbFR.AppendLine("</thead><tbody>")
                                sbFR.AppendLine("<tr><td class='TAL W2' colspan='5'>" + curGroup + "</td></tr>")
                                groupNo = 3
                            End If
                            If curGroup = "Service Details" Then
                                sbFR.AppendLine("<table id='tblPack' border='0' cellspacing='0' cellpadding='4' class='CommonTable dataTable' style = 'margin-left: 0px; width:100%;'><thead> ")
                                sbFR.AppendLine("<tr role='row'> <th class='TAL W2'>Sl#</th><th class='TAL W2'>Procedure Name</th>")
                                sbFR.AppendLine("<th class='TAL W2'>Qty</th>")
                                If paramData("ShowBillQty") = "Y" Then
                                    sbFR.AppendLine("<th class='TAL W2'>Billed Qty</th>")
                                    sbFR.AppendLine("<th class='TAL W2'>Balanced Qty</th>")
                                End If
                                sbFR.AppendLine("</thead><tbody>")
                                sbFR.AppendLine("<tr><td class='TAL W2' colspan='5'>" + curGroup + "</td></tr>")
                                groupNo = 4
                            End If

                            ' Billing Details differs from Service Details only by the extra
                            ' Include column.
                            If curGroup = "Billing Details" Then
                                sbFR.AppendLine("<table id='tblPack' border='0' cellspacing='0' cellpadding='4' class='CommonTable dataTable' style = 'margin-left: 0px; width:100%;'><thead> ")
                                sbFR.AppendLine("<tr role='row'> <th class='TAL W2'>Sl#</th><th class='TAL W2'>Procedure Name</th>")
                                sbFR.AppendLine("<th class='TAL W2'>Qty</th>")
                                sbFR.AppendLine("<th class='TAL W2'>Include</th>")
                                If paramData("ShowBillQty") = "Y" Then
                                    sbFR.AppendLine("<th class='TAL W2'>Billed Qty</th>")
                                    sbFR.AppendLine("<th class='TAL W2'>Balanced Qty</th>")
                                End If
                                sbFR.AppendLine("</thead><tbody>")
                                sbFR.AppendLine("<tr><td class='TAL W2' colspan='6'>" + curGroup + "</td></tr>")
                                groupNo = 5
                            End If

                            If curGroup = "Pharmacy Details" Then
                                sbFR.AppendLine("<table id='tblPack' border='0' cellspacing='0' cellpadding='4' class='CommonTable dataTable' style = 'margin-left: 0px; width:100%;'><thead> ")
                                sbFR.AppendLine("<tr role='row'> <th class='TAL W2'>Sl#</th><th class='TAL W2'>Item Name</th>")
                                sbFR.AppendLine("<th class='TAL W2'>Qty</th><th class='TAL W2'>Loose</th>")
                                sbFR.AppendLine("<th class='TAL W2'>Include</th>")
                                If paramData("ShowBillQty") = "Y" Then
                                    sbFR.AppendLine("<th class='TAL W2'>Billed Qty</th>")
                                    sbFR.AppendLine("<th class='TAL W2'>Balanced Qty</th>")
                                End If
                                sbFR.AppendLine("</thead><tbody>")
                                ' colspan 7 covers Sl#, name, Qty, Loose, Include and the two bill
                                ' columns.
                                sbFR.AppendLine("<tr><td class='TAL W2' colspan='7'>" + curGroup + "</td></tr>")
                                groupNo = 6
                            End If

                        End If
                        ' pd_code identifies the item in the billed-quantity lookup that each
                        ' branch below makes.
                        itemCode = packDt.Rows(index)("pd_code").ToString()

                        '-----------------------room--------------------------------------------------------------------------------------
                        If groupNo = 1 Then

                            Dim roomDt As DataTable
                            Dim roomQty As Integer = 0
                            Dim billedQty As Integer
                            Dim balanceQty As Integer


                            ' A blank Qty leaves the allowance at 0 for this row instead of failing
                            ' on conversion.
                            If packDt.Rows(index)("Qty").ToString() <> "" Then
                                ' Implicit conversion of the cell to Integer. A non-numeric value
                                ' throws, and the whole call falls into the Catch branch,
                                ' discarding the tables built so far.
                                roomQty = packDt.Rows(index)("Qty")
                            End If

                            ' Asks what has been billed against this package item for the
                            ' admission in IpNo; the third argument is the group's code, which
                            ' differs in each branch.
                            roomDt = ipDischargeBillObj.GetPackageBillDetails(paramData("pkCode").ToString(), paramData("IpNo").ToString, "ROM", itemCode)

                            ' Balance rule shared by all branches: with a billed quantity above
                            ' zero, balance is allowed minus billed, floored at 0; otherwise
                            ' billed is 0 and the whole allowance remains. For example, 5 allowed
                            ' with 3 billed shows 3 and 2, while 4 billed against 2 allowed shows
                            ' 4 and 0.
                            If roomDt.Rows.Count > 0 Then
                                ' Only the first returned row is read, so the lookup is expected
                                ' to give one total per item.
                                If roomDt.Rows(0)("Qty") > 0 Then
                                    billedQty = roomDt.Rows(0)("qty")
                                    If roomQty > billedQty Then
                                        balanceQty = roomQty - billedQty
                                    Else
                                        balanceQty = 0
                                    End If

                                Else
                                    billedQty = 0
                                    balanceQty = roomQty

                                End If
                            Else

                                billedQty = 0
                                balanceQty = roomQty

                            End If

                            sbFR.AppendLine("<tr>")

                            sbFR.AppendLine("<td class='TAL W2'>" & sno.ToString() & "</td>")
                            sbFR.AppendLine("<td class='TAL W2'>" & HttpUtility.HtmlEncode(packDt.Rows(index)("Desc1").ToString()) & "</td>")
                            sbFR.AppendLine("<td class='TAL W2'>" & HttpUtility.HtmlEncode(packDt.Rows(index)("Desc2").ToString()) & "</td>")
                            ' Shows the raw Qty text rather than roomQty, so a blank allowance
                            ' displays empty while the balance shows 0.
                            sbFR.AppendLine("<td class='TAL W2'>" & HttpUtility.HtmlEncode(packDt.Rows(index)("Qty").ToString()) & "</td>")

                            ' The bill cells are written under the same test as the header,
                            ' keeping each row's cell count equal to the header's.
                            If paramData("ShowBillQty") = "Y" Then
                                sbFR.AppendLine("<td class='TAL W2'>" & billedQty & "</td>")
                                sbFR.AppendLine("<td class='TAL W2'>" & balanceQty & "</td>")
                            End If
                            sbFR.AppendLine("</tr>")

                        ElseIf groupNo = 2 Or groupNo = 3 Or groupNo = 4 Then

                            ' Visit, surgery and service rows share one layout and one balance
                            ' rule; only the code passed to the lookup changes.
                            Dim vstSurSerDt As DataTable
                            Dim vstQty As Integer = 0
                            Dim billedQty As Integer
                            Dim balanceQty As Integer

                            If packDt.Rows(index)("Qty").ToString() <> "" Then
                                vstQty = packDt.Rows(index)("Qty")
                            End If

                            If groupNo = 2 Then

                                vstSurSerDt = ipDischargeBillObj.GetPackageBillDetails(paramData("pkCode").ToString(), paramData("IpNo").ToString, "VST", itemCode)

                                If vstSurSerDt.Rows.Count > 0 Then
                                    If vstSurSerDt.Rows(0)("Qty") > 0 Then
                                        billedQty = vstSurSerDt.Rows(0)("qty")
                                        If vstQty > billedQty Then
                                            balanceQty = vstQty - billedQty
                                        Else
                                            balanceQty = 0
                                        End If

                                    Else
                                        billedQty = 0
                                        balanceQty = vstQty
                                    End If

                                Else

                                    billedQty = 0
                                    balanceQty = vstQty

                                End If

                            ElseIf groupNo = 3 Then

                                ' Each inner branch declares its own table, but all three set the
                                ' same billedQty and balanceQty written below.
                                Dim vstSurSerDtNew As DataTable

                                vstSurSerDtNew = ipDischargeBillObj.GetPackageBillDetails(paramData("pkCode").ToString(), paramData("IpNo").ToString, "SUR", itemCode)

                                If vstSurSerDtNew.Rows.Count > 0 Then
                                    If vstSurSerDtNew.Rows(0)("Qty") > 0 Then
                                        billedQty = vstSurSerDtNew.Rows(0)("qty")
                                        If vstQty > billedQty Then
                                            balanceQty = vstQty - billedQty
                                        Else
                                            balanceQty = 0
                                        End If

                                    Else
                                        billedQty = 0
                                        balanceQty = vstQty
                                    End If

                                Else

                                    billedQty = 0
                                    balanceQty = vstQty

                                End If

                            Else

                                Dim vstSurSerDtNew As DataTable

                                vstSurSerDtNew = ipDischargeBillObj.GetPackageBillDetails(paramData("pkCode").ToString(), paramData("IpNo").ToString, "SVR", itemCode)

                                If vstSurSerDtNew.Rows.Count > 0 Then
                                    If vstSurSerDtNew.Rows(0)("Qty") > 0 Then
                                        billedQty = vstSurSerDtNew.Rows(0)("qty")
                                        If vstQty > billedQty Then
                                            balanceQty = vstQty - billedQty
                                        Else
                                            balanceQty = 0
                                        End If

                                    Else
                                        billedQty = 0
                                        balanceQty = vstQty
                                    End If

                                Else

                                    billedQty = 0
                                    balanceQty = vstQty

                                End If

                            End If

                            sbFR.AppendLine("<tr>")

                            sbFR.AppendLine("<td class='TAL W2'>" & sno.ToString() & "</td>")
                            sbFR.AppendLine("<td class='TAL W2'>" & HttpUtility.HtmlEncode(packDt.Rows(index)("Desc1").ToString()) & "</td>")
                            ' Three cells plus the optional two, matching the five-column header
                            ' of these groups.
                            sbFR.AppendLine("<td class='TAL W2'>" & HttpUtility.HtmlEncode(packDt.Rows(index)("Qty").ToString()) & "</td>")

                            If paramData("ShowBillQty") = "Y" Then
                                sbFR.AppendLine("<td class='TAL W2'>" & billedQty & "</td>")
                                sbFR.AppendLine("<td class='TAL W2'>" & balanceQty & "</td>")
                            End If
                            sbFR.AppendLine("</tr>")

                        ElseIf groupNo = 5 Then

                            Dim billDt As DataTable
                            Dim billQty As Integer = 0
                            Dim billedQty As Integer
                            Dim balanceQty As Integer


                            If packDt.Rows(index)("Qty").ToString() <> "" Then
                                billQty = packDt.Rows(index)("Qty")
                            End If

                            ' Billing items use the BIL code and follow the same balance rule as
                            ' rooms.
                            billDt = ipDischargeBillObj.GetPackageBillDetails(paramData("pkCode").ToString(), paramData("IpNo").ToString, "BIL", itemCode)

                            If billDt.Rows.Count > 0 Then
                                If billDt.Rows(0)("Qty") > 0 Then
                                    billedQty = billDt.Rows(0)("qty")
                                    If billQty > billedQty Then
                                        balanceQty = billQty - billedQty
                                    Else
                                        balanceQty = 0
                                    End If

                                Else
                                    billedQty = 0
                                    balanceQty = billQty
                                End If

                            Else

                                billedQty = 0
                                balanceQty = billQty

                            End If

                            sbFR.AppendLine("<tr>")

                            sbFR.AppendLine("<td class='TAL W2'>" & sno.ToString() & "</td>")
                            sbFR.AppendLine("<td class='TAL W2'>" & HttpUtility.HtmlEncode(packDt.Rows(index)("Desc1").ToString()) & "</td>")
                            sbFR.AppendLine("<td class='TAL W2'>" & HttpUtility.HtmlEncode(packDt.Rows(index)("Qty").ToString()) & "</td>")
                            ' Any Include value other than exactly "N", including a blank one,
                            ' shows Yes.
                            sbFR.AppendLine("<td class='TAL W2'>" & IIf(packDt.Rows(index)("Include").ToString() <> "N", "Yes", "No") & "</td>")

                            If paramData("ShowBillQty") = "Y" Then
                                sbFR.AppendLine("<td class='TAL W2'>" & billedQty & "</td>")
                                sbFR.AppendLine("<td class='TAL W2'>" & balanceQty & "</td>")
                            End If
                            sbFR.AppendLine("</tr>")

                        ElseIf groupNo = 6 Then

                            Dim phBillDt As DataTable
                            Dim phBillQty As Integer = 0
                            Dim billedQty As Integer
                            Dim balanceQty As Integer

                            If packDt.Rows(index)("Qty").ToString() <> "" Then
                                phBillQty = packDt.Rows(index)("Qty")
                            End If

                            ' Pharmacy items use the PHB code; Loose is only displayed and plays
                            ' no part in the balance.
                            phBillDt = ipDischargeBillObj.GetPackageBillDetails(paramData("pkCode").ToString(), paramData("IpNo").ToString, "PHB", itemCode)

                            If phBillDt.Rows.Count > 0 Then
                                If phBillDt.Rows(0)("Qty") > 0 Then
                                    billedQty = phBillDt.Rows(0)("qty")
                                    If phBillQty > billedQty Then
                                        balanceQty = phBillQty - billedQty
                                    Else
                                        balanceQty = 0
                                    End If

                                Else
                                    billedQty = 0
                                    balanceQty = phBillQty
                                End If

                            Else

                                billedQty = 0
                                balanceQty = phBillQty

                            End If

                            sbFR.AppendLine("<tr>")

                            sbFR.AppendLine("<td class='TAL W2'>" & sno.ToString() & "</td>")
                            sbFR.AppendLine("<td class='TAL W2'>" & HttpUtility.HtmlEncode(packDt.Rows(index)("Desc1").ToString()) & "</td>")
                            sbFR.AppendLine("<td class='TAL W2'>" & HttpUtility.HtmlEncode(packDt.Rows(index)("Qty").ToString()) & "</td>")
                            sbFR.AppendLine("<td class='TAL W2'>" & HttpUtility.HtmlEncode(packDt.Rows(index)("Loose").ToString()) & "</td>")
                            sbFR.AppendLine("<td class='TAL W2'>" & IIf(packDt.Rows(index)("Include").ToString() <> "N", "Yes", "No") & "</td>")

                            If paramData("ShowBillQty") = "Y" Then
                                sbFR.AppendLine("<td class='TAL W2'>" & billedQty & "</td>")
                                sbFR.AppendLine("<td class='TAL W2'>" & balanceQty & "</td>")
                            End If

                            sbFR.AppendLine("</tr>")

                        End If
                        ' Advanced after every row, including a row that matched no branch.
                        sno = sno + 1
                        ' Remembered so the next row can detect a group change.
                        prevGroup = curGroup
                    Next
                    ' Closes the last group's table, which no later group change would close.
                    sbFR.AppendLine("</tbody></table>")

                    ' True is stored as the string "True" because the dictionary holds strings.
                    dic.Add("success", True)
                    dic.Add("Detail", sbFR.ToString())

                Else
                    ' An empty package result returns only a message in success, with no Detail
                    ' key.
                    dic.Add("success", "No pending visit details found..")
                End If

            Else
                ' Reached when pkCode is present but set to Nothing.
                dic.Add("success", "No pending visit details found..")
            End If

            Return dic

        Catch ex As Exception
            ' Any failure, such as a missing key or a bad quantity, reports this message and no
            ' Detail.
            dic.Add("success", "No Doctor details found..")
            ' Logs the method name, message and request URL along with the exception; the response
            ' itself does not carry the exception text.
            gf.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return dic
        End Try
    End Function

End Class
