' Builds part of the antenatal course page's control tree: a conditionally refreshed update panel
' holding two hidden flags and the rptPregDetail repeater, the repeater's footer row of inputs, a
' header row of table cells, and per-row data-bound fields. Each builder function creates one
' control, stores it in its page field where one is assigned, sets attributes and ID, and returns
' it, while each template method receives a container and appends literal markup and child
' controls in the order they will render. The repeater only holds delegates to its template
' methods, so those run later, once for each header, item or footer the repeater creates. The
' per-row hidden fields copy one column of the current data row into their Value when that row
' binds, so they work only inside a RepeaterItem.
Namespace ASP
Partial Public Class emr_antenatalcourse_aspx
    Inherits Global.EMR_AntenatalCourse

    ''' <summary>
    ''' Fills one footer instance of rptPregDetail with a table row of two hidden inputs, nine text
    ''' inputs and an image button, separated by literal markup. Each call adds fresh control
    ''' instances to the container it is given, and the order of AddParsedSubObject calls is the
    ''' render order, so moving a call moves that field into a different cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control31(ByVal __ctrl As System.Web.UI.Control)

        ' Children are appended through IParserAccessor, which every System.Web.UI.Control
        ' implements, so the cast cannot fail for a control container.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' Opens the footer row and its first cell; the closing tags come from later literals, so
        ' the HTML only stays balanced if these strings are edited together.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td>"))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl2 = Me.__BuildControl__control32()
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl3 = Me.__BuildControl__control33()
        __parser.AddParsedSubObject(__ctrl3)

        ' Each literal like this closes the previous cell and opens the next, so every input below
        ' sits in its own td.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl4 = Me.__BuildControl__control34()
        __parser.AddParsedSubObject(__ctrl4)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl5 = Me.__BuildControl__control35()
        __parser.AddParsedSubObject(__ctrl5)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))

        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl6 = Me.__BuildControl__control36()
        __parser.AddParsedSubObject(__ctrl6)

        ' This cell is fixed at 10% width, while its neighbours take whatever width the table
        ' leaves them.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width:10%"">" & vbCrLf & "                                        "))

        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl7 = Me.__BuildControl__control37()
        __parser.AddParsedSubObject(__ctrl7)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>  " & vbCrLf & "                                        "))

        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl8 = Me.__BuildControl__control38()
        __parser.AddParsedSubObject(__ctrl8)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))

        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl9 = Me.__BuildControl__control39()
        __parser.AddParsedSubObject(__ctrl9)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))

        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl10 = Me.__BuildControl__control40()
        __parser.AddParsedSubObject(__ctrl10)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))

        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl11 = Me.__BuildControl__control41()
        __parser.AddParsedSubObject(__ctrl11)

        ' The widest footer cell, fixed at 20%, holds the input returned by
        ' __BuildControl__control42.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width:20%"">" & vbCrLf & "                                        "))

        Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl12 = Me.__BuildControl__control42()
        __parser.AddParsedSubObject(__ctrl12)

        ' The image button's cell is fixed at 20px. An ImageButton raises a Command event when
        ' clicked, and inside a repeater item that event bubbles up as rptPregDetail's
        ' ItemCommand, which the update panel's trigger listens for.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width:20px"">" & vbCrLf & vbCrLf & "                                        "))

        Dim __ctrl13 As System.Web.UI.WebControls.ImageButton
        __ctrl13 = Me.__BuildControl__control43()
        __parser.AddParsedSubObject(__ctrl13)

        ' Closes the footer with a block of static markup read from the page's string resource
        ' rather than an inline literal; the two numbers give that block's offset and size in the
        ' resource, so altering them would emit the wrong markup.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20531, 505, True))

    End Sub

    ''' <summary>
    ''' Creates rptPregDetail and wires its three templates by delegate; no template code runs here,
    ''' only when the repeater creates its items during DataBind or when it rebuilds them from view
    ''' state on postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptPregDetail() As System.Web.UI.WebControls.Repeater

        Dim __ctrl As System.Web.UI.WebControls.Repeater

        __ctrl = New System.Web.UI.WebControls.Repeater

        ' The page field is set only when this builder runs, and it is called from UpdatePanel3's
        ' content template, so the field stays Nothing until that template has been instantiated.
        Me.rptPregDetail = __ctrl
        __ctrl.TemplateControl = Me
        ' Header rows come from __BuildControl__control12, each data row (normal or alternating)
        ' from __BuildControl__control13, and the footer from __BuildControl__control31 above.
        __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control12))
        __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control13))
        __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control31))
        ' The async trigger further down finds the repeater by this ID string, not by the field,
        ' so renaming the ID means changing the trigger's ControlID as well.
        __ctrl.ID = "rptPregDetail"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Content of UpdatePanel3: the hidNewflag and hdnPregMode hidden fields followed by
    ''' rptPregDetail, so all three are re-rendered together whenever the panel refreshes and their
    ''' posted values travel with each partial postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                      " & vbCrLf & "                           "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl2 = Me.__BuildControlhidNewflag()
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl3 = Me.__BuildControlhdnPregMode()
        __parser.AddParsedSubObject(__ctrl3)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))

        ' The repeater is added after the two hidden fields, so they render before its table in
        ' the panel's output.
        Dim __ctrl4 As System.Web.UI.WebControls.Repeater
        __ctrl4 = Me.__BuildControlrptPregDetail()
        __parser.AddParsedSubObject(__ctrl4)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                     "))

    End Sub

    ''' <summary>
    ''' Creates UpdatePanel3 with __BuildControl__control11 as its content. Conditional mode means
    ''' that during an asynchronous postback the panel re-renders only when one of its triggers
    ''' fires, one of its child controls posts back, or page code calls Update(), rather than on
    ''' every partial postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel3() As System.Web.UI.UpdatePanel

        Dim __ctrl As System.Web.UI.UpdatePanel

        __ctrl = New System.Web.UI.UpdatePanel

        Me.UpdatePanel3 = __ctrl
        ' The content is a template, so its controls (including rptPregDetail) are created when
        ' the panel instantiates the template, not at this assignment.
        __ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
        __ctrl.ID = "UpdatePanel3"
        __ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional
        ' Fills the panel's trigger collection before the panel is returned and added to the page,
        ' so the trigger is in place when the page initialises the panel.
        Me.__BuildControl__control44(__ctrl.Triggers)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Defines an asynchronous postback trigger on rptPregDetail's ItemCommand, so any command
    ''' raised from a repeater row, header or footer refreshes this panel through a partial postback
    ''' instead of a full page load. ControlID is resolved by ID at run time and EventName must name
    ''' an event the repeater actually exposes, otherwise the trigger throws when it is initialised.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As System.Web.UI.AsyncPostBackTrigger

        Dim __ctrl As System.Web.UI.AsyncPostBackTrigger

        __ctrl = New System.Web.UI.AsyncPostBackTrigger

        __ctrl.ControlID = "rptPregDetail"
        __ctrl.EventName = "ItemCommand"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Adds the single ItemCommand trigger to the collection passed in by the UpdatePanel3 builder.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control44(ByVal __ctrl As System.Web.UI.UpdatePanelTriggerCollection)

        Dim __ctrl2 As System.Web.UI.AsyncPostBackTrigger
        __ctrl2 = Me.__BuildControl__control45()
        __ctrl.Add(__ctrl2)

    End Sub

    ''' <summary>
    ''' Creates the page-level hidMode hidden input and stores it in its field. The type attribute
    ''' is set explicitly on the tag, and the ID becomes the posted form field's name within its
    ''' naming container, so on postback the submitted value is loaded back into Value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidMode() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hidMode = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidMode"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Same pattern for hidOPNKey: because HtmlInputHidden takes part in postback data loading,
    ''' whatever the browser submits under this ID replaces Value before page events run.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidOPNKey() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hidOPNKey = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidOPNKey"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Same pattern for hidStartOPNKey, a separate field from hidOPNKey with its own posted value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidStartOPNKey() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hidStartOPNKey = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidStartOPNKey"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds hdnMode, a different control from hidMode above; the two IDs differ only in their
    ''' prefix, so code reading one will not see values written to the other.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnMode() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnMode = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnMode"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Header cell for the G.A (D) column, built as a server-side th so it can be reached by the ID
    ''' thGestAgeD; this builder stores it in no page field, so code has to look it up through its
    ''' container. Its inline text-align:center overrides the align attribute in browsers, since
    ''' inline CSS wins over presentational attributes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsLessdata")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;font-weight: bold;white-space:initial;text-align:center;")
        __ctrl.Align = "left"
        __ctrl.ID = "thGestAgeD"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' The br inside the literal splits the heading over two lines.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("G.A<br />(D)"))

        Return __ctrl

    End Function

    ''' <summary>
    ''' Oedema column heading cell thOdema; unlike the other server-side heading cells it carries no
    ''' clsLessdata class, so any styling or script keyed to that class skips this column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 4%;font-weight: bold;white-space:initial;")
        __ctrl.Align = "left"
        __ctrl.ID = "thOdema"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Odema<br />ft." & vbCrLf & "                                            "))

        Return __ctrl

    End Function

    ''' <summary>
    ''' thUrineSug sets NoWrap, which renders a nowrap attribute, while its inline style says
    ''' white-space:initial; browsers apply the inline style over the attribute.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")

        __ctrl.TemplateControl = Me
        __ctrl.ID = "thUrineSug"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 3%;font-weight: bold;white-space:initial;")
        __ctrl.Align = "left"
        __ctrl.NoWrap = True

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Urine Sug/Pro" & vbCrLf & "                                            "))

        Return __ctrl

    End Function

    ''' <summary>
    ''' Liquor status heading cell, with the clsLessdata class and an 8% width.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsLessdata")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 8%;font-weight: bold;white-space:initial;")
        __ctrl.Align = "left"
        __ctrl.ID = "thliquorstatus"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Liquor status" & vbCrLf & "                                            "))

        Return __ctrl

    End Function

    ''' <summary>
    ''' Signature heading cell, reachable from code by the ID thSignature.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsLessdata")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 3%;font-weight: bold;white-space:initial;")
        __ctrl.Align = "left"
        __ctrl.ID = "thSignature"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Signature"))

        Return __ctrl

    End Function

    ''' <summary>
    ''' High Risk heading cell; the class attribute is set after the ID, but attribute order does
    ''' not affect the rendered result.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 3%;font-weight: bold;white-space:initial;")
        __ctrl.Align = "left"
        __ctrl.ID = "thHighRisk"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsLessdata")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' The run of spaces in the literal collapses to a single space when rendered, because HTML
        ' folds consecutive whitespace.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("High    Risk"))

        Return __ctrl

    End Function

    ''' <summary>
    ''' Template body for a header row: static markup from the page resource interleaved with six
    ''' server-side th cells (thGestAgeD, thOdema, thUrineSug, thliquorstatus, thSignature,
    ''' thHighRisk) and some plain literal th cells. Only the six server-side cells can be shown,
    ''' hidden or restyled from code; headings such as Presentation and Return Visit are plain text
    ''' and cannot.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control47(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' The largest static part of the heading row is held in the page resource, read at run
        ' time by offset and size rather than stored inline.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21036, 1212, True))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl2 = Me.__BuildControl__control48()
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22248, 571, True))

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl3 = Me.__BuildControl__control49()
        __parser.AddParsedSubObject(__ctrl3)

        ' Presentation is a literal th with nowrap, so it has no server-side counterpart to
        ' toggle.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            <th style='width: 8%;font-weight: bold;white-space:initial;' align=""left"" nowrap>Presentation" & vbCrLf & "                                            </th>" & vbCrLf & "                                               "))

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl4 = Me.__BuildControl__control50()
        __parser.AddParsedSubObject(__ctrl4)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22819, 294, True))

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl5 = Me.__BuildControl__control51()
        __parser.AddParsedSubObject(__ctrl5)

        ' Return Visit is likewise a literal heading, although it shares the clsLessdata class
        ' with the server-side cells.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                             " & vbCrLf & "                                            <th  class=""clsLessdata"" style='width: 8%;font-weight: bold;white-space:initial;' align=""left"">Return Visit</th>" & vbCrLf & "                                             "))

        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl6 = Me.__BuildControl__control52()
        __parser.AddParsedSubObject(__ctrl6)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))

        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl7 = Me.__BuildControl__control53()
        __parser.AddParsedSubObject(__ctrl7)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23113, 647, True))

    End Sub

    ''' <summary>
    ''' Builds the opening of a data row with a running row number. DataBoundLiteralControl(2, 1)
    ''' holds two static strings and one bound slot, rendered as static 0, bound 0, static 1, so the
    ''' number lands between the opening of the first td and the whitespace that follows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me

        __ctrl.SetStaticString(0, vbCrLf & "                                <tr class=""TableData"">" & vbCrLf & "                                    <td style='width: 2%;white-space:initial;'>")
        __ctrl.SetStaticString(1, vbCrLf & "                                       " & vbCrLf & "                                        ")
        ' The bound slot stays empty until DataBinding fires for this row; a row recreated from
        ' view state without rebinding keeps the text saved from the earlier bind.
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf __DataBind__control55)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Writes a one-based row number: ItemIndex counts from 0 across normal and alternating items,
    ''' so the third row (ItemIndex 2) shows "3". Casting BindingContainer to RepeaterItem throws
    ''' InvalidCastException if this control is ever placed outside a Repeater template.
    ''' </summary>
    Public Sub __DataBind__control55(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.SetDataBoundString(0, System.Convert.ToString((Container.ItemIndex + 1), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Per-row hidden field hidDate, filled from AC_DATE when its row binds. Each row gets its own
    ''' instance, and because RepeaterItem is a naming container, the same ID in every row renders
    ''' with a distinct client ID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidDate"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control56)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Container.DataItem is late-bound and indexed by column name, so the bound row must expose an
    ''' AC_DATE column. Convert.ToString turns Nothing or DBNull into an empty string and formats a
    ''' date with the server's current culture, so the stored text changes with that culture.
    ''' </summary>
    Public Sub __DataBinding__control56(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("AC_DATE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Per-row hidden field hidGestAgeD, filled from the AC_GESTAGE column at bind time.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidGestAgeD"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control57)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Reads AC_GESTAGE for this row; a missing value yields an empty string rather than an
    ''' exception, since Convert.ToString maps DBNull to String.Empty.
    ''' </summary>
    Public Sub __DataBinding__control57(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("AC_GESTAGE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Per-row hidden field hidGestAgeU; note it binds the AC_GESTAGEU column, not AC_GESTAGE.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidGestAgeU"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control58)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Copies AC_GESTAGEU into the hidden value; nothing here validates the value, so whatever the
    ''' row holds is rendered as text.
    ''' </summary>
    Public Sub __DataBinding__control58(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("AC_GESTAGEU"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Per-row hidden field hidfundalht, filled from AC_FUNDALHT.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidfundalht"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control59)

        Return __ctrl

    End Function

    ''' <summary>
    ''' If AC_FUNDALHT holds a number, the current culture decides its decimal separator, so 32.5
    ''' becomes "32,5" under a comma-decimal culture, and code that parses this value back must use
    ''' the same culture.
    ''' </summary>
    Public Sub __DataBinding__control59(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("AC_FUNDALHT"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Per-row hidden field hidBP, filled from the AC_BP column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidBP"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control60)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Copies AC_BP for the current row; like the other handlers it only sets Value during data
    ''' binding, so on a postback without rebinding the value comes from the posted form instead.
    ''' </summary>
    Public Sub __DataBinding__control60(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("AC_BP"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Per-row hidden field hidUrineSugar, filled from AC_URINESUG.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control61() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidUrineSugar"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control61)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Copies AC_URINESUG for the current row; DBNull or Nothing becomes an empty string.
    ''' </summary>
    Public Sub __DataBinding__control61(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("AC_URINESUG"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Per-row hidden field hidHB, filled from the AC_HB column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control62() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidHB"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control62)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Copies AC_HB for the current row, formatted with the current culture if the column is
    ''' numeric.
    ''' </summary>
    Public Sub __DataBinding__control62(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("AC_HB"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Per-row hidden field hidPresentation, filled from AC_PRESENTN.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control63() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidPresentation"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control63)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Copies AC_PRESENTN for the current row; the hidden field's ID and the column name are
    ''' spelled differently, so search by both when tracing this value.
    ''' </summary>
    Public Sub __DataBinding__control63(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("AC_PRESENTN"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Per-row hidden field hidFHS, filled from the AC_FH column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control64() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidFHS"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control64)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Copies AC_FH; the field ID ends in FHS while the column is AC_FH.
    ''' </summary>
    Public Sub __DataBinding__control64(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Container.DataItem("AC_FH"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Last per-row hidden field, hidLiquorStatus, created with its own ID and wired to a
    ''' DataBinding handler in the same way as the fields above.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidLiquorStatus"
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control65)

        Return __ctrl

    End Function

End Class
End Namespace
