Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    ''' <summary>
    ''' Builds the pharmacy-bill part of the billing page: a totals strip with gross, discount and
    ''' net inputs, a date-range filter panel, a header template with two include checkboxes, and
    ''' per-row cells and hidden fields bound from each bill item. Build methods assign page fields
    ''' such as txtBillNet and divPhbInfo as they create controls, then append children through
    ''' IParserAccessor in render order. Static markup between the controls comes either from
    ''' literal strings or from resource slices addressed by offset and length. Row handlers cast
    ''' the binding container to RepeaterItem and copy one DataItem column into a cell literal or
    ''' hidden value. hidNet, hidGross and hidDiscount reuse the IDs of the room-package row fields
    ''' but are bound from different columns, and the RepeaterItem naming container keeps each row's
    ''' copies distinct.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBillDiscount() As HtmlInputText
        ' The bill discount starts at "0". Readonly plus onkeypress "return false;" blocks typing
        ' in the browser, and autocomplete is off, so the value changes only through script or
        ' server code.
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtBillDiscount = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtBillDiscount"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' The bill net total uses the same readonly, non-typeable setup as txtBillDiscount and also
    ''' starts at "0".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBillNet() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtBillNet = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtBillNet"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' The totals div places gross, discount and net in three cells, in that order. The literals
    ''' between them close one td and open the next right-aligned 10% cell, so reordering the calls
    ''' moves values into the wrong columns.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlBillTotBill() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        BillTotBill = ctrl
        ctrl.ID = "BillTotBill"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "totalPosition")
        Dim grossCtrl, discountCtrl, netCtrl As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        ' Opening markup for the totals row, read from the page's string resource by offset and
        ' length.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(91719, 1038, True))
        grossCtrl = __BuildControltxtBillGross()
        parser.AddParsedSubObject(grossCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))
        discountCtrl = __BuildControltxtBillDiscount()
        parser.AddParsedSubObject(discountCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))
        netCtrl = __BuildControltxtBillNet()
        parser.AddParsedSubObject(netCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(92757, 318, True))
        Return ctrl
    End Function

    ''' <summary>
    ''' Nests the bills data div above the totals div. The whitespace literals only keep the
    ''' indentation.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlBillMainBill() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        BillMainBill = ctrl
        ctrl.ID = "BillMainBill"
        Dim dataCtrl, totalCtrl As HtmlGenericControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        dataCtrl = __BuildControlBillsDataBill()
        parser.AddParsedSubObject(dataCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        totalCtrl = __BuildControlBillTotBill()
        parser.AddParsedSubObject(totalCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Name and ID are both set to txtPhbFrom. MaxLength 10 fits a ddmmyyyy value with two
    ''' separators (2+1+2+1+4). On focus it calls NewCal with its own ID and the format string.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPhbFrom() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtPhbFrom = ctrl
        ctrl.Name = "txtPhbFrom"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPhbFrom"
        ctrl.MaxLength = 10
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "javascript:NewCal('txtPhbFrom','ddmmyyyy')")
        Return ctrl
    End Function

    ''' <summary>
    ''' The end date of the filter range, set up the same way as txtPhbFrom.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPhbTo() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtPhbTo = ctrl
        ctrl.Name = "txtPhbTo"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPhbTo"
        ctrl.MaxLength = 10
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "javascript:NewCal('txtPhbTo','ddmmyyyy')")
        Return ctrl
    End Function

    ''' <summary>
    ''' Filter panel: resource markup is interleaved with the from and to inputs, so the two fields
    ''' sit between three fixed markup slices.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivPhbInfo() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        divPhbInfo = ctrl
        ctrl.ID = "divPhbInfo"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; box-sizing: border-box; color: Black;" & vbCrLf & "                                    background-color: rgb(240,240,240); text-align: left;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder")
        Dim fromCtrl, toCtrl As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(93075, 410, True))
        fromCtrl = __BuildControltxtPhbFrom()
        parser.AddParsedSubObject(fromCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(93485, 349, True))
        toCtrl = __BuildControltxtPhbTo()
        parser.AddParsedSubObject(toCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(93834, 651, True))
        Return ctrl
    End Function

    ''' <summary>
    ''' The chkPhbInclude checkbox used by the header template in control195.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control196() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkPhbInclude"
        Return ctrl
    End Function

    ''' <summary>
    ''' The second include checkbox, chkNewPhbInclude, in the same header.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control197() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkNewPhbInclude"
        Return ctrl
    End Function

    ''' <summary>
    ''' Header template: resource markup, then the two checkboxes separated by another slice, then
    ''' literal tags that close the th, the tr and the thead.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control195(ByVal __ctrl As Control)
        Dim includeCtrl, newIncludeCtrl As HtmlInputCheckBox
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(94485, 3336, True))
        includeCtrl = __BuildControl__control196()
        parser.AddParsedSubObject(includeCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(97821, 294, True))
        newIncludeCtrl = __BuildControl__control197()
        parser.AddParsedSubObject(newIncludeCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </th>" & vbCrLf & "                                                    </tr>" & vbCrLf & "                                                </thead>" & vbCrLf & "                                        "))
    End Sub

    ''' <summary>
    ''' A two-static, one-bound literal: indentation, Slno, indentation.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control202() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control202
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the row's Slno in the current culture. DBNull renders as an empty string.
    ''' </summary>
    Public Sub __DataBind__control202(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(item.DataItem("Slno"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Wraps the Slno literal in a 5%-wide td. The cell is not a naming container, so the literal's
    ''' binding container is still the RepeaterItem.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control201() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%;")
        Dim literal As DataBoundLiteralControl = __BuildControl__control202()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control204() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control204
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the cell with the row's Phc_Name.
    ''' </summary>
    Public Sub __DataBind__control204(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(item.DataItem("Phc_Name"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' A 7%-wide cell holding the Phc_Name literal.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control203() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%;")
        Dim literal As DataBoundLiteralControl = __BuildControl__control204()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control206() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control206
        Return ctrl
    End Function

    ''' <summary>
    ''' Convert.ToString on a date value uses the current culture's default pattern, which includes
    ''' the time part. A string column passes through unchanged.
    ''' </summary>
    Public Sub __DataBind__control206(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(item.DataItem("Billdate"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' A 7%-wide cell holding the Billdate literal.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control205() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%;")
        Dim literal As DataBoundLiteralControl = __BuildControl__control206()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control208() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control208
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the row's Billno.
    ''' </summary>
    Public Sub __DataBind__control208(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(item.DataItem("Billno"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' A 5%-wide cell for Billno.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control207() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%;")
        Dim literal As DataBoundLiteralControl = __BuildControl__control208()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)
        Return ctrl
    End Function

    ''' <summary>
    ''' The static strings wrap the item name in an inline-block span of fixed 200px width with no
    ''' wrapping, so longer names are cut off with an ellipsis instead of widening the column.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control210() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                        <span style=""width: 200px!important; overflow: hidden; text-overflow: ellipsis; white-space: nowrap;" & vbCrLf & "                                                            display: inline-block;"">" & vbCrLf & "                                                            ")
        ctrl.SetStaticString(1, vbCrLf & "                                                        </span>" & vbCrLf & "                                                        ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control210
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the span with the Item column; the span only hides the overflow and does not shorten
    ''' the text.
    ''' </summary>
    Public Sub __DataBind__control210(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(item.DataItem("Item"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Per-row hidBillslno hidden field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control211() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBillslno"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control211
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies Billslno into the hidden value.
    ''' </summary>
    Public Sub __DataBinding__control211(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(item.DataItem("Billslno"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control212() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItemcode"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control212
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies Itemcode into hidItemcode.
    ''' </summary>
    Public Sub __DataBinding__control212(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(item.DataItem("Itemcode"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control213() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDoctype"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control213
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies Doctype into hidDoctype.
    ''' </summary>
    Public Sub __DataBinding__control213(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(item.DataItem("Doctype"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control214() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItcslno"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control214
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies Itc_Slno into hidItcslno.
    ''' </summary>
    Public Sub __DataBinding__control214(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(item.DataItem("Itc_Slno"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control215() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItcdocno"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control215
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies Itc_Docno into hidItcdocno.
    ''' </summary>
    Public Sub __DataBinding__control215(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(item.DataItem("Itc_Docno"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control216() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPhbPkcode"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control216
        Return ctrl
    End Function

    ''' <summary>
    ''' Pharmacy rows bind the same Pk_Code column as hidRomPkcode, but under the ID hidPhbPkcode.
    ''' </summary>
    Public Sub __DataBinding__control216(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(item.DataItem("Pk_Code"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control217() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidNet"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control217
        Return ctrl
    End Function

    ''' <summary>
    ''' Takes the Net column, where room rows take Totalnet for hidNet.
    ''' </summary>
    Public Sub __DataBinding__control217(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(item.DataItem("Net"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control218() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidGross"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control218
        Return ctrl
    End Function

    ''' <summary>
    ''' Takes the Gross column, where room rows take Rent for hidGross.
    ''' </summary>
    Public Sub __DataBinding__control218(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(item.DataItem("Gross"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Per-row hidDiscount hidden field, refilled on each binding through
    ''' __DataBinding__control219.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control219() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDiscount"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control219
        Return ctrl
    End Function
End Class
End Namespace
