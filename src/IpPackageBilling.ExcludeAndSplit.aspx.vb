' Shows or hides rows in six item repeaters on the package billing page, and reloads transaction
' data when the split button is clicked. The exclude handler needs a package name in txtPackname
' before it runs. It then walks each repeater with the same rule, driven by the chkExludedItem
' checkbox and each row's own chkInclude box. Both handlers catch every exception and pass it to
' _genFun.AddToLogFile with the method name and raw request URL, so errors do not reach the user.
Imports System.Web.Services
Imports System.Web.Script.Serialization
Imports System.Web.UI
Imports System.Web.UI.WebControls
Partial Class IP_IpPackageBilling
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' When chkExludedItem is checked, rows whose chkInclude box is ticked get display:none and
    ''' unticked rows are left as they are. When it is unchecked, every row's style is cleared,
    ''' which shows all rows again.
    ''' </summary>
    Protected Sub btnExcludeItem_Click(sender As Object, e As EventArgs) Handles btnExcludeItem.Click
        Try
            ' An empty package name stops the handler with an alert before any row is changed.
            If txtPackname.Value = "" Then
                setalert("Select any package from applied package list")
                Exit Sub
            End If
            Dim itm As Integer
            ' Each repeater item must hold controls with IDs chkInclude and rwSelected. If
            ' FindControl returns Nothing, reading Checked or Attributes throws, the Catch below
            ' logs it, and the remaining repeaters are skipped.
            For itm = 0 To rptBillDetl.Items.Count - 1
                If chkExludedItem.Checked Then
                    If DirectCast(rptBillDetl.Items(itm).FindControl("chkInclude"), HtmlControls.HtmlInputCheckBox).Checked = True Then
                        Dim rptRow = DirectCast(rptBillDetl.Items(itm).FindControl("rwSelected"), HtmlControls.HtmlTableRow)
                        rptRow.Attributes.Add("style", "display:none")
                    End If
                Else

                    ' The style is cleared whatever the row's chkInclude state is, so every row
                    ' hidden earlier becomes visible.
                    Dim rptRow = DirectCast(rptBillDetl.Items(itm).FindControl("rwSelected"), HtmlControls.HtmlTableRow)
                    rptRow.Attributes.Add("style", "")

                End If
            Next
            ' This repeater and the four after it use the same hide and show rule, share the loop
            ' variable itm, and rely on the same two control IDs.
            For itm = 0 To rptRomDetl.Items.Count - 1
                If chkExludedItem.Checked Then
                    If DirectCast(rptRomDetl.Items(itm).FindControl("chkInclude"), HtmlControls.HtmlInputCheckBox).Checked = True Then
                        Dim rptRow = DirectCast(rptRomDetl.Items(itm).FindControl("rwSelected"), HtmlControls.HtmlTableRow)
                        rptRow.Attributes.Add("style", "display:none")
                    End If
                Else

                    Dim rptRow = DirectCast(rptRomDetl.Items(itm).FindControl("rwSelected"), HtmlControls.HtmlTableRow)
                    rptRow.Attributes.Add("style", "")

                End If
            Next
            For itm = 0 To rptSvcDetl.Items.Count - 1
                If chkExludedItem.Checked Then
                    If DirectCast(rptSvcDetl.Items(itm).FindControl("chkInclude"), HtmlControls.HtmlInputCheckBox).Checked = True Then
                        Dim rptRow = DirectCast(rptSvcDetl.Items(itm).FindControl("rwSelected"), HtmlControls.HtmlTableRow)
                        rptRow.Attributes.Add("style", "display:none")
                    End If
                Else

                    Dim rptRow = DirectCast(rptSvcDetl.Items(itm).FindControl("rwSelected"), HtmlControls.HtmlTableRow)
                    rptRow.Attributes.Add("style", "")

                End If
            Next
            For itm = 0 To rptVstDetl.Items.Count - 1
                If chkExludedItem.Checked Then
                    If DirectCast(rptVstDetl.Items(itm).FindControl("chkInclude"), HtmlControls.HtmlInputCheckBox).Checked = True Then
                        Dim rptRow = DirectCast(rptVstDetl.Items(itm).FindControl("rwSelected"), HtmlControls.HtmlTableRow)
                        rptRow.Attributes.Add("style", "display:none")
                    End If
                Else

                    Dim rptRow = DirectCast(rptVstDetl.Items(itm).FindControl("rwSelected"), HtmlControls.HtmlTableRow)
                    rptRow.Attributes.Add("style", "")

                End If
            Next
            For itm = 0 To rptPhbDetl.Items.Count - 1
                If chkExludedItem.Checked Then
                    If DirectCast(rptPhbDetl.Items(itm).FindControl("chkInclude"), HtmlControls.HtmlInputCheckBox).Checked = True Then
                        Dim rptRow = DirectCast(rptPhbDetl.Items(itm).FindControl("rwSelected"), HtmlControls.HtmlTableRow)
                        rptRow.Attributes.Add("style", "display:none")
                    End If
                Else

                    Dim rptRow = DirectCast(rptPhbDetl.Items(itm).FindControl("rwSelected"), HtmlControls.HtmlTableRow)
                    rptRow.Attributes.Add("style", "")

                End If
            Next
            ' This is the last repeater handled. A failure in any earlier loop means it is never
            ' reached, because all six loops share one Try block.
            For itm = 0 To rptSurDetl.Items.Count - 1
                If chkExludedItem.Checked Then
                    If DirectCast(rptSurDetl.Items(itm).FindControl("chkInclude"), HtmlControls.HtmlInputCheckBox).Checked = True Then
                        Dim rptRow = DirectCast(rptSurDetl.Items(itm).FindControl("rwSelected"), HtmlControls.HtmlTableRow)
                        rptRow.Attributes.Add("style", "display:none")
                    End If
                Else

                    Dim rptRow = DirectCast(rptSurDetl.Items(itm).FindControl("rwSelected"), HtmlControls.HtmlTableRow)
                    rptRow.Attributes.Add("style", "")

                End If
            Next
        Catch ex As Exception
            ' The log entry joins the method name, the exception message and the raw URL, and
            ' passes the exception plus two empty strings.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name &
                    " , Exception: " & ex.Message & " Exception Path : " & Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Reloads data through LoadTransactionData with an empty first argument and "Y" as the second.
    ''' How those values change the load is decided inside that method.
    ''' </summary>
    Protected Sub btSplit_Click(sender As Object, e As EventArgs) Handles btSplit.Click
        Try
            LoadTransactionData("", "Y")
        Catch ex As Exception
            ' The error is only logged and not rethrown, so the page still renders with whatever
            ' data it held before.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name &
       " , Exception: " & ex.Message & " Exception Path : " & Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

End Class
