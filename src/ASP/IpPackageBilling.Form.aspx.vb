Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling
    
    ''' <summary>
    ''' Builds the BillMainSur div and fills it with BillsDataSur and then BillTotSur, with
    ''' whitespace literals between them. __BuildControlBillDiv calls it last, so this div closes
    ''' the stack of six bill panels. The DebuggerNonUserCode attribute, repeated on every method
    ''' below, makes a debugger with Just My Code enabled step over the method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlBillMainSur() As System.Web.UI.HtmlControls.HtmlGenericControl
        ' The parser accessor and the control are the same object viewed through two types. __ctrl
        ' is used to return the div, and __parser is used to add its children.
        Dim __parser As System.Web.UI.IParserAccessor
        
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
        
        ' The new div is stored in the page field BillMainSur before any child is added. Page code
        ' that reads the field therefore gets the same instance that ends up in the tree. Calling
        ' this builder twice would replace the field with a second, detached div.
        Me.BillMainSur = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        
        __ctrl = Me.BillMainSur
        ' Client script and FindControl locate the div by this ID. Renaming it means every lookup
        ' by the old name must change too.
        Me.BillMainSur.ID = "BillMainSur"
        
        ' Children are added through IParserAccessor.AddParsedSubObject, the same entry point used
        ' when markup is parsed. Each child is appended to the Controls collection in exactly the
        ' order of the calls below.
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)
        
        ' Whitespace-only literals keep the rendered HTML indented as in the markup. They are
        ' still real child controls, so adding or removing one shifts the index of every later
        ' sibling. ASP.NET restores child view state by that index.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        
        Dim BillsDataSur As System.Web.UI.HtmlControls.HtmlGenericControl
        
        ' The child builder runs to completion before the child is attached, so BillsDataSur is
        ' already populated and assigned to its own page field when it joins this div.
        BillsDataSur = Me.__BuildControlBillsDataSur()
        
        __parser.AddParsedSubObject(BillsDataSur)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        
        Dim BillTotSur As System.Web.UI.HtmlControls.HtmlGenericControl
        
        ' BillTotSur is added after BillsDataSur, so its HTML follows it. Swapping the two calls
        ' swaps their order in the output.
        BillTotSur = Me.__BuildControlBillTotSur()
        
        __parser.AddParsedSubObject(BillTotSur)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))
        
        ' Returns the finished div to the caller, which attaches it. This method never attaches
        ' the div itself.
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Builds the BillDiv panel. It starts with an h1 header strip holding six text inputs, a
    ''' checkbox with its label, five server buttons, a hidden input and an image. After the strip
    ''' come six bill panels, from BillMainRom to BillMainSur. It is called from the UpdatePanel1
    ''' template builder, so it runs only when that template is instantiated.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlBillDiv() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __parser As System.Web.UI.IParserAccessor
        
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
        
        Me.BillDiv = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        
        __ctrl = Me.BillDiv
        ' TemplateControl is pointed at the page, so relative URLs and resource lookups inside
        ' this subtree resolve against the page itself.
        Me.BillDiv.TemplateControl = Me
        Me.BillDiv.ID = "BillDiv"
        ' Attributes set through IAttributeAccessor are written verbatim into the rendered tag.
        ' The server does not interpret the class or the style; only the browser and stylesheets
        ' do.
        CType(Me.BillDiv, System.Web.UI.IAttributeAccessor).SetAttribute("class", "LGBorder")
        ' The style value keeps the line break and indentation that the markup had. CSS treats
        ' that whitespace as insignificant, so the browser still reads a single declaration list.
        ' The 45% height is relative to the containing block.
        CType(Me.BillDiv, System.Web.UI.IAttributeAccessor).SetAttribute("style", "height: 45%; width: 100%; margin-top: 3px;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
            "                            box-sizing: border-box; float: left; padding: 0px;")
        
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)
        
        ' This literal opens an h1 element whose closing tag is written in the literal after
        ' btSplit. Every control added between the two literals renders inside that header, so
        ' moving a call outside that range also moves its HTML out of the header.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <h1 class=""TDisplay"" style=""margin-top: 0px; height: 22px; line-hei"& _ 
                    "ght: 23px; font-size: 11px;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                text-align: left; padding: 5px; padding-right: 2%"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                "))
        
        ' btnRoomRent is typed here as HtmlInputText, not as a button class. Server code therefore
        ' reaches it through the Value and Attributes members of that class.
        Dim btnRoomRent As System.Web.UI.HtmlControls.HtmlInputText
        
        btnRoomRent = Me.__BuildControlbtnRoomRent()
        
        __parser.AddParsedSubObject(btnRoomRent)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        
        ' btnService, btnVisit, btnSurgery, btnPharm and btnBill follow the same pattern. Each has
        ' its own builder and its own whitespace literal, and they render side by side in this
        ' order.
        Dim btnService As System.Web.UI.HtmlControls.HtmlInputText
        
        btnService = Me.__BuildControlbtnService()
        
        __parser.AddParsedSubObject(btnService)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        
        Dim btnVisit As System.Web.UI.HtmlControls.HtmlInputText
        
        btnVisit = Me.__BuildControlbtnVisit()
        
        __parser.AddParsedSubObject(btnVisit)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        
        Dim btnSurgery As System.Web.UI.HtmlControls.HtmlInputText
        
        btnSurgery = Me.__BuildControlbtnSurgery()
        
        __parser.AddParsedSubObject(btnSurgery)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        
        Dim btnPharm As System.Web.UI.HtmlControls.HtmlInputText
        
        btnPharm = Me.__BuildControlbtnPharm()
        
        __parser.AddParsedSubObject(btnPharm)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        
        Dim btnBill As System.Web.UI.HtmlControls.HtmlInputText
        
        btnBill = Me.__BuildControlbtnBill()
        
        __parser.AddParsedSubObject(btnBill)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        
        ' chkExludedItem is an HtmlInputCheckBox. The literal added after it holds a label whose
        ' for attribute is the plain text chkExludedItem.
        Dim chkExludedItem As System.Web.UI.HtmlControls.HtmlInputCheckBox
        
        chkExludedItem = Me.__BuildControlchkExludedItem()
        
        __parser.AddParsedSubObject(chkExludedItem)
        
        ' The label's for attribute is fixed text and must equal the checkbox's rendered id. If
        ' the control is renamed without editing this literal, clicking the label text stops
        ' toggling the box.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                <label for=""chkExludedItem"" style=""cursor: pointer;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                    Excluded Items Only</label>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                "))
        
        ' btnGetDetails, btnExcludeItem, btnGetPackDetl and btSplit are WebControls.Button
        ' instances, so they can post back to server handlers. The inputs above are plain HTML
        ' controls.
        Dim btnGetDetails As System.Web.UI.WebControls.Button
        
        btnGetDetails = Me.__BuildControlbtnGetDetails()
        
        __parser.AddParsedSubObject(btnGetDetails)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        
        Dim btnExcludeItem As System.Web.UI.WebControls.Button
        
        btnExcludeItem = Me.__BuildControlbtnExcludeItem()
        
        __parser.AddParsedSubObject(btnExcludeItem)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        
        ' hidDetcode renders no visible output. Its value travels with the form on every submit,
        ' including partial postbacks of UpdatePanel1.
        Dim hidDetcode As System.Web.UI.HtmlControls.HtmlInputHidden
        
        hidDetcode = Me.__BuildControlhidDetcode()
        
        __parser.AddParsedSubObject(hidDetcode)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        
        Dim btnGetPackDetl As System.Web.UI.WebControls.Button
        
        btnGetPackDetl = Me.__BuildControlbtnGetPackDetl()
        
        __parser.AddParsedSubObject(btnGetPackDetl)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        
        ' imgMaximize is an HtmlImage placed in the header strip between btnGetPackDetl and
        ' btSplit.
        Dim imgMaximize As System.Web.UI.HtmlControls.HtmlImage
        
        imgMaximize = Me.__BuildControlimgMaximize()
        
        __parser.AddParsedSubObject(imgMaximize)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        
        Dim btSplit As System.Web.UI.WebControls.Button
        
        btSplit = Me.__BuildControlbtSplit()
        
        __parser.AddParsedSubObject(btSplit)
        
        ' Closes the h1 opened at the top of this method. Everything added after this point
        ' renders below the header strip.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </h1>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                            "))
        
        ' The six panels are added in a fixed order: BillMainRom, BillMainSvc, BillMainVst,
        ' BillMainBill, BillMainPhb and BillMainSur. Each builder also assigns its own page field,
        ' so all six fields are set once this method returns.
        Dim BillMainRom As System.Web.UI.HtmlControls.HtmlGenericControl
        
        BillMainRom = Me.__BuildControlBillMainRom()
        
        __parser.AddParsedSubObject(BillMainRom)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))
        
        Dim BillMainSvc As System.Web.UI.HtmlControls.HtmlGenericControl
        
        BillMainSvc = Me.__BuildControlBillMainSvc()
        
        __parser.AddParsedSubObject(BillMainSvc)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))
        
        Dim BillMainVst As System.Web.UI.HtmlControls.HtmlGenericControl
        
        BillMainVst = Me.__BuildControlBillMainVst()
        
        __parser.AddParsedSubObject(BillMainVst)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))
        
        Dim BillMainBill As System.Web.UI.HtmlControls.HtmlGenericControl
        
        BillMainBill = Me.__BuildControlBillMainBill()
        
        __parser.AddParsedSubObject(BillMainBill)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))
        
        Dim BillMainPhb As System.Web.UI.HtmlControls.HtmlGenericControl
        
        BillMainPhb = Me.__BuildControlBillMainPhb()
        
        __parser.AddParsedSubObject(BillMainPhb)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))
        
        Dim BillMainSur As System.Web.UI.HtmlControls.HtmlGenericControl
        
        ' BillMainSur is built last, and its builder in turn builds BillsDataSur and BillTotSur.
        ' The deepest part of this subtree therefore exists only after every other panel is in
        ' place.
        BillMainSur = Me.__BuildControlBillMainSur()
        
        __parser.AddParsedSubObject(BillMainSur)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        "))
        
        ' Returns BillDiv with its header strip and all six panels attached.
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Builds lblCreditLimit as an HTML label element rather than a WebControls.Label. It starts
    ''' with display: none and absolute positioning, so it stays invisible until its style is
    ''' changed at run time. Until then its only content is a whitespace literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControllblCreditLimit() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __parser As System.Web.UI.IParserAccessor
        
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
        
        Me.lblCreditLimit = New System.Web.UI.HtmlControls.HtmlGenericControl("label")
        
        __ctrl = Me.lblCreditLimit
        Me.lblCreditLimit.TemplateControl = Me
        Me.lblCreditLimit.ID = "lblCreditLimit"
        ' The red, bold, absolutely positioned style lets the label overlay the area near its
        ' position without taking space in the normal flow.
        CType(Me.lblCreditLimit, System.Web.UI.IAttributeAccessor).SetAttribute("style", "color: Red; position: absolute;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        display: none; margin-top: 1%; margin-left: 1%; font-size: 15px;"& _ 
                " font-weight: bold;")
        
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "))
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Builds btSave, a server Button. ApplyStyleSheetSkin runs before any other property is set,
    ''' so a skin from the page's style sheet theme is applied first. The explicit values set below
    ''' then take precedence over it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlbtSave() As Global.System.Web.UI.WebControls.Button
        Dim ctrl As Global.System.Web.UI.WebControls.Button
        
        ctrl = New Global.System.Web.UI.WebControls.Button
        
        Me.btSave = ctrl
        
        ' The button's template owner is set to the page before the skin is applied, so the skin
        ' lookup and any relative URLs use this page.
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btSave"
        ctrl.Attributes("class") = "NewButton"
        ctrl.Attributes("type") = "button"
        ' The visible text names Alt+S, which matches the access key set on the next line.
        ctrl.Text = "Save [Alt+S]"
        ' AccessKey s binds the Alt+S shortcut in common browsers. btnSave below carries the same
        ' key, while this button starts hidden through display: none in its style.
        ctrl.AccessKey = "s"
        ctrl.ToolTip = "Save[Alt+S]"
        ctrl.Attributes("Style") = "text-align: center; margin-left: 1%;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                    display: none; width: 100px; height: 30px;"
        ' With UseSubmitBehavior false, the button renders as a plain button and posts back
        ' through the client __doPostBack script instead of the browser's native form submit.
        ctrl.UseSubmitBehavior = false
        
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Builds btnSave as a plain HtmlInputButton. This method attaches no server click handler, so
    ''' the value and title only set what the browser shows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlbtnSave() As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton
        
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton
        
        Me.btnSave = ctrl
        
        ctrl.TemplateControl = Me
        ' The type attribute is written raw. An input of type button does not submit the form when
        ' clicked.
        ctrl.Attributes("type") = "button"
        ctrl.ID = "btnSave"
        ' The accesskey attribute S gives the Alt+S shortcut named in the value text.
        ctrl.Attributes("accesskey") = "S"
        ctrl.Attributes("style") = "width: 100px;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                    height: 30px; float: right;"
        ctrl.Value = "Save [Alt+S]"
        ctrl.Attributes("title") = "Click Here To Save Bill"
        ctrl.Attributes("class") = "NewButton"
        
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Builds btClear with the same pattern as btSave: the skin is applied first, then the explicit
    ''' settings, and postback goes through client script because UseSubmitBehavior is false.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlbtClear() As Global.System.Web.UI.WebControls.Button
        Dim ctrl As Global.System.Web.UI.WebControls.Button
        
        ctrl = New Global.System.Web.UI.WebControls.Button
        
        Me.btClear = ctrl
        
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btClear"
        ctrl.Attributes("class") = "NewButton"
        ctrl.Attributes("type") = "button"
        ctrl.Text = "Clear [Alt+C]"
        ' AccessKey c matches the Alt+C shown in the button text. The tooltip is simply the word
        ' clear.
        ctrl.AccessKey = "c"
        ctrl.ToolTip = "clear"
        ctrl.Attributes("Style") = "font-weight: bold; text-align: center; width: 100px;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                    height: 30px;"
        ctrl.UseSubmitBehavior = false
        
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Builds btnClose as a plain HtmlInputButton with the O access key, matching the Alt+O in its
    ''' value. This method gives it no server-side behavior.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlbtnClose() As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton
        
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton
        
        Me.btnClose = ctrl
        
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "button"
        ctrl.ID = "btnClose"
        ctrl.Attributes("accesskey") = "O"
        ctrl.Attributes("style") = "width: 100px;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                    height: 30px; float: right;"
        ctrl.Value = "Close [Alt+O]"
        ctrl.Attributes("title") = "Click Here To Close Window"
        ctrl.Attributes("class") = "NewButton"
        
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Fills UpdatePanel1's content template container with a centered div. The div holds patient,
    ''' admission and package fields, a row of hidden inputs, the DvDataTable area, BillDiv,
    ''' lblCreditLimit and a right-floated table of save, clear and close buttons. It runs when the
    ''' panel instantiates its template, not during __BuildControlUpdatePanel1.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control16(ByVal __ctrl As System.Web.UI.Control)
        ' __ctrl is the template container supplied by UpdatePanel1, not the page. Every child
        ' added below therefore lies inside the panel's partial-rendering region.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        
        ' This literal opens the centered div that the final literal of the method closes.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <div align=""center"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    "))
        
        Dim hdnMaxView As System.Web.UI.HtmlControls.HtmlInputHidden
        
        hdnMaxView = Me.__BuildControlhdnMaxView()
        
        __parser.AddParsedSubObject(hdnMaxView)
        
        ' CreateResourceBasedLiteralControl emits a block of static markup from the string
        ' resource that FrameworkInitialize registers. Its arguments select which stored text is
        ' emitted, so changing them emits different markup.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(103491, 704, true))
        
        Dim txtPatientID As System.Web.UI.HtmlControls.HtmlInputText
        
        txtPatientID = Me.__BuildControltxtPatientID()
        
        __parser.AddParsedSubObject(txtPatientID)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        
        ' btnPatientSearch is a server Button placed directly after txtPatientID, so the two
        ' render side by side in the same cell of the surrounding markup.
        Dim btnPatientSearch As System.Web.UI.WebControls.Button
        
        btnPatientSearch = Me.__BuildControlbtnPatientSearch()
        
        __parser.AddParsedSubObject(btnPatientSearch)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(104195, 761, true))
        
        Dim txtSalutation As System.Web.UI.HtmlControls.HtmlInputText
        
        txtSalutation = Me.__BuildControltxtSalutation()
        
        __parser.AddParsedSubObject(txtSalutation)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        
        Dim txtName As System.Web.UI.HtmlControls.HtmlInputText
        
        txtName = Me.__BuildControltxtName()
        
        __parser.AddParsedSubObject(txtName)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(104956, 447, true))
        
        Dim txtAddress1 As System.Web.UI.HtmlControls.HtmlInputText
        
        txtAddress1 = Me.__BuildControltxtAddress1()
        
        __parser.AddParsedSubObject(txtAddress1)
        
        ' These literals close one table cell and open the next with colspan 2, so each address
        ' line gets its own double-width cell.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        <td colspan=""2"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            "))
        
        Dim txtAddress2 As System.Web.UI.HtmlControls.HtmlInputText
        
        txtAddress2 = Me.__BuildControltxtAddress2()
        
        __parser.AddParsedSubObject(txtAddress2)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(105403, 329, true))
        
        Dim txtAddress3 As System.Web.UI.HtmlControls.HtmlInputText
        
        txtAddress3 = Me.__BuildControltxtAddress3()
        
        __parser.AddParsedSubObject(txtAddress3)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        <td colspan=""2"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            "))
        
        Dim txtAddress4 As System.Web.UI.HtmlControls.HtmlInputText
        
        txtAddress4 = Me.__BuildControltxtAddress4()
        
        __parser.AddParsedSubObject(txtAddress4)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(105732, 484, true))
        
        Dim txtAge As System.Web.UI.HtmlControls.HtmlInputText
        
        txtAge = Me.__BuildControltxtAge()
        
        __parser.AddParsedSubObject(txtAge)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(106216, 370, true))
        
        Dim txtDocAdmitted As System.Web.UI.HtmlControls.HtmlInputText
        
        txtDocAdmitted = Me.__BuildControltxtDocAdmitted()
        
        __parser.AddParsedSubObject(txtDocAdmitted)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(106586, 479, true))
        
        Dim txtIpno As System.Web.UI.HtmlControls.HtmlInputText
        
        txtIpno = Me.__BuildControltxtIpno()
        
        __parser.AddParsedSubObject(txtIpno)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        
        ' The hidden inputs from hidIpno through hidSelOccupby are added back to back with
        ' whitespace between them. They render no visible output, but their values post with every
        ' form submit.
        Dim hidIpno As System.Web.UI.HtmlControls.HtmlInputHidden
        
        hidIpno = Me.__BuildControlhidIpno()
        
        __parser.AddParsedSubObject(hidIpno)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        
        Dim hidInsslno As System.Web.UI.HtmlControls.HtmlInputHidden
        
        hidInsslno = Me.__BuildControlhidInsslno()
        
        __parser.AddParsedSubObject(hidInsslno)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        
        Dim hidCopaybased As System.Web.UI.HtmlControls.HtmlInputHidden
        
        hidCopaybased = Me.__BuildControlhidCopaybased()
        
        __parser.AddParsedSubObject(hidCopaybased)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        
        Dim hidTotAmount As System.Web.UI.HtmlControls.HtmlInputHidden
        
        hidTotAmount = Me.__BuildControlhidTotAmount()
        
        __parser.AddParsedSubObject(hidTotAmount)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        
        Dim hidReason As System.Web.UI.HtmlControls.HtmlInputHidden
        
        hidReason = Me.__BuildControlhidReason()
        
        __parser.AddParsedSubObject(hidReason)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        
        Dim hidDeccount As System.Web.UI.HtmlControls.HtmlInputHidden
        
        hidDeccount = Me.__BuildControlhidDeccount()
        
        __parser.AddParsedSubObject(hidDeccount)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        
        Dim hidSelDays As System.Web.UI.HtmlControls.HtmlInputHidden
        
        hidSelDays = Me.__BuildControlhidSelDays()
        
        __parser.AddParsedSubObject(hidSelDays)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        
        Dim hidSelRmslno As System.Web.UI.HtmlControls.HtmlInputHidden
        
        hidSelRmslno = Me.__BuildControlhidSelRmslno()
        
        __parser.AddParsedSubObject(hidSelRmslno)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        
        Dim hidSelOccupby As System.Web.UI.HtmlControls.HtmlInputHidden
        
        hidSelOccupby = Me.__BuildControlhidSelOccupby()
        
        __parser.AddParsedSubObject(hidSelOccupby)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(107065, 369, true))
        
        Dim txtAdmissionDate As System.Web.UI.HtmlControls.HtmlInputText
        
        txtAdmissionDate = Me.__BuildControltxtAdmissionDate()
        
        __parser.AddParsedSubObject(txtAdmissionDate)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(107434, 431, true))
        
        Dim txtBed As System.Web.UI.HtmlControls.HtmlInputText
        
        txtBed = Me.__BuildControltxtBed()
        
        __parser.AddParsedSubObject(txtBed)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(107865, 303, true))
        
        Dim txtRoomCategory As System.Web.UI.HtmlControls.HtmlInputText
        
        txtRoomCategory = Me.__BuildControltxtRoomCategory()
        
        __parser.AddParsedSubObject(txtRoomCategory)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(108168, 1232, true))
        
        Dim txtPackname As System.Web.UI.HtmlControls.HtmlInputText
        
        txtPackname = Me.__BuildControltxtPackname()
        
        __parser.AddParsedSubObject(txtPackname)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))
        
        ' hidPkcode is a WebControls.HiddenField, unlike the HtmlInputHidden fields around it.
        ' Both expose Value, but only HiddenField raises a ValueChanged event on postback.
        Dim hidPkcode As System.Web.UI.WebControls.HiddenField
        
        hidPkcode = Me.__BuildControlhidPkcode()
        
        __parser.AddParsedSubObject(hidPkcode)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(109400, 433, true))
        
        Dim txtAmount As System.Web.UI.HtmlControls.HtmlInputText
        
        txtAmount = Me.__BuildControltxtAmount()
        
        __parser.AddParsedSubObject(txtAmount)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))
        
        ' hidTotAppamount, hidincludemedvalue and hidincludeprocvalue sit in the same cell as
        ' txtAmount, so their values post alongside the amount the user sees.
        Dim hidTotAppamount As System.Web.UI.HtmlControls.HtmlInputHidden
        
        hidTotAppamount = Me.__BuildControlhidTotAppamount()
        
        __parser.AddParsedSubObject(hidTotAppamount)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))
        
        Dim hidincludemedvalue As System.Web.UI.HtmlControls.HtmlInputHidden
        
        hidincludemedvalue = Me.__BuildControlhidincludemedvalue()
        
        __parser.AddParsedSubObject(hidincludemedvalue)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))
        
        Dim hidincludeprocvalue As System.Web.UI.HtmlControls.HtmlInputHidden
        
        hidincludeprocvalue = Me.__BuildControlhidincludeprocvalue()
        
        __parser.AddParsedSubObject(hidincludeprocvalue)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(109833, 565, true))
        
        ' txtStdate, txtDuration and txtEndDate are built as three independent inputs. Nothing in
        ' this method links their values.
        Dim txtStdate As System.Web.UI.HtmlControls.HtmlInputText
        
        txtStdate = Me.__BuildControltxtStdate()
        
        __parser.AddParsedSubObject(txtStdate)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(110398, 454, true))
        
        Dim txtDuration As System.Web.UI.HtmlControls.HtmlInputText
        
        txtDuration = Me.__BuildControltxtDuration()
        
        __parser.AddParsedSubObject(txtDuration)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(110852, 454, true))
        
        Dim txtEndDate As System.Web.UI.HtmlControls.HtmlInputText
        
        txtEndDate = Me.__BuildControltxtEndDate()
        
        __parser.AddParsedSubObject(txtEndDate)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(111306, 562, true))
        
        Dim txtAppAmount As System.Web.UI.HtmlControls.HtmlInputText
        
        txtAppAmount = Me.__BuildControltxtAppAmount()
        
        __parser.AddParsedSubObject(txtAppAmount)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(111868, 1611, true))
        
        ' DvDataTable is a generic HTML element placed between two resource markup blocks. Its
        ' contents come from its own builder.
        Dim DvDataTable As System.Web.UI.HtmlControls.HtmlGenericControl
        
        DvDataTable = Me.__BuildControlDvDataTable()
        
        __parser.AddParsedSubObject(DvDataTable)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(113479, 571, true))
        
        ' Because BillDiv is built here, its whole subtree, including every bill panel, belongs to
        ' the UpdatePanel1 template and is re-rendered with the panel.
        Dim BillDiv As System.Web.UI.HtmlControls.HtmlGenericControl
        
        BillDiv = Me.__BuildControlBillDiv()
        
        __parser.AddParsedSubObject(BillDiv)
        
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(114050, 268, true))
        
        Dim lblCreditLimit As System.Web.UI.HtmlControls.HtmlGenericControl
        
        lblCreditLimit = Me.__BuildControllblCreditLimit()
        
        __parser.AddParsedSubObject(lblCreditLimit)
        
        ' Opens a right-floated table with three cells: btSave with btnSave, then btClear, then
        ' btnClose. The final literal closes the row, the table and the centered div.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <table style=""float: right; margin-right: 10px;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        <tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                            <td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                "))
        
        ' btSave and btnSave share the first cell. btSave starts hidden, so only btnSave is
        ' visible at first.
        Dim btSave As Global.System.Web.UI.WebControls.Button
        
        btSave = Me.__BuildControlbtSave()
        
        __parser.AddParsedSubObject(btSave)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        
        Dim btnSave As Global.System.Web.UI.HtmlControls.HtmlInputButton
        
        btnSave = Me.__BuildControlbtnSave()
        
        __parser.AddParsedSubObject(btnSave)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                            <td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                "))
        
        Dim btClear As Global.System.Web.UI.WebControls.Button
        
        btClear = Me.__BuildControlbtClear()
        
        __parser.AddParsedSubObject(btClear)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) &"                            <td>"& Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &"                                "))
        
        Dim btnClose As Global.System.Web.UI.HtmlControls.HtmlInputButton
        
        btnClose = Me.__BuildControlbtnClose()
        
        __parser.AddParsedSubObject(btnClose)
        
        ' Closes the button table and the centered div opened by the first literal of this method.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        </tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    </table>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                </div>"&Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &"            "))
    End Sub
    
    ''' <summary>
    ''' Creates UpdatePanel1 and gives it a CompiledTemplateBuilder that wraps
    ''' __BuildControl__control16, instead of building the contents now. The panel invokes that
    ''' delegate when it instantiates its template, so fields such as txtPatientID and BillDiv stay
    ''' Nothing until that point.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlUpdatePanel1() As System.Web.UI.UpdatePanel
        Dim __ctrl As System.Web.UI.UpdatePanel
        
        Me.UpdatePanel1 = New System.Web.UI.UpdatePanel
        
        __ctrl = Me.UpdatePanel1
        ' The template is assigned before the ID. The panel only runs the builder later in its
        ' life cycle, so this order does not affect when the content controls are created.
        Me.UpdatePanel1.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control16)
        Me.UpdatePanel1.ID = "UpdatePanel1"
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Builds txtreason, a textarea that is added to form1 after UpdatePanel1 rather than inside
    ''' it. Partial postbacks do not re-render it, but its value still posts with the form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControltxtreason() As System.Web.UI.HtmlControls.HtmlTextArea
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTextArea
        
        Me.txtreason = New System.Web.UI.HtmlControls.HtmlTextArea
        
        __ctrl = Me.txtreason
        Me.txtreason.ID = "txtreason"
        CType(Me.txtreason, System.Web.UI.IAttributeAccessor).SetAttribute("class", "AppSearchText Mandatory")
        CType(Me.txtreason, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ' Rows is set to 10, but the style below sets height: 80px. Browsers size the box by the
        ' CSS height, and the rows value applies only where that style does not.
        Me.txtreason.Rows = 10
        ' The maxlength attribute limits typing in the browser only. Nothing in this method checks
        ' the length on the server.
        CType(Me.txtreason, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "200")
        CType(Me.txtreason, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 85%; height: 80px;")
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Builds form1 in this order: ScriptManger1, titile, UpdateProgess1, a hidden divErrorMessage,
    ''' and SummaryDiv containing UpdatePanel1. After those come a resource markup block, txtreason
    ''' and a hidden divPackage. All server controls of the page body live under this form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
        Dim __parser As System.Web.UI.IParserAccessor
        
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlForm
        
        Me.form1 = New System.Web.UI.HtmlControls.HtmlForm
        
        __ctrl = Me.form1
        Me.form1.ID = "form1"
        
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    "))
        
        ' ScriptManger1 is added first because UpdatePanel1 and UpdateProgess1 need a
        ' ScriptManager that comes before them in the control tree. If it is moved after them, the
        ' page fails with the error that the ScriptManager must appear before controls that
        ' require it.
        Dim ScriptManger1 As System.Web.UI.ScriptManager
        
        ScriptManger1 = Me.__BuildControlScriptManger1()
        
        __parser.AddParsedSubObject(ScriptManger1)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    "))
        
        Dim titile As System.Web.UI.HtmlControls.HtmlGenericControl
        
        titile = Me.__BuildControltitile()
        
        __parser.AddParsedSubObject(titile)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    "))
        
        Dim UpdateProgess1 As System.Web.UI.UpdateProgress
        
        UpdateProgess1 = Me.__BuildControlUpdateProgess1()
        
        __parser.AddParsedSubObject(UpdateProgess1)
        
        ' divErrorMessage, SummaryDiv and divPackage are plain markup with fixed ids and no server
        ' fields. Only client script can reach divErrorMessage and divPackage.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    <div id=""divErrorMessage"" style=""display: none;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    <"& _ 
                    "div id=""SummaryDiv"" style=""height: auto; width: 100%; padding: 3px; margin-top: 37px;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        box-sizing: border-box;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        "))
        
        Dim UpdatePanel1 As System.Web.UI.UpdatePanel
        
        UpdatePanel1 = Me.__BuildControlUpdatePanel1()
        
        __parser.AddParsedSubObject(UpdatePanel1)
        
        ' Static markup between UpdatePanel1 and txtreason comes from the string resource, so it
        ' depends on SetStringResourcePointer having run.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(114318, 452, true))
        
        Dim txtreason As System.Web.UI.HtmlControls.HtmlTextArea
        
        txtreason = Me.__BuildControltxtreason()
        
        __parser.AddParsedSubObject(txtreason)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            </tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        </table>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    <div"& _ 
                    " id=""divPackage"" title=""Package Details"" style=""display: none; padding: 0px;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    "))
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Builds the whole page tree: it sets the culture, writes the doctype and html literal, then
    ''' adds Head1, opens the body, adds form1, and closes body and html. FrameworkInitialize calls
    ''' it once per page instance.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControlTree(ByVal __ctrl As ip_ippackagebilling_aspx)
        ' InitializeCulture runs before any control is created, so formatting done while the
        ' controls are constructed uses the culture chosen for this request.
        Me.InitializeCulture()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/"& _ 
                    "TR/xhtml1/DTD/xhtml1-transitional.dtd"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<html xmlns=""http://www.w3.org/1999/xhtml"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)))
        
        Dim Head1 As System.Web.UI.HtmlControls.HtmlHead
        
        Head1 = Me.__BuildControlHead1()
        
        __parser.AddParsedSubObject(Head1)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<body>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    "))
        
        Dim form1 As System.Web.UI.HtmlControls.HtmlForm
        
        form1 = Me.__BuildControlform1()
        
        __parser.AddParsedSubObject(form1)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</body>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</html>"& _ 
                    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)))
    End Sub
    
    ''' <summary>
    ''' Prepares the page before its life cycle starts. The order matters: base setup, then the
    ''' string resource pointer, then the control tree, then file dependencies, then input
    ''' validation.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' This must come before __BuildControlTree, because every
        ' CreateResourceBasedLiteralControl call reads markup through this pointer.
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Registers the file list held in __fileDependencies with the page, so caching can depend
        ' on those files.
        AddWrappedFileDependencies(__fileDependencies)
        ' ValidateInput switches on request validation. Form, query string and cookie values are
        ' then checked for markup-like content when they are first read, so a value read after
        ' this point can raise a validation error.
        Me.Request.ValidateInput()
    End Sub
    
    ''' <summary>
    ''' Returns a fixed integer as this page type's hash. ASP.NET uses the type hash when it creates
    ''' and checks view state, which ties posted view state to this page type.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -398214151
    End Function
    
    ''' <summary>
    ''' Passes the request straight to the base Page, which runs the normal life cycle, including
    ''' FrameworkInitialize above.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
