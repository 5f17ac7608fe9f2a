Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

Partial Class IP_IpPackageBilling
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Looks up the status message for the patient number and reads only the first row's DESCR. A
    ''' non-empty message shows a warning, clears the patient number and the page through ClearData,
    ''' and returns False. No rows or an empty DESCR returns True. If the lookup throws, the error
    ''' is logged and False is returned, the same result as a blocked patient but with no warning
    ''' and nothing cleared.
    ''' </summary>
    Private Function CheckBlockPatient(PatientNo As String) As Boolean
        Dim objMRDPatientLinkingBLL As MRDPatientLinkingBLL
        Dim objPatientStatuses As DataTable

        objMRDPatientLinkingBLL = New MRDPatientLinkingBLL()
        Dim errormsg As String = ""
        Try
            objPatientStatuses = objMRDPatientLinkingBLL.CheckPatientMessage(PatientNo)
            If objPatientStatuses.Rows.Count > 0 Then
                ' ToString turns a null DESCR into an empty string, so a row with no description
                ' counts as no block.
                errormsg = objPatientStatuses.Rows(0).Item("DESCR").ToString()

                If errormsg <> "" Then
                    ' The description is JavaScript-string-encoded before it is placed between the
                    ' quotes of the ShowError call, so a quote or line break in the text cannot
                    ' end the string early.
                    _genFun.RunScript(Me, "ShowError('Warning() ','" & HttpUtility.JavaScriptStringEncode(errormsg) & "');", False)
                    ' ClearData blanks txtPatientID again, but this line keeps the empty ID even
                    ' if ClearData fails partway and only logs the error.
                    txtPatientID.Value = ""
                    txtPatientID.Focus()
                    ClearData()
                    Return False
                End If

                Return True
            End If
            ' No rows from the lookup means the patient has no message and may proceed.
            Return True
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message() & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl(), ex, "", "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resets the patient and package header fields and empties rptPackage. Unlike btClear_Click,
    ''' it leaves the six detail repeaters, txtAmount, txtStdate, the hidden totals and the
    ''' insurance fields as they were, so old detail rows can still show after it runs.
    ''' </summary>
    Sub ClearData()
        Try

            txtPatientID.Value = ""
            txtPackname.Value = ""
            txtAddress1.Value = ""
            txtAddress2.Value = ""
            txtAddress3.Value = ""
            txtAddress4.Value = ""
            txtName.Value = ""
            txtAdmissionDate.Value = ""
            txtAge.Value = ""
            txtBed.Value = ""
            txtDocAdmitted.Value = ""
            txtEndDate.Value = ""
            txtIpno.Value = ""
            txtDuration.Value = ""
            txtRoomCategory.Value = ""
            txtSalutation.Value = ""
            hidIpno.Value = ""
            hidPkcode.Value = ""
            txtAppAmount.Value = ""
            ' Binding Nothing renders the repeater with no items, so the applied-package list is
            ' removed from the page.
            rptPackage.DataSource = Nothing
            rptPackage.DataBind()
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message() & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl(), ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Needs a selected package, shown by a non-empty txtPackname. It passes hidDetcode.Value and
    ''' an empty string to LoadTransactionData.
    ''' </summary>
    Protected Sub btnGetDetails_Click(sender As Object, e As System.EventArgs) Handles btnGetDetails.Click
        Try

            If txtPackname.Value = "" Then
                setalert("Select any package from applied package list")
                Return
            End If
            ' hidDetcode comes from the browser's postback, so it holds whatever the client last
            ' wrote there.
            LoadTransactionData(hidDetcode.Value, "")
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message() & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl(), ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike btnGetDetails_Click, this does not check txtPackname and passes empty strings for
    ''' both arguments to LoadTransactionData.
    ''' </summary>
    Protected Sub btnGetPackDetl_Click(sender As Object, e As EventArgs) Handles btnGetPackDetl.Click
        Try

            LoadTransactionData("", "")
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message() & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl(), ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Registers a ShowError script with the title Warning. It returns True in every case, so
    ''' callers need not read the result.
    ''' </summary>
    Function setalert(ByVal msg As String) As Boolean
        _genFun.RunScript(Me, "ShowError('Warning','" & msg & "')", True)
        Return True
    End Function

    ''' <summary>
    ''' Reads every row of the six detail repeaters into one list of PatientPackageBillDto, each
    ''' tagged with a Transtype of ROM, SVC, VST, BIL, PHB or SUR. It then saves the list in a
    ''' single SavePatientPackageBillDetails call. Only the exact string "True" counts as success;
    ''' that clears the package fields and detail grids and rebinds the package list.
    ''' </summary>
    Protected Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        Try
            ' The same package-selected check as btnGetDetails_Click, so nothing is collected or
            ' saved without a package.
            If txtPackname.Value = "" Then
                setalert("Select any package from applied package list")

                Return
            End If
            Dim ObjBillListDto As New List(Of PatientPackageBillDto)
            Dim ObjBillDto As PatientPackageBillDto
            ' Both values are read from hidden inputs, so they are the values the browser posted
            ' back with this request.
            Dim IpNo As String = hidIpno.Value, ReasonCode As String = hidReason.Value
            ' FormatNumber rounds to decCount decimals with digit grouping off, and the text is
            ' converted back to Double. With decCount 2, "1234.567" becomes 1234.57. A non-numeric
            ' or empty value throws here and ends in the Catch block's Failed to Save.
            Dim TotalPkgAmount As Double = FormatNumber(hidTotAmount.Value, decCount, , , TriState.False)
            Dim objIPDischargeBLL As IPDischargeBLL
            Dim DischargeType As String
            Dim objDisBill As IpDischargeBillBLL
            Dim Status As String
            objIPDischargeBLL = New IPDischargeBLL
            ' An empty result from CheckDischarge is treated below as not yet discharged.
            DischargeType = objIPDischargeBLL.CheckDischarge(IpNo)

            ' Every room row is sent with no include check, along with its occupancy and release
            ' dates.
            For Itm As Integer = 0 To rptRomDetl.Items.Count - 1
                ObjBillDto = New PatientPackageBillDto
                Dim Addrow As String = CType(rptRomDetl.Items(Itm).FindControl("hidAddrow"), HtmlInputHidden).Value
                Dim BillSlno As String = CType(rptRomDetl.Items(Itm).FindControl("hidRmslno"), HtmlInputHidden).Value
                Dim Occupy As String = CType(rptRomDetl.Items(Itm).FindControl("hidOccupy"), HtmlInputHidden).Value
                Dim RomPkcode As String = CType(rptRomDetl.Items(Itm).FindControl("hidRomPkcode"), HtmlInputHidden).Value
                Dim Occupdate As String = CType(rptRomDetl.Items(Itm).FindControl("hidOccupdate"), HtmlInputHidden).Value
                Dim DateoccupDT As Date
                Dim RmcSplit As String = CType(rptRomDetl.Items(Itm).FindControl("hidSplit"), HtmlInputHidden).Value
                ' The hidden date text must match the 12-hour pattern dd/MM/yyyy hh:mm:ss tt, with
                ' AM or PM, to be read as a date.
                _genFun.ConvertToDate(Occupdate, DateoccupDT, "dd/MM/yyyy hh:mm:ss tt")
                Dim ReleaseDate As String = CType(rptRomDetl.Items(Itm).FindControl("hidReleasedate"), HtmlInputHidden).Value
                Dim DateRelDt As Date
                _genFun.ConvertToDate(ReleaseDate, DateRelDt, "dd/MM/yyyy hh:mm:ss tt")
                Dim ReleaseType As String = CType(rptRomDetl.Items(Itm).FindControl("hidReleasetype"), HtmlInputHidden).Value
                ObjBillDto.Billslno = BillSlno
                ObjBillDto.Occupby = Occupy
                ObjBillDto.Pkcode = RomPkcode
                ObjBillDto.Ipno = IpNo
                ObjBillDto.OccupDate = DateoccupDT
                ' Before discharge, the last room row gets no release date, so it goes to the save
                ' as still occupied. For example, with three room rows and an empty DischargeType,
                ' rows 0 and 1 carry their release dates and row 2 carries Nothing. After
                ' discharge, every row keeps its release date.
                If DischargeType = "" And Itm = rptRomDetl.Items.Count - 1 Then
                    ObjBillDto.ReleaseDate = Nothing
                Else
                    ObjBillDto.ReleaseDate = DateRelDt
                End If
                ObjBillDto.ReleaseType = ReleaseType
                ObjBillDto.Transtype = "ROM"
                ' Only ROM rows carry the hospital code from the session.
                ObjBillDto.MultiHospitalCode = Session("HoCode")
                ObjBillDto.Addrow = Addrow
                ObjBillDto.Rmc_Split = RmcSplit
                ObjBillListDto.Add(ObjBillDto)

            Next


            ' Every service row is sent. The include box only sets Pkc_Status to Y or N, so
            ' unchecked services still reach the save marked N.
            For Itm As Integer = 0 To rptSvcDetl.Items.Count - 1
                ObjBillDto = New PatientPackageBillDto
                Dim Billslno As String = CType(rptSvcDetl.Items(Itm).FindControl("hidBillslno"), HtmlInputHidden).Value
                Dim Itemcode As String = CType(rptSvcDetl.Items(Itm).FindControl("hidItemcode"), HtmlInputHidden).Value
                Dim SvcPkcode As String = CType(rptSvcDetl.Items(Itm).FindControl("hidSvcPkcode"), HtmlInputHidden).Value
                ObjBillDto.Billslno = Billslno
                ObjBillDto.Itemcode = Itemcode
                ObjBillDto.Pkcode = SvcPkcode
                ObjBillDto.Ipno = IpNo
                ObjBillDto.Transtype = "SVC"
                If CType(rptSvcDetl.Items(Itm).FindControl("chkInclude"), HtmlInputCheckBox).Checked = True Then
                    ObjBillDto.Pkc_Status = "Y"
                Else
                    ObjBillDto.Pkc_Status = "N"
                End If
                ObjBillListDto.Add(ObjBillDto)

            Next

            ' Visit rows differ: only checked rows are added, always with Y, so an unchecked visit
            ' does not appear in the list at all.
            For Itm As Integer = 0 To rptVstDetl.Items.Count - 1

                If CType(rptVstDetl.Items(Itm).FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                    ObjBillDto = New PatientPackageBillDto
                    Dim Billslno As String = CType(rptVstDetl.Items(Itm).FindControl("hidBillslno"), HtmlInputHidden).Value
                    Dim VstPkcode As String = CType(rptVstDetl.Items(Itm).FindControl("hidVstPkcode"), HtmlInputHidden).Value
                    ObjBillDto.Billslno = Billslno
                    ObjBillDto.Pkcode = VstPkcode
                    ObjBillDto.Ipno = IpNo
                    ObjBillDto.Transtype = "VST"
                    ObjBillDto.Pkc_Status = "Y"
                    ObjBillListDto.Add(ObjBillDto)
                End If


            Next

            ' Bill rows follow the service rule and also send Billcnt as posted. Every row is
            ' sent, and the checkbox chooses Y or N.
            For Itm As Integer = 0 To rptBillDetl.Items.Count - 1
                ObjBillDto = New PatientPackageBillDto
                Dim Billslno As String = CType(rptBillDetl.Items(Itm).FindControl("hidBillslno"), HtmlInputHidden).Value
                Dim Itemcode As String = CType(rptBillDetl.Items(Itm).FindControl("hidItemcode"), HtmlInputHidden).Value
                Dim Billcnt As String = CType(rptBillDetl.Items(Itm).FindControl("hidBillcnt"), HtmlInputHidden).Value
                Dim BillPkcode As String = CType(rptBillDetl.Items(Itm).FindControl("hidBillPkcode"), HtmlInputHidden).Value
                ObjBillDto.Billslno = Billslno
                ObjBillDto.Pkcode = BillPkcode
                ObjBillDto.Itemcode = Itemcode
                ObjBillDto.Billcnt = Billcnt
                ObjBillDto.Ipno = IpNo
                ObjBillDto.Transtype = "BIL"

                If CType(rptBillDetl.Items(Itm).FindControl("chkInclude"), HtmlInputCheckBox).Checked = True Then
                    ObjBillDto.Pkc_Status = "Y"
                Else
                    ObjBillDto.Pkc_Status = "N"
                End If
                ObjBillListDto.Add(ObjBillDto)
            Next

            ' Pharmacy rows also carry document type, Itcslno and Itcdocno. Every row is sent with
            ' Y or N from its checkbox.
            For Itm As Integer = 0 To rptPhbDetl.Items.Count - 1
                ObjBillDto = New PatientPackageBillDto
                Dim Billslno As String = CType(rptPhbDetl.Items(Itm).FindControl("hidBillslno"), HtmlInputHidden).Value
                Dim Doctype As String = CType(rptPhbDetl.Items(Itm).FindControl("hidDoctype"), HtmlInputHidden).Value
                Dim Itcslno As String = CType(rptPhbDetl.Items(Itm).FindControl("hidItcslno"), HtmlInputHidden).Value
                Dim Itcdocno As String = CType(rptPhbDetl.Items(Itm).FindControl("hidItcdocno"), HtmlInputHidden).Value
                Dim Itemcode As String = CType(rptPhbDetl.Items(Itm).FindControl("hidItemcode"), HtmlInputHidden).Value
                Dim PhbPkcode As String = CType(rptPhbDetl.Items(Itm).FindControl("hidPhbPkcode"), HtmlInputHidden).Value
                ObjBillDto.Billslno = Billslno
                ObjBillDto.Pkcode = PhbPkcode
                ObjBillDto.Itemcode = Itemcode
                ObjBillDto.Doctype = Doctype
                ObjBillDto.Itcslno = Itcslno
                ObjBillDto.Itcdocno = Itcdocno
                ObjBillDto.Ipno = IpNo

                ObjBillDto.Transtype = "PHB"
                If CType(rptPhbDetl.Items(Itm).FindControl("chkInclude"), HtmlInputCheckBox).Checked = True Then
                    ObjBillDto.Pkc_Status = "Y"
                Else
                    ObjBillDto.Pkc_Status = "N"
                End If
                ObjBillListDto.Add(ObjBillDto)
            Next

            ' Surgery rows follow the visit rule: only checked rows are sent, each with Y.
            For Itm As Integer = 0 To rptSurDetl.Items.Count - 1

                If CType(rptSurDetl.Items(Itm).FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                    ObjBillDto = New PatientPackageBillDto
                    Dim Billslno As String = CType(rptSurDetl.Items(Itm).FindControl("hidBillslno"), HtmlInputHidden).Value
                    Dim SurPkcode As String = CType(rptSurDetl.Items(Itm).FindControl("hidSurPkcode"), HtmlInputHidden).Value
                    ObjBillDto.Billslno = Billslno
                    ObjBillDto.Pkcode = SurPkcode
                    ObjBillDto.Ipno = IpNo
                    ObjBillDto.Transtype = "SUR"
                    ObjBillDto.Pkc_Status = "Y"
                    ObjBillListDto.Add(ObjBillDto)

                End If

            Next

            objDisBill = New IpDischargeBillBLL
            ' All collected rows go in one call with the reason, package code, rounded total, IP
            ' number and amount. Its result is text that is compared with "True" rather than a
            ' Boolean.
            Status = objDisBill.SavePatientPackageBillDetails(ObjBillListDto, ReasonCode, hidPkcode.Value, TotalPkgAmount, hidIpno.Value, txtAmount.Value)

            ' On success the package selection, amounts and all six grids are cleared and their
            ' totals hidden. The patient name, address and IP number stay, so the same admission
            ' can take another package. BindPackage then reloads the package list.
            If Status = "True" Then
                _genFun.RunScript(Me, "ShowError('Info','Data saved successfully.');", True)
                txtPackname.Value = ""
                hidPkcode.Value = ""
                txtAmount.Value = ""
                txtStdate.Value = ""
                txtEndDate.Value = ""
                hidTotAmount.Value = ""
                hidTotAppamount.Value = ""
                txtDuration.Value = ""
                txtAppAmount.Value = ""

                rptSurDetl.DataSource = Nothing
                rptSurDetl.DataBind()

                rptPhbDetl.DataSource = Nothing
                rptPhbDetl.DataBind()

                rptBillDetl.DataSource = Nothing
                rptBillDetl.DataBind()

                rptVstDetl.DataSource = Nothing
                rptVstDetl.DataBind()

                rptSvcDetl.DataSource = Nothing
                rptSvcDetl.DataBind()

                rptRomDetl.DataSource = Nothing
                rptRomDetl.DataBind()
                ' Only the BillTot blocks are hidden here. btClear_Click also hides the BillMain
                ' sections and the info divs.
                BillTotRom.Style.Add("display", "none")
                BillTotSvc.Style.Add("display", "none")
                BillTotVst.Style.Add("display", "none")
                BillTotBill.Style.Add("display", "none")
                BillTotPhb.Style.Add("display", "none")
                BillTotSur.Style.Add("display", "none")

                BindPackage()
            Else
                _genFun.RunScript(Me, "ShowError('Warning','Failed to Save');", True)
            End If

        Catch ex As Exception
            ' A failure while reading the grids or saving gives the same Failed to Save message as
            ' a non-True status, with the details only in the log.
            _genFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message() & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl(), ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','Failed to Save');", True)
        End Try
    End Sub

    ''' <summary>
    ''' Runs for each data row; header and footer rows are skipped by the item-type check. A
    ''' hidColor of Y gives the row a pink, bold style. When chkExludedItem is checked, rows whose
    ''' include box is ticked get display:none, leaving only excluded items visible. Hidden rows are
    ''' still in Items and still post back, so btSave_Click reads and saves them too.
    ''' </summary>
    Protected Sub rptBillDetl_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptBillDetl.ItemDataBound
        ' Or evaluates both comparisons, which is harmless here since each is a plain enum check.
        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then
            If CType(e.Item.FindControl("hidColor"), HtmlInputHidden).Value = "Y" Then
                Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                row.Attributes.Add("style", "background-color:#FDD7E4;font-weight:bold;")
            End If
            If chkExludedItem.Checked Then
                If CType(e.Item.FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                    Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                    row.Attributes.Add("style", "display:none")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same highlight and hide-included rule as rptBillDetl_ItemDataBound, applied to pharmacy
    ''' rows.
    ''' </summary>
    Protected Sub rptPhbDetl_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptPhbDetl.ItemDataBound
        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then
            If CType(e.Item.FindControl("hidColor"), HtmlInputHidden).Value = "Y" Then
                Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                row.Attributes.Add("style", "background-color:#FDD7E4;font-weight:bold;")
            End If
            If chkExludedItem.Checked Then
                If CType(e.Item.FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                    Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                    row.Attributes.Add("style", "display:none")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same highlight and hide-included rule, applied to room rows. The include lookup only runs
    ''' while chkExludedItem is checked.
    ''' </summary>
    Protected Sub rptRomDetl_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptRomDetl.ItemDataBound
        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then
            If CType(e.Item.FindControl("hidColor"), HtmlInputHidden).Value = "Y" Then
                Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                row.Attributes.Add("style", "background-color:#FDD7E4;font-weight:bold;")
            End If
            If chkExludedItem.Checked Then
                If CType(e.Item.FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                    Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                    row.Attributes.Add("style", "display:none")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same highlight and hide-included rule, applied to surgery rows.
    ''' </summary>
    Protected Sub rptSurDetl_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptSurDetl.ItemDataBound
        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then
            If CType(e.Item.FindControl("hidColor"), HtmlInputHidden).Value = "Y" Then
                Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                row.Attributes.Add("style", "background-color:#FDD7E4;font-weight:bold;")
            End If
            If chkExludedItem.Checked Then
                If CType(e.Item.FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                    Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                    row.Attributes.Add("style", "display:none")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same highlight and hide-included rule, applied to service rows.
    ''' </summary>
    Protected Sub rptSvcDetl_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptSvcDetl.ItemDataBound
        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then
            If CType(e.Item.FindControl("hidColor"), HtmlInputHidden).Value = "Y" Then
                Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                row.Attributes.Add("style", "background-color:#FDD7E4;font-weight:bold;")
            End If
            If chkExludedItem.Checked Then
                If CType(e.Item.FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                    Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                    row.Attributes.Add("style", "display:none")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same highlight and hide-included rule, applied to visit rows.
    ''' </summary>
    Protected Sub rptVstDetl_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptVstDetl.ItemDataBound
        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then
            If CType(e.Item.FindControl("hidColor"), HtmlInputHidden).Value = "Y" Then
                Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                row.Attributes.Add("style", "background-color:#FDD7E4;font-weight:bold;")
            End If
            If chkExludedItem.Checked Then
                If CType(e.Item.FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                    Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                    row.Attributes.Add("style", "display:none")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A full reset of the page. It clears everything ClearData clears plus the insurance hidden
    ''' fields, amounts, dates and totals. It empties all six detail grids and the package list,
    ''' hides every BillMain, BillTot and info section, and resets hdnMaxView. It does not call
    ''' ClearData, so a field added to one reset must be added to the other by hand.
    ''' </summary>
    Protected Sub btClear_Click(sender As Object, e As EventArgs) Handles btClear.Click
        Try

            txtSalutation.Value = ""
            txtName.Value = ""
            txtAddress1.Value = ""
            txtAddress2.Value = ""
            txtAddress3.Value = ""
            txtAddress4.Value = ""
            txtAge.Value = ""
            txtBed.Value = ""
            txtDocAdmitted.Value = ""
            txtRoomCategory.Value = ""
            txtAdmissionDate.Value = ""
            hidInsslno.Value = ""
            hidCopaybased.Value = ""
            hidIpno.Value = ""
            txtIpno.Value = ""
            txtPatientID.Value = ""
            txtPackname.Value = ""
            hidPkcode.Value = ""
            txtAmount.Value = ""
            txtStdate.Value = ""
            txtEndDate.Value = ""
            hidTotAmount.Value = ""
            hidTotAppamount.Value = ""


            rptSurDetl.DataSource = Nothing
            rptSurDetl.DataBind()

            rptPhbDetl.DataSource = Nothing
            rptPhbDetl.DataBind()

            rptBillDetl.DataSource = Nothing
            rptBillDetl.DataBind()

            rptVstDetl.DataSource = Nothing
            rptVstDetl.DataBind()

            rptSvcDetl.DataSource = Nothing
            rptSvcDetl.DataBind()

            rptRomDetl.DataSource = Nothing
            rptRomDetl.DataBind()

            ' The package list is emptied as well, unlike after a save, because the patient itself
            ' is being cleared.
            rptPackage.DataSource = Nothing
            rptPackage.DataBind()
            txtPatientID.Focus()
            txtAppAmount.Value = ""
            txtDuration.Value = ""
            ' Hiding the section containers keeps empty grid headers from showing after the reset.
            BillMainRom.Style.Add("display", "none")
            BillMainSvc.Style.Add("display", "none")
            BillMainVst.Style.Add("display", "none")
            BillMainBill.Style.Add("display", "none")
            BillMainPhb.Style.Add("display", "none")
            BillMainSur.Style.Add("display", "none")
            BillTotRom.Style.Add("display", "none")
            BillTotSvc.Style.Add("display", "none")
            BillTotVst.Style.Add("display", "none")
            BillTotBill.Style.Add("display", "none")
            BillTotPhb.Style.Add("display", "none")
            BillTotSur.Style.Add("display", "none")
            divSvcInfo.Style.Add("display", "none")
            divBilInfo.Style.Add("display", "none")
            divPhbInfo.Style.Add("display", "none")
            ' hdnMaxView is a hidden input, so this "N" is what the browser sends back on the next
            ' postback.
            hdnMaxView.Value = "N"
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message() & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl(), ex, "", "")
        End Try
    End Sub
End Class
