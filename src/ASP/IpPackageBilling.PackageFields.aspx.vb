' Builds the server controls for a package-billing page. Each page-level builder creates a
' control, stores it in the page field of the same name and points its TemplateControl at the
' page. It then writes HTML attributes through IAttributeAccessor and sets the ID before returning
' the control. The controls are mostly read-only text boxes, one editable amount box and several
' hidden inputs. A second group builds pieces of a repeater row: DataBoundLiteralControl instances
' hold fixed markup with slots for per-row values, and hidden inputs carry copies of those values
' so they post back. Every row piece gets a DataBinding handler that reads its column from the
' RepeaterItem's DataItem. The fixed strings leave tags open that later literals close, so these
' pieces must keep their rendered sequence.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Globalization
Imports CylazaFx40.Sysatro.CAS.Domain
Imports System.Web

Namespace ASP

    Partial Public Class ip_ippackagebilling_aspx

        Inherits Global.IP_IpPackageBilling

        ''' <summary>
        ''' Creates the hidden input for hidSelOccupby and stores it in the page field before
        ''' returning it, so page code reads and writes the same instance that goes into the control
        ''' tree; no value is set here, so it starts empty.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidSelOccupby() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidSelOccupby = ctrl
            ' Setting TemplateControl to the page makes the control resolve relative paths and
            ' template lookups against this page rather than against whatever container it is
            ' later added to.
            ctrl.TemplateControl = Me
            ' Attributes go through IAttributeAccessor, which writes them into the control's
            ' attribute collection to be rendered as given; the "type" value agrees with the
            ' HtmlInputHidden class.
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSelOccupby"
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only display box for the admission date, sharing the "txtreadonly" class and 93%
        ''' width with the bed and room-category boxes so the three line up.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAdmissionDate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtAdmissionDate = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtAdmissionDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 93%")
            ' autocomplete="off" stops the browser from offering earlier entries for this field.
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ' readonly rather than disabled: browsers block typing but still post a read-only
            ' input's value with the form, so the server can read what was shown.
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only bed box, built the same way as the admission-date box and assigned to txtBed.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtBed() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtBed = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtBed"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 93%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only room-category box with the same attributes as the bed box, assigned to
        ''' txtRoomCategory.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRoomCategory() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtRoomCategory = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtRoomCategory"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 93%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only package-name box, identical to the others except that its width is 94% instead
        ''' of 93%.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPackname() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtPackname = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPackname"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 94%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' Uses the HiddenField web control instead of HtmlInputHidden, so no "type" attribute is
        ''' written because HiddenField renders its own. A repeater-row hidden input also carries
        ''' the ID "hidPkcode", but that one lives inside a RepeaterItem, which is a naming
        ''' container, so the two differ in UniqueID and in posted form keys.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidPkcode() As HiddenField
            Dim ctrl As New HiddenField()
            hidPkcode = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hidPkcode"
            Return ctrl
        End Function

        ''' <summary>
        ''' The amount box is the only text input in this group built without a readonly attribute,
        ''' so the user can type into it; it is right-aligned for numbers and assigned to txtAmount.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAmount() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtAmount = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtAmount"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 84%; text-align: right")
            ' The browser enforces MaxLength 14 on typed input; for example, "12345678901.25" is
            ' exactly 14 characters: eleven digits, the point and two decimals.
            ctrl.MaxLength = 14
            ' The keypress handler returns the result of decimalnumbersOnly, and a keypress
            ' handler that returns false makes the browser drop the keystroke, so that script
            ' decides which characters are kept.
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return decimalnumbersOnly(this, event);")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctrl
        End Function

        ''' <summary>
        ''' Hidden input for hidTotAppamount, stored in the page field and left without a value at
        ''' construction.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidTotAppamount() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidTotAppamount = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidTotAppamount"
            Return ctrl
        End Function

        ''' <summary>
        ''' Hidden input stored in hidincludemedvalue; like the other page-level hidden inputs, it
        ''' posts back with the form but is never shown.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidincludemedvalue() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidincludemedvalue = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidincludemedvalue"
            Return ctrl
        End Function

        ''' <summary>
        ''' Hidden input stored in hidincludeprocvalue, built exactly like hidincludemedvalue.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidincludeprocvalue() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidincludeprocvalue = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidincludeprocvalue"
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only start-date box at 84% width, the width it shares with the duration and
        ''' end-date boxes.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtStdate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtStdate = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtStdate"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 84%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only duration box with the same attributes as the start-date box.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDuration() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtDuration = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtDuration"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 84%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only end-date box with the same attributes as the start-date box.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtEndDate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtEndDate = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtEndDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 84%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only approved-amount box; its 29% width is much narrower than the other boxes, and
        ''' it is right-aligned like txtAmount.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAppAmount() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtAppAmount = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtAppAmount"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 29%; text-align: right")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds a block of fixed markup to the given control; the markup is not a string in code
        ''' but is read from the page's embedded resource at the given offset and length.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal ctrl As Control)
            ' Going through IParserAccessor lets any Control accept the literal as a parsed child,
            ' appended after children already added, so call order fixes render order.
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(70415, 2544, True))
        End Sub

        ''' <summary>
        ''' Builds the opening of a repeater row. DataBoundLiteralControl(3, 2) holds three fixed
        ''' strings and two bound slots and renders them interleaved: static 0, bound 0, static 1,
        ''' bound 1, static 2. For a row with Slno 1 and Pkc_Desc "General", it emits the row and
        ''' label start, "1", the label close and span start, "General", then the span close.
        ''' Indexes given to SetStaticString must stay below 3, and those given to
        ''' SetDataBoundString below 2.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                                    <tr>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            <label id=""lblSlNo"" style=""width: 75%;"">" & vbCrLf & "                                                                                ")
            literal.SetStaticString(1, vbCrLf & "                                                                            </label>" & vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td style=""text_align: left"">" & vbCrLf & "                                                                            <span class=""PkcDesc"">" & vbCrLf & "                                                                                ")
            ' The last fixed string closes the span but leaves the table cell open; the start-date
            ' literal's first string begins with the matching "</td>".
            literal.SetStaticString(2, vbCrLf & "                                                                            </span>" & vbCrLf & "                                                                            ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control19
            Return literal
        End Function

        ''' <summary>
        ''' Runs when the repeater binds each row. BindingContainer is the RepeaterItem holding this
        ''' literal, and DataItem is that row's data object. The ("Slno") lookup is late-bound on
        ''' Object, so a renamed or missing column fails at bind time, not at compile time.
        ''' </summary>
        Public Sub __DataBind__control19(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            ' Convert.ToString returns an empty string for Nothing and for DBNull, so a null
            ' column renders as an empty label instead of failing; CurrentCulture makes numbers
            ' and dates follow the request thread's culture.
            literal.SetDataBoundString(0, Convert.ToString(container.DataItem("Slno"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(container.DataItem("Pkc_Desc"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Hidden input carrying the row's Pk_Code. Unlike the page-level controls, it is not
        ''' stored in a field: each row gets its own instance, reachable only through its
        ''' RepeaterItem.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPkcode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control20
            Return ctrl
        End Function

        ''' <summary>
        ''' Copies Pk_Code into the hidden input's Value at bind time; that value then posts back
        ''' with the form, which label and span text never do.
        ''' </summary>
        Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(container.DataItem("Pk_Code"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden copy of Pkc_Desc, the same column shown in the span, kept so the description
        ''' comes back with the form post.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPkcdesc"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control21
            Return ctrl
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(container.DataItem("Pkc_Desc"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input holding the row's Appamount, filled by its DataBinding handler when the row
        ''' binds.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidAppAmount"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control22
            Return ctrl
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(container.DataItem("Appamount"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input holding PKC_INCLUDEMEDICINE for the row, bound the same way as the row's
        ''' hidPkcode.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidIncludeMedicine"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control23
            Return ctrl
        End Function

        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(container.DataItem("PKC_INCLUDEMEDICINE"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input holding PKC_INCLUDEPROCEDURE for the row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidIncludeProcedure"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control24
            Return ctrl
        End Function

        Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(container.DataItem("PKC_INCLUDEPROCEDURE"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Closes the description cell, then opens the start-date cell and label. With two fixed
        ''' strings and one bound slot, it renders static 0, the start date, then static 1. The
        ''' label is left open; the next literal's first string starts with the matching
        ''' "&lt;/label&gt;".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            <label style=""width: 85%;"">" & vbCrLf & "                                                                                ")
            literal.SetStaticString(1, vbCrLf & "                                                                                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control25
            Return literal
        End Function

        ''' <summary>
        ''' For a DateTime value, Convert.ToString with CurrentCulture gives that culture's general
        ''' date-and-time form, while a string column passes through unchanged.
        ''' </summary>
        Public Sub __DataBind__control25(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(container.DataItem("StDate"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidStdate"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control26
            Return ctrl
        End Function

        ''' <summary>
        ''' Puts the same StDate text into hidStdate using the same conversion, so the shown and
        ''' posted start dates match.
        ''' </summary>
        Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(container.DataItem("StDate"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Closes the start-date label and cell, then opens the duration cell and label, leaving
        ''' that label open in the same way as the start-date literal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                                            </label>" & vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            <label style=""width: 85%;"">" & vbCrLf & "                                                                                ")
            literal.SetStaticString(1, vbCrLf & "                                                                                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control27
            Return literal
        End Function

        ''' <summary>
        ''' Fills the single bound slot with the row's Duration.
        ''' </summary>
        Public Sub __DataBind__control27(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(container.DataItem("Duration"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Hidden copy of Duration, so the value shown in the duration label also posts back.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidDuration"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control28
            Return ctrl
        End Function

        Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(container.DataItem("Duration"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Closes the duration label and cell, then opens the end-date cell and label.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                                            </label>" & vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            <label style=""width: 85%;"">" & vbCrLf & "                                                                                ")
            literal.SetStaticString(1, vbCrLf & "                                                                                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control29
            Return literal
        End Function

        ''' <summary>
        ''' Fills the single bound slot with the row's EndDate.
        ''' </summary>
        Public Sub __DataBind__control29(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(container.DataItem("EndDate"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Hidden copy of EndDate, bound from the same column and with the same conversion as the
        ''' visible end date.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidEndDate"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control30
            Return ctrl
        End Function

        Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(container.DataItem("EndDate"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Closes the end-date label and cell, then opens another labelled cell whose one bound
        ''' slot is filled by its own DataBinding handler when the row binds.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                                            </label>" & vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            <label style=""width: 85%;"">" & vbCrLf & "                                                                                ")
            literal.SetStaticString(1, vbCrLf & "                                                                                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control31
            Return literal
        End Function

    End Class

End Namespace
