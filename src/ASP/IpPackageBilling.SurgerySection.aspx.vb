' Builds a repeater-driven grid of package lines and a totals strip below it. BillsDataSur wraps
' the rptSurDetl repeater, whose item template creates one rwSelected table row per bound record.
' Each row's DataBinding handlers read Gross, Discount, Net, Pkc_Color, Pkc_Status and Pkc_Enable
' from the current RepeaterItem's DataItem, and these handlers run only when the repeater is
' data-bound. Amount cells use three decimals when hidDeccount holds 3 and two otherwise, so
' hidDeccount must hold a number before binding. BillTotSur then lays out the read-only
' txtSurGross, txtSurDiscount and txtSurNet inputs in right-aligned cells sized like the row's
' amount columns.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    ''' <summary>
    ''' Creates the hidGross hidden input. Its value is filled only when DataBinding fires, so the
    ''' input renders empty until the repeater item is bound.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control263() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidGross"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control263
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Copies the row's raw Gross value into hidGross as current-culture text with no rounding. The
    ''' visible Gross cell, by contrast, is cut to two or three decimals, so the hidden field keeps
    ''' full precision.
    ''' </summary>
    Public Sub __DataBinding__control263(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        ' BindingContainer is a RepeaterItem only because this input sits inside rptSurDetl's item
        ' template. If the input is placed anywhere else, this cast fails.
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("Gross"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates hidDiscount, the second per-row hidden value, wired to its own binding handler in
    ''' the same way as hidGross.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control264() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDiscount"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control264
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Stores the unrounded Discount value alongside the rounded text shown in the Discount cell.
    ''' </summary>
    Public Sub __DataBinding__control264(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("Discount"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates hidColor. Nothing in this row styles itself from it, so Pkc_Color reaches the
    ''' rendered page only through this field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control265() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidColor"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control265
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Holds Pkc_Color as current-culture text for the row.
    ''' </summary>
    Public Sub __DataBinding__control265(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("Pkc_Color"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates hidSurPkcStatus.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control266() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSurPkcStatus"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control266
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Mirrors Pkc_Status, the same field that sets chkInclude and chkNewInclude checked. The
    ''' hidden value does not change when a user toggles either box, so it keeps the bound status.
    ''' </summary>
    Public Sub __DataBinding__control266(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("Pkc_Status"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the 25%-wide cell that holds a data-bound literal followed by seven hidden inputs in
    ''' fixed order. The whitespace LiteralControls between them only reproduce markup spacing.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control258() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 25%;")
        Dim literal As DataBoundLiteralControl = __BuildControl__control259()
        Dim input1, input2, input3, input4, input5, input6, input7 As HtmlInputHidden
        ' Children added through IParserAccessor.AddParsedSubObject join the cell's Controls in
        ' call order, and that is the order in which they render.
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        input1 = __BuildControl__control260()
        parser.AddParsedSubObject(input1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        input2 = __BuildControl__control261()
        parser.AddParsedSubObject(input2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        input3 = __BuildControl__control262()
        parser.AddParsedSubObject(input3)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        input4 = __BuildControl__control263()
        parser.AddParsedSubObject(input4)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        input5 = __BuildControl__control264()
        parser.AddParsedSubObject(input5)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        input6 = __BuildControl__control265()
        parser.AddParsedSubObject(input6)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        " & vbCrLf & "                                                        "))
        input7 = __BuildControl__control266()
        parser.AddParsedSubObject(input7)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' DataBoundLiteralControl(2, 1) holds two static strings and one bound slot. Rendering
    ''' interleaves them as static 0, bound 0, static 1, so the formatted amount lands between the
    ''' two whitespace runs.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control268() As DataBoundLiteralControl
        Dim result As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control268
        result = ctrl
        Return result
    End Function

    Public Sub __DataBind__control268(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Worked example: with hidDeccount.Value "3" and Gross 1234.5 the text is 1234.500, and
        ' with "2" or any other number it is 1234.50. CDbl needs hidDeccount.Value to parse as a
        ' number at bind time. IIf evaluates both String.Format calls before choosing one.
        ' String.Format follows the current culture, so a comma-decimal culture shows 1234,50.
        target.SetDataBoundString(0, Convert.ToString(IIf(CDbl(hidDeccount.Value) = 3, String.Format("{0:f3}", container.DataItem("Gross")), String.Format("{0:f2}", container.DataItem("Gross"))), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Right-aligned 10% cell that shows the formatted Gross amount.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control267() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
        Dim literal As DataBoundLiteralControl = __BuildControl__control268()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Same two-static, one-bound layout, used here for the Discount text.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control270() As DataBoundLiteralControl
        Dim result As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control270
        result = ctrl
        Return result
    End Function

    Public Sub __DataBind__control270(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Applies the same three-or-two decimal rule to Discount. For example, Discount 50 becomes
        ' 50.000 when hidDeccount is 3 and 50.00 otherwise.
        target.SetDataBoundString(0, Convert.ToString(IIf(CDbl(hidDeccount.Value) = 3, String.Format("{0:f3}", container.DataItem("Discount")), String.Format("{0:f2}", container.DataItem("Discount"))), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Right-aligned 10% cell that shows the formatted Discount.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control269() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
        Dim literal As DataBoundLiteralControl = __BuildControl__control270()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Literal for the Net amount, with the same whitespace padding as the Gross and Discount
    ''' literals.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control272() As DataBoundLiteralControl
        Dim result As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control272
        result = ctrl
        Return result
    End Function

    Public Sub __DataBind__control272(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Net is read straight from the data item rather than worked out as Gross minus Discount
        ' here. The three cells therefore agree only if the source record already does.
        target.SetDataBoundString(0, Convert.ToString(IIf(CDbl(hidDeccount.Value) = 3, String.Format("{0:f3}", container.DataItem("Net")), String.Format("{0:f2}", container.DataItem("Net"))), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Right-aligned 10% cell that shows the formatted Net.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control271() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
        Dim literal As DataBoundLiteralControl = __BuildControl__control272()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' chkInclude carries the class chkSur, which chkNewInclude lacks, so a client selector on that
    ''' class matches only this box in each row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control274() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkInclude"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkSur")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control274
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control274(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
        container = CType(target.BindingContainer, RepeaterItem)
        ' The comparison is late-bound against the DataItem value, and only the exact string "Y"
        ' checks the box. "y" or a blank leaves it unchecked.
        target.Checked = CBool(IIf(container.DataItem("Pkc_Status") = "Y", True, False))
        ' The box is disabled only when Pkc_Enable is exactly "N". It then renders with the
        ' disabled attribute, so the user cannot toggle it in the browser.
        target.Disabled = CBool(IIf(container.DataItem("Pkc_Enable") = "N", True, False))
    End Sub

    ''' <summary>
    ''' Centred 10% cell that holds only chkInclude between whitespace literals.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control273() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%; text-align: center")
        Dim checkBox As HtmlInputCheckBox
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        checkBox = __BuildControl__control274()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' chkNewInclude gets no class attribute, so only its ID distinguishes it from chkInclude.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control276() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkNewInclude"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control276
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control276(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Uses the same Pkc_Status and Pkc_Enable rules as chkInclude. Both boxes therefore start
        ' in the same checked and enabled state for a given row.
        target.Checked = CBool(IIf(container.DataItem("Pkc_Status") = "Y", True, False))
        target.Disabled = CBool(IIf(container.DataItem("Pkc_Enable") = "N", True, False))
    End Sub

    ''' <summary>
    ''' Centred 10% cell that holds chkNewInclude.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control275() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%; text-align: center")
        Dim checkBox As HtmlInputCheckBox
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        checkBox = __BuildControl__control276()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Adds the eight cells in column order: the amounts fill columns four to six and the two
    ''' checkboxes fill columns seven and eight. Reordering these calls reorders the rendered
    ''' columns and breaks their alignment with the totals cells in BillTotSur.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control253(cells As HtmlTableCellCollection)
        Dim cell1 As HtmlTableCell = __BuildControl__control254()
        cells.Add(cell1)
        Dim cell2 As HtmlTableCell = __BuildControl__control256()
        cells.Add(cell2)
        Dim cell3 As HtmlTableCell = __BuildControl__control258()
        cells.Add(cell3)
        Dim cell4 As HtmlTableCell = __BuildControl__control267()
        cells.Add(cell4)
        Dim cell5 As HtmlTableCell = __BuildControl__control269()
        cells.Add(cell5)
        Dim cell6 As HtmlTableCell = __BuildControl__control271()
        cells.Add(cell6)
        Dim cell7 As HtmlTableCell = __BuildControl__control273()
        cells.Add(cell7)
        Dim cell8 As HtmlTableCell = __BuildControl__control275()
        cells.Add(cell8)
    End Sub

    ''' <summary>
    ''' Builds one data row per repeater item.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control252() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As New HtmlTableRow()
        ' TemplateControl is set to the page so the row resolves resources against it. The ID
        ' rwSelected repeats in every item, but each RepeaterItem is a naming container, so the
        ' rendered client IDs stay distinct.
        row.TemplateControl = Me
        row.ID = "rwSelected"
        __BuildControl__control253(row.Cells)
        result = row
        Return result
    End Function

    ''' <summary>
    ''' Item template body, run once per record when rptSurDetl binds. It places the row between
    ''' literal text inside the supplied RepeaterItem.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control251(container As Control)
        Dim row As HtmlTableRow
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <body>" & vbCrLf & "                                                "))
        row = __BuildControl__control252()
        parser.AddParsedSubObject(row)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </body>" & vbCrLf & "                                        "))
    End Sub

    ''' <summary>
    ''' The footer emits only the closing table tag, so the header template has to open the table
    ''' for the markup to balance.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control277(container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </table>" & vbCrLf & "                                        "))
    End Sub

    ''' <summary>
    ''' Creates rptSurDetl and stores only template builders on it. The header, item and footer
    ''' controls are built later, when the repeater instantiates its items during binding.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrptSurDetl() As Repeater
        Dim result As Repeater
        Dim ctrl As New Repeater()
        ' The rptSurDetl field is assigned before the templates and ID are set, so page code that
        ' reads the field gets this same instance.
        rptSurDetl = ctrl
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control248))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control251))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control277))
        ctrl.ID = "rptSurDetl"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates the BillsDataSur div that wraps the repeater. overflow-y: hidden clips any vertical
    ''' overflow instead of adding a scrollbar.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlBillsDataSur() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        BillsDataSur = ctrl
        ctrl.ID = "BillsDataSur"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "overflow-y: hidden;")
        Dim repeater As Repeater
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        repeater = __BuildControlrptSurDetl()
        parser.AddParsedSubObject(repeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds txtSurGross with a starting value of "0". Both readonly and an onkeypress that
    ''' returns false block typing, yet a readonly input is still posted, so a value set by server
    ''' or script code comes back on postback.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSurGross() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtSurGross = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtSurGross"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds txtSurDiscount with the same read-only setup and starting value of "0" as
    ''' txtSurGross.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSurDiscount() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtSurDiscount = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtSurDiscount"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds txtSurNet with the same read-only setup and starting value of "0".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSurNet() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtSurNet = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtSurNet"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Assembles the totals strip: static markup, then the gross, discount and net inputs separated
    ''' by literal cell boundaries, then closing static markup. Each input's page field is set
    ''' inside its own builder, so the order of calls here decides only rendering order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlBillTotSur() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        BillTotSur = ctrl
        ctrl.ID = "BillTotSur"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "totalPosition")
        Dim grossInput, discountInput, netInput As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        ' CreateResourceBasedLiteralControl writes a stretch of static markup held in the page's
        ' resource text, not an inline string. The two numbers locate that stretch and must match
        ' it.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(102395, 778, True))
        grossInput = __BuildControltxtSurGross()
        parser.AddParsedSubObject(grossInput)
        ' Closes the gross cell and opens a right-aligned 10% cell, the same style as the row's
        ' amount cells, so the discount total lines up with the Discount column.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))
        discountInput = __BuildControltxtSurDiscount()
        parser.AddParsedSubObject(discountInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))
        netInput = __BuildControltxtSurNet()
        parser.AddParsedSubObject(netInput)
        ' The closing static markup after txtSurNet also comes from the page's resource text.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(103173, 318, True))
        result = ctrl
        Return result
    End Function

End Class
End Namespace
