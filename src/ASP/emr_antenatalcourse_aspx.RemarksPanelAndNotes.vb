Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class emr_antenatalcourse_aspx
    Inherits Global.EMR_AntenatalCourse

    ''' <summary>
    ''' Builds part of the antenatal course page's control tree: a conditionally refreshed
    ''' UpdatePanel holding a hidden mode field and a repeater of obstetric remarks, plus bordered
    ''' panels for investigations and vaccination dates, six ultrasound notes, and a set of diet
    ''' checkboxes. Most builder functions create one control, assign it to the page field of the
    ''' same name, set its ID and attributes, and return it. Container builders call their child
    ''' builders in document order and interleave LiteralControl markup through
    ''' IParserAccessor.AddParsedSubObject, so the order of calls is the order of the rendered HTML.
    ''' The repeater's templates are delegates that run later, when the repeater instantiates them,
    ''' not when the repeater itself is built. The panel registers the repeater's ItemCommand as an
    ''' asynchronous trigger, which ties commands from the remarks rows to partial updates of that
    ''' panel.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control166(ByVal __ctrl As Control)
        Dim hdn1 As HtmlInputHidden
        ' The footer's children are kept in locals only until they are added. The order of the
        ' AddParsedSubObject calls below, not the numbering of these variables, fixes the column
        ' order, and txt1 through txt16 are added in ascending order.
        Dim txt8, txt9, txt10, txt11, txt12, txt13, txt14, txt15, txt16 As HtmlInputText
        Dim imgButton As ImageButton
        Dim hdn2 As HtmlInputHidden
        Dim txt1, txt2, txt3, txt4, txt5, txt6, txt7 As HtmlInputText
        ' __ctrl is the container the Repeater passes each time it instantiates its footer
        ' template, so this method builds a fresh set of inputs on every footer creation. Adding
        ' through IParserAccessor appends children in call order, just as parsed markup would be.
        Dim parser As IParserAccessor = __ctrl
        ' Starts the footer row and its first cell. Every later literal closes the current cell
        ' and opens the next, so each builder call must stay paired with the literal before it or
        ' the cells fall out of balance.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td>"))
        ' Both hidden inputs go into the first cell, so they share one column and show nothing.
        ' hdn1 is added before hdn2.
        hdn1 = __BuildControl__control167()
        parser.AddParsedSubObject(hdn1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hdn2 = __BuildControl__control168()
        parser.AddParsedSubObject(hdn2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        ' From here each text input gets its own cell. That gives sixteen input cells after the
        ' hidden-field cell, then one more for the image button: eighteen cells opened in all.
        txt1 = __BuildControl__control169()
        parser.AddParsedSubObject(txt1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        txt2 = __BuildControl__control170()
        parser.AddParsedSubObject(txt2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        txt3 = __BuildControl__control171()
        parser.AddParsedSubObject(txt3)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td >" & vbCrLf & "                                        "))
        txt4 = __BuildControl__control172()
        parser.AddParsedSubObject(txt4)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>  " & vbCrLf & "                                        "))
        txt5 = __BuildControl__control173()
        parser.AddParsedSubObject(txt5)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        txt6 = __BuildControl__control174()
        parser.AddParsedSubObject(txt6)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        txt7 = __BuildControl__control175()
        parser.AddParsedSubObject(txt7)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        txt8 = __BuildControl__control176()
        parser.AddParsedSubObject(txt8)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        txt9 = __BuildControl__control177()
        parser.AddParsedSubObject(txt9)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td >" & vbCrLf & "                                        "))
        txt10 = __BuildControl__control178()
        parser.AddParsedSubObject(txt10)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        txt11 = __BuildControl__control179()
        parser.AddParsedSubObject(txt11)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        txt12 = __BuildControl__control180()
        parser.AddParsedSubObject(txt12)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        txt13 = __BuildControl__control181()
        parser.AddParsedSubObject(txt13)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td >" & vbCrLf & "                                        "))
        txt14 = __BuildControl__control182()
        parser.AddParsedSubObject(txt14)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>  " & vbCrLf & "                                        "))
        txt15 = __BuildControl__control183()
        parser.AddParsedSubObject(txt15)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        txt16 = __BuildControl__control184()
        parser.AddParsedSubObject(txt16)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & vbCrLf & "                                    <td >" & vbCrLf & vbCrLf & "                                        "))
        ' The image button lives inside the repeater, so its click raises a Command event that
        ' bubbles up as rptObstetricsRemarks.ItemCommand. That is the event UpdatePanel2 registers
        ' as its asynchronous trigger.
        imgButton = __BuildControl__control185()
        parser.AddParsedSubObject(imgButton)
        ' The rest of the footer markup is appended from a resource-based literal instead of an
        ' inline string. It follows the image button and must remain the last child added.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29510, 486, True))
    End Sub

    ''' <summary>
    ''' Creates the remarks repeater, stores it in rptObstetricsRemarks, and wires its three
    ''' templates to builder delegates. The delegates run only when the repeater instantiates its
    ''' templates. Binding three rows, for example, calls the header builder once,
    ''' __BuildControl__control141 three times and __BuildControl__control166 once. TemplateControl
    ''' = Me makes this page the owner the templates resolve against. The ID set here is the one the
    ''' UpdatePanel trigger looks up by name.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptObstetricsRemarks() As Repeater
        Dim result As Repeater
        Dim ctrl As New Repeater()
        rptObstetricsRemarks = ctrl
        ctrl.TemplateControl = Me
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control140))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control141))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control166))
        ctrl.ID = "rptObstetricsRemarks"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Fills UpdatePanel2's content container when the panel instantiates its template: first the
    ''' hdnRemarksMode hidden field, then the remarks repeater. Both therefore sit inside the panel
    ''' and are rendered again whenever the panel takes part in a partial update.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control139(ByVal __ctrl As Control)
        Dim hdn As HtmlInputHidden
        Dim rpt As Repeater
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        hdn = __BuildControlhdnRemarksMode()
        parser.AddParsedSubObject(hdn)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        ' Building the repeater here also assigns the rptObstetricsRemarks page field. Its header,
        ' item and footer controls do not exist yet at this point.
        rpt = __BuildControlrptObstetricsRemarks()
        parser.AddParsedSubObject(rpt)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
    End Sub

    ''' <summary>
    ''' Builds the single trigger for UpdatePanel2, an AsyncPostBackTrigger keyed only by ControlID
    ''' and EventName strings. The UpdatePanel resolves rptObstetricsRemarks by that ID at runtime
    ''' and throws if no such control is found, so this string must change together with the
    ''' repeater's ID. With ItemCommand, a command bubbled from any repeater item, including the
    ''' header and footer, starts a partial postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control187() As AsyncPostBackTrigger
        Dim result As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "rptObstetricsRemarks"
        trigger.EventName = "ItemCommand"
        result = trigger
        Return result
    End Function

    ''' <summary>
    ''' Receives the panel's Triggers collection rather than the panel itself and only appends to
    ''' it. The trigger is therefore added alongside anything already in the collection.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control186(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim trigger As AsyncPostBackTrigger = __BuildControl__control187()
        __ctrl.Add(trigger)
    End Sub

    ''' <summary>
    ''' Creates UpdatePanel2, stores it in its field, and gives it __BuildControl__control139 as its
    ''' content template. With UpdateMode Conditional, the panel's content is refreshed on an
    ''' asynchronous postback only in three cases: its trigger fires, a child control posts back
    ''' (ChildrenAsTriggers defaults to true), or server code calls Update(). Other partial
    ''' postbacks leave it as already rendered in the browser.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel2() As UpdatePanel
        Dim result As UpdatePanel
        Dim ctrl As New UpdatePanel()
        UpdatePanel2 = ctrl
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control139))
        ctrl.ID = "UpdatePanel2"
        ctrl.UpdateMode = UpdatePanelUpdateMode.Conditional
        ' The trigger collection is filled while the panel is still being built and before it is
        ' returned to its caller. The ItemCommand trigger is thus already in place when the panel
        ' joins the page.
        __BuildControl__control186(ctrl.Triggers)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates divLbRslists as a server-side div whose only content is whitespace and which has no
    ''' attributes beyond its ID. divObstetricsRemarks nests it after its clearing div.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivLbRslists() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divLbRslists = ctrl
        ctrl.ID = "divLbRslists"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("                                " & vbCrLf & "                "))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the bordered divObstetricsRemarks container: a clearing div followed by divLbRslists.
    ''' It is hidden through inline display:none rather than Visible = False. The element and its
    ''' child are therefore still rendered to the browser and can be shown by changing the style,
    ''' while server code reaches both through their fields.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivObstetricsRemarks() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divObstetricsRemarks = ctrl
        ctrl.ID = "divObstetricsRemarks"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100%;display:none;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder")
        Dim childDiv As HtmlGenericControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "                <div class=""Clear"">" & vbCrLf & "                </div>" & vbCrLf & "                "))
        childDiv = __BuildControldivLbRslists()
        parser.AddParsedSubObject(childDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the DM/NIPT text area. Its class list and data-templtype value pass through unchanged
    ''' as attributes of the rendered element, and nothing here attaches server behaviour to them.
    ''' The maxlength of 3000 is enforced only by the browser, so the posted value is not limited on
    ''' the server by this attribute.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNIPT() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtNIPT = ctrl
        ctrl.ID = "txtNIPT"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;height:50px; ")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-templtype", "NIPT")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "3000")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Has the same style, class list and maxlength as txtNIPT. Apart from the ID, only
    ''' data-templtype REVIEW tells the two text areas apart in the rendered HTML.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtReview() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtReview = ctrl
        ctrl.ID = "txtReview"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;height:50px; ")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-templtype", "REVIEW")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "3000")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Date entry for the TD1 row. The clsdatesel class is the only mark that this is a date field.
    ''' The value reaches the server as plain text in txtTD1.Value, with no date format imposed
    ''' here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTD1() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtTD1 = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtTD1"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsdatesel")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Same shape as txtTD1, for the TD2 row. Its value also arrives as unparsed text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTD2() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtTD2 = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtTD2"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsdatesel")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' TDAP date input, built the same way as txtTD1 and txtTD2.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTDAP() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtTDAP = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtTDAP"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsdatesel")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Date input for the ANTINATAL ANTI D row. Only the ID differs from the other clsdatesel
    ''' inputs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtAntiD() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtAntiD = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAntiD"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsdatesel")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Last date input of the investigation table, for the INFLUVAC row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtInfluvac() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtInfluvac = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtInfluvac"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsdatesel")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the bordered investigation panel as a two-column table of label and input cells. The
    ''' rows run in this order: DM/NIPT, Investigation Remarks, TD1, TD2, TDAP, ANTINATAL ANTI D and
    ''' INFLUVAC. Each child builder is called just before its control is added, so the control
    ''' falls between the literal that opens its input cell and the literal that closes it. Moving a
    ''' call moves its control into another row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivInvgst() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divInvgst = ctrl
        ctrl.ID = "divInvgst"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder")
        Dim areaNIPT, areaReview As HtmlTextArea
        Dim inputTD1, inputTD2, inputTDAP, inputAntiD, inputInfluvac As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        ' Only the first two rows give their cells explicit widths (15% label, 85% input). The
        ' five date rows set no widths of their own.
        parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "                <table style=""width:100%;"" class=""CommonTable"" cellspacing=""0"" cellpadding=""5"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td style=""width:15%;"">DM/NIPT</td>" & vbCrLf & "                        <td style=""width:85%;"">"))
        areaNIPT = __BuildControltxtNIPT()
        parser.AddParsedSubObject(areaNIPT)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td style=""width:15%;"">Investigation Remarks</td>" & vbCrLf & "                        <td style=""width:85%;"">"))
        areaReview = __BuildControltxtReview()
        parser.AddParsedSubObject(areaReview)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>TD<sub>1</sub></td>" & vbCrLf & "                        <td>"))
        inputTD1 = __BuildControltxtTD1()
        parser.AddParsedSubObject(inputTD1)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>TD<sub>2</sub></td>" & vbCrLf & "                        <td>"))
        inputTD2 = __BuildControltxtTD2()
        parser.AddParsedSubObject(inputTD2)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>TDAP</td>" & vbCrLf & "                        <td>"))
        inputTDAP = __BuildControltxtTDAP()
        parser.AddParsedSubObject(inputTDAP)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>ANTINATAL ANTI D</td>" & vbCrLf & "                        <td>"))
        inputAntiD = __BuildControltxtAntiD()
        parser.AddParsedSubObject(inputAntiD)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>INFLUVAC</td>" & vbCrLf & "                        <td>"))
        inputInfluvac = __BuildControltxtInfluvac()
        parser.AddParsedSubObject(inputInfluvac)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & vbCrLf & "                </table>" & vbCrLf & "            "))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' First of six ultrasound text areas. All six carry the same class list, data-templtype USG
    ''' and maxlength 3000, so in the rendered HTML only their IDs tell them apart.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUSG1() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtUSG1 = ctrl
        ctrl.ID = "txtUSG1"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;height:50px; ")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-templtype", "USG")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "3000")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Identical to txtUSG1 apart from the ID. The attributes are set in a different sequence, but
    ''' each gets the same value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUSG2() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtUSG2 = ctrl
        ctrl.ID = "txtUSG2"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;height:50px; ")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "3000")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-templtype", "USG")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Third ultrasound area, matching txtUSG2 except for its ID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUSG3() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtUSG3 = ctrl
        ctrl.ID = "txtUSG3"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;height:50px; ")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "3000")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-templtype", "USG")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Fourth ultrasound area, built like txtUSG3.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUSG4() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtUSG4 = ctrl
        ctrl.ID = "txtUSG4"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;height:50px; ")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "3000")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-templtype", "USG")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Fifth ultrasound area, built like txtUSG4.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUSG5() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtUSG5 = ctrl
        ctrl.ID = "txtUSG5"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;height:50px; ")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "3000")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-templtype", "USG")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Sixth and last ultrasound area, built like txtUSG5.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUSG6() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtUSG6 = ctrl
        ctrl.ID = "txtUSG6"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;height:50px; ")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "3000")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-templtype", "USG")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the bordered ultrasound panel as a six-row table. Each label cell holds a number from
    ''' 1 to 6 with a superscript suffix, and the input cells take txtUSG1 to txtUSG6 in ascending
    ''' order, so row n holds txtUSGn. Only the first row sets the 15%/85% cell widths.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivUSG() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divUSG = ctrl
        ctrl.ID = "divUSG"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder")
        Dim area1, area2, area3, area4, area5, area6 As HtmlTextArea
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "                <table style=""width:100%;"" class=""CommonTable"" cellspacing=""0"" cellpadding=""5"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td style=""width:15%;"">1<sup>st</sup></td>" & vbCrLf & "                        <td style=""width:85%;"">"))
        area1 = __BuildControltxtUSG1()
        parser.AddParsedSubObject(area1)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                     <tr>" & vbCrLf & "                        <td>2<sup>st</sup></td>" & vbCrLf & "                        <td>"))
        area2 = __BuildControltxtUSG2()
        parser.AddParsedSubObject(area2)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                     <tr>" & vbCrLf & "                        <td>3<sup>st</sup></td>" & vbCrLf & "                        <td>"))
        area3 = __BuildControltxtUSG3()
        parser.AddParsedSubObject(area3)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                     <tr>" & vbCrLf & "                        <td>4<sup>st</sup></td>" & vbCrLf & "                        <td>"))
        area4 = __BuildControltxtUSG4()
        parser.AddParsedSubObject(area4)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                     <tr>" & vbCrLf & "                        <td>5<sup>st</sup></td>" & vbCrLf & "                        <td>"))
        area5 = __BuildControltxtUSG5()
        parser.AddParsedSubObject(area5)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                     <tr>" & vbCrLf & "                        <td>6<sup>st</sup></td>" & vbCrLf & "                        <td>"))
        area6 = __BuildControltxtUSG6()
        parser.AddParsedSubObject(area6)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "                "))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Diet checkbox. On postback its Checked state comes from the form data, and an unchecked box
    ''' posts no value, so the server reads it as Checked = False.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkNormalDiet() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkNormalDiet = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkNormalDiet"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Diet checkbox built like chkNormalDiet. Its ID and field name match exactly, mixed casing
    ''' included.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkANtenatalDiet() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkANtenatalDiet = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkANtenatalDiet"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Checkbox for the post-natal option, with only its type and ID set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkPostNatal() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkPostNatal = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkPostNatal"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Diabetic diet checkbox, built the same way as the others.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkDiabeticDiet() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkDiabeticDiet = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkDiabeticDiet"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Checkbox for the PCOS option, with only its type and ID set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkPCOS() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkPCOS = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkPCOS"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Iron-rich diet checkbox, built like chkNormalDiet.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkIronRich() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkIronRich = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkIronRich"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Low sodium checkbox, built the same way.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkLowSodium() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkLowSodium = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkLowSodium"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' The ID and the field share the spelling chlLowCholestrol, so any lookup of this checkbox by
    ''' ID must use that spelling.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchlLowCholestrol() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chlLowCholestrol = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chlLowCholestrol"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Last checkbox built here. Like the others, it sets only its type and ID: no label, value or
    ''' default checked state.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkHighProtein() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkHighProtein = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkHighProtein"
        result = ctrl
        Return result
    End Function
End Class
End Namespace
