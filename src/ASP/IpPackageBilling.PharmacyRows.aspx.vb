' Builds the controls for one pharmacy row of a repeater. The row has a wide cell of hidden inputs
' that carry the row's discount, colour, status, bill date, bill number, item, category and
' pharmacy name to the browser, and right-aligned cells that show batch, quantities and amounts.
' Each build function creates a control, sets its fixed attributes and attaches a DataBinding
' handler. That handler later reads the RepeaterItem's DataItem and writes one column into the
' control. So the controls must sit inside a repeater item before DataBind runs, and the amount
' cells need hidDeccount to hold the decimal setting at binding time.
Imports System.Data.SqlClient
Imports Webbase
Imports WebEnums
Imports System.Web.Services
Imports System.Web.Script.Serialization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports CylazaFx40.Sysatro.CAS.Domain
Imports CylazaFx40.Sysatro.CAS.Core

Namespace ASP

    Partial Public Class ip_ippackagebilling_aspx
        Inherits Global.IP_IpPackageBilling

        ''' <summary>
        ''' Copies the bound row's Discount column into its hidden input during data binding.
        ''' BindingContainer is cast to RepeaterItem, so the input must live inside a repeater
        ''' template or the cast throws. DataItem is only populated while the repeater binds, so
        ''' this handler has nothing to read outside that pass.
        ''' </summary>
        Public Sub __DataBinding__control219(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Convert.ToString turns a database null into an empty string, so a row without a
            ' discount yields an empty value instead of an exception. The key must match a column
            ' name in the bound row.
            target.Value = Convert.ToString(container.DataItem("Discount"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Creates the hidden input for the row colour. The ID is the same in every row; the
        ''' RepeaterItem is a naming container, so each rendered client ID gets a per-row prefix and
        ''' stays unique. DebuggerNonUserCode makes the debugger step over this builder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control220() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            ' Sets type through IAttributeAccessor, the same route used for attributes written in
            ' markup, so it is kept in the attribute collection and rendered as given.
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidColor"
            ' Attaching the handler does not fill the value; Value stays unset until DataBind
            ' reaches this control.
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control220
            Return hidden
        End Function

        Public Sub __DataBinding__control220(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Pkc_Color is passed through as text unchanged, so client code reading hidColor gets
            ' exactly the stored form of the column.
            target.Value = Convert.ToString(container.DataItem("Pkc_Color"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control221() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            ' Hidden input for the row's status value, read per row like the colour input above.
            hidden.ID = "hidPhbPkcStatus"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control221
            Return hidden
        End Function

        Public Sub __DataBinding__control221(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Pkc_Status is converted with the current culture; a numeric status therefore renders
            ' with the server culture's digits and separators.
            target.Value = Convert.ToString(container.DataItem("Pkc_Status"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control222() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            ' Hidden input for the bill date of the row.
            hidden.ID = "hidPhbBilldate"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control222
            Return hidden
        End Function

        Public Sub __DataBinding__control222(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The date text depends on the server's current culture. For example, the same date
            ' renders month-first under en-US and day-first under en-GB, so any script parsing
            ' hidPhbBilldate must expect the server culture's format.
            target.Value = Convert.ToString(container.DataItem("Billdate"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control223() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            ' Hidden input for the bill number, filled from Billno.
            hidden.ID = "hidPhbBillno"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control223
            Return hidden
        End Function

        Public Sub __DataBinding__control223(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' A null Billno becomes an empty string here rather than failing the bind.
            target.Value = Convert.ToString(container.DataItem("Billno"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control224() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            ' Hidden input for the item text. The same Item column also becomes the title of the
            ' surrounding cell, so both carry identical text.
            hidden.ID = "hidPhbItem"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control224
            Return hidden
        End Function

        Public Sub __DataBinding__control224(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Item is copied verbatim; the cell built below shows it only through its title
            ' attribute, and this input is the copy that client code can read.
            target.Value = Convert.ToString(container.DataItem("Item"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control225() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            ' Hidden input for the category, which the 10% cell further down also displays as
            ' visible text.
            hidden.ID = "hidPhbCategory"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control225
            Return hidden
        End Function

        Public Sub __DataBinding__control225(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Category is bound twice per row, here and in the visible cell, so a change to the
            ' column name must be made in both handlers.
            target.Value = Convert.ToString(container.DataItem("Category"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control226() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            ' The ID says pharmacy while the bound column is Phc_Name; the two names differ, but
            ' they refer to the same value.
            hidden.ID = "hidPhbPharmacy"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control226
            Return hidden
        End Function

        Public Sub __DataBinding__control226(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The pharmacy name is converted like the other fields, so a null column gives an
            ' empty value.
            target.Value = Convert.ToString(container.DataItem("Phc_Name"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the 15%-wide cell that holds all the row's hidden inputs. The children are added
        ''' in a fixed order, and that order is the order in which they render.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control209() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 15%;")
            Dim ctrl210 As DataBoundLiteralControl = Me.__BuildControl__control210()
            ' Sixteen hidden-input variables are declared. Each is assigned by its own builder
            ' below before it is added to the cell.
            Dim ctrl219, ctrl220, ctrl221, ctrl222, ctrl223, ctrl224, ctrl225, ctrl226, ctrl211, ctrl212, ctrl213, ctrl214, ctrl215, ctrl216, ctrl217, ctrl218 As HtmlInputHidden
            ' Casting the cell to IParserAccessor lets children be added exactly as markup
            ' children would be, including the whitespace literals between them.
            Dim parser As IParserAccessor = cell
            ' The data-bound literal is added first, so its text renders before any hidden input
            ' inside the cell.
            parser.AddParsedSubObject(ctrl210)
            ctrl211 = Me.__BuildControl__control211()
            parser.AddParsedSubObject(ctrl211)
            ' Plain LiteralControls hold only newline-and-indent whitespace. They have no
            ' DataBinding handler, so they render the same in every row.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ctrl212 = Me.__BuildControl__control212()
            parser.AddParsedSubObject(ctrl212)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ctrl213 = Me.__BuildControl__control213()
            parser.AddParsedSubObject(ctrl213)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ctrl214 = Me.__BuildControl__control214()
            parser.AddParsedSubObject(ctrl214)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ctrl215 = Me.__BuildControl__control215()
            parser.AddParsedSubObject(ctrl215)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ctrl216 = Me.__BuildControl__control216()
            parser.AddParsedSubObject(ctrl216)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ctrl217 = Me.__BuildControl__control217()
            parser.AddParsedSubObject(ctrl217)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ctrl218 = Me.__BuildControl__control218()
            parser.AddParsedSubObject(ctrl218)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ' From here on, each input is bound by a handler in this class; each handler reads one
            ' column of the same RepeaterItem.
            ctrl219 = Me.__BuildControl__control219()
            parser.AddParsedSubObject(ctrl219)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ctrl220 = Me.__BuildControl__control220()
            parser.AddParsedSubObject(ctrl220)
            ' This separator holds two newline-and-indent pairs, which leaves a blank line before
            ' the status input in the rendered markup.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        " & vbCrLf & "                                                        "))
            ctrl221 = Me.__BuildControl__control221()
            parser.AddParsedSubObject(ctrl221)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ctrl222 = Me.__BuildControl__control222()
            parser.AddParsedSubObject(ctrl222)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ctrl223 = Me.__BuildControl__control223()
            parser.AddParsedSubObject(ctrl223)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ctrl224 = Me.__BuildControl__control224()
            parser.AddParsedSubObject(ctrl224)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ctrl225 = Me.__BuildControl__control225()
            parser.AddParsedSubObject(ctrl225)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ctrl226 = Me.__BuildControl__control226()
            parser.AddParsedSubObject(ctrl226)
            ' The last separator is indented less, so the closing td tag lines up with the opening
            ' one.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            ' The cell's own handler runs when the cell binds and sets its title from the row
            ' data.
            AddHandler cell.DataBinding, AddressOf Me.__DataBinding__control209
            Return cell
        End Function

        ''' <summary>
        ''' Sets the cell's title attribute to the row's Item text. Browsers show the title on
        ''' hover, so the full item name is available even in this narrow 15% column.
        ''' </summary>
        Public Sub __DataBinding__control209(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlTableCell = CType(sender, HtmlTableCell)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Convert.ToString makes a null Item produce an empty title instead of an exception.
            CType(target, IAttributeAccessor).SetAttribute("title", Convert.ToString(container.DataItem("Item"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control228() As DataBoundLiteralControl
            ' DataBoundLiteralControl(2, 1) holds two static strings and one bound slot, rendered
            ' as static 0, bound 0, static 1. The category text therefore sits between two
            ' newline-and-indent pieces.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control228
            Return literal
        End Function

        ''' <summary>
        ''' Fills the single bound slot of the literal with the row's Category during the repeater's
        ''' bind.
        ''' </summary>
        Public Sub __DataBind__control228(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Only slot 0 is data-bound; the static strings set in the builder do not change
            ' between rows.
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("Category"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control227() As HtmlTableCell
            ' A 10%-wide cell whose only child is the category literal. It has no DataBinding
            ' handler of its own, because the literal binds itself.
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%;")
            Dim ctrl228 As DataBoundLiteralControl = Me.__BuildControl__control228()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(ctrl228)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control230() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control230
            Return literal
        End Function

        Public Sub __DataBind__control230(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Batchno is shown as-is in an 8%-wide cell; a null batch gives an empty cell.
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("Batchno"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control229() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 8%;")
            Dim ctrl230 As DataBoundLiteralControl = Me.__BuildControl__control230()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(ctrl230)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control232() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control232
            Return literal
        End Function

        Public Sub __DataBind__control232(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Qty is shown unformatted, so a fractional quantity keeps whatever digits its type
            ' produces in the current culture.
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("Qty"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control231() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            ' Right alignment in this 5% cell lines up the quantity digits down the column.
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 5%")
            Dim ctrl232 As DataBoundLiteralControl = Me.__BuildControl__control232()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(ctrl232)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control234() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control234
            Return literal
        End Function

        Public Sub __DataBind__control234(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Loose is converted the same way as Qty, without a fixed number of decimals.
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("Loose"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control233() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 5%")
            Dim ctrl234 As DataBoundLiteralControl = Me.__BuildControl__control234()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(ctrl234)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control236() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control236
            Return literal
        End Function

        ''' <summary>
        ''' Formats the row's Gross amount with either two or three decimals, chosen by the
        ''' page-level hidDeccount value.
        ''' </summary>
        Public Sub __DataBind__control236(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The comparison converts hidDeccount.Value to a number, so "3" selects three decimals
            ' and any other number selects two. IIf evaluates both Format calls before choosing
            ' one. For example, a Gross of 1234.5 shows as "1234.500" or "1234.50". The f format
            ' adds no thousands separators, and its decimal mark follows the current culture.
            target.SetDataBoundString(0, Convert.ToString(IIf(hidDeccount.Value = 3, String.Format("{0:f3}", container.DataItem("Gross")), String.Format("{0:f2}", container.DataItem("Gross"))), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control235() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 5%")
            Dim ctrl236 As DataBoundLiteralControl = Me.__BuildControl__control236()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(ctrl236)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control238() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control238
            Return literal
        End Function

        Public Sub __DataBind__control238(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Uses the same two-or-three-decimal rule as Gross. Note that the hidden discount
            ' input gets the unformatted value, so the cell may show "5.50" while the hidden input
            ' holds "5.5".
            target.SetDataBoundString(0, Convert.ToString(IIf(hidDeccount.Value = 3, String.Format("{0:f3}", container.DataItem("Discount")), String.Format("{0:f2}", container.DataItem("Discount"))), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control237() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            ' An 8% width gives the discount column slightly more room than the other amount
            ' columns.
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 8%")
            Dim ctrl238 As DataBoundLiteralControl = Me.__BuildControl__control238()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(ctrl238)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control240() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control240
            Return literal
        End Function

        Public Sub __DataBind__control240(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Net uses the same decimal rule, so Gross, Discount and Net in one row always show
            ' the same number of decimals.
            target.SetDataBoundString(0, Convert.ToString(IIf(hidDeccount.Value = 3, String.Format("{0:f3}", container.DataItem("Net")), String.Format("{0:f2}", container.DataItem("Net"))), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control239() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            ' The eight cells built here add up to 61% of the row width (15+10+8+5+5+5+8+5).
            ' Changing one width shifts the space left for every other column.
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 5%")
            Dim ctrl240 As DataBoundLiteralControl = Me.__BuildControl__control240()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(ctrl240)
            Return cell
        End Function

    End Class

End Namespace
