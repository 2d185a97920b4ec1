Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class emr_antenatalcourse_aspx
    Inherits Global.EMR_AntenatalCourse

    ''' <summary>
    ''' Builds the antenatal course page's server control tree in markup order, from the document
    ''' shell down to the form, its update panels and the previous-course repeater, and keeps each
    ''' named control in its page field for the code-behind. FrameworkInitialize sets the string
    ''' resource pointer first, then runs __BuildControlTree, which calls the form builder, which
    ''' calls one builder per section. The repeater's item template runs once per data row and
    ''' builds fresh literals and cells whose DataBinding handlers read columns from
    ''' RepeaterItem.DataItem and HTML-encode them. Static markup and controls are appended one
    ''' after another, so call order decides where each piece of HTML lands.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control210() As DataBoundLiteralControl
        ' The counts are two static strings and one bound slot, and they render interleaved as
        ' static 0, bound 0, static 1, which wraps the value in one table cell.
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' The leading line break and spaces are part of the rendered HTML whitespace. The cell's
        ' inline style sets its width and wrapping.
        ctrl.SetStaticString(0, vbCrLf & "                                                                    " & vbCrLf & "                                    <td style=""width:8%;white-space:initial;"">")
        ctrl.SetStaticString(1, "</td>  " & vbCrLf & "                                     ")
        ' The handler runs each time the row is data-bound, so the visit value is filled in per
        ' row and never kept from an earlier row.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control210
        Return ctrl
    End Function

    ''' <summary>
    ''' Runs when the repeater binds an item and that item's children raise DataBinding, which
    ''' happens after the repeater's data source is set and DataBind is called.
    ''' </summary>
    Public Sub __DataBind__control210(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        ' The cast holds because this literal is only added inside the item template built by
        ' __BuildControl__control196, whose binding container is a RepeaterItem. Placing it
        ' anywhere else would throw InvalidCastException here.
        Container = CType(target.BindingContainer, RepeaterItem)
        ' DataItem is an Object, so the column is looked up by name through late binding, and the
        ' row must expose a string indexer. Convert.ToString turns DBNull into an empty string and
        ' formats numbers or dates in the current culture. HtmlEncode then escapes markup, so a
        ' value of a<b renders as a&lt;b.
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("AND_RETVISIT"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control212() As DataBoundLiteralControl
        ' One static slot and one bound slot, with no static text set. Only the encoded sign value
        ' is written, and the surrounding cell comes from tdSignature.
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(1, 1)
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control212
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the signature cell's text per row from the AC_SIGN column, encoded the same way as the
    ''' other columns.
    ''' </summary>
    Public Sub __DataBind__control212(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("AC_SIGN"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    ''' <summary>
    ''' Wraps the sign literal in a server-side td so that code can reach each row's cell, for
    ''' example to change its attributes or visibility.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control211() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:5%;white-space:initial;")
        ' Each RepeaterItem is a naming container, so every row can carry its own tdSignature
        ' without an ID clash. Code finds a row's cell through that item's FindControl.
        ctrl.ID = "tdSignature"
        Dim signLiteral As DataBoundLiteralControl = Me.__BuildControl__control212()
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        ' Adding the literal as a parsed child makes it render inside the td and receive the
        ' DataBinding that spreads down from the row.
        parser.AddParsedSubObject(signLiteral)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control214() As DataBoundLiteralControl
        ' Same one-slot layout as the sign literal, with the cell markup supplied by tdHighrisk.
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(1, 1)
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control214
        Return ctrl
    End Function

    Public Sub __DataBind__control214(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' Fills the high-risk cell from the AC_HRISK column. A null database value renders as an
        ' empty cell.
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("AC_HRISK"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    ''' <summary>
    ''' Server-side td for the high-risk value, with the same width style as the signature cell,
    ''' built so each row's cell can be reached by ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control213() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:5%;white-space:initial;")
        ctrl.ID = "tdHighrisk"
        Dim riskLiteral As DataBoundLiteralControl = Me.__BuildControl__control214()
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(riskLiteral)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control215() As DataBoundLiteralControl
        ' Three static strings and two bound slots render as static 0, weight, static 1, comment,
        ' static 2. For example, AC_WEIGHT of 62.5 and AC_COMM of <b>ok</b> give a width-styled td
        ' holding 62.5, then a td holding &lt;b&gt;ok&lt;/b&gt;, then an empty td and the closing
        ' row tag.
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(3, 2)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                    <td style=""width:8%;white-space:initial;"">")
        ctrl.SetStaticString(1, "</td>                           " & vbCrLf & "                                   <td  style='word-wrap: break-word;width:10%;white-space:initial;word-break: break-all;'>")
        ' This last static string closes the table row, so this literal has to remain the final
        ' child that __BuildControl__control196 appends.
        ctrl.SetStaticString(2, "</td>" & vbCrLf & "                                    <td></td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control215
        Return ctrl
    End Function

    ''' <summary>
    ''' Both bound slots are filled in the same handler call from one row's data item, so the weight
    ''' and comment always come from the same record.
    ''' </summary>
    Public Sub __DataBind__control215(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("AC_WEIGHT"), System.Globalization.CultureInfo.CurrentCulture)))
        ' The comment cell's style allows breaking inside words, so long text without spaces wraps
        ' within the cell's 10% width.
        target.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("AC_COMM"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    ''' <summary>
    ''' Item template body: it runs once per data row with that row's RepeaterItem as __ctrl and
    ''' appends the row's controls in the order they render.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control196(ByVal __ctrl As Control)
        Dim ctrl197 As DataBoundLiteralControl = Me.__BuildControl__control197()
        Dim retVisitLiteral As DataBoundLiteralControl
        Dim signatureCell, highRiskCell As HtmlTableCell
        Dim weightLiteral As DataBoundLiteralControl
        Dim ctrl198 As HtmlInputHidden
        Dim ctrl199 As DataBoundLiteralControl
        Dim ctrl200 As HtmlTableCell
        Dim ctrl202 As DataBoundLiteralControl
        Dim ctrl203 As HtmlTableCell
        Dim ctrl205 As DataBoundLiteralControl
        Dim ctrl206, ctrl208 As HtmlTableCell
        ' Children of the item render in the order added, so moving any AddParsedSubObject call
        ' moves its HTML within the row.
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(ctrl197)
        ctrl198 = Me.__BuildControl__control198()
        parser.AddParsedSubObject(ctrl198)
        ctrl199 = Me.__BuildControl__control199()
        parser.AddParsedSubObject(ctrl199)
        ctrl200 = Me.__BuildControl__control200()
        parser.AddParsedSubObject(ctrl200)
        ctrl202 = Me.__BuildControl__control202()
        parser.AddParsedSubObject(ctrl202)
        ctrl203 = Me.__BuildControl__control203()
        parser.AddParsedSubObject(ctrl203)
        ctrl205 = Me.__BuildControl__control205()
        parser.AddParsedSubObject(ctrl205)
        ctrl206 = Me.__BuildControl__control206()
        parser.AddParsedSubObject(ctrl206)
        ' A plain LiteralControl holds fixed whitespace that has no data binding, so it needs no
        ' handler.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                      "))
        ctrl208 = Me.__BuildControl__control208()
        parser.AddParsedSubObject(ctrl208)
        ' The visit, signature, high-risk and weight/comment pieces follow, and the weight/comment
        ' literal closes the row last.
        retVisitLiteral = Me.__BuildControl__control210()
        parser.AddParsedSubObject(retVisitLiteral)
        signatureCell = Me.__BuildControl__control211()
        parser.AddParsedSubObject(signatureCell)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        highRiskCell = Me.__BuildControl__control213()
        parser.AddParsedSubObject(highRiskCell)
        weightLiteral = Me.__BuildControl__control215()
        parser.AddParsedSubObject(weightLiteral)
    End Sub

    ''' <summary>
    ''' Footer template, built once after all items. It only emits the closing tbody and table tags,
    ''' so the matching opening tags must come from earlier repeater output.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control216(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                               </tbody>" & vbCrLf & vbCrLf & "                                </table>" & vbCrLf & "                            "))
    End Sub

    ''' <summary>
    ''' Wires the header, item and footer templates as builders that the repeater calls when it
    ''' creates each part during data binding.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrptPrevCourse() As Repeater
        Dim ctrl As Repeater = New Repeater()
        ' The field is set before the templates are attached, so code-behind can bind
        ' rptPrevCourse through this reference.
        Me.rptPrevCourse = ctrl
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control189))
        ' CompiledTemplateBuilder calls __BuildControl__control196 anew for every item, so each
        ' row gets its own control instances.
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control196))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control216))
        ctrl.ID = "rptPrevCourse"
        Return ctrl
    End Function

    ''' <summary>
    ''' Div that holds the previous-course repeater, kept in the prevdetail field so server code can
    ''' reach the whole block.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlprevdetail() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.prevdetail = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "prevdetail"
        Dim repeaterCtrl As Repeater
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                           "))
        repeaterCtrl = Me.__BuildControlrptPrevCourse()
        ' The repeater sits between two whitespace literals. Its rows render where it is added
        ' inside the div.
        parser.AddParsedSubObject(repeaterCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                         "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Content template of UpdatePanel1: a heading span, the date span from
    ''' __BuildControlspanPrevDate, and the prevdetail div, in that order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control188(ByVal __ctrl As Control)
        Dim prevDateSpan, prevDetailDiv As HtmlGenericControl
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' The heading text is static markup, so it renders whatever data the repeater binds.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   <span class=""BoxView"" style=""float: left;"">Previous Course Details</span>" & vbCrLf & "                        "))
        prevDateSpan = Me.__BuildControlspanPrevDate()
        parser.AddParsedSubObject(prevDateSpan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
        prevDetailDiv = Me.__BuildControlprevdetail()
        parser.AddParsedSubObject(prevDetailDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      " & vbCrLf & "                    "))
    End Sub

    ''' <summary>
    ''' Builds the update panel around the previous-course section and keeps it in UpdatePanel1 so
    ''' code-behind can call its Update method.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim ctrl As UpdatePanel = New UpdatePanel()
        Me.UpdatePanel1 = ctrl
        ' The content is built from __BuildControl__control188 when the panel instantiates its
        ' template.
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control188))
        ctrl.ID = "UpdatePanel1"
        ' In conditional mode the panel re-renders on an async postback only when one of its
        ' triggers or child controls causes it, or when Update is called, and not on every async
        ' postback on the page.
        ctrl.UpdateMode = UpdatePanelUpdateMode.Conditional
        Return ctrl
    End Function

    ''' <summary>
    ''' Client-side button for a new entry. Its text only shows the shortcut label and binds no key
    ''' here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnNew() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnNew = ctrl
        ' The type is set to button rather than submit, so clicking it does not post the form on
        ' its own.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnNew"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-right: 5px;width:100px; height:30px;")
        ctrl.Value = "New [Alt+N]"
        Return ctrl
    End Function

    ''' <summary>
    ''' Server button for saving, kept in btSave so the code-behind can attach its click handling.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtSave() As Button
        Dim ctrl As Button = New Button()
        Me.btSave = ctrl
        ' The skin is applied before the properties below are set, so the explicit CssClass, Text
        ' and style win over any theme values.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btSave"
        ctrl.CssClass = "NewButton"
        ctrl.Text = "Save [Alt+S]"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-right: 25px; height:30PX;width:100PX;")
        ' With submit behavior off, the button renders as type button and posts back through
        ' client script, so pressing Enter in a text box does not submit through it.
        ctrl.UseSubmitBehavior = False
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the page's form and appends every section in page order, including the pregnancy
    ''' count fields, occupations, diagnosis, update panels, remark and investigation blocks, and
    ''' the buttons.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPrevPregnancies() As HtmlForm
        Dim ctrl As HtmlForm = New HtmlForm()
        Me.PrevPregnancies = ctrl
        ctrl.ID = "PrevPregnancies"
        Dim scriptManagerCtrl As ScriptManager
        Dim stillbirthsText, wifeOccupationText, husbandOccupationText, husbandBGText As HtmlInputText
        Dim confirmationDiv As HtmlGenericControl
        Dim otherDiagnosisArea As HtmlTextArea
        Dim panel3, updPanel1Ctrl, panel2 As UpdatePanel
        Dim obstetricsRemarksDiv As HtmlGenericControl
        Dim progressCtrl As UpdateProgress
        Dim invgstDiv, usgDiv, therapeuticDiv As HtmlGenericControl
        Dim panel1 As UpdatePanel
        Dim newButton As HtmlInputButton
        Dim saveButton As Button
        Dim titleDiv As HtmlGenericControl
        Dim changedHidden As HtmlInputHidden
        Dim gravidaText, paraText, liveBirthText, abortionsText, ectopicText As HtmlInputText
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        ' The ScriptManager is added before the UpdateProgress and all the update panels because
        ' those controls look for it on the page when they initialize.
        scriptManagerCtrl = Me.__BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManagerCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        progressCtrl = Me.__BuildControlupdateProgress1()
        parser.AddParsedSubObject(progressCtrl)
        ' Long static markup stretches are taken from the page's string resource, which
        ' FrameworkInitialize registers before this runs.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32291, 260, True))
        titleDiv = Me.__BuildControldivTitle()
        parser.AddParsedSubObject(titleDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        changedHidden = Me.__BuildControlhdnChanged()
        parser.AddParsedSubObject(changedHidden)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32551, 420, True))
        gravidaText = Me.__BuildControltxtGravida()
        parser.AddParsedSubObject(gravidaText)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                       <td style=""width:3%;white-space:initial;"">" & vbCrLf & "                         Para" & vbCrLf & "                       </td>" & vbCrLf & "                        <td style=""width: 14%; font-weight: bold;"">" & vbCrLf & "                           "))
        paraText = Me.__BuildControltxtPara()
        parser.AddParsedSubObject(paraText)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        <td style=""width:3%;white-space:initial;"">" & vbCrLf & "                            Total live births" & vbCrLf & "                        </td>" & vbCrLf & "                        <td style=""width: 14%; font-weight: bold;"">" & vbCrLf & "                           "))
        liveBirthText = Me.__BuildControltxtlivebirth()
        parser.AddParsedSubObject(liveBirthText)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & vbCrLf & "                        <td style=""width:3%;white-space:initial;"">" & vbCrLf & "                          Total abortions" & vbCrLf & "                        </td>" & vbCrLf & "                        <td style=""width: 14%; font-weight: bold;"">" & vbCrLf & "                           "))
        abortionsText = Me.__BuildControltxttotabortions()
        parser.AddParsedSubObject(abortionsText)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        <td style=""width:3%;white-space:initial;"">" & vbCrLf & "                         Total ectopic" & vbCrLf & "                        </td>" & vbCrLf & "                        <td style=""width: 14%; font-weight: bold;"">" & vbCrLf & "                           "))
        ectopicText = Me.__BuildControltxtEctopic()
        parser.AddParsedSubObject(ectopicText)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & vbCrLf & "                        <td style=""width:3%;white-space:initial;"">" & vbCrLf & "                        Total stillbirths" & vbCrLf & vbCrLf & "                        </td>" & vbCrLf & "                        <td style=""width: 14%; font-weight: bold;"">" & vbCrLf & "                           "))
        stillbirthsText = Me.__BuildControltxtStillbirths()
        parser.AddParsedSubObject(stillbirthsText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32971, 320, True))
        wifeOccupationText = Me.__BuildControltxtwifeoccupation()
        parser.AddParsedSubObject(wifeOccupationText)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>Husband's Occupation</td>" & vbCrLf & "                    <td>"))
        husbandOccupationText = Me.__BuildControltxthusoccupation()
        parser.AddParsedSubObject(husbandOccupationText)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>Husband's Blood Group</td>" & vbCrLf & "                    <td>"))
        husbandBGText = Me.__BuildControltxtHusbandBG()
        parser.AddParsedSubObject(husbandBGText)
        ' This chunk closes the header table and opens the scrolling divallDetails container,
        ' whose closing tag comes in the form's final literal.
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "            <div id=""divallDetails"" style=""width:100%;overflow:auto;height:71vh;"">" & vbCrLf & "            <div style="""">" & vbCrLf & "                  "))
        confirmationDiv = Me.__BuildControldivconfirmation()
        parser.AddParsedSubObject(confirmationDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""SubText"">Diagnosis</div>" & vbCrLf & "             <div style=""margin-left:20px;"">"))
        otherDiagnosisArea = Me.__BuildControltxtOtherDiagnosis()
        parser.AddParsedSubObject(otherDiagnosisArea)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div></div>" & vbCrLf & "            <div class=""SubText"">All Previous Pregnancies(Including abortions,ectopic,molar preg.)</div>" & vbCrLf & "            <div class=""LGBorder LGShadow"">" & vbCrLf & "              "))
        panel3 = Me.__BuildControlUpdatePanel3()
        parser.AddParsedSubObject(panel3)
        parser.AddParsedSubObject(New LiteralControl("     " & vbCrLf & "            </div>" & vbCrLf & "            " & vbCrLf & "            <div id=""divAntCourse"" style=""overflow: hidden;"">" & vbCrLf & "            <div id=""divDetail"" style=""overflow: hidden;"">" & vbCrLf & "                "))
        updPanel1Ctrl = Me.__BuildControlupdPanel1()
        parser.AddParsedSubObject(updPanel1Ctrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "             <div class=""SubText"">Obstetrics Remarks</div>" & vbCrLf & "             <div class=""LGBorder LGShadow"">" & vbCrLf & "              "))
        panel2 = Me.__BuildControlUpdatePanel2()
        parser.AddParsedSubObject(panel2)
        parser.AddParsedSubObject(New LiteralControl("   " & vbCrLf & "            </div>" & vbCrLf & "            "))
        obstetricsRemarksDiv = Me.__BuildControldivObstetricsRemarks()
        parser.AddParsedSubObject(obstetricsRemarksDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            " & vbCrLf & "            "))
        invgstDiv = Me.__BuildControldivInvgst()
        parser.AddParsedSubObject(invgstDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""SubText"">USG</div>" & vbCrLf & "            "))
        usgDiv = Me.__BuildControldivUSG()
        parser.AddParsedSubObject(usgDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""SubText"">Therapeutic Diet</div>" & vbCrLf & "                "))
        therapeuticDiv = Me.__BuildControldivTherapeutic()
        parser.AddParsedSubObject(therapeuticDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""divPreviousDetail"" style=""height: 39%;width:100%;"" class=""clsLessdata"">" & vbCrLf & "                "))
        ' The previous-course panel goes inside the divPreviousDetail div that the preceding
        ' literal opens.
        panel1 = Me.__BuildControlUpdatePanel1()
        parser.AddParsedSubObject(panel1)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33291, 289, True))
        newButton = Me.__BuildControlbtnNew()
        parser.AddParsedSubObject(newButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      "))
        ' The save button goes after the new button, with a whitespace literal between them, so
        ' they render side by side in that order.
        saveButton = Me.__BuildControlbtSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "          " & vbCrLf & "                " & vbCrLf & vbCrLf & "          " & vbCrLf & "        </div>" & vbCrLf & "    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the whole document for the page instance: doctype and html open, head, body with the
    ''' form, then the closing tags.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As emr_antenatalcourse_aspx)
        ' Turned off before any child is built, so postback and callback values are not checked
        ' against the values the page registered for event validation.
        __ctrl.EnableEventValidation = False
        ' Runs before any control is created, so any culture it sets is in force when the
        ' CurrentCulture conversions run at bind time.
        Me.InitializeCulture()
        Dim headCtrl As HtmlHead
        Dim formCtrl As HtmlForm
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        headCtrl = Me.__BuildControl__control2()
        parser.AddParsedSubObject(headCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        formCtrl = Me.__BuildControlPrevPregnancies()
        parser.AddParsedSubObject(formCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Runs once per page instance before the lifecycle starts. It sets the string resource pointer
    ''' first, because the tree build reads resource-based literals from it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(emr_antenatalcourse_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        ' Registers the page's file dependencies so that a change to those files invalidates the
        ' compiled page.
        Me.AddWrappedFileDependencies(emr_antenatalcourse_aspx.__fileDependencies)
        ' Marks the request's form, query string and cookie collections for validation, so
        ' markup-like input raises HttpRequestValidationException when it is read.
        Me.Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns a fixed value so that it stays the same across requests and servers, and the page
    ''' framework includes it when validating view state.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1429949998
    End Function

    ''' <summary>
    ''' Passes straight to the base Page pipeline, which runs the control lifecycle on the tree
    ''' built above.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
