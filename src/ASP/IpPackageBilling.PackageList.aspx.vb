Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    ''' <summary>
    ''' Builds the package-list section of the billing page: a div that holds a repeater, plus one
    ''' row template per package with formatted and raw amount fields, a details icon, toolbar
    ''' inputs, hidden postback buttons and per-row hidden fields filled from each data item. Each
    ''' build method creates and configures one control, assigns the page field for it where there
    ''' is one, and attaches a DataBinding handler when the control needs row data. Every handler
    ''' casts the control's binding container to RepeaterItem and reads one named column from its
    ''' DataItem, so these controls only work inside a repeater item. The order of
    ''' AddParsedSubObject calls is the render order, so the static markup and the controls must
    ''' stay interleaved exactly as written. Row fields repeat the same IDs on every row, and the
    ''' RepeaterItem naming container keeps their client IDs distinct.
    ''' </summary>
    Public Sub __DataBind__control31(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, RepeaterItem)
        ' The text depends on hidDeccount, which the comparison with 3 reads as a number. If it
        ' holds "3", an Amount of 12.5 renders as "12.500"; any other value renders "12.50". IIf
        ' evaluates both String.Format calls before it picks one. The format strings carry no
        ' provider, so the decimal separator follows the current culture.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(hidDeccount.Value = 3, String.Format("{0:f3}", container.DataItem("Amount")), String.Format("{0:f2}", container.DataItem("Amount"))), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Creates the per-row hidAmount hidden input. It carries the unrounded Amount value beside the
    ''' rounded text that the control31 literal shows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control32() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidAmount"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control32
        Return ctrl
    End Function

    ''' <summary>
    ''' If the control is not inside a RepeaterItem, the cast throws InvalidCastException.
    ''' Convert.ToString turns a DBNull or Nothing Amount into an empty string, so the hidden value
    ''' is blank rather than "0".
    ''' </summary>
    Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Amount"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates the per-row details icon. No server event or binding is attached here, so it renders
    ''' identically on every row apart from its naming-container ID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control33() As HtmlImage
        Dim ctrl As HtmlImage = New HtmlImage()
        ctrl.TemplateControl = Me
        ctrl.ID = "imgShow"
        ctrl.Src = "../Img/26.png"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Show Package Details")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnShow")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding: 1px; margin-top: 0px")
        Return ctrl
    End Function

    ''' <summary>
    ''' Item template for rptPackage, run once for each bound row. It appends that row's literals,
    ''' hidden fields and icon to the item container in render order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control18(ByVal __ctrl As Control)
        Dim literal19 As DataBoundLiteralControl = __BuildControl__control19()
        Dim hidden28 As HtmlInputHidden
        Dim literal29 As DataBoundLiteralControl
        Dim hidden30 As HtmlInputHidden
        Dim literal31 As DataBoundLiteralControl
        Dim hidden32 As HtmlInputHidden
        Dim image33 As HtmlImage
        Dim hidden20, hidden21, hidden22, hidden23, hidden24 As HtmlInputHidden
        Dim literal25 As DataBoundLiteralControl
        Dim hidden26 As HtmlInputHidden
        Dim literal27 As DataBoundLiteralControl
        ' Adding through IParserAccessor appends to the container's Controls in call order, and
        ' that order is the HTML order of the row.
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(literal19)
        hidden20 = __BuildControl__control20()
        parser.AddParsedSubObject(hidden20)
        ' These whitespace literals only reproduce source indentation between the hidden inputs.
        ' Removing them changes the markup's layout, not its meaning.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        hidden21 = __BuildControl__control21()
        parser.AddParsedSubObject(hidden21)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        hidden22 = __BuildControl__control22()
        parser.AddParsedSubObject(hidden22)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        hidden23 = __BuildControl__control23()
        parser.AddParsedSubObject(hidden23)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        hidden24 = __BuildControl__control24()
        parser.AddParsedSubObject(hidden24)
        literal25 = __BuildControl__control25()
        parser.AddParsedSubObject(literal25)
        hidden26 = __BuildControl__control26()
        parser.AddParsedSubObject(hidden26)
        literal27 = __BuildControl__control27()
        parser.AddParsedSubObject(literal27)
        hidden28 = __BuildControl__control28()
        parser.AddParsedSubObject(hidden28)
        literal29 = __BuildControl__control29()
        parser.AddParsedSubObject(literal29)
        hidden30 = __BuildControl__control30()
        parser.AddParsedSubObject(hidden30)
        literal31 = __BuildControl__control31()
        parser.AddParsedSubObject(literal31)
        hidden32 = __BuildControl__control32()
        parser.AddParsedSubObject(hidden32)
        ' Inserts a fixed slice of static markup read from the page's string resource by offset
        ' and length. The final True marks that slice as ASCII-only. Changing either number
        ' renders a different slice of markup.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(72959, 341, True))
        image33 = __BuildControl__control33()
        parser.AddParsedSubObject(image33)
        ' Closes the cell and the row, so each item instantiation emits exactly one complete table
        ' row.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                    </tr>" & vbCrLf & "                                                                "))
    End Sub

    ''' <summary>
    ''' Footer template: it emits only the closing tbody and table tags. The header, item and footer
    ''' output together must form one balanced table.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control34(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    </tbody> </table>" & vbCrLf & "                                                                "))
    End Sub

    ''' <summary>
    ''' The page field is set before the templates, so code-behind and the template builders refer
    ''' to the same repeater. Each CompiledTemplateBuilder calls its build method every time the
    ''' repeater instantiates that template, which means once per row for ItemTemplate.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptPackage() As Repeater
        Dim ctrl As Repeater = New Repeater()
        Me.rptPackage = ctrl
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control17))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control18))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control34))
        ctrl.ID = "rptPackage"
        Return ctrl
    End Function

    ''' <summary>
    ''' Wraps rptPackage in the DvDataTable div. The two whitespace literals around the repeater
    ''' only keep the source indentation.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlDvDataTable() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DvDataTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DvDataTable"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: Black; width: 100%; margin-top: -6px;" & vbCrLf & "                                                            padding-top: 10px; float: left; height: 24%;")
        Dim repeater As Repeater
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        repeater = __BuildControlrptPackage()
        parser.AddParsedSubObject(repeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' A readonly text input styled as a button, with its label held in Value. Because it is
    ''' readonly the user cannot edit it, and the label is posted back unchanged.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnRoomRent() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.btnRoomRent = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "btnRoomRent"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.Value = "Room Rent"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnStyle")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Room Rent")
        Return ctrl
    End Function

    ''' <summary>
    ''' Same pattern as btnRoomRent, labelled Service.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnService() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.btnService = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "btnService"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.Value = "Service"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnStyle")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Service")
        Return ctrl
    End Function

    ''' <summary>
    ''' Same pattern as btnRoomRent, labelled Visit.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnVisit() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.btnVisit = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "btnVisit"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.Value = "Visit"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnStyle")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Visit")
        Return ctrl
    End Function

    ''' <summary>
    ''' Same pattern as btnRoomRent, labelled Surgery.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnSurgery() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.btnSurgery = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "btnSurgery"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.Value = "Surgery"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnStyle")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Surgery")
        Return ctrl
    End Function

    ''' <summary>
    ''' Same pattern as btnRoomRent. The title and class attributes are set in the other order,
    ''' which does not change the rendered result.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnPharm() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.btnPharm = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "btnPharm"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.Value = "Pharmacy Bills"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Pharmacy Bills")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnStyle")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnBill() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.btnBill = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "btnBill"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.Value = "Procedure Bills"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Procedure Bills")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnStyle")
        Return ctrl
    End Function

    ''' <summary>
    ''' The chkExludedItem checkbox; its ID is used as it stands.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlchkExludedItem() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkExludedItem = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkExludedItem"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "vertical-align: middle;")
        Return ctrl
    End Function

    ''' <summary>
    ''' ApplyStyleSheetSkin runs first, so the attributes set after it override any skin values.
    ''' With UseSubmitBehavior False the button renders as type="button" and posts back through the
    ''' __doPostBack script instead of a native submit. The display:none style hides it, so nothing
    ''' visible triggers it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnGetDetails() As Button
        Dim ctrl As Button = New Button()
        Me.btnGetDetails = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnGetDetails"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
        ctrl.UseSubmitBehavior = False
        Return ctrl
    End Function

    ''' <summary>
    ''' A hidden postback button, built exactly like btnGetDetails.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnExcludeItem() As Button
        Dim ctrl As Button = New Button()
        Me.btnExcludeItem = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnExcludeItem"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
        ctrl.UseSubmitBehavior = False
        Return ctrl
    End Function

    ''' <summary>
    ''' The page-level hidDetcode hidden field. It has no binding, so its value comes only from what
    ''' is posted back or set elsewhere.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidDetcode() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidDetcode = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDetcode"
        Return ctrl
    End Function

    ''' <summary>
    ''' A hidden postback button with the same setup as btnGetDetails.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnGetPackDetl() As Button
        Dim ctrl As Button = New Button()
        Me.btnGetPackDetl = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnGetPackDetl"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
        ctrl.UseSubmitBehavior = False
        Return ctrl
    End Function

    ''' <summary>
    ''' The maximize icon floats right with a pointer cursor. Its empty Alt still renders an alt
    ''' attribute.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlimgMaximize() As HtmlImage
        Dim ctrl As HtmlImage = New HtmlImage()
        Me.imgMaximize = ctrl
        ctrl.Src = "../img/Maximize16.png"
        ctrl.Alt = ""
        ctrl.ID = "imgMaximize"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Maximize [Alt+X]")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "float: right; cursor: pointer;")
        Return ctrl
    End Function

    ''' <summary>
    ''' A hidden postback button with the same setup as btnGetDetails.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtSplit() As Button
        Dim ctrl As Button = New Button()
        Me.btSplit = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btSplit"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
        ctrl.UseSubmitBehavior = False
        Return ctrl
    End Function

    ''' <summary>
    ''' The chkRomInclude checkbox placed inside the control35 template.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control36() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkRomInclude"
        Return ctrl
    End Function

    ''' <summary>
    ''' Template body: a block of resource markup, then the chkRomInclude checkbox, then a closing
    ''' block of resource markup, in that order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control35(ByVal __ctrl As Control)
        Dim checkBox As HtmlInputCheckBox
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(73300, 2729, True))
        checkBox = __BuildControl__control36()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(76029, 278, True))
    End Sub

    ''' <summary>
    ''' DataBoundLiteralControl(2, 1) renders static string 0, then bound string 0, then static
    ''' string 1. Here that is indentation, Slno, indentation.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control41() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                    ")
        ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control41
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the row's Slno into bound slot 0. A DBNull value renders as an empty string.
    ''' </summary>
    Public Sub __DataBind__control41(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Slno"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Per-row hidden field for the package code, bound from the Pk_Code column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control42() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRomPkcode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control42
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills hidRomPkcode from the row's Pk_Code value using current-culture conversion.
    ''' </summary>
    Public Sub __DataBinding__control42(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Pk_Code"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control43() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRmslno"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control43
        Return ctrl
    End Function

    ''' <summary>
    ''' Rm_Slno is copied verbatim; a DBNull value gives an empty value.
    ''' </summary>
    Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Rm_Slno"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control44() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOccupy"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control44
        Return ctrl
    End Function

    ''' <summary>
    ''' Stores the row's Occupby column as text.
    ''' </summary>
    Public Sub __DataBinding__control44(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Occupby"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control45() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidNet"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control45
        Return ctrl
    End Function

    ''' <summary>
    ''' Room rows fill hidNet from Totalnet, while pharmacy rows use the Net column for a field with
    ''' the same ID.
    ''' </summary>
    Public Sub __DataBinding__control45(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Totalnet"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control46() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidGross"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control46
        Return ctrl
    End Function

    ''' <summary>
    ''' hidGross here comes from the Rent column, not from a Gross column.
    ''' </summary>
    Public Sub __DataBinding__control46(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Rent"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control47() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDiscount"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control47
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's Discount as current-culture text. A decimal separator can therefore differ
    ''' between cultures.
    ''' </summary>
    Public Sub __DataBinding__control47(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Discount"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control48() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidColor"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control48
        Return ctrl
    End Function

    ''' <summary>
    ''' Stores the row's Pkc_Color column as text.
    ''' </summary>
    Public Sub __DataBinding__control48(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Pkc_Color"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Per-row hidAddrow hidden field, refilled on each data binding through
    ''' __DataBinding__control49.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control49() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidAddrow"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control49
        Return ctrl
    End Function

End Class
End Namespace
