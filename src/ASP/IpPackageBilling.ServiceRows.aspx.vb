Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    ''' <summary>
    ''' Creates the hidden input that carries a row's net amount to the browser. The first table
    ''' cell of the repeater row receives it as a child. Its value stays empty until the row's
    ''' DataBinding event fires.
    ''' </summary>
    Private Function __BuildControl__control92() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' The ID only needs to be unique within one RepeaterItem, because a repeater item is a
        ' naming container. Each row gets its own hidNet whose client ID is prefixed by the
        ' repeater and the item index. Server code reaches a row's field with
        ' FindControl("hidNet") on that item.
        ctrl.ID = "hidNet"

        ' Hooking DataBinding when the control is built means the value is assigned each time the
        ' repeater is data-bound. On a request where the items are recreated without DataBind,
        ' this handler does not run, and the field's value comes from the state the control
        ' restores.
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control92
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills hidNet from the "Net" column of the row this field belongs to.
    ''' </summary>
    Public Sub __DataBinding__control92(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' sender is the control whose DataBinding event fired, which is the hidden field built
        ' above. The cast throws InvalidCastException if this handler is attached to any other
        ' control type.
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        ' BindingContainer returns the nearest templated container, so the field must sit inside a
        ' Repeater item template. DataItem is the row object for that item, for example a
        ' DataRowView when the repeater is bound to a DataTable.
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is indexed by column name through late binding, so a missing "Net" column fails
        ' when rows are bound, not at compile time. The number is stored unrounded in the current
        ' culture's format. For example, 10.456 becomes "10.456", or "10,456" under a culture with
        ' a comma decimal separator. A DBNull value becomes an empty string.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Net"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidGross field exactly as hidNet is built; only the ID and the bound column
    ''' differ. A change to one of the nine hidden-field builders usually belongs in all of them.
    ''' </summary>
    Private Function __BuildControl__control93() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidGross"

        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control93
        Return ctrl
    End Function

    Public Sub __DataBinding__control93(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Gross is copied unrounded, unlike the visible gross cell, which shows two or three
        ' decimals. A gross of 12.3456 displays as 12.35 or 12.346, but this field holds
        ' "12.3456".
        target.Value = Global.System.Convert.ToString(Container.DataItem("Gross"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidDiscount field, bound to the row's "Discount" column.
    ''' </summary>
    Private Function __BuildControl__control94() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDiscount"

        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control94
        Return ctrl
    End Function

    Public Sub __DataBinding__control94(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Follows the same culture, rounding and DBNull rules as hidNet and hidGross.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Discount"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidColor field, bound to the Pkc_Color column.
    ''' </summary>
    Private Function __BuildControl__control95() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidColor"

        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control95
        Return ctrl
    End Function

    Public Sub __DataBinding__control95(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The Pkc_Color value appears in no visible cell of the row, so code on the page can
        ' obtain it only from this hidden input.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Pkc_Color"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidSvcPkcStatus field, bound to the Pkc_Status column.
    ''' </summary>
    Private Function __BuildControl__control96() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSvcPkcStatus"

        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control96
        Return ctrl
    End Function

    Public Sub __DataBinding__control96(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Like hidColor, this Pkc_Status value has no visible counterpart in the row's cells.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Pkc_Status"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidSvcCategory field, bound to the Category column.
    ''' </summary>
    Private Function __BuildControl__control97() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSvcCategory"

        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control97
        Return ctrl
    End Function

    Public Sub __DataBinding__control97(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Copies the same Category column that the visible category cell shows. The field and the
        ' cell stay consistent because both are filled in the same binding pass.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Category"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidSvcGroup field, bound to the Progroup column.
    ''' </summary>
    Private Function __BuildControl__control98() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSvcGroup"

        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control98
        Return ctrl
    End Function

    Public Sub __DataBinding__control98(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Progroup is also shown as text in the group cell; this copy is the form value that
        ' travels with the row's inputs.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Progroup"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidSvcItem field, bound to the Item column.
    ''' </summary>
    Private Function __BuildControl__control99() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSvcItem"

        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control99
        Return ctrl
    End Function

    Public Sub __DataBinding__control99(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Item feeds both this field and the first cell's title attribute, so a change to that
        ' column affects both.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Item"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidSvcDate field, bound to the Billdate column.
    ''' </summary>
    Private Function __BuildControl__control100() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSvcDate"

        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control100
        Return ctrl
    End Function

    Public Sub __DataBinding__control100(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' A DateTime value is converted with the current culture's general date and time pattern,
        ' so the day/month order and separators depend on the server culture. Script that parses
        ' the field must use the same pattern.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Billdate"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the row's first cell, an 18%-wide td. It holds the row's leading child controls, the
    ''' nine hidden fields, and a title set to the item name when the row is bound.
    ''' </summary>
    Private Function __BuildControl__control87() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ' Passing "td" makes the cell render as a data cell rather than a header cell.
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 18%;")
        ' IParserAccessor.AddParsedSubObject appends each child to the cell's Controls collection
        ' in call order. That order is also the order the children render in.
        Dim __ctrl As Global.System.Web.UI.IParserAccessor = ctrl

        ' The first two children are added back to back with no whitespace literal between them,
        ' so their markup renders adjacent.
        __ctrl.AddParsedSubObject(Me.__BuildControl__control88())
        __ctrl.AddParsedSubObject(Me.__BuildControl__control89())
        ' Each LiteralControl holds a CR LF plus indentation, which reproduces the markup's line
        ' breaks between fields. These literals occupy positions in the Controls collection, so
        ' code that indexes the cell's children by position must count them.
        __ctrl.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))
        __ctrl.AddParsedSubObject(Me.__BuildControl__control90())
        __ctrl.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))
        __ctrl.AddParsedSubObject(Me.__BuildControl__control91())
        __ctrl.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))
        __ctrl.AddParsedSubObject(Me.__BuildControl__control92())
        __ctrl.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))
        __ctrl.AddParsedSubObject(Me.__BuildControl__control93())
        __ctrl.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))
        __ctrl.AddParsedSubObject(Me.__BuildControl__control94())
        __ctrl.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))
        __ctrl.AddParsedSubObject(Me.__BuildControl__control95())
        ' This literal contains two line breaks, which leaves a blank line between hidColor and
        ' hidSvcPkcStatus in the rendered source.
        __ctrl.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))
        __ctrl.AddParsedSubObject(Me.__BuildControl__control96())
        __ctrl.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))
        __ctrl.AddParsedSubObject(Me.__BuildControl__control97())
        __ctrl.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))
        __ctrl.AddParsedSubObject(Me.__BuildControl__control98())
        __ctrl.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))
        __ctrl.AddParsedSubObject(Me.__BuildControl__control99())
        __ctrl.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))
        __ctrl.AddParsedSubObject(Me.__BuildControl__control100())
        ' The last literal has less indentation, so the cell's closing tag lands on its own line
        ' at the outer level.
        __ctrl.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        ' Control.DataBind raises the cell's own DataBinding event before binding its children.
        ' The title is therefore set before the hidden fields receive their values; neither step
        ' depends on the other.
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control87
        Return ctrl
    End Function

    ''' <summary>
    ''' Sets the cell's title attribute to the row's Item value, giving a hover tooltip. A DBNull
    ''' item yields an empty title.
    ''' </summary>
    Public Sub __DataBinding__control87(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlTableCell

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlTableCell)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The title is written into the cell's attribute collection, so it renders on the td tag
        ' itself rather than on any child.
        Call CType(target, Global.System.Web.UI.IAttributeAccessor).SetAttribute("title", Global.System.Convert.ToString(Container.DataItem("Item"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the text for the category cell. A DataBoundLiteralControl renders static string 0,
    ''' then bound string 0, then static string 1, in that order.
    ''' </summary>
    Private Function __BuildControl__control102() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ' The constructor arguments are the number of static strings (2) and bound strings (1).
        ' The SetStaticString and SetDataBoundString indexes must stay within those counts.
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        ")
        ' After the bound text, the second static string closes a label element and breaks the
        ' line before the cell ends.
        ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        </label>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")

        ' The category text is written only when the row binds; before that, the control renders
        ' just its two static strings.
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control102
        Return ctrl
    End Function

    Public Sub __DataBind__control102(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Places the row's Category value in the single bound slot, between the two static
        ' strings.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Category"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the left-aligned, 10%-wide category cell, whose only child is the category literal.
    ''' </summary>
    Private Function __BuildControl__control101() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left; width: 10%")
        Dim __ctrl As Global.System.Web.UI.IParserAccessor = ctrl

        __ctrl.AddParsedSubObject(Me.__BuildControl__control102())
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the group literal, with the same static text layout as the category literal.
    ''' </summary>
    Private Function __BuildControl__control104() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        ")
        ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        </label>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")

        AddHandler ctrl.DataBinding, AddressOf __DataBind__control104
        Return ctrl
    End Function

    Public Sub __DataBind__control104(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Fills the bound slot with the Progroup value, converted in the current culture.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Progroup"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the left-aligned, 8%-wide group cell holding the group literal.
    ''' </summary>
    Private Function __BuildControl__control103() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left; width: 8%")
        Dim __ctrl As Global.System.Web.UI.IParserAccessor = ctrl

        __ctrl.AddParsedSubObject(Me.__BuildControl__control104())
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the quantity literal.
    ''' </summary>
    Private Function __BuildControl__control106() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        ")
        ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        </label>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")

        AddHandler ctrl.DataBinding, AddressOf __DataBind__control106
        Return ctrl
    End Function

    Public Sub __DataBind__control106(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Qty is shown in the current culture's default format, with none of the decimal-place
        ' rule the amount columns use. A whole quantity of 4 shows "4", and 2.5 shows "2.5" or
        ' "2,5" depending on culture.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Qty"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the right-aligned, 8%-wide quantity cell; right alignment keeps digits lined up
    ''' across rows.
    ''' </summary>
    Private Function __BuildControl__control105() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 8%")
        Dim __ctrl As Global.System.Web.UI.IParserAccessor = ctrl

        __ctrl.AddParsedSubObject(Me.__BuildControl__control106())
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the gross literal. Unlike the text columns, its second static string only breaks the
    ''' line and closes no label.
    ''' </summary>
    Private Function __BuildControl__control108() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        ")
        ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")

        AddHandler ctrl.DataBinding, AddressOf __DataBind__control108
        Return ctrl
    End Function

    Public Sub __DataBind__control108(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' hidDeccount.Value is a string compared with the integer 3, so it is converted to a
        ' number. A value of "3" selects three decimals; any other number selects two. Every row
        ' reads the same page-level field, so it must hold a numeric string before the repeater
        ' binds. IIf evaluates both format calls before choosing one. A gross of 12.5 shows
        ' "12.500" or "12.50".
        target.SetDataBoundString(0, Global.System.Convert.ToString(Global.Microsoft.VisualBasic.IIf((hidDeccount.Value = 3), String.Format("{0:f3}", Container.DataItem("Gross")), String.Format("{0:f2}", Container.DataItem("Gross"))), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the right-aligned, 10%-wide gross cell holding the formatted gross literal.
    ''' </summary>
    Private Function __BuildControl__control107() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
        Dim __ctrl As Global.System.Web.UI.IParserAccessor = ctrl

        __ctrl.AddParsedSubObject(Me.__BuildControl__control108())
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the discount literal, with the same static layout as the gross literal.
    ''' </summary>
    Private Function __BuildControl__control110() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        ")
        ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")

        AddHandler ctrl.DataBinding, AddressOf __DataBind__control110
        Return ctrl
    End Function

    Public Sub __DataBind__control110(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Applies the same three-or-two decimal rule to Discount: 3.25 shows "3.250" when
        ' hidDeccount is 3, otherwise "3.25". String.Format uses the current culture, so the
        ' decimal separator follows it.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Global.Microsoft.VisualBasic.IIf((hidDeccount.Value = 3), String.Format("{0:f3}", Container.DataItem("Discount")), String.Format("{0:f2}", Container.DataItem("Discount"))), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the right-aligned, 10%-wide discount cell.
    ''' </summary>
    Private Function __BuildControl__control109() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
        Dim __ctrl As Global.System.Web.UI.IParserAccessor = ctrl

        __ctrl.AddParsedSubObject(Me.__BuildControl__control110())
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the net literal, with the same static layout as the gross and discount literals.
    ''' </summary>
    Private Function __BuildControl__control112() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        ")
        ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")

        AddHandler ctrl.DataBinding, AddressOf __DataBind__control112
        Return ctrl
    End Function

    Public Sub __DataBind__control112(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Net follows the same rule. A net of 10.456 shows "10.456" or "10.46", while hidNet in
        ' the first cell keeps the unrounded "10.456". Totals computed from the displayed text can
        ' therefore differ from totals computed from the hidden fields.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Global.Microsoft.VisualBasic.IIf((hidDeccount.Value = 3), String.Format("{0:f3}", Container.DataItem("Net")), String.Format("{0:f2}", Container.DataItem("Net"))), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the right-aligned, 10%-wide net cell.
    ''' </summary>
    Private Function __BuildControl__control111() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
        Dim __ctrl As Global.System.Web.UI.IParserAccessor = ctrl

        __ctrl.AddParsedSubObject(Me.__BuildControl__control112())
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the per-row checkbox.
    ''' </summary>
    Private Function __BuildControl__control114() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        'set HtmlControl properties
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        ' As with the hidden fields, chkInclude is unique only within its RepeaterItem. Each row's
        ' checkbox gets its own prefixed client ID and is found with FindControl on that item.
        ctrl.ID = "chkInclude"
        ' Every row's checkbox shares the class chkSvc, while the IDs differ per row. A class
        ' selector therefore matches all of the row checkboxes at once.
        Call CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "chkSvc")

        ' The checkbox gets a DataBinding handler like the other row controls, so its per-row
        ' state is set when the repeater binds.
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control114
        Return ctrl
    End Function

End Class
End Namespace
