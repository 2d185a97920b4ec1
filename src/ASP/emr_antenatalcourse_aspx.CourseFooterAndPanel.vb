' Builds, in code, the footer row of the rptCourseDetail repeater and the partial-update panel
' around it, plus some item-template pieces. Most small builder methods return one control: a list
' item, a dropdown, a text input, a textarea, an image button, or a server-side td wrapping one
' input. The footer template method calls them in page order and interleaves literal markup, so
' call order is render order. The repeater builder hooks up header, item and footer template
' methods, and the panel's content template adds four hidden fields followed by that repeater. An
' AsyncPostBackTrigger on the repeater's ItemCommand makes commands such as the footer's AddRow
' refresh the Conditional panel asynchronously, and data-binding handlers fill in a 1-based row
' number and the ORN_SLNO value.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    Partial Public Class emr_antenatalcourse_aspx
        Inherits Global.EMR_AntenatalCourse

        ''' <summary>
        ''' Wraps the footer's tdfooterOdema input in a server-side td, so the cell has its own ID
        ''' and page code can find or restyle it as a whole. The three AddParsedSubObject calls
        ''' append to the cell's Controls in order, and that order is the render order inside the
        ''' cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control109() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            ' TemplateControl ties the cell to this page, so anything that resolves relative paths
            ' or resources for it does so against this page.
            cell.TemplateControl = Me
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 4%;")
            cell.ID = "tdfooterOdema"
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            ' These literals hold only a line break and spaces; they keep the rendered HTML
            ' indented like the page markup and carry no behaviour.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            input = __BuildControl__control110()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        ''' <summary>
        ''' Leading blank entry for ddlPresentation. Value is empty and Text is never set, so the
        ''' option shows as empty text. A DropDownList with nothing selected renders its first item
        ''' as selected, so a fresh footer row starts with no presentation chosen.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control113() As ListItem
            Dim item As New ListItem()
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' One of the fixed presentation options. Value and Text are identical, so SelectedValue
        ''' and SelectedItem.Text both yield the same uppercase string, e.g. "CEPHALIC".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control114() As ListItem
            Dim item As New ListItem()
            item.Value = "CEPHALIC"
            item.Text = "CEPHALIC"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control115() As ListItem
            Dim item As New ListItem()
            item.Value = "VERTEX"
            item.Text = "VERTEX"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control116() As ListItem
            Dim item As New ListItem()
            item.Value = "BREECH"
            item.Text = "BREECH"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control117() As ListItem
            Dim item As New ListItem()
            item.Value = "OBLIQUE"
            item.Text = "OBLIQUE"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control118() As ListItem
            Dim item As New ListItem()
            item.Value = "TRANSVERSE"
            item.Text = "TRANSVERSE"
            Return item
        End Function

        ''' <summary>
        ''' Fills ddlPresentation in a fixed order: blank, CEPHALIC, VERTEX, BREECH, OBLIQUE,
        ''' TRANSVERSE. The blank is index 0 and TRANSVERSE is index 5, so any code that selects by
        ''' index depends on this order. Adding the same value twice would simply give duplicate
        ''' options without an error.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control112(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = __BuildControl__control113()
            __ctrl.Add(item1)
            Dim item2 As ListItem = __BuildControl__control114()
            __ctrl.Add(item2)
            Dim item3 As ListItem = __BuildControl__control115()
            __ctrl.Add(item3)
            Dim item4 As ListItem = __BuildControl__control116()
            __ctrl.Add(item4)
            Dim item5 As ListItem = __BuildControl__control117()
            __ctrl.Add(item5)
            Dim item6 As ListItem = __BuildControl__control118()
            __ctrl.Add(item6)
        End Sub

        ''' <summary>
        ''' Presentation dropdown for the footer row. ApplyStyleSheetSkin runs before ID, Width and
        ''' class are set, so those explicit values override any skin values. Width renders as 90%
        ''' of the containing cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control111() As DropDownList
            Dim dropDown As New DropDownList()
            dropDown.TemplateControl = Me
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "ddlPresentation"
            dropDown.Width = New Unit(90.0R, UnitType.Percentage)
            CType(dropDown, IAttributeAccessor).SetAttribute("class", "clsclear")
            ' Items are added last; none is marked Selected, which leaves the blank first entry as
            ' the displayed choice.
            __BuildControl__control112(dropDown.Items)
            Return dropDown
        End Function

        ''' <summary>
        ''' "NIL" is the first of the five urine-sugar grades. Because this list has no blank entry,
        ''' NIL is the value shown as selected on a new footer row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control122() As ListItem
            Dim item As New ListItem()
            item.Value = "NIL"
            item.Text = "NIL"
            Return item
        End Function

        ''' <summary>
        ''' Grades are plus-sign strings used as both value and text, so "+" through "++++" pass
        ''' through SelectedValue unchanged.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control123() As ListItem
            Dim item As New ListItem()
            item.Value = "+"
            item.Text = "+"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control124() As ListItem
            Dim item As New ListItem()
            item.Value = "++"
            item.Text = "++"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control125() As ListItem
            Dim item As New ListItem()
            item.Value = "+++"
            item.Text = "+++"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control126() As ListItem
            Dim item As New ListItem()
            item.Value = "++++"
            item.Text = "++++"
            Return item
        End Function

        ''' <summary>
        ''' Adds NIL, +, ++, +++, ++++ in rising order, so index 0 is NIL and index 4 is "++++".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control121(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = __BuildControl__control122()
            __ctrl.Add(item1)
            Dim item2 As ListItem = __BuildControl__control123()
            __ctrl.Add(item2)
            Dim item3 As ListItem = __BuildControl__control124()
            __ctrl.Add(item3)
            Dim item4 As ListItem = __BuildControl__control125()
            __ctrl.Add(item4)
            Dim item5 As ListItem = __BuildControl__control126()
            __ctrl.Add(item5)
        End Sub

        ''' <summary>
        ''' Urine-sugar dropdown. Like the presentation list, its skin is applied before the
        ''' explicit ID, width and class, but it fills 100% of its cell rather than 90%.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control120() As DropDownList
            Dim dropDown As New DropDownList()
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "ddlFooterUrineSugar"
            dropDown.Width = New Unit(100.0R, UnitType.Percentage)
            CType(dropDown, IAttributeAccessor).SetAttribute("class", "clsclear")
            __BuildControl__control121(dropDown.Items)
            Return dropDown
        End Function

        ''' <summary>
        ''' Server-side td "tdUrineSug", 3% wide, holding ddlFooterUrineSugar between indentation
        ''' literals; its server ID lets page code address the whole column cell in the footer.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control119() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 3%;")
            cell.ID = "tdUrineSug"
            Dim dropDown As DropDownList
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            dropDown = __BuildControl__control120()
            parser.AddParsedSubObject(dropDown)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        ''' <summary>
        ''' Free-text Hb entry for the footer. MaxLength 10 is rendered as a maxlength attribute, so
        ''' the browser stops input at 10 characters; the control does not shorten values that
        ''' arrive by other means.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control127() As HtmlInputText
            Dim input As New HtmlInputText()
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtfooterHb"
            CType(input, IAttributeAccessor).SetAttribute("style", "width:  80%;")
            CType(input, IAttributeAccessor).SetAttribute("class", "clsclear")
            input.MaxLength = 10
            Return input
        End Function

        ''' <summary>
        ''' Liquor-status text box, capped at 10 characters in the browser like the other short
        ''' footer inputs; the next builder places it inside tdfooterLiqstatus.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control129() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtfooterLiquorstatus"
            CType(input, IAttributeAccessor).SetAttribute("style", "width:  80%;")
            CType(input, IAttributeAccessor).SetAttribute("class", "clsclear")
            input.MaxLength = 10
            Return input
        End Function

        ''' <summary>
        ''' Builds td "tdfooterLiqstatus" with class "clsLessdata" as well as an 8% width. The same
        ''' class is on the signature and high-risk server cells and on the Hb and return-visit
        ''' cells written as plain markup, so any style or script that selects on it acts on all
        ''' five together.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control128() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 8%;")
            CType(cell, IAttributeAccessor).SetAttribute("class", "clsLessdata")
            cell.ID = "tdfooterLiqstatus"
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            input = __BuildControl__control129()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        ''' <summary>
        ''' Return-visit date box. Its class list adds "datepick" and "Mandatory" to the shared
        ''' "clsclear", so styles or scripts selecting on those names pick it up. Unlike the other
        ''' footer text inputs it sets no MaxLength.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control130() As HtmlInputText
            Dim input As New HtmlInputText()
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtFooterReturnVisit"
            CType(input, IAttributeAccessor).SetAttribute("style", "width:  80%;")
            CType(input, IAttributeAccessor).SetAttribute("class", "datepick clsclear Mandatory")
            Return input
        End Function

        ''' <summary>
        ''' Signature text box, with the same 10-character browser cap and 80% width as the other
        ''' short footer inputs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control132() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtfooterSignature"
            CType(input, IAttributeAccessor).SetAttribute("style", "width:  80%;")
            CType(input, IAttributeAccessor).SetAttribute("class", "clsclear")
            input.MaxLength = 10
            Return input
        End Function

        ''' <summary>
        ''' Server td "tdfooterSignature", 3% wide with class clsLessdata, wrapping
        ''' txtfooterSignature between indentation literals.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control131() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 3%;")
            CType(cell, IAttributeAccessor).SetAttribute("class", "clsLessdata")
            cell.ID = "tdfooterSignature"
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            input = __BuildControl__control132()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        ''' <summary>
        ''' High-risk text box, again capped at 10 characters and 80% wide.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control134() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtFooterHighrisk"
            CType(input, IAttributeAccessor).SetAttribute("style", "width:  80%;")
            CType(input, IAttributeAccessor).SetAttribute("class", "clsclear")
            input.MaxLength = 10
            Return input
        End Function

        ''' <summary>
        ''' Server td "tdfooterHighRisks". Here the ID is set before the class attribute, unlike the
        ''' liquor-status and signature cells, but attribute order makes no difference to how the
        ''' cell behaves.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control133() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 3%;")
            cell.ID = "tdfooterHighRisks"
            CType(cell, IAttributeAccessor).SetAttribute("class", "clsLessdata")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            input = __BuildControl__control134()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        ''' <summary>
        ''' Comments box for the footer row. Rows 5 and the 100px style set its height. HtmlTextArea
        ''' has no length property, so the 3000 limit is a raw maxlength attribute that only the
        ''' browser applies. data-templtype "SPCOMMENTS" and the long class list are plain
        ''' attributes left for styles and scripts to read.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control135() As HtmlTextArea
            Dim textArea As New HtmlTextArea()
            textArea.TemplateControl = Me
            textArea.ID = "txtFooterComments"
            CType(textArea, IAttributeAccessor).SetAttribute("style", "width: 90%;height:100px; ")
            CType(textArea, IAttributeAccessor).SetAttribute("class", "clsclear clasAntComments clstextarea Dictionary EnableTemplate EMRTemplate")
            CType(textArea, IAttributeAccessor).SetAttribute("data-templtype", "SPCOMMENTS")
            textArea.Rows = 5
            CType(textArea, IAttributeAccessor).SetAttribute("maxlength", "3000")
            Return textArea
        End Function

        ''' <summary>
        ''' Add button for the footer row. Because it sits in the repeater's footer item, a click
        ''' bubbles up as rptCourseDetail's ItemCommand with CommandName "AddRow". The update
        ''' panel's trigger on that event then turns the postback into an async refresh. The
        ''' relative ImageUrl resolves against the template control set just above, and applying the
        ''' skin first lets the explicit values win.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control136() As ImageButton
            Dim button As New ImageButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ImageUrl = "../Img/OK.png"
            CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
            button.CommandName = "AddRow"
            button.CssClass = "NewButton"
            button.ID = "imgAdd"
            button.ToolTip = "Add Item"
            Return button
        End Function

        ''' <summary>
        ''' Footer template of rptCourseDetail, run when the repeater creates its footer item. It
        ''' appends controls and markup strings to the footer container strictly in page order: each
        ''' literal closes the previous td and opens the next, so moving any call breaks the table.
        ''' The controls live inside the footer item's naming container, so server code must look
        ''' them up from that item, not from the page.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control97(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Opens the footer's table row and its first 2%-wide cell, which holds the two hidden
            ' inputs added next.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <tr class=""TableData"">" & vbCrLf & "                                    <td style='width: 2%;'>"))
            Dim hidden1 As HtmlInputHidden = __BuildControl__control98()
            parser.AddParsedSubObject(hidden1)
            Dim hidden2 As HtmlInputHidden = __BuildControl__control99()
            parser.AddParsedSubObject(hidden2)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    <td style='width: 5%;'>" & vbCrLf & "                                        "))
            Dim input1 As HtmlInputText = __BuildControl__control100()
            parser.AddParsedSubObject(input1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style='width: 4%;'>" & vbCrLf & "                                        "))
            Dim input2 As HtmlInputText = __BuildControl__control101()
            parser.AddParsedSubObject(input2)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style='width: 5%;text-align:right;'>" & vbCrLf & "                                        "))
            Dim input3 As HtmlInputText = __BuildControl__control102()
            parser.AddParsedSubObject(input3)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                     <td style='width: 10%;'>                                       " & vbCrLf & "                                        "))
            Dim textArea1 As HtmlTextArea = __BuildControl__control103()
            parser.AddParsedSubObject(textArea1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    "))
            Dim cell1 As HtmlTableCell = __BuildControl__control104()
            parser.AddParsedSubObject(cell1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                      <td style='width: 5%;'>" & vbCrLf & "                                        "))
            Dim input4 As HtmlInputText = __BuildControl__control106()
            parser.AddParsedSubObject(input4)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style='width: 10%;'>" & vbCrLf & "                                     " & vbCrLf & "                                        "))
            Dim input5 As HtmlInputText = __BuildControl__control107()
            parser.AddParsedSubObject(input5)
            ' The markup between the two inputs of this cell comes from the page's stored resource
            ' block rather than an inline string; the next input renders directly after it.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23760, 2765, True))
            Dim input6 As HtmlInputText = __BuildControl__control108()
            parser.AddParsedSubObject(input6)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                     "))
            ' Server-side cells such as tdfooterOdema are added as whole controls, so the literals
            ' around them supply no td tags for them. The preceding literal ends after a closing
            ' tag, and the next one opens a new td.
            Dim cell2 As HtmlTableCell = __BuildControl__control109()
            parser.AddParsedSubObject(cell2)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <td style='width: 8%;'>" & vbCrLf & "                                          "))
            Dim dropDown As DropDownList = __BuildControl__control111()
            parser.AddParsedSubObject(dropDown)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                      " & vbCrLf & "                                    </td>" & vbCrLf & "                                      "))
            Dim cell3 As HtmlTableCell = __BuildControl__control119()
            parser.AddParsedSubObject(cell3)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                     <td style='width: 3%;' class=""clsLessdata"">" & vbCrLf & "                                        "))
            Dim input7 As HtmlInputText = __BuildControl__control127()
            parser.AddParsedSubObject(input7)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    " & vbCrLf & "                                     " & vbCrLf & "                                    "))
            Dim cell4 As HtmlTableCell = __BuildControl__control128()
            parser.AddParsedSubObject(cell4)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    " & vbCrLf & "                                       <td style='width: 8%;' class=""clsLessdata"" >" & vbCrLf & "                                        "))
            Dim input8 As HtmlInputText = __BuildControl__control130()
            parser.AddParsedSubObject(input8)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                      "))
            Dim cell5 As HtmlTableCell = __BuildControl__control131()
            parser.AddParsedSubObject(cell5)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim cell6 As HtmlTableCell = __BuildControl__control133()
            parser.AddParsedSubObject(cell6)
            ' Another resource-based markup block is placed between the high-risk cell and the
            ' comments textarea.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26525, 256, True))
            Dim textArea2 As HtmlTextArea = __BuildControl__control135()
            parser.AddParsedSubObject(textArea2)
            ' The last cell is 1% wide, right-aligned and nowrap, so the add button stays on one
            ' line at the end of the row.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style='width: 1%;' align=""right"" nowrap>" & vbCrLf & vbCrLf & "                                        "))
            Dim button As ImageButton = __BuildControl__control136()
            parser.AddParsedSubObject(button)
            ' The footer ends with a resource-based markup block placed after the add button.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26781, 523, True))
        End Sub

        ''' <summary>
        ''' Creates rptCourseDetail and stores it in the page field at once, so page code can reach
        ''' the repeater through that field. Each template is a CompiledTemplateBuilder around a
        ''' build method. The header and footer methods run once each time the repeater builds its
        ''' items, and the item method runs once per data row, each filling a fresh RepeaterItem.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlrptCourseDetail() As Repeater
            Dim rpt As New Repeater()
            rptCourseDetail = rpt
            rpt.TemplateControl = Me
            rpt.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control47))
            rpt.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control54))
            rpt.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control97))
            rpt.ID = "rptCourseDetail"
            Return rpt
        End Function

        ''' <summary>
        ''' Content template of updPanel1: hidMode, hidOPNKey, hidStartOPNKey and hdnMode come
        ''' first, then the repeater, separated by indentation literals. Because they sit inside the
        ''' panel's template, they are re-rendered on every partial refresh of updPanel1. Values the
        ''' server writes to them during an async postback therefore reach the browser.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control46(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim hiddenMode As HtmlInputHidden = __BuildControlhidMode()
            parser.AddParsedSubObject(hiddenMode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim hiddenOpnKey As HtmlInputHidden = __BuildControlhidOPNKey()
            parser.AddParsedSubObject(hiddenOpnKey)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim hiddenStartOpnKey As HtmlInputHidden = __BuildControlhidStartOPNKey()
            parser.AddParsedSubObject(hiddenStartOpnKey)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim hiddenModeField As HtmlInputHidden = __BuildControlhdnMode()
            parser.AddParsedSubObject(hiddenModeField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim rpt As Repeater = __BuildControlrptCourseDetail()
            parser.AddParsedSubObject(rpt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        End Sub

        ''' <summary>
        ''' Trigger tying rptCourseDetail's ItemCommand event to updPanel1. Any command raised
        ''' inside the repeater, such as the footer's AddRow button, causes an async postback that
        ''' refreshes the panel.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control138() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "rptCourseDetail"
            trigger.EventName = "ItemCommand"
            Return trigger
        End Function

        ''' <summary>
        ''' Adds that single trigger to the panel's trigger collection; no other trigger is
        ''' registered here.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control137(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim trigger As AsyncPostBackTrigger = __BuildControl__control138()
            __ctrl.Add(trigger)
        End Sub

        ''' <summary>
        ''' Builds updPanel1 and stores it in its page field. UpdateMode Conditional means the panel
        ''' re-renders only when its trigger or its child controls start the postback, or when
        ''' server code calls Update. Postbacks started elsewhere on the page leave its contents
        ''' unchanged in the browser.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlupdPanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            updPanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control46))
            panel.ID = "updPanel1"
            panel.UpdateMode = UpdatePanelUpdateMode.Conditional
            __BuildControl__control137(panel.Triggers)
            Return panel
        End Function

        ''' <summary>
        ''' Hidden input hdnRemarksMode, assigned to its page field so server code can read and set
        ''' its Value across postbacks; the type attribute is written out explicitly.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnRemarksMode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnRemarksMode = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnRemarksMode"
            Return hidden
        End Function

        ''' <summary>
        ''' A template made of a single resource-based literal, so it holds no server controls to
        ''' find or bind.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control140(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27304, 2206, True))
        End Sub

        ''' <summary>
        ''' Row-number literal for an item template. DataBoundLiteralControl(2, 1) holds two static
        ''' strings and one bound slot and renders them as static 0, bound 0, static 1, so the
        ''' number lands inside the centred first td of the row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control142() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                <tr >" & vbCrLf & "                                    <td style=""text-align:center"">")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control142
            Return literal
        End Function

        ''' <summary>
        ''' Sets the row number at data binding. ItemIndex is zero-based, so the first item shows
        ''' "1" and the tenth shows "10"; the number follows the bound order, not a stored serial.
        ''' The cast to RepeaterItem throws if the literal is bound outside a repeater item.
        ''' </summary>
        Public Sub __DataBind__control142(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control143() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidItemSlno"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control143
            Return hidden
        End Function

        ''' <summary>
        ''' Copies the data item's ORN_SLNO value into hidItemSlno, so the row's serial posts back
        ''' with the form. The lookup is late-bound on Object, so the data item must accept a string
        ''' index with that name. Convert.ToString turns Nothing or DBNull into an empty string
        ''' instead of failing.
        ''' </summary>
        Public Sub __DataBinding__control143(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            Dim dataItem As Object = container.DataItem
            hidden.Value = Convert.ToString(dataItem("ORN_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input hidDate for an item template. Its value is not set here but by the
        ''' DataBinding handler attached below, when the item is bound.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control144() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidDate"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control144
            Return hidden
        End Function

    End Class

End Namespace
