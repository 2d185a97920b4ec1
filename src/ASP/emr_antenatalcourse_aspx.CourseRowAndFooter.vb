Option Explicit On


Namespace ASP
Partial Public Class emr_antenatalcourse_aspx
    Inherits Global.EMR_AntenatalCourse

    '''<summary>
    '''__BuildControl__control86 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control86() As System.Web.UI.DataBoundLiteralControl
        ' Produces one text-only piece of a repeater row: an opening table cell, the row's AC_HB
        ' value, and the closing tag. Because the cell is plain text rather than a server control,
        ' it has no ID and cannot be looked up from code. Only the value inside it changes per
        ' row.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' The constructor sizes the slots as 2 static strings and 1 data-bound string, rendered
        ' interleaved as static 0, bound 0, static 1. With AC_HB = "11.2", the output is a line
        ' break and indentation, `<td style='width: 3%;' class="clsLessdata">`, then "11.2", then
        ' "</td>" and trailing whitespace.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me
        ' Static slot 0 ends with an open td tag, so the bound value written next lands inside
        ' that cell. ChrW(13) & ChrW(10) is a CR LF pair that only lays out the page source.
        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                     <td style='width: 3%;'  class=""clsLessdata"">")
        ' Static slot 1 closes the cell opened in slot 0. The extra line breaks and spaces only
        ' shape the emitted source.
        __ctrl.SetStaticString(1, "</td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                      " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                      " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                     ")
        ' The bound slot stays empty until DataBinding fires, which happens when the owning
        ' Repeater binds its items. Without this handler the cell renders with nothing between its
        ' tags.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control86
        Return __ctrl
    End Function

    ''' <summary>
    ''' Runs once for each row during data binding. The sender is the literal built above. Its
    ''' BindingContainer is cast to RepeaterItem, so binding this literal anywhere other than inside
    ''' a RepeaterItem throws InvalidCastException.
    ''' </summary>
    Public Sub __DataBind__control86(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        ' DataItem is the row's source object. The ("AC_HB") lookup is resolved by late binding,
        ' so each item in the data source must expose a string-keyed default indexer, such as a
        ' DataRowView, or the call fails at run time.
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Convert.ToString turns a DBNull field into an empty string, so a null column gives an
        ' empty cell instead of an error. HtmlEncode then escapes markup: a stored "<b>" is
        ' written as "&lt;b&gt;" and displays as those three characters rather than starting bold
        ' text.
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("AC_HB"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    '''<summary>
    '''__BuildControl__control88 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control88() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' Only one static slot exists and it is never filled, so this literal renders the bound
        ' value alone. The td tags around it come from the HtmlTableCell in
        ' __BuildControl__control87, which adds this literal as its only child.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(1, 1)

        ' Without this handler the liquor-state cell would render empty for every row.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control88
        Return __ctrl
    End Function

    ''' <summary>
    ''' Same per-row pattern as __DataBind__control86, reading ACC_LIQUORSTATE. A DBNull value
    ''' becomes an empty string and the text is HTML-encoded before it is placed in the cell.
    ''' </summary>
    Public Sub __DataBind__control88(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("ACC_LIQUORSTATE"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    '''<summary>
    '''__BuildControl__control87 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control87() As System.Web.UI.HtmlControls.HtmlTableCell
        ' Builds the liquor-state cell as a server-side HtmlTableCell rather than literal markup.
        ' This gives it an ID within each row, so code can find it per RepeaterItem, for example
        ' through FindControl.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ' The "td" tag name makes this a data cell rather than a header cell.
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsLessdata")
        ' white-space:initial lets long values wrap inside the 8% wide column instead of
        ' stretching it.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 8%;white-space:initial;")
        ' Every row gets a cell with this same ID. That is allowed because a RepeaterItem is a
        ' naming container, which prefixes each row's client ID.
        __ctrl.ID = "tdliquorState"
        ' The bound literal is created first and then added as the cell's child. Its value is
        ' rendered between the cell's opening and closing tags.
        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control88
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' AddParsedSubObject appends the child in the order it is called. A single child means the
        ' cell's content is exactly the bound text.
        __parser.AddParsedSubObject(__ctrl1)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control89 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control89() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' Two static slots and one bound slot again. Slot 0 starts with two blank indented lines
        ' before opening the cell, and slot 1 closes it. With AND_RETVISIT = "Yes", the rendered
        ' cell is `<td class="clsLessdata" style='width: 8%;'>Yes</td>`.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me
        ' The td tag here is part of the text, so this cell has no server ID, unlike the
        ' HtmlTableCell cells beside it.
        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                     " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                     " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                     <td class=""clsLessdata"" style='width: 8%;'>")
        __ctrl.SetStaticString(1, "</td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                     ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control89
        Return __ctrl
    End Function

    ''' <summary>
    ''' Reads AND_RETVISIT for the current row. A null value becomes an empty string, and the value
    ''' is HTML-encoded so stored text cannot add tags to the table.
    ''' </summary>
    Public Sub __DataBind__control89(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("AND_RETVISIT"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    '''<summary>
    '''__BuildControl__control91 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control91() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' Bound-only literal for the signature cell. __BuildControl__control90 wraps it in the
        ' tdSignature HtmlTableCell, which supplies the surrounding tags.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(1, 1)

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control91
        Return __ctrl
    End Function

    ''' <summary>
    ''' Writes the row's AC_SIGN value, converted with the current culture and HTML-encoded, into
    ''' the literal's single bound slot.
    ''' </summary>
    Public Sub __DataBind__control91(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("AC_SIGN"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    '''<summary>
    '''__BuildControl__control90 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control90() As System.Web.UI.HtmlControls.HtmlTableCell
        ' Builds the signature cell as a server control, so each row's cell can be reached by its
        ' ID. The cell is 3% wide and allows wrapping.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsLessdata")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 3%;white-space:initial;")
        ' The ID repeats in every row but stays unique on the client through the RepeaterItem
        ' naming container.
        __ctrl.ID = "tdSignature"
        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control91
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' The AC_SIGN literal is this cell's only child, so the rendered cell holds only the
        ' encoded value.
        __parser.AddParsedSubObject(__ctrl1)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control93 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control93() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' Bound-only literal for the high-risk cell. The td markup comes from
        ' __BuildControl__control92.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(1, 1)

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control93
        Return __ctrl
    End Function

    Public Sub __DataBind__control93(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Reads AC_HRISK. DBNull renders as an empty cell, and markup characters are escaped.
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("AC_HRISK"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    '''<summary>
    '''__BuildControl__control92 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control92() As System.Web.UI.HtmlControls.HtmlTableCell
        ' Same pattern as __BuildControl__control87 and __BuildControl__control90, but the style
        ' attribute is added before class here. Attributes render in insertion order, so the tag's
        ' attribute order differs, which browsers ignore.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 3%;white-space:initial;")
        __ctrl.ID = "tdHighrisk"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsLessdata")
        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control93
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' The AC_HRISK literal becomes the only content of the tdHighrisk cell.
        __parser.AddParsedSubObject(__ctrl1)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control94 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control94() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' Two static slots around one bound value. Here slot 1 both closes the comment cell and
        ' opens the next, narrow action cell. That action cell is left open on purpose, so the
        ' controls added after this literal end up inside it.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me
        ' pre-wrap keeps line breaks typed into the comment, and break-all lets the browser break
        ' even inside one long word. A long unbroken string therefore wraps within the 19% column
        ' instead of widening the table.
        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                             " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                   <td style='width: 19%;white-space:initial; text-overflow: ellipsis;white-space: pre-wrap;word-break: break-all;'>")
        ' The `<td align="center" ... nowrap>` opened here receives the edit ImageButton added
        ' next in __BuildControl__control54. The literal after that button closes it, so this text
        ' must stay directly before the edit button in that sequence.
        __ctrl.SetStaticString(1, "</td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <td align=""center"" style='width: 1%;white-space:initial;' nowrap >" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control94
        Return __ctrl
    End Function

    Public Sub __DataBind__control94(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Reads AC_COMM. Because the value is HTML-encoded, comment text that contains angle
        ' brackets shows as typed rather than altering the page.
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("AC_COMM"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    '''<summary>
    '''__BuildControl__control95 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control95() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        ' One ImageButton is created for each row. It renders as an image input, and a click posts
        ' the form back.
        __ctrl = New System.Web.UI.WebControls.ImageButton

        __ctrl.TemplateControl = Me
        ' The theme's stylesheet skin is applied before the properties below are set, so the
        ' explicit ID, class, image and tooltip values win over any skin values for the same
        ' properties.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "imgEdit"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px;margin-top:1px;")
        __ctrl.CssClass = "NewButton"
        ' The relative path is resolved against the folder of the page that owns this template.
        ' Moving the page to another folder changes which file it points to.
        __ctrl.ImageUrl = "../Img/Edit.png"
        __ctrl.ToolTip = "Edit Row"
        ' On click, the button's Command event bubbles to the Repeater, which raises ItemCommand
        ' with this CommandName and the row's CommandArgument. A handler distinguishes edit from
        ' delete by this name alone.
        __ctrl.CommandName = "EditRow"
        ' CommandArgument depends on the row's data, so it is filled in during binding rather than
        ' set here.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control95
        Return __ctrl
    End Function

    ''' <summary>
    ''' Runs once for each row while the Repeater binds. It stores the row's key fields on the edit
    ''' button.
    ''' </summary>
    Public Sub __DataBinding__control95(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.WebControls.ImageButton = CType(sender, System.Web.UI.WebControls.ImageButton)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The & operator joins the two fields with a comma, so AC_SLNO = 4 and OPN_KEY = 1530 give
        ' "4,1530". The result is already a string, and Convert.ToString passes it through
        ' unchanged.
        dataBindingExpressionBuilderTarget.CommandArgument = System.Convert.ToString(Container.DataItem("AC_SLNO") & "," & Container.DataItem("OPN_KEY"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control96 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control96() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        ' The delete button is built the same way as the edit button. It differs only in ID,
        ' padding, image, tooltip and CommandName.
        __ctrl = New System.Web.UI.WebControls.ImageButton

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "imgDelete"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 0px;margin-top:1px;")
        __ctrl.CssClass = "NewButton"
        __ctrl.ImageUrl = "../Img/boxclose.png"
        __ctrl.ToolTip = "Delete Row"
        ' "DeleteRow" is what separates this button's ItemCommand from the edit button's, because
        ' both carry the identical CommandArgument.
        __ctrl.CommandName = "DeleteRow"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control96
        Return __ctrl
    End Function

    ''' <summary>
    ''' Gives the delete button the same "AC_SLNO,OPN_KEY" argument as the edit button. A command
    ''' handler therefore receives the same pair whichever button was clicked.
    ''' </summary>
    Public Sub __DataBinding__control96(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.WebControls.ImageButton = CType(sender, System.Web.UI.WebControls.ImageButton)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Same concatenation as the edit button: a row with AC_SLNO = 2 and OPN_KEY = 88 yields
        ' "2,88".
        dataBindingExpressionBuilderTarget.CommandArgument = System.Convert.ToString(Container.DataItem("AC_SLNO") & "," & Container.DataItem("OPN_KEY"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control54 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control54(ByVal __ctrl As System.Web.UI.Control)
        ' Fills the control passed in rather than returning a new one. Children render in the
        ' order they are added, and the row's table tags are split across several literals. The
        ' sequence below is therefore the HTML order, and reordering it would misnest the td and
        ' tr tags.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' The literal from __BuildControl__control55 is added first, before any of the hidden
        ' inputs.
        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control55
        __parser.AddParsedSubObject(__ctrl1)
        ' A run of HtmlInputHidden controls follows, from __BuildControl__control56 through
        ' __BuildControl__control76 (twenty-one in all). Each is separated by a whitespace literal
        ' that only formats the source.
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control56
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control57
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control58
        __parser.AddParsedSubObject(__ctrl4)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control59
        __parser.AddParsedSubObject(__ctrl5)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control60
        __parser.AddParsedSubObject(__ctrl6)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control61
        __parser.AddParsedSubObject(__ctrl7)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control62
        __parser.AddParsedSubObject(__ctrl8)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control63
        __parser.AddParsedSubObject(__ctrl9)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control64
        __parser.AddParsedSubObject(__ctrl10)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control65
        __parser.AddParsedSubObject(__ctrl11)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control66
        __parser.AddParsedSubObject(__ctrl12)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl13 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control67
        __parser.AddParsedSubObject(__ctrl13)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl14 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control68
        __parser.AddParsedSubObject(__ctrl14)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl15 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control69
        __parser.AddParsedSubObject(__ctrl15)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl16 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control70
        __parser.AddParsedSubObject(__ctrl16)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl17 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control71
        __parser.AddParsedSubObject(__ctrl17)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                         "))
        Dim __ctrl18 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control72
        __parser.AddParsedSubObject(__ctrl18)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim __ctrl19 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control73
        __parser.AddParsedSubObject(__ctrl19)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim __ctrl20 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control74
        __parser.AddParsedSubObject(__ctrl20)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim __ctrl21 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control75
        __parser.AddParsedSubObject(__ctrl21)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim __ctrl22 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control76
        __parser.AddParsedSubObject(__ctrl22)
        ' From here the cells alternate between text literals and HtmlTableCell server cells:
        ' 77/78, 80/81, 83/84, 86/87 and 89/90. Only the HtmlTableCell cells can be found by ID in
        ' a row.
        Dim __ctrl23 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control77
        __parser.AddParsedSubObject(__ctrl23)
        Dim __ctrl24 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control78
        __parser.AddParsedSubObject(__ctrl24)
        Dim __ctrl25 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control80
        __parser.AddParsedSubObject(__ctrl25)
        Dim __ctrl26 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control81
        __parser.AddParsedSubObject(__ctrl26)
        Dim __ctrl27 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control83
        __parser.AddParsedSubObject(__ctrl27)
        Dim __ctrl28 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control84
        __parser.AddParsedSubObject(__ctrl28)
        ' The AC_HB text cell comes first, then the tdliquorState server cell, matching the column
        ' order of the table.
        Dim __ctrl29 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control86
        __parser.AddParsedSubObject(__ctrl29)
        Dim __ctrl30 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control87
        __parser.AddParsedSubObject(__ctrl30)
        ' The AND_RETVISIT text cell comes next, followed by the tdSignature server cell.
        Dim __ctrl31 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control89
        __parser.AddParsedSubObject(__ctrl31)
        Dim __ctrl32 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control90
        __parser.AddParsedSubObject(__ctrl32)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))
        ' The tdHighrisk server cell is followed by the comment literal, which ends by opening the
        ' action cell.
        Dim __ctrl33 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control92
        __parser.AddParsedSubObject(__ctrl33)
        Dim __ctrl34 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control94
        __parser.AddParsedSubObject(__ctrl34)
        ' The edit button is added while the action cell opened by __BuildControl__control94 is
        ' still open, so it renders inside that cell.
        Dim __ctrl35 As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control95
        __parser.AddParsedSubObject(__ctrl35)
        ' Closes the edit button's cell and opens a second nowrap cell. The delete button is added
        ' next and lands inside it.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <td nowrap style='width: 1%;'>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim __ctrl36 As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control96
        __parser.AddParsedSubObject(__ctrl36)
        ' Closes the delete button's cell and then the table row, so this must be the last child
        ' added.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))
    End Sub

    '''<summary>
    '''__BuildControl__control98 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control98() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ' Creates a hidden input whose Value comes back on postback. Setting the type attribute to
        ' "hidden" matches what HtmlInputHidden renders.
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' Unlike the row controls, this ID is not tied to any data field here. Its value is set
        ' elsewhere or by the browser.
        __ctrl.ID = "hidfooterItemSlno"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control99 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control99() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ' A second hidden input, hdnFootOpnkey, built the same way. It renders no visible element,
        ' and its value is posted with the form.
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnFootOpnkey"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control100 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control100() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ' Free-text input for the footer date. No MaxLength or key filter is set, so this builder
        ' does not restrict what can be typed.
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtfooterdate"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 83%;")
        ' The leading space in the class value is rendered as given. Browsers treat the value as
        ' the two classes "Mandatory" and "clsclear".
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Mandatory clsclear")
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control101 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control101() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ' Input for the footer weight, right-aligned so that numbers line up.
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtfooterWeight"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:  88%;text-align:right;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsclear")
        ' MaxLength renders as maxlength="8", so the browser stops input after 8 characters, for
        ' example "12345.67".
        __ctrl.MaxLength = 8
        ' The browser cancels the keystroke when the inline handler returns false. Which keys pass
        ' is decided by the numDotOnly script function.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control102 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control102() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ' Text input for txtfooterBP. It is right-aligned and limited by the browser to 7
        ' characters, with no key filter.
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtfooterBP"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:  80%;text-align:right;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsclear")
        __ctrl.MaxLength = 7
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control103 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control103() As System.Web.UI.HtmlControls.HtmlTextArea
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTextArea

        ' Multi-line complaints box. Its class list includes "EMRTemplate" and "EnableTemplate",
        ' and its data-templtype attribute is readable from client script as the value
        ' "COMPLAINTS".
        __ctrl = New System.Web.UI.HtmlControls.HtmlTextArea

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txtFooterComplaints"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 92%;height:100px; ")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsclear clasAntComments clstextarea Dictionary EnableTemplate EMRTemplate")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("data-templtype", "COMPLAINTS")
        ' Rows renders as rows="5", but the inline height of 100px sets the box's displayed
        ' height.
        __ctrl.Rows = 5
        ' HtmlTextArea has no MaxLength property, so the limit is written as a raw attribute.
        ' Browsers that honour maxlength on textarea stop input at 3000 characters.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "3000")
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control105 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control105() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ' Numeric input placed inside the tdfooterGestAgeD cell built by
        ' __BuildControl__control104.
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtfootergestageD"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 80%;text-align:center;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsclear")
        ' maxlength="3" caps input at three characters, for example "280", and the numOnly
        ' keypress handler decides which keys are kept.
        __ctrl.MaxLength = 3
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control104 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control104() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ' Server-side cell holding the txtfootergestageD input, centred and 5% wide, with an ID
        ' that can be looked up.
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsLessdata")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;text-align:center;")
        __ctrl.ID = "tdfooterGestAgeD"
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' Whitespace literals on both sides of the input only indent the emitted source. The input
        ' itself is the cell's only server control.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control105
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control106 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control106() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ' Text input txtfootergestageU, 80% wide, with the browser limiting it to 6 characters and
        ' no key filter.
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtfootergestageU"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 80%;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsclear")
        __ctrl.MaxLength = 6
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control107 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control107() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ' Text input with the placeholder "Select", which the browser shows while the field is
        ' empty. It is 95% wide and limited to 100 characters.
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtselect"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Select")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:95%;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsclear")
        __ctrl.MaxLength = 100
        ' Adds a bare "pasteable" attribute to the tag, which client script can test for.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("pasteable", "")
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control108 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control108() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ' Text input txtfooterFHS, limited by the browser to 10 characters, with no key filter.
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtfooterFHS"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:  80%;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsclear")
        __ctrl.MaxLength = 10
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control110 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control110() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ' Text input txtfooterodema, 80% wide and limited to 25 characters, with no keypress
        ' handler.
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtfooterodema"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:  80%;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsclear")
        __ctrl.MaxLength = 25
        Return __ctrl
    End Function
End Class
End Namespace
