Option Explicit On


Namespace ASP
Partial Public Class emr_antenatalcourse_aspx
    Inherits Global.EMR_AntenatalCourse

    ''' <summary>
    ''' Builds the counseling text area and stores it in the txtCounseling field, so page code reads
    ''' and writes the box through that field and not through a lookup by ID. The data-templtype
    ''' value COUNCELLING is the only attribute that differs from the follow-up box apart from the
    ''' ID, so any selector or lookup keyed on it must use that exact spelling.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtCounseling() As Global.System.Web.UI.HtmlControls.HtmlTextArea
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTextArea = New Global.System.Web.UI.HtmlControls.HtmlTextArea()
        ' The field is assigned when this builder runs, which is when __BuildControldivTherapeutic
        ' adds the box to the panel, so the field refers to the same instance that gets rendered.
        Me.txtCounseling = ctrl
        ctrl.ID = "txtCounseling"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;height:50px; ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("data-templtype", "COUNCELLING")
        ' The 3000-character limit is written into the markup as an attribute for the browser to
        ' apply. The follow-up box carries the same limit, so change both together if the stored
        ' column size changes.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "3000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the follow-up text area and sets the txtFollowup field. It mirrors the counseling
    ''' builder except for the ID, the field and data-templtype FOLLOWUP, so style, class and length
    ''' changes belong in both builders.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFollowup() As Global.System.Web.UI.HtmlControls.HtmlTextArea
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTextArea = New Global.System.Web.UI.HtmlControls.HtmlTextArea()
        Me.txtFollowup = ctrl
        ctrl.ID = "txtFollowup"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;height:50px; ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("data-templtype", "FOLLOWUP")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "3000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the diet and advice panel as a bordered div holding one table. The first row has nine
    ''' diet check boxes, each followed by its label. Two more rows each hold a caption cell and a
    ''' text area spanning seven columns. The div also sets the divTherapeutic field, so page code
    ''' can reach the whole panel as one control.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivTherapeutic() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divTherapeutic = ctrl
        ctrl.ID = "divTherapeutic"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:100%;")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "LGBorder")
        ' The locals only carry each built control from its builder to AddParsedSubObject. The
        ' check boxes and text areas are reachable afterwards through the fields their own
        ' builders set.
        Dim normalDiet As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim counseling, followup As Global.System.Web.UI.HtmlControls.HtmlTextArea
        Dim antenatalDiet, postNatal, diabeticDiet, pcos, ironRich, lowSodium, lowCholestrol, highProtein As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        ' AddParsedSubObject appends children in call order, and the div renders them in that
        ' order. Each literal therefore closes the cell of the control before it and opens the
        ' cell for the next one. Reordering calls without editing the literals produces unbalanced
        ' td tags.
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        ' This opening literal starts the table and the first row and leaves the first cell open
        ' for chkNormalDiet.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" " & vbCrLf & "                <table style=""width:100%;"" class=""CommonTable"" cellspacing=""0"" cellpadding=""5"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td style=""width:15%;"">"))
        normalDiet = __BuildControlchkNormalDiet()
        parser.AddParsedSubObject(normalDiet)
        ' The label's for attribute is the literal text chkNormalDiet, so clicking the label
        ' toggles the box only while the box renders with exactly that client id. A naming
        ' container or ClientIDMode setting that prefixes the id would break the link for this
        ' label and the eight that follow.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("  <label for=""chkNormalDiet"">Normal Diet</label></td>" & vbCrLf & "                    <td style=""width:15%;"">"))
        antenatalDiet = __BuildControlchkANtenatalDiet()
        parser.AddParsedSubObject(antenatalDiet)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("  <label for=""chkANtenatalDiet"">Antenatal Diet</label></td>" & vbCrLf & "                        <td style=""width:15%;"">"))
        postNatal = __BuildControlchkPostNatal()
        parser.AddParsedSubObject(postNatal)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("  <label for=""chkPostNatal"">Post Natal Diet</label></td>" & vbCrLf & "                        <td style=""width:15%;"">"))
        diabeticDiet = __BuildControlchkDiabeticDiet()
        parser.AddParsedSubObject(diabeticDiet)
        ' From here on the label text is preceded by one space instead of two. HTML collapses the
        ' whitespace, so the labels render alike.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" <label for=""chkDiabeticDiet"">Diabetic Diet</label></td>" & vbCrLf & "                        <td style=""width:15%;"">"))
        pcos = __BuildControlchkPCOS()
        parser.AddParsedSubObject(pcos)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" <label for=""chkPCOS"">PCOS Diet</label></td>  " & vbCrLf & "                        <td style=""width:15%;"">"))
        ironRich = __BuildControlchkIronRich()
        parser.AddParsedSubObject(ironRich)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" <label for=""chkIronRich"">Iron Rich Diet</label></td>  " & vbCrLf & "                        <td style=""width:15%;"">"))
        lowSodium = __BuildControlchkLowSodium()
        parser.AddParsedSubObject(lowSodium)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" <label for=""chkLowSodium"">Low Sodium</label></td>" & vbCrLf & "                        <td style=""width:10%;"">"))
        ' The builder name and the ID use "chl" instead of "chk", and the label on the next line
        ' repeats that spelling in its for attribute. Renaming one without the other unlinks the
        ' label.
        lowCholestrol = __BuildControlchlLowCholestrol()
        parser.AddParsedSubObject(lowCholestrol)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" <label for=""chlLowCholestrol"">Low Cholestrol</label></td>                                            " & vbCrLf & "                        <td style=""width:10%;"">"))
        highProtein = __BuildControlchkHighProtein()
        parser.AddParsedSubObject(highProtein)
        ' Closes the last diet cell and the check-box row. It then opens the Counseling row: a
        ' caption cell followed by a cell with colspan 7, which the counseling box fills.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" <label for=""chkHighProtein"">High Protein Diet</label></td> " & vbCrLf & "                    </tr>" & vbCrLf & "                     <tr>" & vbCrLf & "                        <td>Counseling</td>" & vbCrLf & "                        <td colspan=""7"">"))
        counseling = __BuildControltxtCounseling()
        parser.AddParsedSubObject(counseling)
        ' Closes the counseling cell and row and opens the Review/Follow up row the same way, with
        ' a caption and a seven-column cell for txtFollowup.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                     <tr>" & vbCrLf & "                        <td>Review/Follow up</td>" & vbCrLf & "                        <td colspan=""7"">"))
        followup = __BuildControltxtFollowup()
        parser.AddParsedSubObject(followup)
        ' Closes the last row and the table. The div's own closing tag comes from
        ' HtmlGenericControl when it renders.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates an empty label element and stores it in lblPrevDate. It has no text or attributes of
    ''' its own, so it renders empty unless code sets its content through that field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblPrevDate() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("label")
        Me.lblPrevDate = ctrl
        ctrl.ID = "lblPrevDate"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds a floating BoxView span, stored in spanPrevDate, that reads "Started on" followed by
    ''' lblPrevDate. Setting the label's text completes the phrase, and hiding the span through its
    ''' field hides the prefix and the date together.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlspanPrevDate() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.spanPrevDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "BoxView")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "float: left;")
        ctrl.ID = "spanPrevDate"
        Dim prevDateLabel As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        ' The prefix comes before the label in call order, so the date renders after the words.
        ' The two trailing spaces collapse to one in the browser.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Started on  "))
        prevDateLabel = __BuildControllblPrevDate()
        parser.AddParsedSubObject(prevDateLabel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the G.A(D) column heading as a server th with the ID thGestAgeD. Because it has an ID
    ''' and is a server control, page code can find and change this heading, while plain literal
    ''' headings cannot be reached that way.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control190() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("th")
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;font-weight: bold;white-space:initial;")
        ' Align renders the align attribute alongside the inline style, so both the attribute and
        ' the style affect where the heading text sits.
        ctrl.Align = "left"
        ctrl.ID = "thGestAgeD"
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("G.A(D)" & vbCrLf & "                                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the Urine Sug/Pro heading with the ID thUrineSug. This is the only heading builder
    ''' here that also sets NoWrap.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control191() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("th")
        ctrl.TemplateControl = Me
        ctrl.ID = "thUrineSug"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 8%;font-weight: bold;white-space:initial;")
        ctrl.Align = "left"
        ' NoWrap adds the nowrap attribute. The inline style white-space:initial has higher CSS
        ' priority than that attribute, so the style decides how the text wraps.
        ctrl.NoWrap = True
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Urine Sug/Pro" & vbCrLf & "                                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the Liquor status heading with the ID thliquorstatus. The lower-case spelling of the
    ''' ID must be used in any lookup.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control192() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("th")
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 8%;font-weight: bold;white-space:initial;")
        ctrl.Align = "left"
        ctrl.ID = "thliquorstatus"
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Liquor status" & vbCrLf & "                                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the Odema ft. heading with the ID thOdema. It sits above the cells filled from
    ''' AC_ODEMAFT in the row templates.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control193() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("th")
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;font-weight: bold;white-space:initial;")
        ctrl.Align = "left"
        ctrl.ID = "thOdema"
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Odema ft." & vbCrLf & "                                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the Signature heading with the ID thSignature. Its text literal has no trailing
    ''' whitespace, unlike the first four heading builders.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control194() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("th")
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;font-weight: bold;white-space:initial;")
        ctrl.Align = "left"
        ctrl.ID = "thSignature"
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Signature"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the High Risk heading with the ID thHighRisk, the last server heading that
    ''' __BuildControl__control189 adds.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control195() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("th")
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;font-weight: bold;white-space:initial;")
        ctrl.Align = "left"
        ctrl.ID = "thHighRisk"
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("High Risk"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the control it is given with the column headings for the previous-course table.
    ''' Resource-based literals and plain literals are interleaved with the six server th cells. The
    ''' order of these calls is the left-to-right order of the headings, so it has to match the cell
    ''' order that the row builders below produce.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control189(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim gestAgeCell, urineSugCell, liquorStatusCell, odemaCell, signatureCell, highRiskCell As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        ' The resource-based literals supply the static heading markup between the server cells,
        ' read from the page's resource data by offset and length. Those arguments must stay in
        ' step with that data, so they cannot be edited independently here.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29996, 569, True))
        gestAgeCell = __BuildControl__control190()
        parser.AddParsedSubObject(gestAgeCell)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30565, 590, True))
        urineSugCell = __BuildControl__control191()
        parser.AddParsedSubObject(urineSugCell)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31155, 545, True))
        liquorStatusCell = __BuildControl__control192()
        parser.AddParsedSubObject(liquorStatusCell)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                             "))
        odemaCell = __BuildControl__control193()
        parser.AddParsedSubObject(odemaCell)
        ' The Return Visit heading is plain literal markup with no ID. Unlike its neighbours it is
        ' not a server control and cannot be found or hidden by ID.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            <th style='width: 8%;font-weight: bold;white-space:initial;' align=""left"">Return Visit</th>" & vbCrLf & "                                             "))
        signatureCell = __BuildControl__control194()
        parser.AddParsedSubObject(signatureCell)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))
        highRiskCell = __BuildControl__control195()
        parser.AddParsedSubObject(highRiskCell)
        ' A final resource-based literal follows High Risk and supplies the rest of the heading
        ' markup after the last server cell.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31700, 591, True))
    End Sub

    ''' <summary>
    ''' Starts each data row. Static string 0 opens the tr and the first cell, the single bound
    ''' string is the row number, and static string 1 leaves that cell open so the hidden key field
    ''' added next lands inside it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control197() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                <tr class=""TableData"">" & vbCrLf & "                                    <td style=""width:2%;white-space:initial;"">")
        ctrl.SetStaticString(1, vbCrLf & "                                      ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control197
        Return ctrl
    End Function

    Public Sub __DataBind__control197(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' ItemIndex is zero-based, so adding 1 numbers the rows 1, 2, 3 in the order the Repeater
        ' binds them. The number does not come from any column of the row data.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.ItemIndex + 1, Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the per-row hidden field holding the row's key. Each RepeaterItem is a naming
    ''' container, so the ID hidopnkey repeats on every row, and a row's value must be read by
    ''' looking it up inside that item.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control198() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidopnkey"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control198
        Return ctrl
    End Function

    Public Sub __DataBinding__control198(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Convert.ToString turns a DBNull key into an empty string, so a row without a key posts
        ' back "" rather than failing here.
        dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("OPN_KEY"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Static string 0 closes the first cell opened in __BuildControl__control197 and opens the
    ''' date cell. This literal must therefore come right after the hidden key field in the row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control199() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                   " & vbCrLf & "                                    <td style=""width:8%;white-space:initial;"">")
        ctrl.SetStaticString(1, "</td>" & vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control199
        Return ctrl
    End Function

    Public Sub __DataBind__control199(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The date is formatted with the request's current culture and then HTML-encoded, so the
        ' same stored date can render in different formats for different culture settings.
        target.SetDataBoundString(0, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("AC_DATE"), Global.System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    ''' <summary>
    ''' This literal has one bound string and no static text, so the encoded gestational age is the
    ''' entire content of the server cell built next.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control201() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(1, 1)
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control201
        Return ctrl
    End Function

    Public Sub __DataBind__control201(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("AC_GESTAGE"), Global.System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    ''' <summary>
    ''' Wraps the gestational age in a server td with the ID tdGestAgeD. That ID repeats on every
    ''' row without clashing because each RepeaterItem is a naming container.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control200() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        ctrl.TemplateControl = Me
        ctrl.ID = "tdGestAgeD"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:5%;white-space:initial;")
        Dim literal As Global.System.Web.UI.DataBoundLiteralControl = __BuildControl__control201()
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal)
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes three plain cells after the gestational age cell. Static strings 0 to 2 open them,
    ''' the bound strings fill them in order, and static string 3 closes the last one.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control202() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(4, 3)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                      <td style=""width:5%;white-space:initial;"">")
        ctrl.SetStaticString(1, "</td>" & vbCrLf & "                                     <td style=""width:5%;white-space:initial;"">")
        ctrl.SetStaticString(2, "</td>                                    " & vbCrLf & "                                    <td style=""width:5%;white-space:initial;"">")
        ctrl.SetStaticString(3, "</td>" & vbCrLf & "                                     ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control202
        Return ctrl
    End Function

    Public Sub __DataBind__control202(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("AC_GESTAGEU"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(1, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("AC_FUNDALHT"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        ' In this row the third slot is AC_BP, so blood pressure appears in the third of these
        ' cells. Moving a field to another slot moves it under a different heading.
        target.SetDataBoundString(2, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("AC_BP"), Global.System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control204() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(1, 1)
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control204
        Return ctrl
    End Function

    Public Sub __DataBind__control204(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("AC_URINESUG"), Global.System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    ''' <summary>
    ''' Wraps the urine sugar value in a server td with the ID tdUrineSug. Lookups for this row's
    ''' cell must use that ID.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control203() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        ctrl.TemplateControl = Me
        ctrl.ID = "tdUrineSug"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:8%;white-space:initial;")
        Dim literal As Global.System.Web.UI.DataBoundLiteralControl = __BuildControl__control204()
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal)
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes three more plain cells, filled in order with haemoglobin, presentation and foetal
    ''' heart. The fourth static string only closes the last cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control205() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(4, 3)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                     <td style=""width:5%;white-space:initial;"">")
        ctrl.SetStaticString(1, "</td>" & vbCrLf & "                                      <td style=""width:5%;white-space:initial;"">")
        ctrl.SetStaticString(2, "</td>" & vbCrLf & "                                       <td style=""width:5%;white-space:initial;"">")
        ctrl.SetStaticString(3, "</td>" & vbCrLf & "                                     ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control205
        Return ctrl
    End Function

    Public Sub __DataBind__control205(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Each value is formatted with the current culture and HTML-encoded, so a DBNull column
        ' renders as an empty cell instead of failing.
        target.SetDataBoundString(0, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("AC_HB"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(1, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("AC_PRESENTN"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(2, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("AC_FH"), Global.System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control207() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(1, 1)
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control207
        Return ctrl
    End Function

    Public Sub __DataBind__control207(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("ACC_LIQUORSTATE"), Global.System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    ''' <summary>
    ''' Wraps the liquor state in a server td with the ID tdliquorState. Its single-slot literal
    ''' comes from __BuildControl__control207, which reads ACC_LIQUORSTATE.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control206() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:5%;white-space:initial;")
        ctrl.ID = "tdliquorState"
        Dim literal As Global.System.Web.UI.DataBoundLiteralControl = __BuildControl__control207()
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control209() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(1, 1)
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control209
        Return ctrl
    End Function

    Public Sub __DataBind__control209(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("AC_ODEMAFT"), Global.System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    ''' <summary>
    ''' Wraps the oedema value from AC_ODEMAFT in a server td with the ID tdOdema, the same ID used
    ''' by the oedema cell in the other row template. Each is unique only within its own
    ''' RepeaterItem.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control208() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:5%;white-space:initial;")
        ctrl.ID = "tdOdema"
        Dim literal As Global.System.Web.UI.DataBoundLiteralControl = __BuildControl__control209()
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal)
        Return ctrl
    End Function
End Class
End Namespace
