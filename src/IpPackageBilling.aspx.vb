' Loads an admitted patient's details onto a page for package billing. On every request, Page_Load
' reads the hospital's decimal count from the first hospital record. On the first request it hides
' the total and section blocks. If a Pt_No request value is present, it also runs the patient
' search. The search clears earlier package and detail data and normalises and validates the
' number, then hands off to LoadPatientInfo. LoadPatientInfo gates on block, admission, billing
' and package status, fills the header fields and finally calls BindPackage. Failures are written
' to the log through _genFun, and warnings are shown by running the page's ShowError script.
Imports Cylaza.Mediware.CAS.Domain

Partial Public Class IP_IpPackageBilling
    Inherits System.Web.UI.Page

    Protected WithEvents txtPatientID As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtSalutation As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtName As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtAddress1 As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtAddress2 As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtAddress3 As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtAddress4 As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtAge As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtDocAdmitted As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtIpno As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidIpno As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidInsslno As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidCopaybased As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidTotAmount As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidDeccount As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtAdmissionDate As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtBed As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtRoomCategory As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtPackname As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidPkcode As System.Web.UI.WebControls.HiddenField
    Protected WithEvents txtAmount As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidTotAppamount As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtStdate As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtEndDate As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents rptPackage As System.Web.UI.WebControls.Repeater
    Protected WithEvents rptRomDetl As System.Web.UI.WebControls.Repeater
    Protected WithEvents BillTotRom As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divSvcInfo As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptSvcDetl As System.Web.UI.WebControls.Repeater
    Protected WithEvents BillTotSvc As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptVstDetl As System.Web.UI.WebControls.Repeater
    Protected WithEvents BillTotVst As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divBilInfo As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptBillDetl As System.Web.UI.WebControls.Repeater
    Protected WithEvents BillTotBill As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divPhbInfo As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptPhbDetl As System.Web.UI.WebControls.Repeater
    Protected WithEvents BillTotPhb As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptSurDetl As System.Web.UI.WebControls.Repeater
    Protected WithEvents BillTotSur As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents btSave As System.Web.UI.WebControls.Button
    Protected WithEvents btnSave As System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents btClear As System.Web.UI.WebControls.Button
    Protected WithEvents btnClose As System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents UpdatePanel1 As System.Web.UI.UpdatePanel
    Protected WithEvents txtreason As System.Web.UI.HtmlControls.HtmlTextArea
    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Set on every request from the hospital record and copied into hidDeccount, so the page
    ''' markup carries the same value.
    ''' </summary>
    Public decCount As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim HosBll As New HospitalBLL
            Dim objCrit As New Cylaza.Mediware.CAS.Core.Criteria
            ' ElementAtOrDefault(0) yields Nothing when no hospital record comes back. The next
            ' line then throws, and the Catch below logs it, skipping the first-request setup.
            Dim HosDto As Cylaza.Mediware.CAS.Core.HospitalDto = HosBll.Retrieve(objCrit).ElementAtOrDefault(0)
            decCount = Convert.ToInt32(HosDto.HospitalDecimal)
            hidDeccount.Value = decCount
            If Not IsPostBack Then
                txtPatientID.Focus()
                ' The six bill-total blocks and three section containers start hidden. This is
                ' only done on the first request, not on postbacks.
                BillTotRom.Style.Add("display", "none")
                BillTotSvc.Style.Add("display", "none")
                BillTotVst.Style.Add("display", "none")
                BillTotBill.Style.Add("display", "none")
                BillTotPhb.Style.Add("display", "none")
                BillTotSur.Style.Add("display", "none")
                divSvcInfo.Style.Add("display", "none")
                divBilInfo.Style.Add("display", "none")
                divPhbInfo.Style.Add("display", "none")
                ' Request looks in the query string, form, cookies and server variables. When
                ' Pt_No is absent it returns Nothing, and VB compares Nothing equal to "", so the
                ' search is skipped.
                If Request("Pt_No") <> "" Then
                    txtPatientID.Value = Request("Pt_No")
                    ' The click handler is called directly with Page_Load's own sender and args,
                    ' so the patient loads without a button press.
                    btnPatientSearch_Click(sender, e)
                End If

            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Resets the package fields and empties every detail repeater before validating. This means a
    ''' previous patient's rows do not remain on screen, even when the new number is rejected.
    ''' </summary>
    Protected Sub btnPatientSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPatientSearch.Click
        txtPackname.Value = ""
        hidPkcode.Value = ""
        txtAmount.Value = ""
        txtStdate.Value = ""
        txtEndDate.Value = ""
        hidTotAmount.Value = ""
        hidTotAppamount.Value = ""
        ' Binding Nothing makes the repeater render no items.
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


        Dim strPtValid As String
        Dim objRegBLL As New RegistrationBLL
        ' With an empty box, only a warning is shown and no lookup is made.
        If txtPatientID.Value = "" Then
            _genFun.RunScript(Me, "ShowError('Warning','Please enter Patient ID');", False)
            txtPatientID.Focus()
            txtPatientID.Value = ""
        Else
            Dim objPtBLL As New PatientBLL
            Dim patNo As String = txtPatientID.Value
            ' The trimmed input is converted and written back to the box. The validity check and
            ' LoadPatientInfo then both work from the converted number.
            patNo = objPtBLL.PatientNumberConvert(patNo.Trim())
            txtPatientID.Value = patNo
            strPtValid = objRegBLL.CheckValidOpNumber(txtPatientID.Value)
            ' CheckValidOpNumber returns a string. Both "False" and "0" count as not found, and
            ' any other value goes on to load the patient.
            If strPtValid = "False" Or strPtValid = "0" Then
                _genFun.RunScript(Me, "ShowError('Warning','No such patient is available');", False)
                txtPatientID.Focus()
                txtPatientID.Value = ""
                ' The rejected number is blanked before ClearData runs.
                ClearData()
            Else
                LoadPatientInfo()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Fills the page from admission data in a fixed order of checks. The checks run in this order:
    ''' block check, in-patient number lookup, admission row present, not yet billed, marked for
    ''' package. Only after all of them pass are the fields filled and packages bound.
    ''' </summary>
    Public Sub LoadPatientInfo()
        Try
            Dim dtPatDetails As DataTable
            Dim objDisBill As New IpDischargeBillBLL
            Dim objBill As New BillingBLL
            Dim patNo As String = txtPatientID.Value
            ' When CheckBlockPatient returns False, the method stops here without filling
            ' anything.
            If Not CheckBlockPatient(patNo) Then Exit Sub
            Dim patstatus As String
            patstatus = objBill.CheckPatientAdmittedStatus(patNo)

            ' The in-patient number is looked up for the session's HoCode and kept in both the
            ' hidden and visible fields. If HoCode is missing from the session, ToString throws
            ' and the Catch shows 'Failed to load patient'.
            hidIpno.Value = objDisBill.FindInPatientNo(patNo, Session("HoCode").ToString())
            txtIpno.Value = hidIpno.Value
            dtPatDetails = objDisBill.GET_IPADMISDATA(hidIpno.Value, Session("HoCode").ToString())
            ' No admission row for the in-patient number leads to the 'Patient not discharged'
            ' warning.
            If dtPatDetails.Rows.Count > 0 Then
                ' A null DMC_SLNO means no bill is recorded yet. A CallFrom of DISBILL lets an
                ' already billed patient through as well.
                If IsDBNull(dtPatDetails.Rows(0)("DMC_SLNO")) Or Request("CallFrom") = "DISBILL" Then
                    'Check Package Status
                    If dtPatDetails.Rows(0)("Pkc_Status") = "N" Then
                        ' Reached when Pkc_Status is "N". The page is cleared and loading stops
                        ' before any header field is filled.
                        _genFun.RunScript(Me, "ShowError('Warning','Patient is not marked for Package');", False)
                        ClearData()
                        txtPatientID.Focus()
                        Exit Sub
                    End If
                    'Check Package Status ends here

                    txtSalutation.Value = dtPatDetails.Rows(0)("Salutn").ToString()
                    ' vbProperCase capitalises each word, so "ABC DEF" is shown as "Abc Def".
                    txtName.Value = StrConv(dtPatDetails.Rows(0)("Ptc_Ptname").ToString(), vbProperCase)
                    txtAddress1.Value = dtPatDetails.Rows(0)("Ptc_Loadd1").ToString()
                    txtAddress2.Value = dtPatDetails.Rows(0)("Ptc_Loadd2").ToString()
                    txtAddress3.Value = dtPatDetails.Rows(0)("Ptc_Loadd3").ToString()
                    txtAddress4.Value = dtPatDetails.Rows(0)("Ptc_Loadd4").ToString()
                    txtAge.Value = dtPatDetails.Rows(0)("Age").ToString()
                    txtBed.Value = dtPatDetails.Rows(0)("Bedno").ToString()
                    txtDocAdmitted.Value = dtPatDetails.Rows(0)("Docname").ToString()
                    txtRoomCategory.Value = dtPatDetails.Rows(0)("Rmcatg").ToString()
                    ' ToString turns a database null into "", leaving the box empty. Any other
                    ' value goes through CDate and is shown as two-digit day, two-digit month and
                    ' four-digit year.
                    If dtPatDetails.Rows(0)("Ipd_Date").ToString() = "" Then
                        txtAdmissionDate.Value = ""
                    Else
                        txtAdmissionDate.Value = _genFun.GetDateString(CDate(dtPatDetails.Rows(0)("Ipd_Date")), "dd/MM/yyyy")
                    End If

                    ' A null Ins_Slno becomes an empty string.
                    hidInsslno.Value = dtPatDetails.Rows(0)("Ins_Slno").ToString()
                    Dim dtCpBased As DataTable
                    dtCpBased = objDisBill.GetPatientInsurance(hidIpno.Value, Session("HoCode").ToString())
                    ' With no insurance row, hidCopaybased is emptied.
                    If dtCpBased.Rows.Count > 0 Then
                        ' IIf evaluates both branches. That is harmless here, because reading the
                        ' column value does not throw on DBNull.
                        hidCopaybased.Value = IIf(IsDBNull(dtCpBased.Rows(0)("Ip_Coperbasedon")), "", dtCpBased.Rows(0)("Ip_Coperbasedon"))
                    Else
                        hidCopaybased.Value = ""
                    End If
                    ' Packages are bound only on this fully validated path, once hidIpno holds the
                    ' patient's in-patient number.
                    BindPackage()
                Else
                    ' DMC_SLNO is set and the call did not come from DISBILL, so the patient is
                    ' treated as billed.
                    _genFun.RunScript(Me, "ShowError('Warning','Patient already billed');", False)
                    ClearData()
                    txtPatientID.Focus()
                End If
            Else
                'Patient Not Discharged
                _genFun.RunScript(Me, "ShowError('Warning','Patient not discharged');", False)
                ClearData()
                txtPatientID.Focus()
            End If

        Catch ex As Exception
            ' Any failure is logged, reported to the user and followed by ClearData, so a partly
            ' filled page is cleared.
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','Failed to load patient');", False)
            ClearData()
        End Try
    End Sub
    ''' <summary>
    ''' Lists the patient's packages in rptPackage, keyed on hidIpno. It must run after
    ''' LoadPatientInfo has set hidIpno.
    ''' </summary>
    Public Sub BindPackage()
        Try

            Dim dtPackDetl As DataTable
            Dim objDisBill As New IpDischargeBillBLL

            ' The three extra arguments are passed as empty strings, with only the in-patient
            ' number as input.
            dtPackDetl = objDisBill.GetPatientPackageDetails(hidIpno.Value, "", "", "")
            If dtPackDetl.Rows.Count > 0 Then
                rptPackage.DataSource = dtPackDetl
                rptPackage.DataBind()
            Else
                ' With no package rows, binding Nothing clears any list left from an earlier
                ' patient.
                rptPackage.DataSource = Nothing
                rptPackage.DataBind()
            End If
        Catch ex As Exception
            ' Errors here are only logged. No warning is shown, and the package repeater keeps
            ' whatever it held before.
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

End Class
