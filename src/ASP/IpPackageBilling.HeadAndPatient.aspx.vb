Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    ''' <summary>
    ''' Shared by every instance of this page type. The constructor sets it once, so later instances
    ''' skip reading the string resource and building the dependency list.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the page's string resource. __RenderHead1 writes slices of it, each chosen by an
    ''' offset and a length, through WriteUTF8ResourceString.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped dependency list built in the constructor from the markup path and the code-behind
    ''' path.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Sets the page's virtual path on every instance, but fills the shared resource and dependency
    ''' fields only while __initialized is still False. The flag is assigned after both fields, so
    ''' an instance that sees it True finds them already set.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/IP/IpPackageBilling.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' Dim dependencies(1) declares an upper bound of 1, which gives two slots, one for
            ' each path assigned below.
            Dim dependencies(1) As String
            dependencies(0) = "~/IP/IpPackageBilling.aspx"
            dependencies(1) = "~/IP/IpPackageBilling.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Returning False turns off automatic wiring of page events by method name. Handlers in the
    ''' code-behind therefore run only if they are attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Dim result As Boolean = False
            Return result
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlMeta
        Dim result As HtmlMeta
        Dim meta As New HtmlMeta()
        ' maximum-scale=1.0 together with user-scalable=0 asks mobile browsers to keep the zoom
        ' fixed at the device width.
        meta.Content = "width=device-width, initial-scale=1.0, maximum-scale=1.0, user-scalable=0"
        meta.Name = "viewport"
        result = meta
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlTitle
        Dim result As HtmlTitle
        Dim title As New HtmlTitle()
        ' The title text is attached through IParserAccessor as a literal child, the same way
        ' parsed markup content is attached, so HtmlTitle renders it between its tags.
        Dim parser As IParserAccessor = title
        parser.AddParsedSubObject(New LiteralControl("IP - Easy to Use Web EMR for your clinical requirements."))
        result = title
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim result As HtmlLink
        Dim link As New HtmlLink()
        ' rel goes in through IAttributeAccessor because HtmlLink exposes only Href as a property;
        ' every other attribute lands in its attribute collection.
        CType(link, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
        link.Href = "../Img/favicon.ico"
        result = link
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim result As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/FDStyle.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        result = link
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim result As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/EMRStyle.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        result = link
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlLink
        Dim result As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/EMRPatientRecord.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        result = link
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlLink
        Dim result As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/NSStyle.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        result = link
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As HtmlLink
        Dim result As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../CSS/jquery.datetimepicker.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        result = link
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As HtmlLink
        Dim result As HtmlLink
        Dim link As New HtmlLink()
        ' Only rel is set on this link, with no type attribute, unlike the other stylesheet links
        ' built here.
        link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        result = link
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As HtmlLink
        Dim result As HtmlLink
        Dim link As New HtmlLink()
        ' This builder and the two after it point at the same file names as earlier builders, with
        ' the folder written as CSS. Because they are added later in the head, their rules come
        ' later in the cascade for selectors of equal specificity.
        link.Href = "../CSS/EMRStyle.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        result = link
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As HtmlLink
        Dim result As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../CSS/EMRPatientRecord.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        result = link
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As HtmlLink
        Dim result As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../CSS/jquery.datetimepicker.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        result = link
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As HtmlLink
        Dim result As HtmlLink
        Dim link As New HtmlLink()
        ' Last child added to the head; __RenderHead1 renders it at index 12, after the first
        ' resource slice.
        link.Href = "../CSS/jquery-DT-pagination.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        result = link
        Return result
    End Function

    ''' <summary>
    ''' Builds the head and adds its children in a fixed order that __RenderHead1 relies on. Index 0
    ''' is the viewport meta, 1 the title, 2 the icon, 3 through 10 the links from control5 to
    ''' control12, and 11 and 12 the links from control13 and control14. Inserting, removing or
    ''' reordering a child here shifts those indices and renders the wrong control, or fails, at
    ''' render time.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        Dim result As HtmlHead
        Dim head As New HtmlHead("head")
        ' Assigning the page's Head1 field gives code-behind access to this head.
        Head1 = head
        head.ID = "Head1"
        Dim viewportMeta As HtmlMeta = __BuildControl__control2()
        Dim emrStyleLink2, patientRecordLink2, dateTimePickerLink2, paginationLink As HtmlLink
        Dim pageTitle As HtmlTitle
        Dim iconLink, fdStyleLink, emrStyleLink, patientRecordLink, nsStyleLink, dateTimePickerLink, jqueryUiLink As HtmlLink
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(viewportMeta)
        pageTitle = __BuildControl__control3()
        parser.AddParsedSubObject(pageTitle)
        iconLink = __BuildControl__control4()
        parser.AddParsedSubObject(iconLink)
        fdStyleLink = __BuildControl__control5()
        parser.AddParsedSubObject(fdStyleLink)
        emrStyleLink = __BuildControl__control6()
        parser.AddParsedSubObject(emrStyleLink)
        patientRecordLink = __BuildControl__control7()
        parser.AddParsedSubObject(patientRecordLink)
        nsStyleLink = __BuildControl__control8()
        parser.AddParsedSubObject(nsStyleLink)
        dateTimePickerLink = __BuildControl__control9()
        parser.AddParsedSubObject(dateTimePickerLink)
        jqueryUiLink = __BuildControl__control10()
        parser.AddParsedSubObject(jqueryUiLink)
        emrStyleLink2 = __BuildControl__control11()
        parser.AddParsedSubObject(emrStyleLink2)
        patientRecordLink2 = __BuildControl__control12()
        parser.AddParsedSubObject(patientRecordLink2)
        dateTimePickerLink2 = __BuildControl__control13()
        parser.AddParsedSubObject(dateTimePickerLink2)
        paginationLink = __BuildControl__control14()
        parser.AddParsedSubObject(paginationLink)
        ' Replaces the default child rendering with __RenderHead1, so resource text and server
        ' values can be interleaved between the children instead of the children simply rendering
        ' in sequence.
        head.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderHead1))
        result = head
        Return result
    End Function

    ''' <summary>
    ''' Writes the head children by index and, between them, slices of the string resource read in
    ''' the constructor. Each slice starts where the previous one ended: 0 plus 695 gives 695, 695
    ''' plus 2650 gives 3345, 3345 plus 12279 gives 15624, and so on up to the last slice, 60924
    ''' plus 9491, which ends at 70415. Any change in the resource's length means recomputing every
    ''' offset after that point.
    ''' </summary>
    Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        parameterContainer.Controls(0).RenderControl(__w)
        parameterContainer.Controls(1).RenderControl(__w)
        parameterContainer.Controls(2).RenderControl(__w)
        parameterContainer.Controls(3).RenderControl(__w)
        parameterContainer.Controls(4).RenderControl(__w)
        parameterContainer.Controls(5).RenderControl(__w)
        parameterContainer.Controls(6).RenderControl(__w)
        parameterContainer.Controls(7).RenderControl(__w)
        parameterContainer.Controls(8).RenderControl(__w)
        parameterContainer.Controls(9).RenderControl(__w)
        parameterContainer.Controls(10).RenderControl(__w)
        ' The first resource slice falls between child 10 and child 11, so the last two links
        ' render after it.
        Me.WriteUTF8ResourceString(__w, 0, 695, True)
        parameterContainer.Controls(11).RenderControl(__w)
        parameterContainer.Controls(12).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 695, 2650, True)
        ' The Pt_No request value is escaped with JavaScriptStringEncode before it goes into the
        ' script, so a quote or backslash in it cannot close the surrounding string literal.
        ' Request's default indexer looks the key up across the query string, form, cookies and
        ' server variables.
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("Pt_No")))
        Me.WriteUTF8ResourceString(__w, 3345, 12279, True)
        ' ClientID is written instead of the server ID because the rendered id can carry
        ' naming-container prefixes, and the script's selectors must match the id the browser
        ' actually receives.
        __w.Write(btSave.ClientID)
        Me.WriteUTF8ResourceString(__w, 15624, 1644, True)
        ' Pt_No is written a second time with the same escaping, at the point the slice ending at
        ' 17268 leaves open.
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("Pt_No")))
        Me.WriteUTF8ResourceString(__w, 17268, 404, True)
        ' btnPatientSearch renders with display:none, so writing its ClientID here gives the
        ' client script a handle on a button the user never sees.
        __w.Write(btnPatientSearch.ClientID)
        Me.WriteUTF8ResourceString(__w, 17672, 1317, True)
        __w.Write(btnGetDetails.ClientID)
        Me.WriteUTF8ResourceString(__w, 18989, 1822, True)
        __w.Write(btnGetPackDetl.ClientID)
        Me.WriteUTF8ResourceString(__w, 20811, 947, True)
        __w.Write(btSave.ClientID)
        ' This literal finishes a selector for btSave with a click trigger. In its else branch it
        ' disables the element with id btnSave, then opens a second selector that the next Write
        ' completes with btSave.ClientID.
        __w.Write("').trigger(""click"");" & vbCrLf & "                    }" & vbCrLf & "                }" & vbCrLf & "                else {" & vbCrLf & "                    $('#btnSave').attr('disabled', true);" & vbCrLf & "                    $('#")
        __w.Write(btSave.ClientID)
        Me.WriteUTF8ResourceString(__w, 21758, 27048, True)
        ' btSplit's ClientID sits between the two largest slices, 27048 and 6407 long.
        __w.Write(btSplit.ClientID)
        Me.WriteUTF8ResourceString(__w, 48806, 6407, True)
        ' btnGetDetails.ClientID is written three times here, with 261-long slices starting at
        ' 55213 and 55474 between the writes.
        __w.Write(btnGetDetails.ClientID)
        Me.WriteUTF8ResourceString(__w, 55213, 261, True)
        __w.Write(btnGetDetails.ClientID)
        Me.WriteUTF8ResourceString(__w, 55474, 261, True)
        __w.Write(btnGetDetails.ClientID)
        Me.WriteUTF8ResourceString(__w, 55735, 5189, True)
        ' ShowBillQty is read from the request and escaped the same way as Pt_No before it enters
        ' the script.
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("ShowBillQty")))
        ' The final slice ends at offset 70415 and closes out everything the head renders after
        ' the last inserted value.
        Me.WriteUTF8ResourceString(__w, 60924, 9491, True)
    End Sub

    ''' <summary>
    ''' The page needs a ScriptManager for the UpdateProgress built below to take part in
    ''' asynchronous postbacks.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManger1() As ScriptManager
        Dim result As ScriptManager
        Dim manager As New ScriptManager()
        ScriptManger1 = manager
        ' The ID is set after the page field ScriptManger1 is assigned, and the name is used
        ' exactly as it stands.
        manager.ID = "ScriptManger1"
        result = manager
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltitile() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        ' The page field titile refers to this div; the field name and the ID are used as they
        ' stand.
        titile = div
        CType(div, IAttributeAccessor).SetAttribute("class", "TitleDisplay")
        div.ID = "titile"
        Dim parser As IParserAccessor = div
        ' The close image and its wrapper are plain literal markup, not server controls. Server
        ' code cannot reach btnDialogClose through a field, so only client script can find it by
        ' its id.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        Package Billing Details" & vbCrLf & "        <div id=""DivRightCloseButton11"">" & vbCrLf & "            <img src=""../Img/whiteclose.png"" id=""btnDialogClose"" style=""margin-left: -3px;"" title=""Close"">" & vbCrLf & "        </div>" & vbCrLf & "    "))
        result = div
        Return result
    End Function

    ''' <summary>
    ''' Template body for UpdateProgess1. It is called with the container each time the template is
    ''' instantiated and adds the loading message to it as a literal.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"">" & vbCrLf & "                Processing.. Please Wait...</div>" & vbCrLf & "        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdateProgess1() As UpdateProgress
        Dim result As UpdateProgress
        Dim progress As New UpdateProgress()
        UpdateProgess1 = progress
        ' No associated update panel ID is set, so this progress display responds to any
        ' asynchronous postback on the page.
        progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15))
        progress.ID = "UpdateProgess1"
        result = progress
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnMaxView() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        ' The page field hdnMaxView refers to this hidden input, so code-behind can read or set
        ' its Value across postbacks.
        hdnMaxView = hidden
        hidden.TemplateControl = Me
        ' Unlike the hid-prefixed hidden fields below, this one also has its Name set.
        hidden.Name = "hdnMaxView"
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnMaxView"
        result = hidden
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPatientID() As HtmlInputText
        Dim result As HtmlInputText
        Dim input As New HtmlInputText()
        txtPatientID = input
        input.TemplateControl = Me
        input.Name = "txtPatientID"
        CType(input, IAttributeAccessor).SetAttribute("autofocus", "")
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtPatientID"
        ' tabindex 1 puts the patient ID first in keyboard order, which matches its autofocus
        ' attribute.
        CType(input, IAttributeAccessor).SetAttribute("tabindex", "1")
        CType(input, IAttributeAccessor).SetAttribute("placeholder", "PatientID")
        ' MaxLength 10 renders as a maxlength attribute, which limits typing in the browser only.
        ' Nothing here checks the posted value against it.
        input.MaxLength = 10
        CType(input, IAttributeAccessor).SetAttribute("class", "Mandatory txtwrite")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 45%; font-size: 14px; font-weight: bold; margin-top: 4px;")
        CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        result = input
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPatientSearch() As Button
        Dim result As Button
        Dim searchButton As New Button()
        btnPatientSearch = searchButton
        searchButton.TemplateControl = Me
        ' Applies any stylesheet-theme skin of the page before the ID and attributes are set, so
        ' the values set below take precedence over the skin.
        searchButton.ApplyStyleSheetSkin(Me)
        searchButton.ID = "btnPatientSearch"
        CType(searchButton, IAttributeAccessor).SetAttribute("Style", "display: none;")
        ' With UseSubmitBehavior False the control renders as a plain button that posts back
        ' through client script instead of submitting the form. Together with display:none, the
        ' only way to click it is from script.
        searchButton.UseSubmitBehavior = False
        result = searchButton
        Return result
    End Function

    ''' <summary>
    ''' The builders from txtSalutation through txtIpno share one pattern: a text input with class
    ''' txtreadonly, autocomplete off and readonly, differing only in ID and width.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSalutation() As HtmlInputText
        Dim result As HtmlInputText
        Dim input As New HtmlInputText()
        txtSalutation = input
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtSalutation"
        CType(input, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 18%")
        CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' readonly stops editing in the browser, but unlike disabled, the field's value is still
        ' posted with the form.
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        result = input
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtName() As HtmlInputText
        Dim result As HtmlInputText
        Dim input As New HtmlInputText()
        txtName = input
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtName"
        CType(input, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 77%")
        CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' Same read-only pattern as txtSalutation; the 77% width is the only style difference.
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        result = input
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAddress1() As HtmlInputText
        Dim result As HtmlInputText
        Dim input As New HtmlInputText()
        txtAddress1 = input
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtAddress1"
        CType(input, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 95%")
        CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' The address inputs txtAddress1 to txtAddress4 all use width 95%.
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        result = input
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAddress2() As HtmlInputText
        Dim result As HtmlInputText
        Dim input As New HtmlInputText()
        txtAddress2 = input
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtAddress2"
        CType(input, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 95%")
        CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        result = input
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAddress3() As HtmlInputText
        Dim result As HtmlInputText
        Dim input As New HtmlInputText()
        txtAddress3 = input
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtAddress3"
        CType(input, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 95%")
        CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        result = input
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAddress4() As HtmlInputText
        Dim result As HtmlInputText
        Dim input As New HtmlInputText()
        txtAddress4 = input
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtAddress4"
        CType(input, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 95%")
        CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        result = input
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAge() As HtmlInputText
        Dim result As HtmlInputText
        Dim input As New HtmlInputText()
        txtAge = input
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtAge"
        CType(input, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 93%")
        CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' txtAge, txtDocAdmitted and txtIpno share the narrower 93% width.
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        result = input
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDocAdmitted() As HtmlInputText
        Dim result As HtmlInputText
        Dim input As New HtmlInputText()
        txtDocAdmitted = input
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtDocAdmitted"
        CType(input, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 93%")
        CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        result = input
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIpno() As HtmlInputText
        Dim result As HtmlInputText
        Dim input As New HtmlInputText()
        txtIpno = input
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtIpno"
        CType(input, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 93%")
        CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        result = input
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidIpno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        ' The hidden fields from hidIpno to hidSelRmslno set only type and ID. Each is reachable
        ' through its page field, and its value travels with every post of the form.
        hidIpno = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidIpno"
        result = hidden
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidInsslno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidInsslno = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidInsslno"
        result = hidden
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidCopaybased() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        ' hidCopaybased follows the same hidden-field pattern; its page field is how code-behind
        ' reads what was posted.
        hidCopaybased = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidCopaybased"
        result = hidden
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidTotAmount() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        ' hidTotAmount is set up with the same hidden-field pattern as the others.
        hidTotAmount = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidTotAmount"
        result = hidden
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidReason() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidReason = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidReason"
        result = hidden
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidDeccount() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        ' hidDeccount is the page field for this hidden input and is used as it stands.
        hidDeccount = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidDeccount"
        result = hidden
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidSelDays() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        ' hidSelDays keeps its posted value through the page field after a postback, like the
        ' other hidden inputs.
        hidSelDays = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidSelDays"
        result = hidden
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidSelRmslno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        ' Last hidden field built here; hidSelRmslno is used as it stands as field name and ID.
        hidSelRmslno = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidSelRmslno"
        result = hidden
        Return result
    End Function
End Class
End Namespace
