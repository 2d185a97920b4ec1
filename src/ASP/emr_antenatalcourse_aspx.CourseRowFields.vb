' Builds the per-row controls of a Repeater item template that renders one table row per data
' record, and fills them from the record being bound. Each builder function creates one control,
' sets its markup attributes and ID, and attaches a data-binding handler; the table-cell builders
' also nest a literal from another builder as their child. When the repeater binds an item, each
' handler casts its sender's BindingContainer to that RepeaterItem and reads named columns from
' its DataItem. Hidden inputs carry raw column values through postback, while literal controls
' write HTML-encoded values between fixed table-cell markup.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class emr_antenatalcourse_aspx
    Inherits Global.EMR_AntenatalCourse

    ''' <summary>
    ''' Copies ACC_LIQUORSTATE of the item being bound into the hidden input. The control must sit
    ''' inside a repeater item template, or the cast of BindingContainer throws
    ''' InvalidCastException. Convert.ToString turns DBNull into empty text, so a null column posts
    ''' back as an empty field rather than failing.
    ''' </summary>
    Public Sub __DataBinding__control65(sender As Object, e As System.EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        hidden.Value = Convert.ToString(container.DataItem("ACC_LIQUORSTATE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As HtmlInputHidden
        ' Every hidden-input builder here has the same shape: a new control, TemplateControl set
        ' to this page, the type attribute, an ID, then the binding handler. The ID only has to be
        ' unique within one RepeaterItem, because the item is a naming container, so each row gets
        ' its own hidOdema without a clash. Code that finds these inputs by ID must change with
        ' any rename.
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidOdema"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control66
        Return hidden
    End Function

    Public Sub __DataBinding__control66(sender As Object, e As System.EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        ' hidOdema carries AC_ODEMAFT, the same column the tdOdema cell displays, so the shown
        ' value and the value posted back come from one field.
        hidden.Value = Convert.ToString(container.DataItem("AC_ODEMAFT"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control67() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidReturnVisit"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control67
        Return hidden
    End Function

    Public Sub __DataBinding__control67(sender As Object, e As System.EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        ' Formatting uses CurrentCulture, so if AND_RETVISIT holds a DateTime its text follows the
        ' request culture's date pattern, and anything parsing it back must use the same culture.
        hidden.Value = Convert.ToString(container.DataItem("AND_RETVISIT"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidSignature"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control68
        Return hidden
    End Function

    Public Sub __DataBinding__control68(sender As Object, e As System.EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        ' AC_SIGN is copied unchanged; unlike the literal cells there is no explicit HtmlEncode
        ' here, the value goes straight into the input's Value property.
        hidden.Value = Convert.ToString(container.DataItem("AC_SIGN"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidhighrisk"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control69
        Return hidden
    End Function

    Public Sub __DataBinding__control69(sender As Object, e As System.EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        ' AC_HRISK goes into hidhighrisk as text, so a boolean or numeric flag arrives on postback
        ' as its string form, for example "True" or "1".
        hidden.Value = Convert.ToString(container.DataItem("AC_HRISK"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control70() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidWeight"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control70
        Return hidden
    End Function

    Public Sub __DataBinding__control70(sender As Object, e As System.EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        ' Under a culture whose decimal separator is a comma, a weight of 72.5 is written here as
        ' "72,5".
        hidden.Value = Convert.ToString(container.DataItem("AC_WEIGHT"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidcomments"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control71
        Return hidden
    End Function

    Public Sub __DataBinding__control71(sender As Object, e As System.EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        ' AC_COMM exists only in this hidden input; no cell in this part of the template displays
        ' it.
        hidden.Value = Convert.ToString(container.DataItem("AC_COMM"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidItemSlno"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control72
        Return hidden
    End Function

    Public Sub __DataBinding__control72(sender As Object, e As System.EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        ' With hidSaved, hidRemoved and hdnitemOpnkey this gives each repeater item a set of
        ' hidden inputs that submit with the form, so a postback carries every row's AC_SLNO and
        ' its Saved and Removed markers.
        hidden.Value = Convert.ToString(container.DataItem("AC_SLNO"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control73() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidSaved"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control73
        Return hidden
    End Function

    Public Sub __DataBinding__control73(sender As Object, e As System.EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        ' Saved and Removed are read by name like the other fields, so the bound records must
        ' expose columns with exactly these names.
        hidden.Value = Convert.ToString(container.DataItem("Saved"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidRemoved"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control74
        Return hidden
    End Function

    Public Sub __DataBinding__control74(sender As Object, e As System.EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        hidden.Value = Convert.ToString(container.DataItem("Removed"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnitemOpnkey"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control75
        Return hidden
    End Function

    Public Sub __DataBinding__control75(sender As Object, e As System.EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        ' opn_key is read the same way as the other columns.
        hidden.Value = Convert.ToString(container.DataItem("opn_key"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnComplaints"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control76
        Return hidden
    End Function

    Public Sub __DataBinding__control76(sender As Object, e As System.EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        ' Unlike most fields, ACC_COMPLAINTS is turned to text with ToString before
        ' Convert.ToString, so the column must yield a non-Nothing value; DBNull is accepted and
        ' gives empty text.
        hidden.Value = Convert.ToString(container.DataItem("ACC_COMPLAINTS").ToString(), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control77() As DataBoundLiteralControl
        ' DataBoundLiteralControl(5, 4) renders static and bound strings interleaved: static 0
        ' closes a cell and opens one, bound 0 (AC_DATE), static 1, bound 1 (weight), static 2,
        ' bound 2 (AC_BP), static 3, bound 3 (complaints), then static 4 closes the last cell.
        ' Adding a column means raising both counts and keeping the index pairs aligned.
        Dim literal As New DataBoundLiteralControl(5, 4)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    " & vbCrLf & "                                      <td style='width: 5%;'>")
        literal.SetStaticString(1, "</td>" & vbCrLf & "                                      <td style='width: 4%;white-space:initial;text-align:right;'>")
        literal.SetStaticString(2, "</td> " & vbCrLf & "                                      <td  style='width: 5%;text-align:right;'>")
        literal.SetStaticString(3, "</td> " & vbCrLf & "                                       <td  style='width: 10%;white-space:initial; text-overflow: ellipsis;white-space: pre-wrap;word-break: break-all;'>")
        literal.SetStaticString(4, "</td> " & vbCrLf & "                                    ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control77
        Return literal
    End Function

    Public Sub __DataBind__control77(sender As Object, e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        ' The literal writes its strings into the page markup as they are, so each value is
        ' HtmlEncoded first; a date text containing "<" would otherwise become part of the markup.
        literal.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("AC_DATE"), CultureInfo.CurrentCulture)))
        ' Val reads only the leading number of the text, so "0", "0.0", a null weight and
        ' non-numeric text all give 0 and show an empty cell, while "72.5" shows as is. The
        ' hidWeight field still holds the raw value, zero included. IIf evaluates both
        ' branches, so AC_WEIGHT is read twice.
        literal.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(IIf(Val(container.DataItem("AC_WEIGHT").ToString()) = 0, "", container.DataItem("AC_WEIGHT")), CultureInfo.CurrentCulture)))
        ' AC_BP lands in the right-aligned 5% cell opened by static string 2.
        literal.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("AC_BP"), CultureInfo.CurrentCulture)))
        ' The same complaints text also fills hdnComplaints. In this cell it is encoded, and the
        ' pre-wrap style of the cell opened by static string 3 keeps its line breaks while
        ' break-all lets long words wrap.
        literal.SetDataBoundString(3, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("ACC_COMPLAINTS").ToString(), CultureInfo.CurrentCulture)))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control79() As DataBoundLiteralControl
        ' A one-static, one-bound literal with no static text set, so it renders only the encoded
        ' AC_GESTAGE value inside the tdGestAgeD cell that adds it.
        Dim literal As New DataBoundLiteralControl(1, 1)
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control79
        Return literal
    End Function

    Public Sub __DataBind__control79(sender As Object, e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        literal.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("AC_GESTAGE"), CultureInfo.CurrentCulture)))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As HtmlTableCell
        ' The cell is a server control with an ID, so its attributes can be changed per row.
        ' AddParsedSubObject makes the literal its child, which means the literal renders inside
        ' the td and its DataBinding handler fires when the cell is bound as part of the repeater
        ' item.
        Dim cell As New HtmlTableCell("td")
        cell.TemplateControl = Me
        CType(cell, IAttributeAccessor).SetAttribute("class", "clsLessdata")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%;white-space:initial;text-align:center;")
        cell.ID = "tdGestAgeD"
        Dim literal As DataBoundLiteralControl = __BuildControl__control79()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control80() As DataBoundLiteralControl
        ' With four static and three bound strings the output is: open a 5% cell, AC_GESTAGEU,
        ' close it and open the 10% cell, AC_FUNDALHT, close it and open the 3% cell, AC_FH, then
        ' static string 3 closes that cell.
        Dim literal As New DataBoundLiteralControl(4, 3)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                      <td  style='width: 5%;'>")
        literal.SetStaticString(1, "</td>" & vbCrLf & "                                     <td  style='width: 10%;white-space: normal;word-break: break-word;'>")
        literal.SetStaticString(2, "</td>                                    " & vbCrLf & "                                     <td style='width: 3%;'>")
        literal.SetStaticString(3, "</td>" & vbCrLf & "                                      ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control80
        Return literal
    End Function

    Public Sub __DataBind__control80(sender As Object, e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        ' AC_GESTAGEU is written in its own cell after the static markup, separate from the
        ' AC_GESTAGE value held in tdGestAgeD.
        literal.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("AC_GESTAGEU"), CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("AC_FUNDALHT"), CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("AC_FH"), CultureInfo.CurrentCulture)))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control82() As DataBoundLiteralControl
        ' Like control79, this literal has no static text and only prints the encoded AC_ODEMAFT
        ' value for the tdOdema cell.
        Dim literal As New DataBoundLiteralControl(1, 1)
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control82
        Return literal
    End Function

    Public Sub __DataBind__control82(sender As Object, e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        literal.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("AC_ODEMAFT"), CultureInfo.CurrentCulture)))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control81() As HtmlTableCell
        ' tdOdema shows AC_ODEMAFT in a 4% cell; the matching hidOdema input holds the same column
        ' for postback.
        Dim cell As New HtmlTableCell("td")
        cell.TemplateControl = Me
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 4%;white-space:initial;")
        cell.ID = "tdOdema"
        Dim literal As DataBoundLiteralControl = __BuildControl__control82()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control83() As DataBoundLiteralControl
        ' Two static strings around one bound value: static 0 opens an 8% cell, the encoded
        ' AC_PRESENTN follows, and static 1 closes the cell.
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                      <td style='width: 8%;'>")
        literal.SetStaticString(1, "</td>" & vbCrLf & "                                     ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control83
        Return literal
    End Function

    Public Sub __DataBind__control83(sender As Object, e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        literal.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("AC_PRESENTN"), CultureInfo.CurrentCulture)))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control85() As DataBoundLiteralControl
        ' Prints only the encoded AC_URINESUG value; tdUrineSugItem supplies the surrounding td
        ' markup.
        Dim literal As New DataBoundLiteralControl(1, 1)
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control85
        Return literal
    End Function

    Public Sub __DataBind__control85(sender As Object, e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        literal.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("AC_URINESUG"), CultureInfo.CurrentCulture)))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control84() As HtmlTableCell
        ' tdUrineSugItem sets its ID before its style attribute, unlike the other cells here; the
        ' order has no effect on the rendered td, which carries both.
        Dim cell As New HtmlTableCell("td")
        cell.TemplateControl = Me
        cell.ID = "tdUrineSugItem"
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 3%;")
        Dim literal As DataBoundLiteralControl = __BuildControl__control85()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

End Class
End Namespace
