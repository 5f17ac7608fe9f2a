Option Explicit On


Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    ''' <summary>
    ''' Handles DataBinding for a hidden input: it copies the current Repeater item's "Addrow"
    ''' column into the input's value, as text formatted with the current culture.
    ''' </summary>
    Public Sub __DataBinding__control49(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        ' BindingContainer must be a RepeaterItem. If this handler is attached to a control
        ' outside a Repeater item template, the CType cast throws InvalidCastException.
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is typed Object, so the ("Addrow") lookup is resolved at run time against the
        ' bound row object. Convert.ToString turns Nothing or DBNull into an empty string, so a
        ' missing value renders as an empty value instead of failing.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Addrow"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''Control __BuildControl__control50.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control50() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds one hidden input, "hidOccupdate", for a single Repeater item; the first cell's
        ' builder calls it and appends the result.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' A new instance is created on every call, so each Repeater item gets its own hidden field
        ' rather than sharing one.
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.Attributes("type") = "hidden"

        ' The same fixed ID is reused in every item. The RepeaterItem is a naming container, so
        ' the rendered client IDs still differ per row.
        ctrl.ID = "hidOccupdate"

        ' The value is not set here. It is filled only when the item is data bound, because
        ' DataItem is available only at that point.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control50

        Return ctrl

    End Function

    ''' <summary>
    ''' Stores the row's "Rmd_Occupdate" text in the hidden field. The same column is also shown as
    ''' visible text by __DataBind__control58, so the value exists both displayed and as a form
    ''' value.
    ''' </summary>
    Public Sub __DataBinding__control50(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        ' Same cast rule as the other handlers: the hidden field has to sit directly inside a
        ' RepeaterItem's binding scope.
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The text depends on CurrentCulture. If the column holds a date or number, its string
        ' form follows the server culture's format and can differ between servers with different
        ' cultures.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Rmd_Occupdate"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''Control __BuildControl__control51.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control51() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds the per-row hidden input "hidReleasedate", whose value is bound later from
        ' "Rmd_Relesedate".
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.Attributes("type") = "hidden"

        ' This ID is repeated per item and made unique on the client by the RepeaterItem naming
        ' container, as with the other hidden fields.
        ctrl.ID = "hidReleasedate"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control51

        Return ctrl

    End Function

    ''' <summary>
    ''' Copies the row's "Rmd_Relesedate" column into the hidden field. That column name is used as
    ''' it stands, and __DataBind__control60 reads the same name for the visible cell, so both must
    ''' match the data source.
    ''' </summary>
    Public Sub __DataBinding__control51(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' A null or DBNull column gives an empty hidden value rather than an exception.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Rmd_Relesedate"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''Control __BuildControl__control52.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control52() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds the per-row hidden input "hidReleasetype", filled from the "Releasetype" column
        ' at bind time.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.Attributes("type") = "hidden"

        ctrl.ID = "hidReleasetype"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control52

        Return ctrl

    End Function

    ''' <summary>
    ''' Copies "Releasetype" into the hidden field. No cell in this class displays that column; it
    ''' exists on the row only as this form value.
    ''' </summary>
    Public Sub __DataBinding__control52(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Culture-formatted text, with an empty string for null or DBNull, as in the other
        ' hidden-field handlers.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Releasetype"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''Control __BuildControl__control40.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control40() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' Builds the narrow first cell of a row. It holds the controls from
        ' __BuildControl__control41 through __BuildControl__control52, including the four hidden
        ' inputs bound above.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ' The "td" tag name makes the HtmlTableCell render as a data cell, not a header cell.
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        ' A 2% width keeps this cell small; it mainly carries hidden values rather than visible
        ' content.
        ctrl.Attributes("style") = "width: 2%;"


        Dim __ctrl As System.Web.UI.Control

        ' Controls render in the order they are added to Controls. Moving an Add call changes the
        ' order of the inputs in the posted form and in the page's HTML.
        __ctrl = Me.__BuildControl__control41()
        ctrl.Controls.Add(__ctrl)


        ' control42 is appended right after control41 with no whitespace literal between them.
        ' From here on, each child is separated by a CRLF plus indentation literal.
        __ctrl = Me.__BuildControl__control42()
        ctrl.Controls.Add(__ctrl)

        ' Each LiteralControl holds only a line break (ChrW(13) & ChrW(10)) and spaces. It shapes
        ' the HTML source text and has no effect on binding.
        ctrl.Controls.Add(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        __ctrl = Me.__BuildControl__control43()
        ctrl.Controls.Add(__ctrl)

        ctrl.Controls.Add(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        __ctrl = Me.__BuildControl__control44()
        ctrl.Controls.Add(__ctrl)

        ctrl.Controls.Add(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        __ctrl = Me.__BuildControl__control45()
        ctrl.Controls.Add(__ctrl)

        ctrl.Controls.Add(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        __ctrl = Me.__BuildControl__control46()
        ctrl.Controls.Add(__ctrl)

        ctrl.Controls.Add(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        __ctrl = Me.__BuildControl__control47()
        ctrl.Controls.Add(__ctrl)

        ctrl.Controls.Add(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        __ctrl = Me.__BuildControl__control48()
        ctrl.Controls.Add(__ctrl)

        ctrl.Controls.Add(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        ' Adds the hidden field bound by __DataBinding__control49 ("Addrow").
        __ctrl = Me.__BuildControl__control49()
        ctrl.Controls.Add(__ctrl)

        ctrl.Controls.Add(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        ' Adds "hidOccupdate" (Rmd_Occupdate) from __BuildControl__control50.
        __ctrl = Me.__BuildControl__control50()
        ctrl.Controls.Add(__ctrl)

        ctrl.Controls.Add(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        ' Adds "hidReleasedate" (Rmd_Relesedate) from __BuildControl__control51.
        __ctrl = Me.__BuildControl__control51()
        ctrl.Controls.Add(__ctrl)

        ctrl.Controls.Add(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        ' Adds "hidReleasetype" (Releasetype), the last child of the cell.
        __ctrl = Me.__BuildControl__control52()
        ctrl.Controls.Add(__ctrl)

        ' This final literal is indented 48 spaces instead of 52. It lines up the cell's closing
        ' tag with its opening tag in the output.
        ctrl.Controls.Add(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Return ctrl

    End Function

    '''<summary>
    '''Control __BuildControl__control54.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control54() As Global.System.Web.UI.DataBoundLiteralControl
        ' Builds the bound text shown in the Bdc_No cell. The literal holds no HTML element of its
        ' own.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ' The arguments (2, 1) give 2 static strings and 1 data-bound string. On render they
        ' interleave as static 0, bound 0, static 1.
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ' Static string 0 is written before the bound value: a line break plus 52 spaces.
        ctrl.SetStaticString(0, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        ' Static string 1 is written after the bound value, with 48 spaces, so the closing cell
        ' tag lines up.
        ctrl.SetStaticString(1, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        ' The bound string is set only when the item is data bound. Until then, slot 0 stays
        ' unset.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control54

        Return ctrl

    End Function

    ''' <summary>
    ''' Fills slot 0 with the row's "Bdc_No" value. For example, Bdc_No 1045 renders as CRLF + 52
    ''' spaces, "1045", then CRLF + 48 spaces.
    ''' </summary>
    Public Sub __DataBind__control54(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Convert.ToString returns an empty string for DBNull, so a missing number leaves the cell
        ' blank between its two whitespace strings.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Bdc_No"), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''Control __BuildControl__control53.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control53() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' Wraps the Bdc_No literal from __BuildControl__control54 in a 10%-wide cell. The literal
        ' is this cell's only child.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        ctrl.Attributes("style") = "width: 10%;"


        Dim __ctrl As System.Web.UI.Control

        __ctrl = Me.__BuildControl__control54()
        ctrl.Controls.Add(__ctrl)

        Return ctrl

    End Function

    '''<summary>
    '''Control __BuildControl__control56.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control56() As Global.System.Web.UI.DataBoundLiteralControl
        ' Same 2-static/1-bound literal pattern, used here for the "Rtc_Desc" text.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        ctrl.SetStaticString(1, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control56

        Return ctrl

    End Function

    ''' <summary>
    ''' Puts the row's "Rtc_Desc" text in slot 0. A null or DBNull value renders as an empty cell.
    ''' </summary>
    Public Sub __DataBind__control56(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Rtc_Desc"), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''Control __BuildControl__control55.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control55() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' Builds the widest cell in the row (20%), holding only the Rtc_Desc literal.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        ctrl.Attributes("style") = "width: 20%;"


        Dim __ctrl As System.Web.UI.Control

        __ctrl = Me.__BuildControl__control56()
        ctrl.Controls.Add(__ctrl)

        Return ctrl

    End Function

    '''<summary>
    '''Control __BuildControl__control58.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control58() As Global.System.Web.UI.DataBoundLiteralControl
        ' Literal that displays "Rmd_Occupdate", the same column the hidden "hidOccupdate" field
        ' carries.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        ctrl.SetStaticString(1, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control58

        Return ctrl

    End Function

    ''' <summary>
    ''' Writes "Rmd_Occupdate" with CurrentCulture formatting. The visible text and the hidden
    ''' field's value use the same conversion, so they match.
    ''' </summary>
    Public Sub __DataBind__control58(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Rmd_Occupdate"), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''Control __BuildControl__control57.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control57() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' A 10% cell that holds the Rmd_Occupdate literal.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        ctrl.Attributes("style") = "width: 10%;"


        Dim __ctrl As System.Web.UI.Control

        __ctrl = Me.__BuildControl__control58()
        ctrl.Controls.Add(__ctrl)

        Return ctrl

    End Function

    '''<summary>
    '''Control __BuildControl__control60.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control60() As Global.System.Web.UI.DataBoundLiteralControl
        ' Literal that displays "Rmd_Relesedate", mirroring the hidden "hidReleasedate" field.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        ctrl.SetStaticString(1, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control60

        Return ctrl

    End Function

    ''' <summary>
    ''' Puts the row's "Rmd_Relesedate" text in slot 0, using the same culture-based conversion as
    ''' __DataBinding__control51.
    ''' </summary>
    Public Sub __DataBind__control60(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Rmd_Relesedate"), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''Control __BuildControl__control59.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control59() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' A 10% cell that holds the Rmd_Relesedate literal.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        ctrl.Attributes("style") = "width: 10%;"


        Dim __ctrl As System.Web.UI.Control

        __ctrl = Me.__BuildControl__control60()
        ctrl.Controls.Add(__ctrl)

        Return ctrl

    End Function

    '''<summary>
    '''Control __BuildControl__control62.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control62() As Global.System.Web.UI.DataBoundLiteralControl
        ' Literal that displays the row's "Patienttype" value.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        ctrl.SetStaticString(1, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control62

        Return ctrl

    End Function

    ''' <summary>
    ''' Fills slot 0 from "Patienttype". A null or DBNull value renders as an empty cell.
    ''' </summary>
    Public Sub __DataBind__control62(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Patienttype"), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''Control __BuildControl__control61.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control61() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' An 8%-wide cell holding the Patienttype literal.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        ctrl.Attributes("style") = "width: 8%;"


        Dim __ctrl As System.Web.UI.Control

        __ctrl = Me.__BuildControl__control62()
        ctrl.Controls.Add(__ctrl)

        Return ctrl

    End Function

    '''<summary>
    '''Control __BuildControl__control64.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control64() As Global.System.Web.UI.DataBoundLiteralControl
        ' Literal that shows "Days". Its second static string keeps 52 spaces instead of 48
        ' because more controls follow it in the same cell.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        ctrl.SetStaticString(1, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control64

        Return ctrl

    End Function

    ''' <summary>
    ''' Writes the row's "Days" value as text. This is the displayed figure; the "txtDays" box in
    ''' the same cell is bound only for visibility, not for its value.
    ''' </summary>
    Public Sub __DataBind__control64(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Days"), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''Control __BuildControl__control65.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control65() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        ' Builds the per-row "chkSplit" checkbox. Its enabled state and visibility are both
        ' decided per item from row columns at bind time.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        ctrl.Attributes("type") = "checkbox"
        ctrl.ID = "chkSplit"
        ' Every row's checkbox gets the same "chkSplit" class, so page script or CSS can select
        ' all of them with one selector, whatever their generated client IDs.
        ctrl.Attributes("class") = "chkSplit"
        ctrl.Attributes("style") = "margin-bottom: 4px"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control65

        Return ctrl

    End Function

    ''' <summary>
    ''' Sets the checkbox's Disabled and Visible state from the current row. It never sets Checked,
    ''' so the rendered checkbox starts unchecked.
    ''' </summary>
    Public Sub __DataBinding__control65(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputCheckBox)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The checkbox is disabled only when "Rmc_Enable" equals "N". Any other value, including
        ' an empty one, leaves it enabled. IIf returns Object, so CBool converts the result back
        ' to Boolean.
        target.Disabled = CBool(IIf(Container.DataItem("Rmc_Enable") = "N", True, False))
        ' A control with Visible = False is not rendered at all. The checkbox appears only on rows
        ' whose "Rmc_Packagemode" is "N", and it would not be in the posted form for any other
        ' row.
        target.Visible = CBool(IIf(Container.DataItem("Rmc_Packagemode") = "N", True, False))

    End Sub

    '''<summary>
    '''Control __BuildControl__control66.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control66() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Builds the per-row "txtDays" text box. It starts disabled, and its visibility follows
        ' the same package-mode rule as the checkbox.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        ctrl.Attributes("type") = "text"
        ctrl.ID = "txtDays"
        ctrl.Attributes("placeholder") = ""
        ctrl.Attributes("class") = "Dtxt deciml"
        ' The box is disabled when built, and nothing in this class enables it. Browsers do not
        ' submit disabled inputs, so it posts nothing unless client script enables it.
        ctrl.Disabled = True
        ctrl.Attributes("style") = "width: 40%; text-align: right; margin-right: 1%"
        ctrl.Attributes("autocomplete") = "off"
        ' Removes every non-digit on each key release. For example, "12a3" becomes "123" and "1.5"
        ' becomes "15", so only whole numbers remain.
        ctrl.Attributes("onkeyup") = "this.value=this.value.replace(/[^0-9]/g,'');"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control66

        Return ctrl

    End Function

    ''' <summary>
    ''' Binds only visibility: the box is rendered for rows whose "Rmc_Packagemode" is "N". Its
    ''' value is not bound here.
    ''' </summary>
    Public Sub __DataBinding__control66(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' This uses the same condition as the checkbox's Visible line, so the checkbox and the
        ' text box are always both rendered or both omitted for a row.
        target.Visible = CBool(IIf(Container.DataItem("Rmc_Packagemode") = "N", True, False))

    End Sub

    '''<summary>
    '''Control __BuildControl__control67.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control67() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' Builds the per-row hidden input "hidSplit", filled from "Rmc_Split" at bind time.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.Attributes("type") = "hidden"

        ctrl.ID = "hidSplit"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control67

        Return ctrl

    End Function

    ''' <summary>
    ''' Copies "Rmc_Split" into the hidden field. No Visible rule is applied here, so unlike the
    ''' checkbox and text box, this field is rendered on every row.
    ''' </summary>
    Public Sub __DataBinding__control67(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' A null or DBNull Rmc_Split gives an empty value, as with the other hidden fields.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Rmc_Split"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''Control __BuildControl__control63.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control63() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' Builds the Days cell (5%). It holds the Days text, then the split checkbox, the days
        ' text box and the hidSplit hidden field, in that render order.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        ctrl.Attributes("style") = "width: 5%;"


        Dim __ctrl As System.Web.UI.Control

        ' The Days literal goes in first with no separator literal after it, so the checkbox
        ' follows the number directly on the same line of output.
        __ctrl = Me.__BuildControl__control64()
        ctrl.Controls.Add(__ctrl)


        __ctrl = Me.__BuildControl__control65()
        ctrl.Controls.Add(__ctrl)

        ctrl.Controls.Add(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        __ctrl = Me.__BuildControl__control66()
        ctrl.Controls.Add(__ctrl)

        ctrl.Controls.Add(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        ' hidSplit is added last, after the text box, so it sits at the end of the cell's posted
        ' inputs.
        __ctrl = Me.__BuildControl__control67()
        ctrl.Controls.Add(__ctrl)

        ctrl.Controls.Add(New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Return ctrl

    End Function

    '''<summary>
    '''Control __BuildControl__control69.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control69() As Global.System.Web.UI.DataBoundLiteralControl
        ' Literal that shows the row's "Rent" value, formatted to a decimal count chosen when the
        ' item binds.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        ctrl.SetStaticString(1, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control69

        Return ctrl

    End Function

    ''' <summary>
    ''' Formats "Rent" to 3 decimals when the page-level hidDeccount field equals 3, and to 2
    ''' decimals for any other value. That field is shared by every row, so all rows use the same
    ''' precision.
    ''' </summary>
    Public Sub __DataBind__control69(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' IIf runs both String.Format calls before picking one. String.Format uses the current
        ' culture, so Rent 1234.5 gives "1234.500" or "1234.50", and the decimal separator may be
        ' a comma in some cultures.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Global.Microsoft.VisualBasic.Interaction.IIf(hidDeccount.Value = 3, String.Format("{0:f3}", Container.DataItem("Rent")), String.Format("{0:f2}", Container.DataItem("Rent"))), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''Control __BuildControl__control68.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control68() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' A right-aligned 10% cell for Rent, so figures with the same number of decimals line up
        ' on the decimal point.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        ctrl.Attributes("style") = "text-align: right; width: 10%"


        Dim __ctrl As System.Web.UI.Control

        __ctrl = Me.__BuildControl__control69()
        ctrl.Controls.Add(__ctrl)

        Return ctrl

    End Function

    '''<summary>
    '''Control __BuildControl__control71.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control71() As Global.System.Web.UI.DataBoundLiteralControl
        ' Literal that shows the row's "Discount", using the same decimal-count rule as Rent.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        ctrl.SetStaticString(1, (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control71

        Return ctrl

    End Function

    ''' <summary>
    ''' Formats "Discount" to 3 decimals when hidDeccount equals 3 and to 2 otherwise, matching the
    ''' Rent cell's precision for the same binding pass.
    ''' </summary>
    Public Sub __DataBind__control71(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl

        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' For example, Discount 12.5 becomes "12.50" with two decimals or "12.500" with three. A
        ' non-numeric value is passed through by the format unchanged.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Global.Microsoft.VisualBasic.Interaction.IIf(hidDeccount.Value = 3, String.Format("{0:f3}", Container.DataItem("Discount")), String.Format("{0:f2}", Container.DataItem("Discount"))), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''Control __BuildControl__control70.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control70() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' A right-aligned 10% cell holding the Discount literal, matching the Rent cell's
        ' alignment and width.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        ctrl.Attributes("style") = "text-align: right; width: 10%"


        Dim __ctrl As System.Web.UI.Control

        __ctrl = Me.__BuildControl__control71()
        ctrl.Controls.Add(__ctrl)

        Return ctrl

    End Function

End Class
End Namespace
