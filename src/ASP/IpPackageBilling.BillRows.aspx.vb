' Builds the server controls for the inpatient package billing section. This covers a div holding
' the from and to bill-date text boxes, a table header holding two include checkboxes, and the
' cells and hidden fields of each Repeater row. Builder functions create each control and store it
' in a page field where one exists. They then insert it between static markup literals, so the
' order of the AddParsedSubObject calls is the render order. Per-row controls register DataBinding
' handlers that read named columns from the RepeaterItem's DataItem, so they only receive values
' when the repeater is data-bound, once per row.
Imports System.Web.Services
Imports System.Web.Script.Services
Imports System.ComponentModel
Imports DataManager
Imports System.Data.SqlClient
Imports System.Convert
Imports System.Math
Imports System.Web.UI
Imports BaseC
Namespace ASP
#Region " Class : Inpatient Package Billing "

Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    ''' <summary>
    ''' Creates the from-date box and stores it in the page field before configuring it. Page code
    ''' reading Me.txtBilFrom, such as its Value on postback, then works with the same instance
    ''' placed in the tree.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtBilFrom() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        Me.txtBilFrom = __ctrl
        With __ctrl
            ' Name and ID hold the same string, so the posted form key and the client element id
            ' agree; the onfocus script below passes this id as a literal string.
            .Name = "txtBilFrom"
            .Attributes("type") = "text"
            .ID = "txtBilFrom"
            ' Ten characters fits the eight digits of a ddmmyyyy value plus two separator
            ' characters; longer typed input is cut off by the browser.
            .MaxLength = 10
            .Attributes("style") = "width: 70%;"
            ' Focusing the box calls the client-side NewCal with this element's id and the
            ' ddmmyyyy format, so renaming the ID means changing this string as well.
            .Attributes("onfocus") = "javascript:NewCal('txtBilFrom','ddmmyyyy')"
        End With
        Return __ctrl
    End Function

    ''' <summary>
    ''' Mirrors the from-date builder and differs only in names, so keep the two in step when
    ''' changing either one.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtBilTo() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        Me.txtBilTo = __ctrl
        With __ctrl
            .Name = "txtBilTo"
            .Attributes("type") = "text"
            .ID = "txtBilTo"
            .MaxLength = 10
            .Attributes("style") = "width: 70%;"
            .Attributes("onfocus") = "javascript:NewCal('txtBilTo','ddmmyyyy')"
        End With
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the bill-info div that holds both date boxes, and keeps it in the divBilInfo page
    ''' field so page code can reach the container itself.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivBilInfo() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
        __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divBilInfo = __ctrl
        With __ctrl
            .ID = "divBilInfo"
            ' The style value spans a line break and indentation, which CSS treats as whitespace
            ' between declarations.
            .Attributes("style") = "width: 100%; box-sizing: border-box; color: Black;" + vbCrLf + "                                        background-color: rgb(240,240,240); text-align: left;"
            .Attributes("class") = "LGBorder"
        End With

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputText
        ' Child controls are added through IParserAccessor, the same path used for parsed markup,
        ' so each child lands in the div's Controls collection in call order.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' The sequence is literal, from box, literal, to box, literal; the literals carry the
        ' static markup around the boxes, so reordering these calls moves the boxes within that
        ' markup.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(87192, 438, True))
        __ctrl1 = Me.__BuildControltxtBilFrom()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(87630, 373, True))
        __ctrl2 = Me.__BuildControltxtBilTo()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(88003, 691, True))

        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the chkBillInclude checkbox with the page as its template control. This builder
    ''' assigns no page field, so other code has to locate it by ID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control151() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl.TemplateControl = Me
        With __ctrl
            .Attributes("type") = "checkbox"
            .ID = "chkBillInclude"
        End With
        Return __ctrl
    End Function

    ''' <summary>
    ''' Same as chkBillInclude but with the chknewBillInclude ID; the two differ only in ID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control152() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl.TemplateControl = Me
        With __ctrl
            .Attributes("type") = "checkbox"
            .ID = "chknewBillInclude"
        End With
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the container it is given instead of returning a new control, so the caller decides
    ''' where this content lives; each call adds a fresh pair of checkboxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control150(ByVal __ctrl As System.Web.UI.Control)
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' A static literal comes first, then the first checkbox, another literal, and the second
        ' checkbox; the checkboxes render at fixed points inside that markup.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(88694, 2730, True))

        __ctrl1 = Me.__BuildControl__control151()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(91424, 295, True))

        __ctrl2 = Me.__BuildControl__control152()
        __parser.AddParsedSubObject(__ctrl2)

        ' The closing literal ends a th, tr and thead, so this content sits inside a table header
        ' row and the checkboxes appear in the header, not in data rows.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + _
                "                                                        </th>" + vbCrLf + _
                "                                                    </tr>" + vbCrLf + _
                "                                                </thead>" + vbCrLf + _
                "                                        "))
    End Sub

    ''' <summary>
    ''' Builds the serial-number text for a row. A literal with two static slots and one bound slot
    ''' renders static 0, bound 0, then static 1, so output is the Slno value wrapped in line breaks
    ''' and indentation.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control157() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.SetStaticString(0, vbCrLf + "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf + "                                                    ")
        ' The bound slot stays empty until DataBinding fires, which happens when the repeater
        ' binds its items.
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control157)

        Return __ctrl
    End Function

    ''' <summary>
    ''' The literal's BindingContainer must be a RepeaterItem, so the cast fails if this control is
    ''' placed anywhere else. DataItem is an Object, so the Slno lookup is resolved at run time
    ''' against the row object. Convert.ToString turns Nothing or DBNull into an empty string, so a
    ''' null column shows as a blank cell.
    ''' </summary>
    Public Sub __DataBind__control157(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Wraps the serial-number literal in a td sized at 5% of the row width.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control156() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.Attributes("style") = "width: 5%;"

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl

        __ctrl1 = Me.__BuildControl__control157()
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl1)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the bill-date text for a row with the same two-static, one-bound layout as the
    ''' serial-number literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control159() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.SetStaticString(0, vbCrLf + "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf + "                                                    ")
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control159)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Formatting uses CurrentCulture, so if Billdate holds a DateTime its text follows the request
    ''' thread's culture and the same row can render differently under another culture.
    ''' </summary>
    Public Sub __DataBind__control159(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Billdate"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Wraps the bill-date literal in a td at 7% width, the widest of the fixed-width cells built
    ''' here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control158() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.Attributes("style") = "width: 7%;"

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl

        __ctrl1 = Me.__BuildControl__control159()
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl1)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the bill-number text for a row; the static strings are only whitespace, so the cell
    ''' shows just the Billno value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control161() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.SetStaticString(0, vbCrLf + "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf + "                                                    ")
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control161)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Reads Billno from the row's data item; an empty string results when the column value is
    ''' null.
    ''' </summary>
    Public Sub __DataBind__control161(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Billno"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Wraps the bill-number literal in a td at 5% width.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control160() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.Attributes("style") = "width: 5%;"

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl

        __ctrl1 = Me.__BuildControl__control161()
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl1)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the item-name text inside a span. The span is held to 200px with nowrap, hidden
    ''' overflow and an ellipsis, so long names are cut visually while the full text still travels
    ''' in hidBilItem.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control163() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        ' Static string 0 opens the span and static string 1 closes it, so the bound item text
        ' always falls between them; change both together or the span stays unclosed.
        __ctrl.SetStaticString(0, vbCrLf + "                                                        <span style=""width: 200px!important; overflow: hidden; text-overflow: ellipsis; white-space: nowrap;" + vbCrLf + "                                                            display: inline-block;"">" + vbCrLf + "                                                            ")
        __ctrl.SetStaticString(1, vbCrLf + "                                                        </span>" + vbCrLf + "                                                        ")
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control163)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the span with the row's Item value as culture-formatted text.
    ''' </summary>
    Public Sub __DataBind__control163(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Item"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Hidden field carrying the row's Billslno. Plain literals do not post back, so per-row values
    ''' needed on postback or by client script travel in hidden inputs like this one.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control164() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        With __ctrl
            .Attributes("type") = "hidden"
            ' Every row reuses this ID, but each RepeaterItem is a naming container, so the
            ' rendered names get a per-row prefix and posted values map back to their own row.
            .ID = "hidBillslno"
        End With
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control164)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Sets the hidden value from Billslno during binding; a null column posts back as an empty
    ''' string.
    ''' </summary>
    Public Sub __DataBinding__control164(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Billslno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field carrying the row's Billcnt value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control165() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        With __ctrl
            .Attributes("type") = "hidden"
            .ID = "hidBillcnt"
        End With
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control165)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Reads Billcnt with the current culture; if it is numeric, any code parsing the posted string
    ''' must use the same culture.
    ''' </summary>
    Public Sub __DataBinding__control165(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Billcnt"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field carrying the row's Itemcode.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control166() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        With __ctrl
            .Attributes("type") = "hidden"
            .ID = "hidItemcode"
        End With
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control166)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies Itemcode into the hidden value as text.
    ''' </summary>
    Public Sub __DataBinding__control166(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Itemcode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field whose ID is hidBillPkcode but whose value comes from the Pk_Code column; the ID
    ''' and column names differ, so search by both when tracing this value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control167() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        With __ctrl
            .Attributes("type") = "hidden"
            .ID = "hidBillPkcode"
        End With
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control167)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Reads Pk_Code from the row; the cast to RepeaterItem ties this field to repeater rows like
    ''' the others.
    ''' </summary>
    Public Sub __DataBinding__control167(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Pk_Code"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field carrying the row's Net amount as text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control168() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        With __ctrl
            .Attributes("type") = "hidden"
            .ID = "hidNet"
        End With
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control168)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Amounts are converted with CurrentCulture. For example, a decimal 1234.5 becomes "1234,5"
    ''' under a culture with a comma decimal separator, so parse the posted value back with the same
    ''' culture.
    ''' </summary>
    Public Sub __DataBinding__control168(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Net"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field carrying the row's Gross amount, formatted the same way as Net.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control169() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        With __ctrl
            .Attributes("type") = "hidden"
            .ID = "hidGross"
        End With
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control169)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies Gross into the hidden value; a null amount becomes an empty string, not zero.
    ''' </summary>
    Public Sub __DataBinding__control169(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Gross"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field carrying the row's Discount amount, formatted the same way as Net and Gross.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control170() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        With __ctrl
            .Attributes("type") = "hidden"
            .ID = "hidDiscount"
        End With
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control170)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Reads Discount with the current culture, so the same parsing rule as the other amounts
    ''' applies.
    ''' </summary>
    Public Sub __DataBinding__control170(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Discount"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field named hidColor whose value comes from the Pkc_Color column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control171() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        With __ctrl
            .Attributes("type") = "hidden"
            .ID = "hidColor"
        End With
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control171)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies Pkc_Color into the hidden value unchanged apart from string conversion.
    ''' </summary>
    Public Sub __DataBinding__control171(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Pkc_Color"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field carrying the row's Pkc_Status value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control172() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        With __ctrl
            .Attributes("type") = "hidden"
            .ID = "hidBillPkcStatus"
        End With
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control172)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies Pkc_Status into the hidden value; a null status posts back as an empty string.
    ''' </summary>
    Public Sub __DataBinding__control172(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Pkc_Status"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden copy of the Item value that the visible span also shows, so the untruncated text is
    ''' kept and posted with the row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control173() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        With __ctrl
            .Attributes("type") = "hidden"
            .ID = "hidBilItem"
        End With
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control173)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds the same Item column as the visible span, so both always show the same source value.
    ''' </summary>
    Public Sub __DataBinding__control173(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Item"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden copy of Billdate. The visible cell does not post back, so this field is how the row's
    ''' date returns with the form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control174() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        With __ctrl
            .Attributes("type") = "hidden"
            .ID = "hidBilBilldate"
        End With
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control174)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Formats Billdate with the current culture, the same as the visible cell, so the posted text
    ''' matches what the row displays.
    ''' </summary>
    Public Sub __DataBinding__control174(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Billdate"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden copy of Billno that posts back with the row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control175() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        With __ctrl
            .Attributes("type") = "hidden"
            .ID = "hidBilBillno"
        End With
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control175)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds the same Billno column as the visible bill-number cell.
    ''' </summary>
    Public Sub __DataBinding__control175(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Billno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field carrying the row's Category.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control176() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        With __ctrl
            .Attributes("type") = "hidden"
            .ID = "hidBilCategory"
        End With
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control176)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies Category into the hidden value as culture-formatted text.
    ''' </summary>
    Public Sub __DataBinding__control176(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Category"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field hidBilGroup; like the other per-row fields, it registers a DataBinding handler,
    ''' so its value is set only when the repeater binds its rows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control177() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        With __ctrl
            .Attributes("type") = "hidden"
            .ID = "hidBilGroup"
        End With
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control177)
        Return __ctrl
    End Function

End Class
#End Region
End Namespace
