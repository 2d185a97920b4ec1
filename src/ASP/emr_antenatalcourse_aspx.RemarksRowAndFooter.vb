' Builds the pieces of a Repeater that lists sixteen result columns per record and offers a blank
' entry row for adding one. For each bound record, a data-bound literal is filled with sixteen
' HTML-encoded column values, and Edit and Delete image buttons get a CommandArgument joining the
' record's ORN_SLNO and OPN_KEY. Another builder lays out the record row's children in render
' order: literals, twenty hidden inputs, the buttons and the closing cell and row tags. Separate
' builders make two hidden fields, sixteen text inputs that follow the displayed columns in order,
' and an "AddRow" button. The DataBinding handlers only do work while the Repeater binds an item,
' because DataItem is set only then.
Imports Microsoft.VisualBasic
Imports System.Web.Services
Imports System.Web.Script.Services
Imports System.Web.Script.Serialization
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports CylazaFx40.Sysatro.CAS.Core
Imports CylazaFx40.Sysatro.CAS.Domain


Namespace ASP
Partial Public Class emr_antenatalcourse_aspx

    Inherits Global.EMR_AntenatalCourse

    ''' <summary>
    ''' Runs as the DataBinding handler of a record row's data-bound literal and fills its sixteen
    ''' slots from the current record. Each index selects the slot between the literal's static text
    ''' fragments, so swapping two indexes swaps the columns on screen without any error.
    ''' </summary>
    Public Sub __DataBind__control163(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The cast only succeeds because this method is attached to a DataBoundLiteralControl;
        ' attaching it to any other control type raises InvalidCastException here.
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        ' BindingContainer is the RepeaterItem that owns the literal. Its DataItem holds the
        ' record currently being bound and is only set during item data binding.
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        ' DataItem is looked up late-bound by column name, so the bound record type must accept a
        ' string indexer and must have every one of these columns. Convert.ToString turns a DBNull
        ' value into an empty string, and HtmlEncode makes characters such as < or & in a stored
        ' value appear as text instead of markup.
        literal.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORD_DATE"), System.Globalization.CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORC_BLOODGROUP"), System.Globalization.CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(2, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORC_HAEMOGLOBIN"), System.Globalization.CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(3, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORC_URINE"), System.Globalization.CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(4, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORC_RBS"), System.Globalization.CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(5, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORC_GCT"), System.Globalization.CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(6, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORC_GTT"), System.Globalization.CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(7, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORC_HBSAG"), System.Globalization.CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(8, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORC_HIV"), System.Globalization.CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(9, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORC_VRDL"), System.Globalization.CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(10, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORC_TSH"), System.Globalization.CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(11, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORC_PLATELET"), System.Globalization.CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(12, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORC_HCV"), System.Globalization.CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(13, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORC_HBA1C"), System.Globalization.CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(14, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORC_FBS"), System.Globalization.CultureInfo.CurrentCulture)))
        ' Slot 15 is the last of sixteen, numbered 0 through 15. The footer text inputs below
        ' follow the same column order.
        literal.SetDataBoundString(15, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ORC_PPBS"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    ''' <summary>
    ''' Creates the per-record Edit button. Inside a Repeater item, the ID "imgEdit" is unique per
    ''' item because RepeaterItem is a naming container, so every record row can reuse it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control164() As ImageButton
        Dim button As New ImageButton()
        button.TemplateControl = Me
        ' Applies the page's stylesheet-theme skin before the explicit settings below, so any
        ' value set afterwards overrides the skin rather than being overwritten by it.
        button.ApplyStyleSheetSkin(Me)
        button.ID = "imgEdit"
        ' Writes the raw Style attribute through IAttributeAccessor, so the string is emitted as
        ' given instead of going through the control's parsed style properties.
        CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 1px;margin-top:1px")
        button.CssClass = "NewButton"
        ' The relative path is resolved against the directory of the TemplateControl set above,
        ' which is why TemplateControl is assigned first.
        button.ImageUrl = "../Img/Edit.png"
        button.ToolTip = "Edit Row"
        ' Clicking the button raises the owning Repeater's ItemCommand event with this
        ' CommandName, which is how a handler tells Edit from Delete: both carry the same
        ' CommandArgument.
        button.CommandName = "EditRow"
        ' The CommandArgument cannot be set here because no record is available yet; the handler
        ' fills it when the item is data-bound.
        AddHandler button.DataBinding, AddressOf __DataBinding__control164
        Return button
    End Function

    ''' <summary>
    ''' Gives the Edit button the identity of the record in its row.
    ''' </summary>
    Public Sub __DataBinding__control164(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim button As ImageButton = CType(sender, ImageButton)
        Dim container As RepeaterItem = CType(button.BindingContainer, RepeaterItem)
        ' ORN_SLNO and OPN_KEY are joined with a comma, so serial 3 and key 1045 give "3,1045".
        ' Splitting on the comma yields exactly two parts only while neither value contains a
        ' comma. ToString on a column that holds Nothing raises NullReferenceException, while a
        ' DBNull value gives an empty part, for example ",1045".
        button.CommandArgument = System.Convert.ToString(container.DataItem("ORN_SLNO").ToString() & "," & container.DataItem("OPN_KEY").ToString(), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates the per-record Delete button. It is built like the Edit button and differs only in
    ''' ID, padding, image, tooltip and CommandName.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control165() As ImageButton
        Dim button As New ImageButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "imgDelete"
        CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 0px;margin-top:0px")
        button.CssClass = "NewButton"
        button.ImageUrl = "../Img/boxclose.png"
        button.ToolTip = "Delete Row"
        ' "DeleteRow" is the only thing that distinguishes this command from the Edit button's
        ' when ItemCommand fires, since the arguments are identical.
        button.CommandName = "DeleteRow"
        AddHandler button.DataBinding, AddressOf __DataBinding__control165
        Return button
    End Function

    ''' <summary>
    ''' Gives the Delete button the same "ORN_SLNO,OPN_KEY" argument as the Edit button in the same
    ''' row, so both commands identify the record the same way.
    ''' </summary>
    Public Sub __DataBinding__control165(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim button As ImageButton = CType(sender, ImageButton)
        Dim container As RepeaterItem = CType(button.BindingContainer, RepeaterItem)
        ' As with the Edit button, a Nothing column value raises NullReferenceException here, and
        ' a DBNull value leaves its side of the comma empty.
        button.CommandArgument = System.Convert.ToString(container.DataItem("ORN_SLNO").ToString() & "," & container.DataItem("OPN_KEY").ToString(), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Fills a record row's container with its children. The order of AddParsedSubObject calls is
    ''' the order of the Controls collection, and therefore the order in which the HTML is rendered.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControl__control141(ByVal __ctrl As Control)
        Dim literal1 As DataBoundLiteralControl = __BuildControl__control142()
        ' The container is treated as an IParserAccessor so children are added the way the page
        ' parser adds them. A control that does not implement this interface would fail the
        ' implicit conversion.
        Dim parser As IParserAccessor = __ctrl
        ' The first data-bound literal comes before the hidden inputs, so its static text opens
        ' the row's markup ahead of them.
        parser.AddParsedSubObject(literal1)
        Dim hidden1 As HtmlInputHidden = __BuildControl__control143()
        parser.AddParsedSubObject(hidden1)
        ' The plain whitespace literals between hidden inputs only reproduce indentation in the
        ' output HTML and have no effect on behaviour.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden2 As HtmlInputHidden = __BuildControl__control144()
        parser.AddParsedSubObject(hidden2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden3 As HtmlInputHidden = __BuildControl__control145()
        parser.AddParsedSubObject(hidden3)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden4 As HtmlInputHidden = __BuildControl__control146()
        parser.AddParsedSubObject(hidden4)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden5 As HtmlInputHidden = __BuildControl__control147()
        parser.AddParsedSubObject(hidden5)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden6 As HtmlInputHidden = __BuildControl__control148()
        parser.AddParsedSubObject(hidden6)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden7 As HtmlInputHidden = __BuildControl__control149()
        parser.AddParsedSubObject(hidden7)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden8 As HtmlInputHidden = __BuildControl__control150()
        parser.AddParsedSubObject(hidden8)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden9 As HtmlInputHidden = __BuildControl__control151()
        parser.AddParsedSubObject(hidden9)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden10 As HtmlInputHidden = __BuildControl__control152()
        parser.AddParsedSubObject(hidden10)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden11 As HtmlInputHidden = __BuildControl__control153()
        parser.AddParsedSubObject(hidden11)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden12 As HtmlInputHidden = __BuildControl__control154()
        parser.AddParsedSubObject(hidden12)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden13 As HtmlInputHidden = __BuildControl__control155()
        parser.AddParsedSubObject(hidden13)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden14 As HtmlInputHidden = __BuildControl__control156()
        parser.AddParsedSubObject(hidden14)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden15 As HtmlInputHidden = __BuildControl__control157()
        parser.AddParsedSubObject(hidden15)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden16 As HtmlInputHidden = __BuildControl__control158()
        parser.AddParsedSubObject(hidden16)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden17 As HtmlInputHidden = __BuildControl__control159()
        parser.AddParsedSubObject(hidden17)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden18 As HtmlInputHidden = __BuildControl__control160()
        parser.AddParsedSubObject(hidden18)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden19 As HtmlInputHidden = __BuildControl__control161()
        parser.AddParsedSubObject(hidden19)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        ' Twenty hidden inputs in all are added, each built by its own builder, with no whitespace
        ' literal after the last one.
        Dim hidden20 As HtmlInputHidden = __BuildControl__control162()
        parser.AddParsedSubObject(hidden20)
        ' A second data-bound literal follows the hidden inputs, so its bound text renders after
        ' them and before the Edit button.
        Dim literal2 As DataBoundLiteralControl = __BuildControl__control163()
        parser.AddParsedSubObject(literal2)
        Dim editButton As ImageButton = __BuildControl__control164()
        parser.AddParsedSubObject(editButton)
        ' This literal closes the cell holding the Edit button and opens a new one, so Edit and
        ' Delete render in separate table cells.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td >" & vbCrLf & "                                        "))
        Dim deleteButton As ImageButton = __BuildControl__control165()
        parser.AddParsedSubObject(deleteButton)
        ' Closes the Delete cell and the table row. The row's markup is complete only when every
        ' child, down to this one, has been added in this order.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
    End Sub

    ''' <summary>
    ''' Builds a hidden input with ID "hidfooterItemSlno". No value is set here, so it renders empty
    ''' until something else assigns it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control167() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidfooterItemSlno"
        Return hidden
    End Function

    ''' <summary>
    ''' Builds a second empty hidden input, "hidFooterOPNKey". Paired with the one above, it can
    ''' hold the two parts of the "ORN_SLNO,OPN_KEY" argument, but nothing in these builders links
    ''' them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control168() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidFooterOPNKey"
        Return hidden
    End Function

    ''' <summary>
    ''' Builds the first of sixteen entry inputs, which follow the column order of the displayed
    ''' record row, from the date through to PPBS.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control169() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtDate"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        ' Of the sixteen inputs, only this one carries the "Mandatory" class in addition to
        ' "clsclear".
        CType(input, IAttributeAccessor).SetAttribute("class", "Mandatory clsclear ")
        ' The date input is limited to 20 characters; every other entry input allows 100.
        input.MaxLength = 20
        Return input
    End Function

    ''' <summary>
    ''' Builds the blood group input. The doubled semicolon in its style string is an empty CSS
    ''' declaration that browsers skip, so it renders like the single-semicolon inputs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control170() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtBloodGroup"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;;box-sizing:border-box")
        input.MaxLength = 100
        CType(input, IAttributeAccessor).SetAttribute("class", "clsclear")
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control171() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtHaemoglobin"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;;box-sizing:border-box")
        input.MaxLength = 100
        ' The leading space in some class values, here and in several inputs below, does not
        ' change the class list a browser applies.
        CType(input, IAttributeAccessor).SetAttribute("class", " clsclear")
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control172() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtUrine"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        input.MaxLength = 100
        CType(input, IAttributeAccessor).SetAttribute("class", "clsclear")
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control173() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtRBS"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        input.MaxLength = 100
        CType(input, IAttributeAccessor).SetAttribute("class", " clsclear")
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control174() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtGCT"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        input.MaxLength = 100
        CType(input, IAttributeAccessor).SetAttribute("class", "clsclear")
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control175() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtGTT"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        input.MaxLength = 100
        CType(input, IAttributeAccessor).SetAttribute("class", "clsclear")
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control176() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtHBSAG"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        input.MaxLength = 100
        CType(input, IAttributeAccessor).SetAttribute("class", "clsclear")
        Return input
    End Function

    ''' <summary>
    ''' This builder and the next set the ID after the style and MaxLength rather than before; the
    ''' order of these assignments has no effect on the rendered input.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control177() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        input.MaxLength = 100
        input.ID = "txtHIV"
        CType(input, IAttributeAccessor).SetAttribute("class", "clsclear")
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control178() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        input.MaxLength = 100
        input.ID = "txtVRDL"
        CType(input, IAttributeAccessor).SetAttribute("class", "clsclear")
        Return input
    End Function

    ''' <summary>
    ''' Sets the class before MaxLength, unlike its neighbours; the rendered result is the same.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control179() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtTSH"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        CType(input, IAttributeAccessor).SetAttribute("class", "clsclear")
        input.MaxLength = 100
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control180() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtPlatelet"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;;box-sizing:border-box")
        input.MaxLength = 100
        CType(input, IAttributeAccessor).SetAttribute("class", "clsclear")
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control181() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtHCV"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;;box-sizing:border-box")
        input.MaxLength = 100
        CType(input, IAttributeAccessor).SetAttribute("class", " clsclear")
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control182() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtHBA1C"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        input.MaxLength = 100
        CType(input, IAttributeAccessor).SetAttribute("class", "clsclear")
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control183() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtFBS"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        input.MaxLength = 100
        CType(input, IAttributeAccessor).SetAttribute("class", " clsclear")
        Return input
    End Function

    ''' <summary>
    ''' Builds the PPBS input, the last of the sixteen, matching the last slot filled by the
    ''' data-bound literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control184() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtPPBS"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 99%;box-sizing:border-box")
        input.MaxLength = 100
        CType(input, IAttributeAccessor).SetAttribute("class", "clsclear")
        Return input
    End Function

    ''' <summary>
    ''' Builds the "AddRow" button. Unlike Edit and Delete, it has no DataBinding handler, so its
    ''' CommandArgument stays empty and the values to be added come only from the entry inputs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control185() As ImageButton
        Dim button As New ImageButton()
        button.TemplateControl = Me
        ' As with the other buttons, the skin is applied before the explicit settings so that the
        ' values set below take precedence.
        button.ApplyStyleSheetSkin(Me)
        button.ImageUrl = "../Img/OK.png"
        CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 3px;margin-top:1px")
        ' Clicking raises the Repeater's ItemCommand event with "AddRow", which separates it from
        ' "EditRow" and "DeleteRow".
        button.CommandName = "AddRow"
        button.CssClass = "NewButton"
        ' The ID "imgAdd" is set after the other properties; the assignment order does not matter
        ' because nothing above depends on the ID.
        button.ID = "imgAdd"
        button.ToolTip = "Add Item"
        Return button
    End Function

End Class
End Namespace
