Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class ip_ippackagebilling_aspx
        Inherits Global.IP_IpPackageBilling

        ''' <summary>
        ''' Runs once per repeater row while the Repeater data-binds. It reads that row's record
        ''' through BindingContainer and sets the include box from two columns: the box is checked
        ''' only when Pkc_Status equals "Y", and disabled only when Pkc_Enable equals "N". Any other
        ''' value, including an empty string, leaves the box unchecked and enabled.
        ''' </summary>
        Public Sub __DataBinding__control114(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim checkBox As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
            Dim container As RepeaterItem
            ' The cast holds because the box is built inside the ItemTemplate, so its binding
            ' container is the RepeaterItem for the current row. If the box were moved into a
            ' template whose container is not a RepeaterItem, this cast would throw.
            container = CType(checkBox.BindingContainer, RepeaterItem)
            ' DataItem is an Object indexed by column name, so this comparison is late-bound. IIf
            ' evaluates both branches before choosing, which costs nothing here because both
            ' branches are constants.
            checkBox.Checked = IIf(container.DataItem("Pkc_Status") = "Y", True, False)
            checkBox.Disabled = IIf(container.DataItem("Pkc_Enable") = "N", True, False)
        End Sub

        ''' <summary>
        ''' Builds the fifth-from-last cell group's first checkbox cell: a centered td 5% wide.
        ''' Whitespace literals wrap the checkbox, so the box is the cell's only non-literal child.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control113() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%; text-align: center")
            Dim checkBox As HtmlInputCheckBox
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ' The checkbox comes from __BuildControl__control114. It is added between the two
            ' literals, so it renders in that position inside the td.
            checkBox = __BuildControl__control114()
            parser.AddParsedSubObject(checkBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Return cell
        End Function

        ''' <summary>
        ''' Builds the chkNewInclude box for one row. Every row reuses the same ID, which works
        ''' because each RepeaterItem is a naming container that prefixes the ID per item. Attaching
        ''' the DataBinding handler here means the box gets its state when the Repeater binds, not
        ''' when it is built.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control116() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkBox.ID = "chkNewInclude"
            AddHandler checkBox.DataBinding, AddressOf __DataBinding__control116
            Return checkBox
        End Function

        ''' <summary>
        ''' Applies the same two rules as __DataBinding__control114: Pkc_Status "Y" checks the box
        ''' and Pkc_Enable "N" disables it. Both boxes therefore start in the same state for a given
        ''' row. Changing the rule in only one handler would make the two columns disagree.
        ''' </summary>
        Public Sub __DataBinding__control116(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim checkBox As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
            Dim container As RepeaterItem
            container = CType(checkBox.BindingContainer, RepeaterItem)
            checkBox.Checked = IIf(container.DataItem("Pkc_Status") = "Y", True, False)
            checkBox.Disabled = IIf(container.DataItem("Pkc_Enable") = "N", True, False)
        End Sub

        ''' <summary>
        ''' Builds the last cell of each row: a centered td 5% wide holding the chkNewInclude box
        ''' from __BuildControl__control116, wrapped in whitespace literals.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control115() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%; text-align: center")
            Dim checkBox As HtmlInputCheckBox
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            checkBox = __BuildControl__control116()
            parser.AddParsedSubObject(checkBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Return cell
        End Function

        ''' <summary>
        ''' Fills one row's cell collection. The order of the Add calls is the left-to-right column
        ''' order of the rendered row: eleven cells, with the two checkbox cells placed last.
        ''' Reordering these calls moves the columns.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control82(ByVal __ctrl As HtmlTableCellCollection)
            Dim cell1 As HtmlTableCell = __BuildControl__control83()
            __ctrl.Add(cell1)
            Dim cell10, cell11 As HtmlTableCell
            Dim cell2 As HtmlTableCell = __BuildControl__control85()
            __ctrl.Add(cell2)
            Dim cell3 As HtmlTableCell = __BuildControl__control87()
            __ctrl.Add(cell3)
            Dim cell4 As HtmlTableCell = __BuildControl__control101()
            __ctrl.Add(cell4)
            Dim cell5 As HtmlTableCell = __BuildControl__control103()
            __ctrl.Add(cell5)
            Dim cell6 As HtmlTableCell = __BuildControl__control105()
            __ctrl.Add(cell6)
            Dim cell7 As HtmlTableCell = __BuildControl__control107()
            __ctrl.Add(cell7)
            Dim cell8 As HtmlTableCell = __BuildControl__control109()
            __ctrl.Add(cell8)
            Dim cell9 As HtmlTableCell = __BuildControl__control111()
            __ctrl.Add(cell9)
            cell10 = __BuildControl__control113()
            __ctrl.Add(cell10)
            cell11 = __BuildControl__control115()
            __ctrl.Add(cell11)
        End Sub

        ''' <summary>
        ''' Builds the single table row used by each repeater item. TemplateControl is set to the
        ''' page so that controls created inside the row resolve against this page. The ID
        ''' rwSelected repeats in every row but stays unique on the client because the RepeaterItem
        ''' is a naming container.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control81() As HtmlTableRow
            Dim row As New HtmlTableRow()
            row.TemplateControl = Me
            row.ID = "rwSelected"
            __BuildControl__control82(row.Cells)
            Return row
        End Function

        ''' <summary>
        ''' ItemTemplate body. The Repeater calls this once per data item, each time with a fresh
        ''' RepeaterItem as __ctrl, so every control built beneath it is new for that row. The text
        ''' around the row is emitted exactly as written.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control80(ByVal __ctrl As Control)
            Dim row As HtmlTableRow
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <body>" & vbCrLf & "                                                "))
            row = __BuildControl__control81()
            parser.AddParsedSubObject(row)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </body>" & vbCrLf & "                                        "))
        End Sub

        ''' <summary>
        ''' FooterTemplate body. It emits only the closing table markup after the last item and has
        ''' no data-bound content, so it renders identically however many rows are bound.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control117(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </table>" & vbCrLf & "                                        "))
        End Sub

        ''' <summary>
        ''' Creates the service-detail repeater and stores it in the rptSvcDetl field before
        ''' configuring it, so page code can reach it by that field. The three templates are
        ''' delegates that run later, when the Repeater creates its header, items and footer during
        ''' DataBind or when rebuilding from view state.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptSvcDetl() As Repeater
            Dim repeater As New Repeater()
            rptSvcDetl = repeater
            repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control77))
            repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control80))
            repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control117))
            repeater.ID = "rptSvcDetl"
            Return repeater
        End Function

        ''' <summary>
        ''' Builds the scrolling data area BillsDataSvc, which holds the divSvcInfo block followed
        ''' by the repeater, in that render order. The field is assigned as soon as the div exists.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlBillsDataSvc() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            BillsDataSvc = div
            div.ID = "BillsDataSvc"
            CType(div, IAttributeAccessor).SetAttribute("style", "overflow-y: hidden;")
            Dim infoDiv As HtmlGenericControl
            Dim repeater As Repeater
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            infoDiv = __BuildControldivSvcInfo()
            parser.AddParsedSubObject(infoDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            repeater = __BuildControlrptSvcDetl()
            parser.AddParsedSubObject(repeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return div
        End Function

        ''' <summary>
        ''' Gross total box, starting at "0". The readonly attribute and the onkeypress handler that
        ''' returns false both stop typing in the browser. Because HtmlInputText still loads
        ''' whatever value the browser posts, client script can change this value and the server
        ''' reads it on postback.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSvcGross() As HtmlInputText
            Dim textBox As New HtmlInputText()
            txtSvcGross = textBox
            CType(textBox, IAttributeAccessor).SetAttribute("type", "text")
            textBox.ID = "txtSvcGross"
            CType(textBox, IAttributeAccessor).SetAttribute("placeholder", "")
            textBox.Value = "0"
            CType(textBox, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
            CType(textBox, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
            CType(textBox, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(textBox, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(textBox, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            Return textBox
        End Function

        ''' <summary>
        ''' Discount total box, built with the same pattern as the gross box: initial value "0",
        ''' read-only in the browser, right-aligned. Nothing here computes the value; it only holds
        ''' what is set or posted.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSvcDiscount() As HtmlInputText
            Dim textBox As New HtmlInputText()
            txtSvcDiscount = textBox
            CType(textBox, IAttributeAccessor).SetAttribute("type", "text")
            textBox.ID = "txtSvcDiscount"
            CType(textBox, IAttributeAccessor).SetAttribute("placeholder", "")
            textBox.Value = "0"
            CType(textBox, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
            CType(textBox, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
            CType(textBox, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(textBox, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(textBox, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            Return textBox
        End Function

        ''' <summary>
        ''' Net total box, built the same way as the gross and discount boxes. The three boxes
        ''' differ only in ID and in the page field each is stored in.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSvcNet() As HtmlInputText
            Dim textBox As New HtmlInputText()
            txtSvcNet = textBox
            CType(textBox, IAttributeAccessor).SetAttribute("type", "text")
            textBox.ID = "txtSvcNet"
            CType(textBox, IAttributeAccessor).SetAttribute("placeholder", "")
            textBox.Value = "0"
            CType(textBox, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
            CType(textBox, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
            CType(textBox, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(textBox, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(textBox, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            Return textBox
        End Function

        ''' <summary>
        ''' Builds the totals strip. Render order follows the AddParsedSubObject calls: a stored
        ''' markup block, the gross box, a literal that closes its td and opens a right-aligned td
        ''' 10% wide, the discount box, the same literal, the net box, then a second stored markup
        ''' block. CreateResourceBasedLiteralControl emits static markup held in the page's string
        ''' resource; its arguments select which block. Inserting a control between these pieces
        ''' changes which table cell it lands in.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlBillTotSvc() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            BillTotSvc = div
            div.ID = "BillTotSvc"
            CType(div, IAttributeAccessor).SetAttribute("class", "totalPosition")
            Dim grossBox, discountBox, netBox As HtmlInputText
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(82357, 917, True))
            grossBox = __BuildControltxtSvcGross()
            parser.AddParsedSubObject(grossBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))
            discountBox = __BuildControltxtSvcDiscount()
            parser.AddParsedSubObject(discountBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))
            netBox = __BuildControltxtSvcNet()
            parser.AddParsedSubObject(netBox)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(83274, 318, True))
            Return div
        End Function

        ''' <summary>
        ''' Top-level service section container: the data area comes first and the totals strip
        ''' follows, so the totals render beneath the repeater. Each child's own builder assigns its
        ''' page field, so calling this once wires BillsDataSvc, BillTotSvc and the three total
        ''' boxes.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlBillMainSvc() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            BillMainSvc = div
            div.ID = "BillMainSvc"
            Dim dataDiv, totalDiv As HtmlGenericControl
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            dataDiv = __BuildControlBillsDataSvc()
            parser.AddParsedSubObject(dataDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            totalDiv = __BuildControlBillTotSvc()
            parser.AddParsedSubObject(totalDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return div
        End Function

        ''' <summary>
        ''' Header checkbox chkVstInclude. It has no DataBinding handler, so no record sets its
        ''' state; it keeps whatever the browser posts. The header template is instantiated once per
        ''' repeater, so this ID occurs once.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control119() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkBox.ID = "chkVstInclude"
            Return checkBox
        End Function

        ''' <summary>
        ''' Second header checkbox chkNewVstInclude. Like chkVstInclude, it is not data-bound and
        ''' exists once per repeater.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control120() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkBox.ID = "chkNewVstInclude"
            Return checkBox
        End Function

        ''' <summary>
        ''' HeaderTemplate body. It emits a stored markup block, the first header checkbox, another
        ''' stored block, the second header checkbox, and then literal text that closes the header
        ''' cell, header row and thead. The second checkbox therefore sits inside the last header
        ''' cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control118(ByVal __ctrl As Control)
            Dim includeBox, newIncludeBox As HtmlInputCheckBox
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(83592, 2088, True))
            includeBox = __BuildControl__control119()
            parser.AddParsedSubObject(includeBox)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(85680, 295, True))
            newIncludeBox = __BuildControl__control120()
            parser.AddParsedSubObject(newIncludeBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </th>" & vbCrLf & "                                                    </tr>" & vbCrLf & "                                                </thead>" & vbCrLf & "                                        "))
        End Sub

        ''' <summary>
        ''' DataBoundLiteralControl(2, 1) holds two static strings and one bound slot, and renders
        ''' static 0, then bound 0, then static 1. For Slno 3, the output is a newline with
        ''' indentation, then "3", then a newline with indentation.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control125() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control125
            Return literal
        End Function

        ''' <summary>
        ''' Fills the literal's single bound slot from the row's Slno column. Convert.ToString
        ''' returns an empty string for DBNull or Nothing, so a missing serial number renders as
        ''' blank rather than failing.
        ''' </summary>
        Public Sub __DataBind__control125(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Serial-number cell, 5% wide, whose only child is the bound literal from
        ''' __BuildControl__control125.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control124() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control125()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        ''' <summary>
        ''' Literal for the bill date, with the same two-static, one-bound layout as the
        ''' serial-number literal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control127() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control127
            Return literal
        End Function

        ''' <summary>
        ''' Converts the Billdate value with the server's current culture. The same stored date
        ''' therefore renders in a different order and with different separators under a different
        ''' culture setting.
        ''' </summary>
        Public Sub __DataBind__control127(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Billdate"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Bill date cell, 10% wide, holding only the date literal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control126() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control127()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        ''' <summary>
        ''' Visit type literal. Its trailing static string is indented one level deeper than the
        ''' other literals, matching the markup that follows it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control129() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control129
            Return literal
        End Function

        ''' <summary>
        ''' Writes the row's Visittype value as text. DBNull renders as an empty string.
        ''' </summary>
        Public Sub __DataBind__control129(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Visittype"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Hidden field carrying the row's bill serial number back to the server. It is set during
        ''' binding, and because HtmlInputHidden reloads from posted data, the posted value is what
        ''' the server sees on postback.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control130() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidBillslno"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control130
            Return hidden
        End Function

        ''' <summary>
        ''' Copies Billslno into the hidden field using the current culture; DBNull becomes "".
        ''' </summary>
        Public Sub __DataBinding__control130(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = System.Convert.ToString(container.DataItem("Billslno"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden field for the row's package code. It has the same per-row ID as every other row,
        ''' made unique by the RepeaterItem naming container.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control131() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidVstPkcode"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control131
            Return hidden
        End Function

        ''' <summary>
        ''' Copies Pk_Code into the hidden field as text.
        ''' </summary>
        Public Sub __DataBinding__control131(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = System.Convert.ToString(container.DataItem("Pk_Code"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden field holding the row's net amount as text, for use after postback or by page
        ''' script.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control132() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidNet"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control132
            Return hidden
        End Function

        ''' <summary>
        ''' Formats Net with the current culture. For example, 1234.5 becomes "1234.5" under a
        ''' culture that uses a point and "1234,5" under one that uses a comma, so any code that
        ''' parses this field back must use the same culture.
        ''' </summary>
        Public Sub __DataBinding__control132(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = System.Convert.ToString(container.DataItem("Net"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden field holding the row's gross amount, built the same way as hidNet.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control133() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidGross"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control133
            Return hidden
        End Function

        ''' <summary>
        ''' Copies Gross into the field with current-culture formatting, with the same separator
        ''' behaviour as Net.
        ''' </summary>
        Public Sub __DataBinding__control133(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = System.Convert.ToString(container.DataItem("Gross"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden field holding the row's discount amount.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control134() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidDiscount"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control134
            Return hidden
        End Function

        ''' <summary>
        ''' Copies Discount into the field as culture-formatted text; DBNull becomes an empty string
        ''' rather than "0".
        ''' </summary>
        Public Sub __DataBinding__control134(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = System.Convert.ToString(container.DataItem("Discount"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden field hidColor, built with the same pattern as the other hidden fields: a type
        ''' attribute, a per-row ID, and a DataBinding handler that sets its value when the Repeater
        ''' binds.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control135() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidColor"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control135
            Return hidden
        End Function
    End Class
End Namespace
