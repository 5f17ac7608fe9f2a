Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control242() As DataBoundLiteralControl
        ' Two static strings and one data-bound slot render in the order static 0, bound 0, static
        ' 1, so the bound value sits between two runs of indentation whitespace.
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        literal.SetStaticString(0, vbCrLf & "                                                        ")
        literal.SetStaticString(1, vbCrLf & "                                                    ")
        ' The handler runs once per repeater item when the repeater data-binds, so each row fills
        ' in its own value.
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control242
        ' The caller puts the returned literal inside the right-aligned 5% cell built just below.
        Return literal
    End Function

    ''' <summary>
    ''' Fills the one data-bound slot of the literal from the current row's OnAdvice field.
    ''' </summary>
    Public Sub __DataBind__control242(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        ' The literal sits inside an item template, so its binding container is the RepeaterItem;
        ' DataItem is the row object the repeater is bound to.
        Dim Container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        ' When OnAdvice equals "Y" a 12px red bar span is emitted; for any other value the slot is
        ' an empty string, so the cell renders only whitespace. Both IIf branches are constants,
        ' so evaluating both has no side effect.
        literal.SetDataBoundString(0, Convert.ToString(IIf(Container.DataItem("OnAdvice") = "Y", "<span style='border-left: thick solid red; float: left; margin-left: 5px; width: 0px; background-color: red; height: 12px !important;' ></span>", ""), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the 5% right-aligned cell holding the advice marker literal; the literal is added
    ''' through IParserAccessor, so it becomes the cell's only child.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control241() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        ' SetAttribute through IAttributeAccessor writes the style attribute verbatim onto the
        ' rendered td.
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 5%;")
        Dim literal As DataBoundLiteralControl = __BuildControl__control242()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control244() As HtmlInputCheckBox
        ' The ID chkInclude repeats in every row; RepeaterItem is a naming container, so the
        ' rendered names and client IDs still differ per row.
        Dim checkBox As HtmlInputCheckBox = New HtmlInputCheckBox()
        CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
        checkBox.ID = "chkInclude"
        ' The class chkPhb is set only on this box; chkNewInclude gets no class, so a class
        ' selector picks out just this column.
        CType(checkBox, IAttributeAccessor).SetAttribute("class", "chkPhb")
        AddHandler checkBox.DataBinding, AddressOf Me.__DataBinding__control244
        Return checkBox
    End Function

    ''' <summary>
    ''' Sets the include box from two fields of the current row.
    ''' </summary>
    Public Sub __DataBinding__control244(ByVal sender As Object, ByVal e As EventArgs)
        Dim checkBox As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
        Dim Container As RepeaterItem = CType(checkBox.BindingContainer, RepeaterItem)
        ' Pkc_Status "Y" checks the box; any other value, including "y" or an empty string, leaves
        ' it unchecked.
        checkBox.Checked = CBool(IIf(Container.DataItem("Pkc_Status") = "Y", True, False))
        ' Only Pkc_Enable "N" disables the box; "Y" or any other value leaves it enabled. For a
        ' row with Pkc_Status "Y" and Pkc_Enable "N" the box renders checked and disabled.
        checkBox.Disabled = CBool(IIf(Container.DataItem("Pkc_Enable") = "N", True, False))
    End Sub

    ''' <summary>
    ''' Builds the 8% centred cell; the checkbox is added between two whitespace literals, so the
    ''' child order is whitespace, checkbox, whitespace.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control243() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 8%; text-align: center")
        Dim checkBox As HtmlInputCheckBox
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        checkBox = __BuildControl__control244()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    ''' <summary>
    ''' Builds the second include box; it has no class attribute, unlike chkInclude.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control246() As HtmlInputCheckBox
        Dim checkBox As HtmlInputCheckBox = New HtmlInputCheckBox()
        CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
        checkBox.ID = "chkNewInclude"
        AddHandler checkBox.DataBinding, AddressOf Me.__DataBinding__control246
        Return checkBox
    End Function

    ''' <summary>
    ''' Reads the same Pkc_Status and Pkc_Enable fields as the chkInclude handler, so both boxes in
    ''' a row start in the same checked and disabled state.
    ''' </summary>
    Public Sub __DataBinding__control246(ByVal sender As Object, ByVal e As EventArgs)
        Dim checkBox As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
        Dim Container As RepeaterItem = CType(checkBox.BindingContainer, RepeaterItem)
        checkBox.Checked = CBool(IIf(Container.DataItem("Pkc_Status") = "Y", True, False))
        checkBox.Disabled = CBool(IIf(Container.DataItem("Pkc_Enable") = "N", True, False))
    End Sub

    ''' <summary>
    ''' Same shape as the 8% include cell, but 10% wide and holding chkNewInclude.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control245() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%; text-align: center")
        Dim checkBox As HtmlInputCheckBox
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        checkBox = __BuildControl__control246()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    ''' <summary>
    ''' Fills the row's cell collection; the Add order fixes the column order left to right, and the
    ''' last three cells are the advice marker, chkInclude and chkNewInclude.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control200(ByVal __ctrl As HtmlTableCellCollection)
        Dim cell1 As HtmlTableCell = __BuildControl__control201()
        __ctrl.Add(cell1)
        ' cell10 to cell15 are declared here and assigned further down; only the Add calls decide
        ' their position.
        Dim cell10, cell11, cell12, cell13, cell14, cell15 As HtmlTableCell
        Dim cell2 As HtmlTableCell = __BuildControl__control203()
        __ctrl.Add(cell2)
        Dim cell3 As HtmlTableCell = __BuildControl__control205()
        __ctrl.Add(cell3)
        Dim cell4 As HtmlTableCell = __BuildControl__control207()
        __ctrl.Add(cell4)
        Dim cell5 As HtmlTableCell = __BuildControl__control209()
        __ctrl.Add(cell5)
        Dim cell6 As HtmlTableCell = __BuildControl__control227()
        __ctrl.Add(cell6)
        Dim cell7 As HtmlTableCell = __BuildControl__control229()
        __ctrl.Add(cell7)
        Dim cell8 As HtmlTableCell = __BuildControl__control231()
        __ctrl.Add(cell8)
        Dim cell9 As HtmlTableCell = __BuildControl__control233()
        __ctrl.Add(cell9)
        cell10 = __BuildControl__control235()
        __ctrl.Add(cell10)
        cell11 = __BuildControl__control237()
        __ctrl.Add(cell11)
        cell12 = __BuildControl__control239()
        __ctrl.Add(cell12)
        cell13 = __BuildControl__control241()
        __ctrl.Add(cell13)
        cell14 = __BuildControl__control243()
        __ctrl.Add(cell14)
        cell15 = __BuildControl__control245()
        __ctrl.Add(cell15)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control199() As HtmlTableRow
        ' One row is built per repeater item, since this runs each time the item template is
        ' instantiated.
        Dim row As HtmlTableRow = New HtmlTableRow()
        ' TemplateControl is set to the page so the row resolves against this page.
        row.TemplateControl = Me
        ' rwSelected repeats per item and is made unique by the RepeaterItem naming container.
        row.ID = "rwSelected"
        __BuildControl__control200(row.Cells)
        Return row
    End Function

    ''' <summary>
    ''' Item template body for rptPhbDetl: static text, then the data row, then static text, all
    ''' added to the item passed in as __ctrl.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control198(ByVal __ctrl As Control)
        Dim row As HtmlTableRow
        Dim parser As IParserAccessor = __ctrl
        ' This literal and the one after the row are emitted as raw text exactly as written, tags
        ' included.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <body>" & vbCrLf & "                                                "))
        row = __BuildControl__control199()
        parser.AddParsedSubObject(row)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </body>" & vbCrLf & "                                        "))
    End Sub

    ''' <summary>
    ''' Footer template for rptPhbDetl; it only emits a closing table tag, so the table markup runs
    ''' across the header, all items and this footer.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control247(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </table>" & vbCrLf & "                                        "))
    End Sub

    ''' <summary>
    ''' Creates rptPhbDetl and wires its header, item and footer templates.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptPhbDetl() As Repeater
        Dim repeater As Repeater = New Repeater()
        ' The page field is assigned before any template is set, so page code reading rptPhbDetl
        ' gets this instance.
        rptPhbDetl = repeater
        ' CompiledTemplateBuilder calls the build method each time the repeater instantiates the
        ' template, which happens on data binding, not here.
        repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control195))
        repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control198))
        repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control247))
        repeater.ID = "rptPhbDetl"
        Return repeater
    End Function

    ''' <summary>
    ''' Wraps rptPhbDetl in the BillsDataPhb div with whitespace on both sides, hiding vertical
    ''' overflow.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBillsDataPhb() As HtmlGenericControl
        Dim div As HtmlGenericControl = New HtmlGenericControl("div")
        ' Stores the div in the page field so code elsewhere in the class can reach it by name.
        BillsDataPhb = div
        div.ID = "BillsDataPhb"
        CType(div, IAttributeAccessor).SetAttribute("style", "overflow-y: hidden;")
        Dim repeater As Repeater
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        repeater = __BuildControlrptPhbDetl()
        parser.AddParsedSubObject(repeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return div
    End Function

    ''' <summary>
    ''' Builds the gross total box, starting at "0" and stored in txtPhbGross.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPhbGross() As HtmlInputText
        Dim textBox As HtmlInputText = New HtmlInputText()
        txtPhbGross = textBox
        CType(textBox, IAttributeAccessor).SetAttribute("type", "text")
        textBox.ID = "txtPhbGross"
        CType(textBox, IAttributeAccessor).SetAttribute("placeholder", "")
        textBox.Value = "0"
        ' The class list txtreadonly Dtxt deciml is applied as one attribute string; the same list
        ' is used on the discount and net boxes.
        CType(textBox, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(textBox, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(textBox, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' readonly together with onkeypress returning false blocks typing; the value can still
        ' change from script or from the server through the Value property.
        CType(textBox, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(textBox, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return textBox
    End Function

    ''' <summary>
    ''' Discount total box; identical to the gross box apart from its ID and field, and also
    ''' starting at "0".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPhbDiscount() As HtmlInputText
        Dim textBox As HtmlInputText = New HtmlInputText()
        txtPhbDiscount = textBox
        CType(textBox, IAttributeAccessor).SetAttribute("type", "text")
        textBox.ID = "txtPhbDiscount"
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
    ''' Net total box; same attributes as the gross and discount boxes, starting at "0".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPhbNet() As HtmlInputText
        Dim textBox As HtmlInputText = New HtmlInputText()
        txtPhbNet = textBox
        CType(textBox, IAttributeAccessor).SetAttribute("type", "text")
        textBox.ID = "txtPhbNet"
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
    ''' Builds the totals strip: resource text, gross box, a closing td and new 10% right-aligned
    ''' td, discount box, the same td break, net box, resource text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBillTotPhb() As HtmlGenericControl
        Dim div As HtmlGenericControl = New HtmlGenericControl("div")
        BillTotPhb = div
        div.ID = "BillTotPhb"
        CType(div, IAttributeAccessor).SetAttribute("class", "totalPosition")
        Dim grossBox, discountBox, netBox As HtmlInputText
        Dim parser As IParserAccessor = div
        ' The resource-based literal supplies the static markup before the gross box; the one
        ' after the net box supplies the markup after it.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(98115, 1658, True))
        grossBox = __BuildControltxtPhbGross()
        parser.AddParsedSubObject(grossBox)
        ' The literal between boxes closes one cell and opens the next, so gross, discount and net
        ' each land in their own right-aligned cell in that order.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))
        discountBox = __BuildControltxtPhbDiscount()
        parser.AddParsedSubObject(discountBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))
        netBox = __BuildControltxtPhbNet()
        parser.AddParsedSubObject(netBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(99773, 455, True))
        Return div
    End Function

    ''' <summary>
    ''' Builds BillMainPhb by stacking divPhbInfo, the BillsDataPhb repeater div and the BillTotPhb
    ''' totals div in that order, separated by whitespace literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBillMainPhb() As HtmlGenericControl
        Dim div As HtmlGenericControl = New HtmlGenericControl("div")
        ' The page field is assigned first, so it refers to this div once the method has run.
        BillMainPhb = div
        div.ID = "BillMainPhb"
        Dim infoDiv, dataDiv, totalDiv As HtmlGenericControl
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        infoDiv = __BuildControldivPhbInfo()
        parser.AddParsedSubObject(infoDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        dataDiv = __BuildControlBillsDataPhb()
        parser.AddParsedSubObject(dataDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        totalDiv = __BuildControlBillTotPhb()
        parser.AddParsedSubObject(totalDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Return div
    End Function

    ''' <summary>
    ''' Builds chkSurInclude; it has no DataBinding handler, so its checked state comes only from
    ''' the posted form or client script, never from row data.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control249() As HtmlInputCheckBox
        Dim checkBox As HtmlInputCheckBox = New HtmlInputCheckBox()
        checkBox.TemplateControl = Me
        CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
        checkBox.ID = "chkSurInclude"
        Return checkBox
    End Function

    ''' <summary>
    ''' chkNewSurInclude follows the same pattern as chkSurInclude, with no data binding.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control250() As HtmlInputCheckBox
        Dim checkBox As HtmlInputCheckBox = New HtmlInputCheckBox()
        checkBox.TemplateControl = Me
        CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
        checkBox.ID = "chkNewSurInclude"
        Return checkBox
    End Function

    ''' <summary>
    ''' Template body that writes header markup around the two surgery checkboxes and finishes by
    ''' closing th, tr and thead.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control248(ByVal __ctrl As Control)
        Dim surCheckBox, newSurCheckBox As HtmlInputCheckBox
        Dim parser As IParserAccessor = __ctrl
        ' The resource literal holds the header markup that comes before chkSurInclude; the second
        ' one, of 295 characters, sits between the two boxes.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(100228, 1872, True))
        surCheckBox = __BuildControl__control249()
        parser.AddParsedSubObject(surCheckBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(102100, 295, True))
        newSurCheckBox = __BuildControl__control250()
        parser.AddParsedSubObject(newSurCheckBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </th>" & vbCrLf & "                                                    </tr>" & vbCrLf & "                                                </thead>" & vbCrLf & "                                        "))
    End Sub

    ''' <summary>
    ''' Serial-number literal: the Slno value sits between two whitespace runs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control255() As DataBoundLiteralControl
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        literal.SetStaticString(0, vbCrLf & "                                                        ")
        literal.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control255
        Return literal
    End Function

    ''' <summary>
    ''' Convert.ToString on a DBNull field returns an empty string, so a missing Slno leaves the
    ''' cell blank.
    ''' </summary>
    Public Sub __DataBind__control255(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        literal.SetDataBoundString(0, Convert.ToString(Container.DataItem("Slno"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' 5% cell holding the serial-number literal as its only child.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control254() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%;")
        Dim literal As DataBoundLiteralControl = __BuildControl__control255()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control257() As DataBoundLiteralControl
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        literal.SetStaticString(0, vbCrLf & "                                                        ")
        literal.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control257
        Return literal
    End Function

    ''' <summary>
    ''' Billdate is turned into text with the current culture, so a date value is shown in the date
    ''' format of the request thread's culture.
    ''' </summary>
    Public Sub __DataBind__control257(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        literal.SetDataBoundString(0, Convert.ToString(Container.DataItem("Billdate"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' 10% cell holding the bill-date literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control256() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%;")
        Dim literal As DataBoundLiteralControl = __BuildControl__control257()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    ''' <summary>
    ''' The surgery text is placed between the static opening and closing tags of a PkcDesc span.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control259() As DataBoundLiteralControl
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        literal.SetStaticString(0, vbCrLf & "                                                        <span class=""PkcDesc"">" & vbCrLf & "                                                            ")
        literal.SetStaticString(1, vbCrLf & "                                                        </span>" & vbCrLf & "                                                        ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control259
        Return literal
    End Function

    Public Sub __DataBind__control259(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        literal.SetDataBoundString(0, Convert.ToString(Container.DataItem("Surgery"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Hidden input whose value posts back with the form, so server code can read the row's
    ''' Billslno on postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control260() As HtmlInputHidden
        Dim hidden As HtmlInputHidden = New HtmlInputHidden()
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidBillslno"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control260
        Return hidden
    End Function

    Public Sub __DataBinding__control260(ByVal sender As Object, ByVal e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        ' Billslno is stored as culture-formatted text; server code reading it back gets a string,
        ' not the original type.
        hidden.Value = Convert.ToString(Container.DataItem("Billslno"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden input carrying the row's Pk_Code, bound the same way as hidBillslno.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control261() As HtmlInputHidden
        Dim hidden As HtmlInputHidden = New HtmlInputHidden()
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidSurPkcode"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control261
        Return hidden
    End Function

    Public Sub __DataBinding__control261(ByVal sender As Object, ByVal e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        hidden.Value = Convert.ToString(Container.DataItem("Pk_Code"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden input carrying the row's Net amount, which posts back with the form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control262() As HtmlInputHidden
        Dim hidden As HtmlInputHidden = New HtmlInputHidden()
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidNet"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control262
        Return hidden
    End Function

    Public Sub __DataBinding__control262(ByVal sender As Object, ByVal e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        ' Net is formatted with the current culture, so a decimal such as 1234.5 renders as
        ' "1234,5" under a culture that uses a comma decimal separator; anything parsing it back
        ' needs the same culture.
        hidden.Value = Convert.ToString(Container.DataItem("Net"), CultureInfo.CurrentCulture)
    End Sub
End Class
End Namespace
