Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    ''' <summary>
    ''' Builds the visit-detail part of a package billing page. A repeater emits one table row for
    ''' each visit line, and a block of three read-only total boxes sits beneath it. The builder
    ''' functions nest: each one creates a control, sets its attributes and adds its children in
    ''' render order, so BillMainVst holds BillsDataVst (which contains the repeater) and then
    ''' BillTotVst. The repeater calls the item builder once per data item. The DataBinding handlers
    ''' attached during building then read that item's columns, such as Doctor, Gross, Discount,
    ''' Net, Pkc_Status and Pkc_Enable. The money columns also read the page field hidDeccount,
    ''' which must parse as a number when the repeater is bound, because it chooses between three
    ''' and two decimals.
    ''' </summary>
    Public Sub __DataBinding__control135(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        ' The hidden input lives inside a RepeaterItem created from the item template, so its
        ' BindingContainer is that item and DataItem is the source row currently being bound.
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Writes the row's colour into the hidden field so it travels in that row's markup;
        ' Convert.ToString turns a DBNull column into an empty string.
        target.Value = System.Convert.ToString(container.DataItem("Pkc_Color"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates the seventh hidden field of the third cell. It gets a value only when the repeater
    ''' binds, through the handler registered here, so a row that is built but never bound keeps an
    ''' empty value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control136() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ' This ID repeats in every row; the RepeaterItem is a naming container, so the rendered
        ' client IDs still differ from row to row.
        ctrl.ID = "hidVstPkcStatus"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control136
        Return ctrl
    End Function

    Public Sub __DataBinding__control136(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Pkc_Status is stored here as raw text; the same column decides whether the row's two
        ' checkboxes start ticked.
        target.Value = System.Convert.ToString(container.DataItem("Pkc_Status"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the 20% wide third cell: a data-bound literal first, then seven hidden fields
    ''' separated by whitespace literals. The order of the AddParsedSubObject calls is the order in
    ''' which they render.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control128() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 20%;")
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control129()
        Dim hidden1, hidden2, hidden3, hidden4, hidden5, hidden6, hidden7 As HtmlInputHidden
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literal)
        hidden1 = Me.__BuildControl__control130()
        parser.AddParsedSubObject(hidden1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        hidden2 = Me.__BuildControl__control131()
        parser.AddParsedSubObject(hidden2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        hidden3 = Me.__BuildControl__control132()
        parser.AddParsedSubObject(hidden3)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        hidden4 = Me.__BuildControl__control133()
        parser.AddParsedSubObject(hidden4)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        hidden5 = Me.__BuildControl__control134()
        parser.AddParsedSubObject(hidden5)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        ' The sixth and seventh fields carry Pkc_Color and Pkc_Status from the row; the earlier
        ' five are bound in their own builders.
        hidden6 = Me.__BuildControl__control135()
        parser.AddParsedSubObject(hidden6)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        " & vbCrLf & "                                                        "))
        hidden7 = Me.__BuildControl__control136()
        parser.AddParsedSubObject(hidden7)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    ''' <summary>
    ''' Creates the Doctor text for the fourth cell. A DataBoundLiteralControl with two static
    ''' strings and one bound slot renders static 0, then bound 0, then static 1, so the name
    ''' appears between line breaks and indentation.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control138() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control138
        Return ctrl
    End Function

    Public Sub __DataBind__control138(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Only slot 0 exists because the control was created with a single bound string. The
        ' source rows must carry a Doctor column; DBNull renders as empty text.
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Doctor"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control137() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 25%;")
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control138()
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    ''' <summary>
    ''' Same shape as the Doctor literal, filled with the Gross amount when the row binds.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control140() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control140
        Return ctrl
    End Function

    Public Sub __DataBind__control140(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' The decimal places follow hidDeccount. When it parses to 3, a Gross of 12.5 renders as
        ' "12.500"; any other number gives "12.50". String.Format uses the current culture here,
        ' so the decimal separator may be a comma. IIf evaluates both Format calls before choosing
        ' one, so both must succeed for the row.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(CDbl(hidDeccount.Value) = 3, String.Format("{0:f3}", container.DataItem("Gross")), String.Format("{0:f2}", container.DataItem("Gross"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control139() As HtmlTableCell
        ' The Gross, Discount and Net cells share right alignment and 10% width, matching the
        ' three cells the totals block writes, so the sums sit under their columns.
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control140()
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    ''' <summary>
    ''' Builds the Discount literal with the same static padding and a single bound slot as the
    ''' Gross one.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control142() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control142
        Return ctrl
    End Function

    Public Sub __DataBind__control142(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Uses the same decimal rule as Gross: a Discount of 3 renders "3.00" with two decimals
        ' and "3.000" when hidDeccount is 3.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(CDbl(hidDeccount.Value) = 3, String.Format("{0:f3}", container.DataItem("Discount")), String.Format("{0:f2}", container.DataItem("Discount"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control141() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control142()
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    ''' <summary>
    ''' Builds the Net literal in the same way as the other two money columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control144() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control144
        Return ctrl
    End Function

    Public Sub __DataBind__control144(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Net follows the same rule. The value is read straight from the row, not worked out here
        ' from Gross and Discount.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(CDbl(hidDeccount.Value) = 3, String.Format("{0:f3}", container.DataItem("Net")), String.Format("{0:f2}", container.DataItem("Net"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control143() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control144()
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    ''' <summary>
    ''' Unlike chkNewInclude, this box carries the class chkVst; apart from that, both are built and
    ''' bound the same way.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control146() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkInclude"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkVst")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control146
        Return ctrl
    End Function

    Public Sub __DataBinding__control146(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Example: Pkc_Status "Y" with Pkc_Enable "N" gives a ticked box the user cannot change.
        ' Any other status leaves the box unticked, and any other enable value leaves it editable.
        ' Browsers do not submit disabled inputs with the form.
        target.Checked = CBool(IIf(container.DataItem("Pkc_Status") = "Y", True, False))
        target.Disabled = CBool(IIf(container.DataItem("Pkc_Enable") = "N", True, False))
    End Sub

    ''' <summary>
    ''' Centred cell that wraps chkInclude in whitespace literals; it is added as the eighth column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control145() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: center")
        Dim checkBox As HtmlInputCheckBox
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        checkBox = Me.__BuildControl__control146()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    ''' <summary>
    ''' Builds chkNewInclude, which receives the same Checked and Disabled rule as chkInclude, so
    ''' both boxes start in the same state for a given row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control148() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkNewInclude"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control148
        Return ctrl
    End Function

    Public Sub __DataBinding__control148(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Checked = CBool(IIf(container.DataItem("Pkc_Status") = "Y", True, False))
        target.Disabled = CBool(IIf(container.DataItem("Pkc_Enable") = "N", True, False))
    End Sub

    ''' <summary>
    ''' Centred ninth cell holding chkNewInclude, padded the same way as the eighth.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control147() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: center")
        Dim checkBox As HtmlInputCheckBox
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        checkBox = Me.__BuildControl__control148()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    ''' <summary>
    ''' Fills the row's cell collection in column order. These nine cells are the columns of each
    ''' visit line, so reordering the Add calls reorders the columns on the page.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control123(ByVal __ctrl As HtmlTableCellCollection)
        Dim cell1 As HtmlTableCell = Me.__BuildControl__control124()
        __ctrl.Add(cell1)
        Dim cell2 As HtmlTableCell = Me.__BuildControl__control126()
        __ctrl.Add(cell2)
        Dim cell3 As HtmlTableCell = Me.__BuildControl__control128()
        __ctrl.Add(cell3)
        Dim cell4 As HtmlTableCell = Me.__BuildControl__control137()
        __ctrl.Add(cell4)
        Dim cell5 As HtmlTableCell = Me.__BuildControl__control139()
        __ctrl.Add(cell5)
        Dim cell6 As HtmlTableCell = Me.__BuildControl__control141()
        __ctrl.Add(cell6)
        Dim cell7 As HtmlTableCell = Me.__BuildControl__control143()
        __ctrl.Add(cell7)
        Dim cell8 As HtmlTableCell = Me.__BuildControl__control145()
        __ctrl.Add(cell8)
        Dim cell9 As HtmlTableCell = Me.__BuildControl__control147()
        __ctrl.Add(cell9)
    End Sub

    ''' <summary>
    ''' Every item builds its own row with ID rwSelected. TemplateControl is set to the page so the
    ''' row resolves paths and resources against it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control122() As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        row.TemplateControl = Me
        row.ID = "rwSelected"
        Me.__BuildControl__control123(row.Cells)
        Return row
    End Function

    ''' <summary>
    ''' Item template: the repeater calls it once per data item with that item as the container, so
    ''' each item gets fresh cells, hidden fields and checkboxes. The row is wrapped in whitespace
    ''' and tag text written as plain literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control121(ByVal __ctrl As Control)
        Dim row As HtmlTableRow
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <body>" & vbCrLf & "                                                "))
        row = Me.__BuildControl__control122()
        parser.AddParsedSubObject(row)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </body>" & vbCrLf & "                                        "))
    End Sub

    ''' <summary>
    ''' Footer template: after the last item it emits the closing table tag as plain text, ending
    ''' the table markup the rows were written into.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control149(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </table>" & vbCrLf & "                                        "))
    End Sub

    ''' <summary>
    ''' Assigning the field as soon as the control exists lets page code reach the repeater through
    ''' rptVstDetl. The three CompiledTemplateBuilder delegates run later, when the repeater creates
    ''' its header, items and footer during data binding.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptVstDetl() As Repeater
        Dim ctrl As Repeater = New Repeater()
        rptVstDetl = ctrl
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control118))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control121))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control149))
        ctrl.ID = "rptVstDetl"
        Return ctrl
    End Function

    ''' <summary>
    ''' Container for the repeater. Because overflow-y is hidden, rows beyond its height are clipped
    ''' rather than scrolled.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlBillsDataVst() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        BillsDataVst = ctrl
        ctrl.ID = "BillsDataVst"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "overflow-y: hidden;")
        Dim repeater As Repeater
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        repeater = Me.__BuildControlrptVstDetl()
        parser.AddParsedSubObject(repeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Gross total box. It starts at "0" and cannot be typed into, since it is readonly and the
    ''' keypress handler cancels every key, so only other page code or script changes its value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtVstGross() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtVstGross = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtVstGross"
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
    ''' Discount total box with the same read-only setup and starting value of "0" as the gross box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtVstDiscount() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtVstDiscount = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtVstDiscount"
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
    ''' Net total box with the same read-only setup and starting value of "0".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtVstNet() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtVstNet = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtVstNet"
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
    ''' Totals block: the surrounding table markup comes from two literal blocks held in the page's
    ''' resources. Hand-written cell closings and openings sit between the three boxes, so gross,
    ''' discount and net land in adjacent right-aligned 10% cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlBillTotVst() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        BillTotVst = ctrl
        ctrl.ID = "BillTotVst"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "totalPosition")
        Dim grossText, discountText, netText As HtmlInputText
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(85975, 899, True))
        grossText = Me.__BuildControltxtVstGross()
        parser.AddParsedSubObject(grossText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))
        discountText = Me.__BuildControltxtVstDiscount()
        parser.AddParsedSubObject(discountText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))
        netText = Me.__BuildControltxtVstNet()
        parser.AddParsedSubObject(netText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(86874, 318, True))
        Return ctrl
    End Function

    ''' <summary>
    ''' Outer wrapper that adds the detail grid first and the totals after it, so the totals render
    ''' below the visit rows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlBillMainVst() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        BillMainVst = ctrl
        ctrl.ID = "BillMainVst"
        Dim dataDiv, totalDiv As HtmlGenericControl
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        dataDiv = Me.__BuildControlBillsDataVst()
        parser.AddParsedSubObject(dataDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        totalDiv = Me.__BuildControlBillTotVst()
        parser.AddParsedSubObject(totalDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Return ctrl
    End Function
End Class
End Namespace
