' Builds the bill-detail section of the page: a scrollable div holding a bill-info block and a
' repeater that renders one table row per bound record, plus a read-only gross-amount box. The
' repeater's header, item and footer templates are supplied as builder delegates, so each item's
' row, cells, hidden inputs and checkboxes are created again for every record when the repeater is
' bound. Each bound control has its own DataBinding handler, which takes the enclosing
' RepeaterItem from BindingContainer and reads a named field from its DataItem, so these controls
' only work inside the repeater's item template. Gross, Discount and Net are shown with three
' decimals when the page's hidDeccount hidden field holds 3, and with two otherwise. The bound
' cells must be added in the same order as the header's columns, because the table lines up by
' position.
Imports System.Web.Services
Imports System.Web
Imports System.Web.Script.Services
Imports System.Web.Services.Protocols
Imports System.Web.UI
Imports System.Globalization

Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    ''' <summary>
    ''' Runs when the repeater binds this item and copies the record's Progroup into the hidden
    ''' input, so the value goes back to the server with the form on postback. Both CType casts
    ''' throw if this handler is attached to a different control type or used outside a
    ''' RepeaterItem.
    ''' </summary>
    Public Sub __DataBinding__control177(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Convert.ToString turns a DBNull or Nothing field into an empty string, so a missing
        ' Progroup gives an empty hidden value rather than an exception, but the column itself
        ' must exist in the bound data.
        target.Value = Convert.ToString(Container.DataItem("Progroup"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the 20%-wide cell that carries the row's hidden inputs: the literal from
    ''' __BuildControl__control163 comes first, then fourteen hidden inputs (control164 through
    ''' control177), with whitespace literals between them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control162() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 20%")

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl
        __ctrl1 = Me.__BuildControl__control163()

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl2 = Me.__BuildControl__control164()
        __parser.AddParsedSubObject(__ctrl2)

        ' The whitespace literals only keep the rendered markup indented, and removing them
        ' changes no behaviour. The order of the hidden inputs, however, sets their order in the
        ' cell's Controls collection.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl3 = Me.__BuildControl__control165()
        __parser.AddParsedSubObject(__ctrl3)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl4 = Me.__BuildControl__control166()
        __parser.AddParsedSubObject(__ctrl4)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl5 = Me.__BuildControl__control167()
        __parser.AddParsedSubObject(__ctrl5)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl6 = Me.__BuildControl__control168()
        __parser.AddParsedSubObject(__ctrl6)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl7 = Me.__BuildControl__control169()
        __parser.AddParsedSubObject(__ctrl7)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl8 = Me.__BuildControl__control170()
        __parser.AddParsedSubObject(__ctrl8)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl9 = Me.__BuildControl__control171()
        __parser.AddParsedSubObject(__ctrl9)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        " & vbCrLf & "                                                        "))

        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl10 = Me.__BuildControl__control172()
        __parser.AddParsedSubObject(__ctrl10)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl11 = Me.__BuildControl__control173()
        __parser.AddParsedSubObject(__ctrl11)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl12 = Me.__BuildControl__control174()
        __parser.AddParsedSubObject(__ctrl12)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl13 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl13 = Me.__BuildControl__control175()
        __parser.AddParsedSubObject(__ctrl13)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl14 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl14 = Me.__BuildControl__control176()
        __parser.AddParsedSubObject(__ctrl14)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl15 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl15 = Me.__BuildControl__control177()
        __parser.AddParsedSubObject(__ctrl15)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))

        ' The cell's own DataBinding handler sets its tooltip, and its child controls are bound by
        ' their own handlers when the cell data-binds.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control162

        Return __ctrl
    End Function

    ''' <summary>
    ''' Puts the record's Item field into the cell's title attribute, so the browser shows it as a
    ''' tooltip over the hidden-input cell. A null Item gives an empty title.
    ''' </summary>
    Public Sub __DataBinding__control162(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlTableCell

        target = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        CType(target, System.Web.UI.IAttributeAccessor).SetAttribute("title", Convert.ToString(Container.DataItem("Item"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Creates a literal with two static slots and one bound slot. It renders static string 0, then
    ''' the bound value, then static string 1, so the Category value appears between two runs of
    ''' indentation.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control179() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control179

        Return __ctrl
    End Function

    Public Sub __DataBind__control179(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Fills the only bound slot (index 0) with the record's Category, using current-culture
        ' conversion.
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("Category"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Builds the left-aligned, 10%-wide cell that shows Category. It is added fifth in the row by
    ''' __BuildControl__control155.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control178() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left; width: 10%")

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl
        __ctrl1 = Me.__BuildControl__control179()

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Same two-static, one-bound literal pattern as control179, here used for Progroup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control181() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control181

        Return __ctrl
    End Function

    Public Sub __DataBind__control181(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Shows Progroup as visible text. The hidden input bound in __DataBinding__control177
        ' carries the same field for postback.
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("Progroup"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Builds the left-aligned, 8%-wide Progroup cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control180() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left; width: 8%")

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl
        __ctrl1 = Me.__BuildControl__control181()

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Literal for the quantity column, following the same static, bound, static layout.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control183() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control183

        Return __ctrl
    End Function

    Public Sub __DataBind__control183(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Qty gets no numeric format string, so it renders as the field's default current-culture
        ' string. For example, a decimal 2.5 shows as "2.5" with no padding to fixed decimals.
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("Qty"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Builds the right-aligned, 5%-wide quantity cell, so numbers line up on their last digit.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control182() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 5%")

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl
        __ctrl1 = Me.__BuildControl__control183()

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Literal for the gross-amount column, bound by __DataBind__control185.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control185() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control185

        Return __ctrl
    End Function

    Public Sub __DataBind__control185(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' hidDeccount.Value must parse as a number or CDbl throws, and only the exact value 3
        ' selects three decimals. For example, Gross 12.5 renders "12.500" when the field holds 3
        ' and "12.50" for 2, 0 or any other number. IIf evaluates both format calls before
        ' choosing. The f-format applies only when the field holds a numeric type, and a string
        ' field passes through unchanged.
        target.SetDataBoundString(0, Convert.ToString(IIf(CDbl(hidDeccount.Value) = 3, String.Format("{0:f3}", Container.DataItem("Gross")), String.Format("{0:f2}", Container.DataItem("Gross"))), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Builds the right-aligned, 10%-wide Gross cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control184() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl
        __ctrl1 = Me.__BuildControl__control185()

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Literal for the discount column, bound with the same decimal rule as Gross.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control187() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control187

        Return __ctrl
    End Function

    Public Sub __DataBind__control187(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Uses the same decimal-count rule as Gross, so all three amount columns switch between
        ' two and three decimals together, driven by the single hidDeccount value.
        target.SetDataBoundString(0, Convert.ToString(IIf(CDbl(hidDeccount.Value) = 3, String.Format("{0:f3}", Container.DataItem("Discount")), String.Format("{0:f2}", Container.DataItem("Discount"))), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Builds the right-aligned, 10%-wide Discount cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control186() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl
        __ctrl1 = Me.__BuildControl__control187()

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Literal for the net-amount column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control189() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control189

        Return __ctrl
    End Function

    Public Sub __DataBind__control189(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Net follows the same hidDeccount rule. For example, 7.1234 renders "7.123" with 3 and
        ' "7.12" otherwise, rounded by the standard fixed-point formatting.
        target.SetDataBoundString(0, Convert.ToString(IIf(CDbl(hidDeccount.Value) = 3, String.Format("{0:f3}", Container.DataItem("Net")), String.Format("{0:f2}", Container.DataItem("Net"))), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Builds the right-aligned, 10%-wide Net cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control188() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl
        __ctrl1 = Me.__BuildControl__control189()

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the chkInclude checkbox that appears in each row. Its state is set entirely from the
    ''' record during binding, so it has no default checked state.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control191() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox = New System.Web.UI.HtmlControls.HtmlInputCheckBox

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        ' The same ID repeats in every item, and the repeater's naming container keeps the
        ' rendered IDs distinct per row. Server code should locate the checkbox with FindControl
        ' on each RepeaterItem.
        __ctrl.ID = "chkInclude"
        ' Only this checkbox gets the chkBill class, so any client code that selects .chkBill
        ' finds this one and not chknewInclude.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "chkBill")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control191

        Return __ctrl
    End Function

    Public Sub __DataBinding__control191(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputCheckBox

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputCheckBox)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' The box is checked only when Pkc_Status equals "Y". Any other value, including "N" or an
        ' empty string, leaves it unchecked.
        target.Checked = CBool(IIf(Container.DataItem("Pkc_Status") = "Y", True, False))
        ' The box is disabled only when Pkc_Enable equals "N", and every other value leaves it
        ' editable. Browsers do not post disabled checkboxes, so a disabled box sends no value on
        ' postback.
        target.Disabled = CBool(IIf(Container.DataItem("Pkc_Enable") = "N", True, False))

    End Sub

    ''' <summary>
    ''' Builds the centred, 5%-wide cell that holds chkInclude, with indentation literals before and
    ''' after the checkbox.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control190() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%; text-align: center;")

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl1 = Me.__BuildControl__control191()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the second checkbox, chknewInclude. It is bound from the same two fields as
    ''' chkInclude but has no class attribute.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control193() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox = New System.Web.UI.HtmlControls.HtmlInputCheckBox

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chknewInclude"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control193

        Return __ctrl
    End Function

    Public Sub __DataBinding__control193(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputCheckBox

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputCheckBox)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Follows the same rules as chkInclude: checked for "Y" in Pkc_Status, and disabled for
        ' "N" in Pkc_Enable. The two boxes therefore start every bind in the same state.
        target.Checked = CBool(IIf(Container.DataItem("Pkc_Status") = "Y", True, False))
        target.Disabled = CBool(IIf(Container.DataItem("Pkc_Enable") = "N", True, False))

    End Sub

    ''' <summary>
    ''' Builds the centred, 5%-wide cell for chknewInclude. It is the last cell of the row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control192() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%; text-align: center;")

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl1 = Me.__BuildControl__control193()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))

        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the row's cell collection with twelve cells in column order. The cells from
    ''' control156, 158 and 160 come first, then the hidden-input cell, then Category, Progroup,
    ''' Qty, Gross, Discount and Net, and finally the two checkbox cells. Reordering these calls
    ''' moves the columns out of line with the header.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control155(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control156()
        __ctrl.Add(__ctrl1)

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control158()
        __ctrl.Add(__ctrl2)

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control160()
        __ctrl.Add(__ctrl3)

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control162()
        __ctrl.Add(__ctrl4)

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control178()
        __ctrl.Add(__ctrl5)

        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control180()
        __ctrl.Add(__ctrl6)

        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control182()
        __ctrl.Add(__ctrl7)

        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control184()
        __ctrl.Add(__ctrl8)

        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control186()
        __ctrl.Add(__ctrl9)

        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control188()
        __ctrl.Add(__ctrl10)

        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control190()
        __ctrl.Add(__ctrl11)

        Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control192()
        __ctrl.Add(__ctrl12)

    End Sub

    ''' <summary>
    ''' Builds the table row for one repeater item. It is called once per record through the item
    ''' template, so each record gets its own row and child controls.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control154() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow

        ' Ties the row to this page as its template control, so it resolves against the page the
        ' same way controls declared directly in the markup do.
        __ctrl.TemplateControl = Me

        ' Every item's row is named rwSelected, and it is told apart per item by the repeater's
        ' naming container, as with the checkboxes.
        __ctrl.ID = "rwSelected"

        Me.__BuildControl__control155(__ctrl.Cells)

        Return __ctrl
    End Function

    ''' <summary>
    ''' The item template body. The repeater passes in each item's container, and this method adds a
    ''' literal "&lt;body&gt;" text fragment followed by the row, so the raw text renders once per
    ''' record.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control153(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            <body>" & vbCrLf & "                                                "))

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl1 = Me.__BuildControl__control154()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

    End Sub

    ''' <summary>
    ''' The footer template adds only raw closing markup. Its "&lt;/body&gt; &lt;/table&gt;" text
    ''' must pair with the table markup opened by the header template built in
    ''' __BuildControl__control150 and with the per-item fragments.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control194(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            </body> </table>" & vbCrLf & "                                        "))

    End Sub

    ''' <summary>
    ''' Creates the bill-detail repeater. It renders nothing until page code sets its data source
    ''' and calls DataBind, and only then do the item templates run and the DataBinding handlers
    ''' above fill each row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptBillDetl() As System.Web.UI.WebControls.Repeater
        Dim __ctrl As System.Web.UI.WebControls.Repeater = New System.Web.UI.WebControls.Repeater

        ' The page field is assigned here so that page code can reach the repeater once the
        ' control tree is built.
        Me.rptBillDetl = __ctrl

        ' Each CompiledTemplateBuilder wraps a builder method, and the repeater calls that method
        ' on a fresh container for every item it creates. This is why every control in a row is a
        ' new instance per record.
        __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control150)
        __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control153)
        __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control194)

        __ctrl.ID = "rptBillDetl"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the BillsDataBill div, which holds the bill-info block and then the repeater, in that
    ''' order. The overflow-y: hidden style clips any vertical overflow instead of scrolling it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlBillsDataBill() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")

        Me.BillsDataBill = __ctrl
        __ctrl.ID = "BillsDataBill"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "overflow-y: hidden;")

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlGenericControl
        ' The bill-info block is added before the repeater, so it renders above the detail rows.
        __ctrl1 = Me.__BuildControldivBilInfo()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))

        Dim __ctrl2 As System.Web.UI.WebControls.Repeater
        __ctrl2 = Me.__BuildControlrptBillDetl()
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the gross total box. Its value starts at "0", and the user cannot type into it, so
    ''' only server code or client script can change what it shows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtBillGross() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText
        Me.txtBillGross = __ctrl
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtBillGross"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ' The value "0" is the starting display and the posted value until something else sets it.
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' Both readonly and an onkeypress handler that returns false stop typing. A readonly input
        ' is still posted with the form, unlike a disabled one, so its value reaches the server.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")

        Return __ctrl
    End Function

End Class
End Namespace
