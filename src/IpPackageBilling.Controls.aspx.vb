' Holds server-side references to the page's hidden fields, text inputs, check box, image, generic
' containers and buttons, so code in the page class can read and set them. Each field is declared
' WithEvents, which lets a handler method bind to a control's events with a Handles clause. The
' page requires session state, so its handlers can use the session. Most fields follow one
' pattern: a set of gross, discount and net text boxes with two generic containers, repeated for
' each billing group.
Imports CylazaFx40.Sysatro.CAS.Domain.InpatientBilling
Imports CylazaFx40.Sysatro.CAS.Domain.BaseData.Patient
Imports CylazaFx40.Sysatro.CAS.Core.ApplicationContext.Extensions
Imports CylazaFx40.Sysatro.CAS.Domain.BaseData.Tariff
Imports CylazaFx40.Sysatro.CAS.Domain.BaseData.Department
Imports CylazaFx40.Sysatro.CAS.Domain.Common.Transaction
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Partial Class IP_IpPackageBilling

    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

#Region "     Page controls          "
    ''' <summary>
    ''' Hidden inputs carry values across round trips without showing them; their Value is always a
    ''' string, so any number or flag kept here must be parsed by whatever reads it.
    ''' </summary>
    Protected WithEvents hidincludemedvalue As HtmlInputHidden
    Protected WithEvents hidincludeprocvalue As HtmlInputHidden
    Protected WithEvents txtDuration As HtmlInputText
    Protected WithEvents txtAppAmount As HtmlInputText
    Protected WithEvents DvDataTable As HtmlGenericControl
    ''' <summary>
    ''' These six are declared as text inputs, not buttons, so on the server they expose only a
    ''' Value and a change event, never a click.
    ''' </summary>
    Protected WithEvents btnRoomRent As HtmlInputText
    Protected WithEvents btnService As HtmlInputText
    Protected WithEvents btnVisit As HtmlInputText
    Protected WithEvents btnSurgery As HtmlInputText
    Protected WithEvents btnPharm As HtmlInputText
    Protected WithEvents btnBill As HtmlInputText
    Protected WithEvents chkExludedItem As HtmlInputCheckBox
    ''' <summary>
    ''' Unlike the inputs above, Button controls post the form back and raise a server-side Click.
    ''' </summary>
    Protected WithEvents btnGetDetails As Button
    Protected WithEvents btnExcludeItem As Button
    Protected WithEvents hidDetcode As HtmlInputHidden
    Protected WithEvents btnGetPackDetl As Button
    Protected WithEvents imgMaximize As HtmlImage
    Protected WithEvents btSplit As Button
    Protected WithEvents BillsDataRom As HtmlGenericControl
    Protected WithEvents txtRomGross As HtmlInputText
    Protected WithEvents txtRomDiscount As HtmlInputText
    Protected WithEvents txtRomNet As HtmlInputText
    Protected WithEvents BillMainRom As HtmlGenericControl
    ''' <summary>
    ''' Only the Svc, Bil and Phb sets have From and To inputs; the Rom, Vst and Sur sets have none.
    ''' </summary>
    Protected WithEvents txtSvcFrom As HtmlInputText
    Protected WithEvents txtSvcTo As HtmlInputText
    Protected WithEvents BillsDataSvc As HtmlGenericControl
    Protected WithEvents txtSvcGross As HtmlInputText
    Protected WithEvents txtSvcDiscount As HtmlInputText
    Protected WithEvents txtSvcNet As HtmlInputText
    Protected WithEvents BillMainSvc As HtmlGenericControl
    Protected WithEvents BillsDataVst As HtmlGenericControl
    Protected WithEvents txtVstGross As HtmlInputText
    Protected WithEvents txtVstDiscount As HtmlInputText
    Protected WithEvents txtVstNet As HtmlInputText
    Protected WithEvents BillMainVst As HtmlGenericControl
    Protected WithEvents txtBilFrom As HtmlInputText
    Protected WithEvents txtBilTo As HtmlInputText
    Protected WithEvents BillsDataBill As HtmlGenericControl
    Protected WithEvents txtBillGross As HtmlInputText
    Protected WithEvents txtBillDiscount As HtmlInputText
    Protected WithEvents txtBillNet As HtmlInputText
    Protected WithEvents BillMainBill As HtmlGenericControl
    Protected WithEvents txtPhbFrom As HtmlInputText
    Protected WithEvents txtPhbTo As HtmlInputText
    Protected WithEvents BillsDataPhb As HtmlGenericControl
    Protected WithEvents txtPhbGross As HtmlInputText
    Protected WithEvents txtPhbDiscount As HtmlInputText
    Protected WithEvents txtPhbNet As HtmlInputText
    Protected WithEvents BillMainPhb As HtmlGenericControl
    Protected WithEvents BillsDataSur As HtmlGenericControl
    Protected WithEvents txtSurGross As HtmlInputText
    Protected WithEvents txtSurDiscount As HtmlInputText
    Protected WithEvents txtSurNet As HtmlInputText
    Protected WithEvents BillMainSur As HtmlGenericControl
    ''' <summary>
    ''' Generic containers have no Value, so their content is set through InnerHtml or InnerText.
    ''' </summary>
    Protected WithEvents BillDiv As HtmlGenericControl
    Protected WithEvents lblCreditLimit As HtmlGenericControl

#End Region

End Class
