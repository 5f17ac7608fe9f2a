Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    '''<summary>
    '''__BuildControl__control73 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control73() As Global.System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ' The two arguments give this literal two static strings and one data-bound slot; it
        ' renders static string 0, then the bound text, then static string 1, so the net amount
        ' sits between the two runs of whitespace set below.
        Dim __parser As New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        ' Leading and trailing whitespace only reproduces the markup's indentation and has no
        ' effect on what the cell shows.
        __parser.SetStaticString(0, ControlChars.CrLf & "                                                    ")

        __parser.SetStaticString(1, ControlChars.CrLf & "                                                ")

        ' The bound text is empty until DataBinding fires, which happens when the repeater binds
        ' the item that owns this literal, not when the literal is built.
        AddHandler __parser.DataBinding, AddressOf __DataBind__control73

        __ctrl = __parser
        Return __ctrl
    End Function

    ''' <summary>
    ''' Runs once per repeater item during data binding and writes that row's net total into the
    ''' literal's single bound slot.
    ''' </summary>
    Public Sub __DataBind__control73(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As Global.System.Web.UI.WebControls.RepeaterItem

        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)

        ' The cast assumes the literal lives inside a RepeaterItem; placed anywhere else,
        ' BindingContainer is another type and the conversion throws at bind time.
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Slot 0 is the only bound slot, because the literal was created with one data-bound
        ' string.
        Dim id As Integer = 0

        ' A page-level hidden field sets the precision: a value equal to 3 formats Totalnet with
        ' three decimals, and any other number gives two. For example, 1234.5 becomes "1234.500"
        ' or "1234.50" under a culture that uses a point. IIf evaluates both String.Format calls
        ' every time, so both must succeed for the row even though only one result is kept.
        target.SetDataBoundString(id, System.Convert.ToString(IIf(hidDeccount.Value = 3, String.Format("{0:f3}", container.DataItem("Totalnet")), String.Format("{0:f2}", container.DataItem("Totalnet"))), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control72 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control72() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ' A server-side td, so it becomes one cell in the row's Cells collection rather than plain
        ' text.
        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        ' Right alignment keeps the formatted amounts lined up by their last digit down the
        ' column.
        __parser.Attributes.Add("style", "text-align: right; width: 10%")

        ' The amount literal is built first and then parsed into the cell as its only child, so
        ' its DataBinding handler runs as part of this cell's binding.
        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control73()

        Dim __parentParser As Global.System.Web.UI.IParserAccessor = __parser

        __parentParser.AddParsedSubObject(__ctrl1)

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control75 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control75() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        ' Each repeater item gets its own copy with this same ID; RepeaterItem is a naming
        ' container, so the rendered names stay distinct per row.
        __parser.Attributes.Add("type", "checkbox")

        __parser.ID = "chkInclude"

        __parser.Attributes.Add("class", "chkRom")

        ' Unlike the service checkboxes built further down, this one takes its checked and
        ' disabled state from the bound row.
        AddHandler __parser.DataBinding, AddressOf __DataBinding__control75

        __ctrl = __parser
        Return __ctrl
    End Function

    ''' <summary>
    ''' Sets both flags from the current data row, so they reflect the row's values each time the
    ''' repeater is bound.
    ''' </summary>
    Public Sub __DataBinding__control75(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As Global.System.Web.UI.WebControls.RepeaterItem

        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputCheckBox)

        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' The box starts ticked only when the row's Pkc_Status equals "Y"; any other value leaves
        ' it unticked.
        target.Checked = CType(IIf(container.DataItem("Pkc_Status") = "Y", True, False), Boolean)

        ' A row whose Pkc_Enable is "N" renders a disabled box. Browsers do not submit disabled
        ' inputs, so such a box never posts back as ticked whatever its displayed state.
        target.Disabled = CType(IIf(container.DataItem("Pkc_Enable") = "N", True, False), Boolean)

    End Sub

    '''<summary>
    '''__BuildControl__control74 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control74() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        ' This centered cell holds only the include checkbox, padded on both sides by literal
        ' whitespace.
        __parser.Attributes.Add("style", "text-align: center")

        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __parentParser As Global.System.Web.UI.IParserAccessor = __parser

        __parentParser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                                    "))

        ' The checkbox is added between the two whitespace literals, so the cell's children are
        ' whitespace, checkbox, whitespace, in that order.
        __ctrl1 = Me.__BuildControl__control75()

        __parentParser.AddParsedSubObject(__ctrl1)

        __parentParser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                                "))

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control39 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control39(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control40()

        __ctrl.Add(__ctrl1)

        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control53()

        __ctrl.Add(__ctrl2)

        Dim __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control55()

        __ctrl.Add(__ctrl3)

        Dim __ctrl4 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control57()

        __ctrl.Add(__ctrl4)

        Dim __ctrl5 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control59()

        __ctrl.Add(__ctrl5)

        Dim __ctrl6 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control61()

        __ctrl.Add(__ctrl6)

        Dim __ctrl7 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control63()

        __ctrl.Add(__ctrl7)

        Dim __ctrl8 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control68()

        __ctrl.Add(__ctrl8)

        Dim __ctrl9 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control70()

        __ctrl.Add(__ctrl9)

        ' The second-to-last column is the net amount cell, whose precision follows the hidden
        ' decimal-count field.
        Dim __ctrl10 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control72()

        __ctrl.Add(__ctrl10)

        ' The final column is the include checkbox cell; a new column placed after it changes
        ' where the checkbox renders.
        Dim __ctrl11 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control74()

        __ctrl.Add(__ctrl11)

    End Sub

    '''<summary>
    '''__BuildControl__control38 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control38() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlTableRow

        ' Ties the row to this page as its template control, which is then the context the row's
        ' controls are built under.
        __parser.TemplateControl = Me

        ' Each repeated row carries the ID rwSelected, kept apart per item by the RepeaterItem
        ' naming container.
        __parser.ID = "rwSelected"

        ' Cells are filled through the row's own Cells collection rather than by parsing
        ' sub-objects, which is how an HtmlTableRow takes its td children.
        Me.__BuildControl__control39(__parser.Cells)

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control37 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control37(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __parentParser As Global.System.Web.UI.IParserAccessor = __ctrl

        __parentParser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                            "))

        ' The row is built fresh on each call, so every item gets its own cells, checkbox and
        ' hidden state.
        __ctrl1 = Me.__BuildControl__control38()

        __parentParser.AddParsedSubObject(__ctrl1)

        __parentParser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                        "))

    End Sub

    '''<summary>
    '''__BuildControl__control76 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control76(ByVal __ctrl As Global.System.Web.UI.Control)

        ' Footer template: it runs once after all items and only emits closing markup.
        Dim __parentParser As Global.System.Web.UI.IParserAccessor = __ctrl

        __parentParser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                            </body> </table>" & ControlChars.CrLf & "                                        "))

    End Sub

    '''<summary>
    '''__BuildControlrptRomDetl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlrptRomDetl() As Global.System.Web.UI.WebControls.Repeater

        Dim __ctrl As Global.System.Web.UI.WebControls.Repeater

        ' Repeater that renders the room detail rows, with header, item and footer parts supplied
        ' as compiled template builders.
        Dim __parser As New Global.System.Web.UI.WebControls.Repeater

        ' The field is assigned before the templates are set, so page code sees this same instance
        ' through rptRomDetl.
        Me.rptRomDetl = __parser

        ' The header comes from control35; each builder is only called when the repeater creates
        ' that part, not here.
        __parser.HeaderTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control35)

        ' Item rows use control37, which adds one server-side table row per data item.
        __parser.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control37)

        ' The footer from control76 only closes the markup the header opened.
        __parser.FooterTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control76)

        __parser.ID = "rptRomDetl"

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlBillsDataRom control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlBillsDataRom() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        ' A div that wraps the room detail repeater; the repeater's rows render inside it.
        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")

        Me.BillsDataRom = __parser

        __parser.ID = "BillsDataRom"

        ' Vertical overflow is hidden, so rows past the div's height are clipped rather than
        ' scrolled.
        __parser.Attributes.Add("style", "overflow-y: hidden;")

        Dim __ctrl1 As Global.System.Web.UI.WebControls.Repeater
        Dim __parentParser As Global.System.Web.UI.IParserAccessor = __parser

        __parentParser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                    "))

        ' The repeater is built here as the div's child, between whitespace literals, so it
        ' renders inside this div.
        __ctrl1 = Me.__BuildControlrptRomDetl()

        __parentParser.AddParsedSubObject(__ctrl1)

        __parentParser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                "))

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControltxtRomGross control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtRomGross() As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Read-only text box that shows the room section's gross total; it starts at "0" until its
        ' value is changed.
        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlInputText

        Me.txtRomGross = __parser

        __parser.Attributes.Add("type", "text")

        __parser.ID = "txtRomGross"

        __parser.Attributes.Add("placeholder", "")

        ' The starting value "0" is what renders and posts back if nothing else sets this box.
        __parser.Value = "0"

        __parser.Attributes.Add("class", "txtreadonly Dtxt deciml")

        __parser.Attributes.Add("style", "width: 90%; text-align: right; margin-right: 1%")

        __parser.Attributes.Add("autocomplete", "off")

        ' Read-only inputs are still submitted with the form, unlike disabled ones, so the
        ' displayed total travels back on postback.
        __parser.Attributes.Add("readonly", "readonly")

        ' Returning false from keypress blocks typing in the browser as well, on top of the
        ' readonly attribute.
        __parser.Attributes.Add("onkeypress", "return false;")

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControltxtRomDiscount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtRomDiscount() As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Built the same way as the gross box: read-only, starts at "0", keypresses blocked; it
        ' carries the room discount total.
        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlInputText

        Me.txtRomDiscount = __parser

        __parser.Attributes.Add("type", "text")

        __parser.ID = "txtRomDiscount"

        __parser.Attributes.Add("placeholder", "")

        __parser.Value = "0"

        __parser.Attributes.Add("class", "txtreadonly Dtxt deciml")

        __parser.Attributes.Add("style", "width: 90%; text-align: right; margin-right: 1%")

        __parser.Attributes.Add("autocomplete", "off")

        __parser.Attributes.Add("readonly", "readonly")

        __parser.Attributes.Add("onkeypress", "return false;")

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControltxtRomNet control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtRomNet() As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Same read-only pattern as the gross and discount boxes, holding the room net total.
        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlInputText

        Me.txtRomNet = __parser

        __parser.Attributes.Add("type", "text")

        __parser.ID = "txtRomNet"

        __parser.Attributes.Add("placeholder", "")

        __parser.Value = "0"

        __parser.Attributes.Add("class", "txtreadonly Dtxt deciml")

        __parser.Attributes.Add("style", "width: 90%; text-align: right; margin-right: 1%")

        __parser.Attributes.Add("autocomplete", "off")

        __parser.Attributes.Add("readonly", "readonly")

        __parser.Attributes.Add("onkeypress", "return false;")

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlBillTotRom control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlBillTotRom() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        ' Totals strip for the room section, laid out as gross, discount and net boxes in adjacent
        ' right-aligned cells.
        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")

        ' Exposed through the BillTotRom field so page code can reach the whole totals block.
        Me.BillTotRom = __parser

        __parser.ID = "BillTotRom"

        __parser.Attributes.Add("class", "totalPosition")

        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __parentParser As Global.System.Web.UI.IParserAccessor = __parser

        ' Static markup ahead of the gross box is taken from the page's embedded resource block
        ' instead of an inline string; the two numbers locate that block and must not be edited by
        ' hand.
        __parentParser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(76307, 1307, True))

        __ctrl1 = Me.__BuildControltxtRomGross()

        __parentParser.AddParsedSubObject(__ctrl1)

        ' Closes the gross cell and opens the discount cell; the three boxes must keep this order
        ' to line up with the cells.
        __parentParser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                            </td>" & ControlChars.CrLf & "                                            <td style=""width: 10%; text-align: right;"">" & ControlChars.CrLf & "                                                "))

        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlInputText

        __ctrl2 = Me.__BuildControltxtRomDiscount()

        __parentParser.AddParsedSubObject(__ctrl2)

        __parentParser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                            </td>" & ControlChars.CrLf & "                                            <td style=""width: 10%; text-align: right;"">" & ControlChars.CrLf & "                                                "))

        Dim __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlInputText

        __ctrl3 = Me.__BuildControltxtRomNet()

        __parentParser.AddParsedSubObject(__ctrl3)

        ' The closing markup after the net box also comes from the embedded resource block.
        __parentParser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(77614, 317, True))

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlBillMainRom control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlBillMainRom() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        ' Outer container for the room section: the scrolling detail area first, then the totals
        ' strip beneath it.
        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")

        Me.BillMainRom = __parser

        __parser.ID = "BillMainRom"

        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __parentParser As Global.System.Web.UI.IParserAccessor = __parser

        __parentParser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                "))

        ' The detail div is added before the totals div, which is what places the totals below the
        ' rows.
        __ctrl1 = Me.__BuildControlBillsDataRom()

        __parentParser.AddParsedSubObject(__ctrl1)

        __parentParser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                "))

        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl2 = Me.__BuildControlBillTotRom()

        __parentParser.AddParsedSubObject(__ctrl2)

        __parentParser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                            "))

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControltxtSvcFrom control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtSvcFrom() As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Start-date box for the service range; Name and ID are both set to the same string, which
        ' is the name the field posts under.
        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlInputText

        Me.txtSvcFrom = __parser

        __parser.Name = "txtSvcFrom"

        __parser.Attributes.Add("type", "text")

        __parser.ID = "txtSvcFrom"

        ' Ten characters fits the ddmmyyyy pattern with two separators (eight digits plus two).
        __parser.MaxLength = CType(10, Integer)

        __parser.Attributes.Add("style", "width: 70%;")

        ' The focus handler passes the field's ID as a literal, so renaming the control means
        ' changing this string too, or the script is handed an ID that no longer matches.
        __parser.Attributes.Add("onfocus", "javascript:NewCal('txtSvcFrom','ddmmyyyy')")

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControltxtSvcTo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtSvcTo() As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ' End-date box built like the start-date box: same length limit and the same focus handler
        ' with its own ID.
        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlInputText

        Me.txtSvcTo = __parser

        __parser.Name = "txtSvcTo"

        __parser.Attributes.Add("type", "text")

        __parser.ID = "txtSvcTo"

        __parser.MaxLength = CType(10, Integer)

        __parser.Attributes.Add("style", "width: 70%;")

        __parser.Attributes.Add("onfocus", "javascript:NewCal('txtSvcTo','ddmmyyyy')")

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControldivSvcInfo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivSvcInfo() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        ' Panel holding the service date range: resource-block markup around the from and to
        ' boxes.
        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")

        Me.divSvcInfo = __parser

        __parser.ID = "divSvcInfo"

        ' The style value contains a line break copied from the markup; it joins the two halves of
        ' the inline style and carries no meaning of its own.
        __parser.Attributes.Add("style", "width: 100%; box-sizing: border-box; color: Black;" & vbCrLf & "                                        background-color: rgb(240,240,240); text-align: left;")

        __parser.Attributes.Add("class", "LGBorder")

        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __parentParser As Global.System.Web.UI.IParserAccessor = __parser

        ' The label and layout markup before, between and after the date boxes comes from the
        ' embedded resource block; the boxes are inserted between those three pieces in
        ' from-then-to order.
        __parentParser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(77931, 438, True))

        __ctrl1 = Me.__BuildControltxtSvcFrom()

        __parentParser.AddParsedSubObject(__ctrl1)

        __parentParser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(78369, 373, True))

        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlInputText

        __ctrl2 = Me.__BuildControltxtSvcTo()

        __parentParser.AddParsedSubObject(__ctrl2)

        __parentParser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(78742, 800, True))

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control78 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control78() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        ' Checkbox chkSvcInclude in the service header, tied to this page as its template control.
        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        __parser.TemplateControl = Me

        __parser.Attributes.Add("type", "checkbox")

        __parser.ID = "chkSvcInclude"

        ' No DataBinding handler is attached, so unlike chkInclude its checked state is not set
        ' from a data row here.
        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control79 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control79() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        ' Second header checkbox, chkNewSvcInclude, built the same way as chkSvcInclude and
        ' likewise not data bound.
        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        __parser.TemplateControl = Me

        __parser.Attributes.Add("type", "checkbox")

        __parser.ID = "chkNewSvcInclude"

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control77 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control77(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __parentParser As Global.System.Web.UI.IParserAccessor = __ctrl

        __parentParser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(79542, 2521, True))

        __ctrl1 = Me.__BuildControl__control78()

        __parentParser.AddParsedSubObject(__ctrl1)

        __parentParser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(82063, 294, True))

        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl2 = Me.__BuildControl__control79()

        __parentParser.AddParsedSubObject(__ctrl2)

        ' This closing literal must come last, because it ends the header row that the resource
        ' markup opened.
        __parentParser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                                        </th>" & ControlChars.CrLf & "                                                    </tr>" & ControlChars.CrLf & "                                                </thead>" & ControlChars.CrLf & "                                        "))

    End Sub

    '''<summary>
    '''__BuildControl__control84 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control84() As Global.System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ' One bound slot between two whitespace strings, the same layout as the net-amount
        ' literal.
        Dim __parser As New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        __parser.SetStaticString(0, ControlChars.CrLf & "                                                        ")

        __parser.SetStaticString(1, ControlChars.CrLf & "                                                    ")

        AddHandler __parser.DataBinding, AddressOf __DataBind__control84

        __ctrl = __parser
        Return __ctrl
    End Function

    Public Sub __DataBind__control84(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As Global.System.Web.UI.WebControls.RepeaterItem

        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)

        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        Dim id As Integer = 0

        ' Slno is converted with the current culture; a numeric serial comes out with no grouping
        ' separators because no format string is given.
        target.SetDataBoundString(id, System.Convert.ToString(container.DataItem("Slno"), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control83 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control83() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        ' The narrowest column (5%), holding the serial number.
        __parser.Attributes.Add("style", "width: 5%;")

        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control84()

        Dim __parentParser As Global.System.Web.UI.IParserAccessor = __parser

        __parentParser.AddParsedSubObject(__ctrl1)

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control86 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control86() As Global.System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl

        Dim __parser As New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        __parser.SetStaticString(0, ControlChars.CrLf & "                                                        ")

        __parser.SetStaticString(1, ControlChars.CrLf & "                                                    ")

        AddHandler __parser.DataBinding, AddressOf __DataBind__control86

        __ctrl = __parser
        Return __ctrl
    End Function

    Public Sub __DataBind__control86(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As Global.System.Web.UI.WebControls.RepeaterItem

        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)

        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        Dim id As Integer = 0

        ' If Billdate holds a DateTime, Convert.ToString uses the current culture's general date
        ' pattern, which includes the time; a string column passes through unchanged.
        target.SetDataBoundString(id, System.Convert.ToString(container.DataItem("Billdate"), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control85 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control85() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        __parser.Attributes.Add("style", "width: 10%;")

        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control86()

        Dim __parentParser As Global.System.Web.UI.IParserAccessor = __parser

        __parentParser.AddParsedSubObject(__ctrl1)

        __ctrl = __parser
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control88 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control88() As Global.System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl

        Dim __parser As New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        ' The opening static string wraps the bound text in a fixed-width inline-block span, so a
        ' long Item value is cut to one line with an ellipsis instead of widening the column.
        __parser.SetStaticString(0, ControlChars.CrLf & "                                                        <span style=""width: 200px!important; overflow: hidden; text-overflow: ellipsis; white-space: nowrap;" & ControlChars.CrLf & "                                                            display: inline-block;"">" & ControlChars.CrLf & "                                                            ")

        ' The closing span must stay in static string 1 so the bound text falls inside the span.
        __parser.SetStaticString(1, ControlChars.CrLf & "                                                        </span>" & ControlChars.CrLf & "                                                        ")

        AddHandler __parser.DataBinding, AddressOf __DataBind__control88

        __ctrl = __parser
        Return __ctrl
    End Function

    Public Sub __DataBind__control88(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As Global.System.Web.UI.WebControls.RepeaterItem

        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)

        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        Dim id As Integer = 0

        ' The Item text is written as-is into the span's markup.
        target.SetDataBoundString(id, System.Convert.ToString(container.DataItem("Item"), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control89 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control89() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Hidden field carrying the row's Billslno, so the value travels back with the form
        ' alongside the visible row.
        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __parser.Attributes.Add("type", "hidden")

        ' The same ID repeats in every item; the repeater item's naming container keeps each copy
        ' distinct.
        __parser.ID = "hidBillslno"

        AddHandler __parser.DataBinding, AddressOf __DataBinding__control89

        __ctrl = __parser
        Return __ctrl
    End Function

    Public Sub __DataBinding__control89(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As Global.System.Web.UI.WebControls.RepeaterItem

        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)

        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' Value is set during binding only; after a postback it holds whatever the browser
        ' submitted for that row.
        target.Value = System.Convert.ToString(container.DataItem("Billslno"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control90 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control90() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Hidden field carrying the row's Itemcode, built and bound like hidBillslno.
        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __parser.Attributes.Add("type", "hidden")

        __parser.ID = "hidItemcode"

        AddHandler __parser.DataBinding, AddressOf __DataBinding__control90

        __ctrl = __parser
        Return __ctrl
    End Function

    Public Sub __DataBinding__control90(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As Global.System.Web.UI.WebControls.RepeaterItem

        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)

        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' A missing Itemcode column on the data item fails here, at bind time, because DataItem is
        ' indexed by column name through late binding.
        target.Value = System.Convert.ToString(container.DataItem("Itemcode"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control91 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control91() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Hidden field for the row's Pk_Code, named hidSvcPkcode; it follows the same
        ' build-then-bind pattern as the other hidden fields.
        Dim __parser As New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __parser.Attributes.Add("type", "hidden")

        __parser.ID = "hidSvcPkcode"

        AddHandler __parser.DataBinding, AddressOf __DataBinding__control91

        __ctrl = __parser
        Return __ctrl
    End Function

    Public Sub __DataBinding__control91(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As Global.System.Web.UI.WebControls.RepeaterItem

        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)

        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)

        ' The Pk_Code column feeds a field named hidSvcPkcode, so the field name differs from the
        ' column it holds.
        target.Value = System.Convert.ToString(container.DataItem("Pk_Code"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

End Class
End Namespace
