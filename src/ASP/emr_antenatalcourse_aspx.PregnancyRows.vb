' Builds the controls for one repeater row of a table of pregnancy records, plus the entry fields
' used to add a new record. __BuildControl__control13 builds each item: it calls the per-control
' factories in markup order and adds every result to the item container. Hidden inputs, a literal
' that renders the visible table cells, and edit and delete image buttons each attach a
' DataBinding handler. That handler runs only when the repeater binds an item, and reads one
' column from that item's DataItem. The entry-field factories attach no handler, so their controls
' hold only what the user types and posts back.
#Region "Imports.. "

Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.Configuration
Imports System.Web.HttpContext
Imports System.Web.HttpServerUtility
Imports System.Web.UI.Page
Imports System.Web.UI.HtmlControls
Imports System.Data.SqlClient


Namespace ASP
Partial Class emr_antenatalcourse_aspx
    Inherits Global.EMR_AntenatalCourse

    ''' <summary>
    ''' Creates the hidden input hidDuration. Its value is filled later by __DataBinding__control22,
    ''' not here, because no data row exists yet when the control is built.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ' Setting TemplateControl ties the control to this page, so paths and expressions are
        ' resolved against it.
        ctrl.TemplateControl = Me
        ' Writing "type" through IAttributeAccessor stores it as a raw attribute, so it renders
        ' exactly as written.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDuration"
        ' The handler fires during the repeater's DataBind for each item, after the control sits
        ' inside its RepeaterItem. Its BindingContainer is therefore the item that supplies the
        ' data.
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control22
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Copies PP_DURATION into the hidden input, so the value is posted back with the form.
    ''' Convert.ToString turns Nothing or DBNull into an empty string, so a missing duration posts
    ''' as "".
    ''' </summary>
    Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        ' The cast assumes the control lives in a RepeaterItem. Placed in any other container, it
        ' throws InvalidCastException at bind time.
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("PP_DURATION"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidCurStatus"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control23
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Same pattern as the duration handler, for PPC_CURRSTATUS. That column also shows as visible
    ''' cell text through __DataBind__control28.
    ''' </summary>
    Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("PPC_CURRSTATUS"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidComments"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control24
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Carries PP_COMMENTS in a hidden input. It is raw, not HTML-encoded as the visible comment
    ''' cell is.
    ''' </summary>
    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("PP_COMMENTS"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSaved"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control25
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Binds the "Saved" column. The same DataItem must therefore expose Saved and Removed
    ''' alongside the PP_ columns, or the indexer fails.
    ''' </summary>
    Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Saved"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidremoved"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control26
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Binds the "Removed" column into hidremoved.
    ''' </summary>
    Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Removed"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOPNKey"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control27
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Carries OPN_KEY, the same key that the edit and delete buttons append to their
    ''' CommandArgument.
    ''' </summary>
    Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("OPN_KEY"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As DataBoundLiteralControl
        Dim result As DataBoundLiteralControl
        ' Holds 10 static strings and 9 bound strings. Rendering interleaves them: static 0, bound
        ' 0, static 1, bound 1 and so on through bound 8, then static 9.
        Dim ctrl As New DataBoundLiteralControl(10, 9)
        ctrl.TemplateControl = Me
        ' Static 0 begins by closing a cell. The markup added before this control must therefore
        ' leave a td open, and the hidden inputs end up inside that cell.
        ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>")
        ctrl.SetStaticString(1, "</td>" & vbCrLf & "                                    <td>")
        ctrl.SetStaticString(2, "</td>" & vbCrLf & "                                    <td>")
        ctrl.SetStaticString(3, "</td>" & vbCrLf & "                                    <td>")
        ctrl.SetStaticString(4, "</td>" & vbCrLf & "                                    <td>")
        ctrl.SetStaticString(5, "</td>" & vbCrLf & "                                    <td>")
        ctrl.SetStaticString(6, "</td>" & vbCrLf & "                                    <td>")
        ctrl.SetStaticString(7, "</td>" & vbCrLf & "                                    <td>")
        ctrl.SetStaticString(8, "</td>" & vbCrLf & "                                    <td>")
        ' Static 9 closes the comments cell and opens the cell that holds imgEdit, which is added
        ' right after this control.
        ctrl.SetStaticString(9, "</td>" & vbCrLf & vbCrLf & "                                    <td >" & vbCrLf & "                                        ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control28
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Fills the nine bound slots, one per visible column. Slot 0 is PP_YEAR and slot 8 is
    ''' PP_COMMENTS. For example, a PP_GENDER of "F" lands between static 1 and static 2 and renders
    ''' as "&lt;/td&gt;&lt;td&gt;F&lt;/td&gt;&lt;td&gt;".
    ''' </summary>
    Public Sub __DataBind__control28(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Each value is HTML-encoded because the literal writes it straight into markup. A comment
        ' "a<b" renders as "a&lt;b", and a null value becomes an empty cell.
        target.SetDataBoundString(0, HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("PP_YEAR"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(1, HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("PP_GENDER"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(2, HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("PP_GESTAGE"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(3, HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("PP_BIRTHWT"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(4, HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("PP_DELTYPE"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(5, HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("PP_BIRTHPLACE"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(6, HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("PP_DURATION"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(7, HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("PPC_CURRSTATUS"), System.Globalization.CultureInfo.CurrentCulture)))
        ' If this ninth slot is dropped or a tenth is added, the count no longer matches the 9
        ' given to the constructor.
        target.SetDataBoundString(8, HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("PP_COMMENTS"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    ''' <summary>
    ''' Builds the edit button for a row. Its command argument is set at bind time from the row's
    ''' keys.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As ImageButton
        Dim result As ImageButton
        Dim ctrl As New ImageButton()
        ctrl.TemplateControl = Me
        ' Applies the page theme's stylesheet skin before the explicit properties below, so those
        ' properties take precedence.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "imgEdit"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 1px;margin-top:1px")
        ctrl.CssClass = "NewButton"
        ctrl.ImageUrl = "../Img/Edit.png"
        ctrl.ToolTip = "Edit Row"
        ' An ImageButton's Command event bubbles to the repeater's ItemCommand. The handler there
        ' tells edit from delete by CommandName alone.
        ctrl.CommandName = "EditRow"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control29
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As ImageButton = CType(sender, ImageButton)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Builds "PP_SLNO,OPN_KEY". For example, PP_SLNO 3 and OPN_KEY 17 give "3,17". Each value
        ' uses .ToString() directly, so a Nothing value throws, while DBNull gives an empty part
        ' such as "3,".
        target.CommandArgument = System.Convert.ToString(container.DataItem("PP_SLNO").ToString() & "," & container.DataItem("OPN_KEY").ToString(), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Delete button. Only its id, image, padding, tooltip and CommandName differ from the edit
    ''' button.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As ImageButton
        Dim result As ImageButton
        Dim ctrl As New ImageButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "imgDelete"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 0px;margin-top:0px")
        ctrl.CssClass = "NewButton"
        ctrl.ImageUrl = "../Img/boxclose.png"
        ctrl.ToolTip = "Delete Row"
        ctrl.CommandName = "DeleteRow"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control30
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Uses the same "PP_SLNO,OPN_KEY" argument as the edit button, so both commands identify the
    ''' row identically.
    ''' </summary>
    Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As ImageButton = CType(sender, ImageButton)
        container = CType(target.BindingContainer, RepeaterItem)
        target.CommandArgument = System.Convert.ToString(container.DataItem("PP_SLNO").ToString() & "," & container.DataItem("OPN_KEY").ToString(), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the repeater item template. The order of AddParsedSubObject calls is the rendered
    ''' order, so moving a call moves that control in the HTML and can break the cell nesting that
    ''' the literals assume.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal parent As System.Web.UI.Control)
        ' The row opener is built first. Its markup must leave the first cell open for the hidden
        ' inputs and for static 0 of rowCells.
        Dim rowStart As DataBoundLiteralControl = __BuildControl__control14()
        Dim hidCurStatus, hidComments, hidSaved, hidRemoved, hidOPNKey As HtmlInputHidden
        Dim rowCells As DataBoundLiteralControl
        Dim imgEdit, imgDelete As ImageButton
        Dim hidden1, hidden2, hidden3, hidden4, hidden5, hidden6, hidden7, hidDuration As HtmlInputHidden
        ' Adding children through IParserAccessor appends them to the container's control
        ' collection in call order.
        Dim parser As IParserAccessor = parent
        parser.AddParsedSubObject(rowStart)
        hidden1 = __BuildControl__control15()
        parser.AddParsedSubObject(hidden1)
        ' The whitespace literals only reproduce the template's line breaks between the hidden
        ' inputs. They carry no markup.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden2 = __BuildControl__control16()
        parser.AddParsedSubObject(hidden2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden3 = __BuildControl__control17()
        parser.AddParsedSubObject(hidden3)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden4 = __BuildControl__control18()
        parser.AddParsedSubObject(hidden4)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden5 = __BuildControl__control19()
        parser.AddParsedSubObject(hidden5)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden6 = __BuildControl__control20()
        parser.AddParsedSubObject(hidden6)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden7 = __BuildControl__control21()
        parser.AddParsedSubObject(hidden7)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        ' The hidden inputs from here through hidOPNKey bind their values at bind time, using the
        ' handlers defined above.
        hidDuration = __BuildControl__control22()
        parser.AddParsedSubObject(hidDuration)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidCurStatus = __BuildControl__control23()
        parser.AddParsedSubObject(hidCurStatus)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidComments = __BuildControl__control24()
        parser.AddParsedSubObject(hidComments)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidSaved = __BuildControl__control25()
        parser.AddParsedSubObject(hidSaved)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidRemoved = __BuildControl__control26()
        parser.AddParsedSubObject(hidRemoved)
        ' No separator follows hidOPNKey, so rowCells' opening "</td>" renders directly after it
        ' and closes the hidden-input cell.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                           "))
        hidOPNKey = __BuildControl__control27()
        parser.AddParsedSubObject(hidOPNKey)
        ' Renders the nine visible data cells and opens the edit cell. It has to come after the
        ' hidden inputs and before imgEdit.
        rowCells = __BuildControl__control28()
        parser.AddParsedSubObject(rowCells)
        imgEdit = __BuildControl__control29()
        parser.AddParsedSubObject(imgEdit)
        ' Closes the edit cell and opens the delete cell, so each button sits in a cell of its
        ' own.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td >" & vbCrLf & "                                        "))
        imgDelete = __BuildControl__control30()
        parser.AddParsedSubObject(imgDelete)
        ' Closes the delete cell and the table row. Removing it would leave the row unterminated,
        ' and the next item's markup would nest inside it.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
    End Sub

    ''' <summary>
    ''' Entry-field hidden input with no DataBinding handler. Nothing here assigns its Value, so it
    ''' starts empty.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfooterItemSlno"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFooterOPNKey"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Year entry field. Among the entry fields it alone carries the "Mandatory" class, and every
    ''' entry field carries "clsclear".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtfooteryear"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory clsclear")
        ' MaxLength 4 matches the YYYY placeholder. It limits typing in the browser only, so
        ' posted values can still be longer.
        ctrl.MaxLength = 4
        ' The key press is cancelled when the script function numOnly returns false.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "YYYY")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtfootergender"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%;;box-sizing:border-box")
        ' One character, matching the single letters offered by the placeholder.
        ctrl.MaxLength = 1
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsclear")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "M/F/T/O")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtfootergestage"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%;;box-sizing:border-box")
        ' Gestational age allows up to 7 characters of free text, with no key filter.
        ctrl.MaxLength = 7
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " clsclear")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtfooterbirthweight"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        ctrl.MaxLength = 5
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsclear")
        ' numDotOnly filters key presses in the same way as numOnly on the year field. MaxLength
        ' is 5.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "birthweight")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtfooterdeliverytype"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        ' Delivery type, birth place and duration each accept up to 200 characters.
        ctrl.MaxLength = 200
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " clsclear")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtfooterbirthplace"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        ctrl.MaxLength = 200
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsclear")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtfooterduration"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        ctrl.MaxLength = 200
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsclear")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        ' Current status is capped at 10 characters, and comments at 100.
        ctrl.MaxLength = 10
        ctrl.ID = "txtFooterCurStatus"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsclear")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        ctrl.MaxLength = 100
        ctrl.ID = "txtfooterComments"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsclear")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Add button for the entry fields. It has no DataBinding handler, so its CommandArgument stays
    ''' empty and only the CommandName "AddRow" identifies the action.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As ImageButton
        Dim result As ImageButton
        Dim ctrl As New ImageButton()
        ctrl.TemplateControl = Me
        ' Applies the theme skin first, as the row buttons do, so that the explicit image and
        ' class set after it take precedence.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ImageUrl = "../Img/OK.png"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 3px;margin-top:1px")
        ctrl.CommandName = "AddRow"
        ctrl.CssClass = "NewButton"
        ctrl.ID = "imgAdd"
        ctrl.ToolTip = "Add Item"
        result = ctrl
        Return result
    End Function

End Class
End Namespace

#End Region
