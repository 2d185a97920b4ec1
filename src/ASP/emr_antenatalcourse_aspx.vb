Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class emr_antenatalcourse_aspx
        Inherits Global.EMR_AntenatalCourse

        ''' <summary>
        ''' Shared across every instance of this page in the application domain. Once it is True,
        ''' the constructor skips reloading the string resource and the dependency list, so only the
        ''' first construction does that work.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's static markup block. WriteUTF8ResourceString and
        ''' CreateResourceBasedLiteralControl read byte slices of it by offset and length, so every
        ''' offset used below points into this one block.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the two files this page depends on, filled once and kept for the life of
        ''' the application domain.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/EMR/Antenatalcourse.aspx"
            ' Check-then-set on shared fields. The body runs on the first construction, and later
            ' requests reuse what it stored.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' The bound of 1 gives two elements, matching the two paths assigned below.
                Dim dependencies(1) As String
                dependencies(0) = "~/EMR/Antenatalcourse.aspx"
                dependencies(1) = "~/EMR/AntenatalCourse.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                ' Returning False means handlers such as Page_Load are not bound by method name.
                ' Handlers in the code-behind run only if they are attached explicitly, through
                ' Handles or AddHandler.
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As HtmlMeta
            Dim ctrl As New HtmlMeta()
            CType(ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            ' Declares UTF-8 for the response, matching the UTF-8 resource slices written while
            ' the head renders.
            ctrl.Content = "text/html; charset=utf-8"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As HtmlTitle
            Dim ctrl As New HtmlTitle()
            Dim parser As IParserAccessor = ctrl
            ' The title text is added as a literal child, so it renders between the title tags.
            parser.AddParsedSubObject(New LiteralControl("Antenatal Course"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As HtmlLink
            Dim ctrl As New HtmlLink()
            ' Relative hrefs resolve from the EMR folder, so "../css" points at the css folder one
            ' level up.
            ctrl.Href = "../css/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control6() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../CSS/NSStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As HtmlHead
            ' Children are added in a fixed order: meta, title, then five links. The render
            ' delegate renders children 0 to 6 by that position, so adding, removing or reordering
            ' a child here changes what each index renders.
            Dim ctrl As New HtmlHead("head")
            Dim meta As HtmlMeta = __BuildControl__control3()
            Dim title As HtmlTitle
            Dim link1, link2, link3, link4, link5 As HtmlLink
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(meta)
            title = __BuildControl__control4()
            parser.AddParsedSubObject(title)
            link1 = __BuildControl__control5()
            parser.AddParsedSubObject(link1)
            link2 = __BuildControl__control6()
            parser.AddParsedSubObject(link2)
            link3 = __BuildControl__control7()
            parser.AddParsedSubObject(link3)
            link4 = __BuildControl__control8()
            parser.AddParsedSubObject(link4)
            link5 = __BuildControl__control9()
            parser.AddParsedSubObject(link5)
            ' Replaces the head's default child rendering with __Render__control2, so static
            ' script text can follow the controls inside the head.
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control2))
            Return ctrl
        End Function

        ''' <summary>
        ''' Renders the seven head children, then alternates fixed resource slices with encoded
        ''' request values. The slices are contiguous: 0+1272=1272, 1272+3610=4882, 4882+1219=6101,
        ''' 6101+742=6843, 6843+9810=16653 and 16653+2289=18942. 18942 is where the repeater header
        ''' slice starts. Each offset must equal the previous offset plus its length, or markup is
        ''' skipped or repeated.
        ''' </summary>
        Private Sub __Render__control2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            parameterContainer.Controls(5).RenderControl(__w)
            parameterContainer.Controls(6).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 0, 1272, True)
            ' Request looks the key up across the query string, form, cookies and server
            ' variables. JavaScriptStringEncode escapes quotes, backslashes and control
            ' characters, so the value can sit inside a quoted script literal. A missing key
            ' yields an empty string.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("HideUrine")))
            Me.WriteUTF8ResourceString(__w, 1272, 3610, True)
            ' The same HideUrine value is written a second time, into a later place in the script.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("HideUrine")))
            Me.WriteUTF8ResourceString(__w, 4882, 1219, True)
            ' Third use of HideUrine, between the 4882 and 6101 slices.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("HideUrine")))
            Me.WriteUTF8ResourceString(__w, 6101, 742, True)
            ' Written just before the literal "';", which closes a single-quoted script string. So
            ' the slice ending at 6843 has to end with the opening quote.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("';" & vbCrLf & "                var docode = '")
            ' DoCode goes into a script variable here and is written again into the print URL
            ' below.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            ' Builds the print-preview URL on the client. The OPN key is read from the hidOPNKey
            ' field when the script runs, while PT_NO and DoCode are fixed into the script at
            ' render time. The parent window's divTreatmentprint element is shown and its src is
            ' pointed at that URL.
            __w.Write("';" & vbCrLf & "                var opnKey = $(""#hidOPNKey"").val();" & vbCrLf & "                window.parent.$(""#divTreatmentprint"").show();" & vbCrLf & "                window.parent.$(""#divTreatmentprint"").attr('src', ""PrintPreview.aspx?Page=ANTENATALSUMMARY&PT_NO="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("PT_NO")))
            ' Closes the quoted patient number and appends OPN_KEY and the DoCode parameter name,
            ' leaving a quote open for the DoCode value that follows.
            __w.Write("' + '&OPN_KEY=' + opnKey + ""&DoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 6843, 9810, True)
            ' The patient number is written again, inside the large script slice that ends at
            ' 16653.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Pt_No")))
            ' Last head slice, ending at offset 18942.
            Me.WriteUTF8ResourceString(__w, 16653, 2289, True)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As New ScriptManager()
            ' Stores the instance in the page's ScriptManager1 field, so other page code works
            ' with this same control. The UpdateProgress below needs a ScriptManager on the page.
            ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Content of the progress template: a "Working...Please Wait..." box placed 40px from
            ' the top.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                    Working...Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlupdateProgress1() As UpdateProgress
            Dim ctrl As New UpdateProgress()
            updateProgress1 = ctrl
            ' The template method runs only when the UpdateProgress instantiates its template, not
            ' while the page tree is built. UpdateProgress shows that content during asynchronous
            ' postbacks.
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10))
            ctrl.ID = "updateProgress1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivTitle() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divTitle = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TitleDisplay")
            ctrl.ID = "divTitle"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                Antenatal Course" & vbCrLf & "            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnChanged() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ' Hidden field whose value posts back with the form. No initial value is set here, so
            ' it starts empty.
            hdnChanged = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnChanged"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtGravida() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtGravida = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtGravida"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            ' MaxLength renders the maxlength attribute, a limit the browser applies while typing.
            ' Here that is ten characters.
            ctrl.MaxLength = 10
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtPara() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtPara = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPara"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; ")
            ' Same ten-character browser limit as the gravida box, with no keypress filter.
            ctrl.MaxLength = 10
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtlivebirth() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtlivebirth = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtlivebirth"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            ctrl.MaxLength = 2
            ' Returning false from an onkeypress handler cancels the keystroke, so numOnly's
            ' result decides which keys reach the field. With MaxLength 2, entries stay at two
            ' characters at most.
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxttotabortions() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txttotabortions = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txttotabortions"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            ctrl.MaxLength = 2
            ' Same two-character, keypress-filtered setup as the live birth count.
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtEctopic() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtEctopic = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtEctopic"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            ctrl.MaxLength = 2
            ' Same filter and two-character limit as the other counts.
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtStillbirths() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtStillbirths = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtStillbirths"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            ctrl.MaxLength = 2
            ' Same filter and two-character limit as the other counts.
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtwifeoccupation() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtwifeoccupation = ctrl
            ' No type attribute is set. HtmlInputText renders type text by default, so this still
            ' renders as a text box.
            ctrl.ID = "txtwifeoccupation"
            ' The 25-character limit is shared by the two occupation boxes and the blood group
            ' box.
            ctrl.MaxLength = 25
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxthusoccupation() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txthusoccupation = ctrl
            ctrl.ID = "txthusoccupation"
            ctrl.MaxLength = 25
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtHusbandBG() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtHusbandBG = ctrl
            ctrl.ID = "txtHusbandBG"
            ctrl.MaxLength = 25
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivconfirmation() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divconfirmation = ctrl
            ctrl.ID = "divconfirmation"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Confirmation")
            ' display:none keeps the Confirmation box hidden when the page first renders. Its
            ' width, padding and bold text apply once something shows it.
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 20%; text-align: center; padding-top: 3%; padding-bottom: 2%; font-size: 12px; font-weight: bold; display: none;")
            Dim parser As IParserAccessor = ctrl
            ' The only content is whitespace, so any message text has to be placed into it later.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtOtherDiagnosis() As HtmlTextArea
            Dim ctrl As New HtmlTextArea()
            txtOtherDiagnosis = ctrl
            ctrl.Name = "txtOtherDiagnosis"
            ' A textarea's maxlength is an HTML attribute checked by the browser, capping typed
            ' input at 3990 characters.
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "3990")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea Dictionary EnableTemplate EMRTemplate")
            CType(ctrl, IAttributeAccessor).SetAttribute("data-templtype", "DIAGNOSIS")
            ' Rows 3 sets the initial height, while the inline style fixes it at 48px and disables
            ' resizing.
            ctrl.Rows = 3
            ctrl.ID = "txtOtherDiagnosis"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%; height: 48px; max-height: 48px;resize: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidNewflag() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidNewflag = ctrl
            ' Setting TemplateControl to the page makes the control resolve relative paths and
            ' template lookups against this page.
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidNewflag"
            ' Starts as "F" on first render. On postback, the posted value replaces it once form
            ' data is loaded.
            ctrl.Value = "F"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnPregMode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdnPregMode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnPregMode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Repeater header markup as one resource slice. It starts at 18942, right where the
            ' last head slice ends, and is 1589 bytes long.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18942, 1589, True))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control14() As DataBoundLiteralControl
            ' Two static strings and one data-bound slot render in the order static 0, bound 0,
            ' static 1. That gives an opening row and centered cell, then the row number, then
            ' whitespace before the row's next controls.
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                <tr >" & vbCrLf & "                                    <td style=""text-align:center"">")
            ctrl.SetStaticString(1, vbCrLf & "                                        ")
            ' The row number is filled in only when this control's DataBinding event fires, which
            ' happens when the repeater binds its items.
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control14
            Return ctrl
        End Function

        Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            ' ItemIndex is zero-based, so the first row shows 1 and the tenth shows 10. The number
            ' follows position in the bound data, not any stored serial value.
            literal.SetDataBoundString(0, Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control15() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ' Every repeater item gets the same ID. Each RepeaterItem is a naming container, so
            ' the rendered IDs still differ from row to row.
            ctrl.ID = "hidItemSlno"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control15
            Return ctrl
        End Function

        Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            ' DataItem("PP_SLNO") is a late-bound lookup on the row object. Convert.ToString turns
            ' Nothing or DBNull into an empty string, so a null column leaves the hidden value
            ' empty instead of throwing.
            hidden.Value = Convert.ToString(item.DataItem("PP_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control16() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ' Each hidden field in a row carries one column of the same data item, copied during
            ' binding.
            ctrl.ID = "hidYear"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control16
            Return ctrl
        End Function

        Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            ' Copies PP_YEAR the same way. A null year gives an empty value.
            hidden.Value = Convert.ToString(item.DataItem("PP_YEAR"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control17() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidGender"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control17
            Return ctrl
        End Function

        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            ' Copies PP_GENDER as text. No mapping or validation is done here.
            hidden.Value = Convert.ToString(item.DataItem("PP_GENDER"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control18() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidGestAge"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control18
            Return ctrl
        End Function

        Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            ' CurrentCulture formatting applies to numeric columns. A decimal PP_GESTAGE uses the
            ' request thread's decimal separator.
            hidden.Value = Convert.ToString(item.DataItem("PP_GESTAGE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control19() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidBirthWt"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control19
            Return ctrl
        End Function

        Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            ' A decimal weight such as 3.2 is formatted with the current culture, so under a
            ' comma-decimal culture it becomes "3,2". Client code that reads the value must accept
            ' that form.
            hidden.Value = Convert.ToString(item.DataItem("PP_BIRTHWT"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control20() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidDelType"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control20
            Return ctrl
        End Function

        Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            ' Copies PP_DELTYPE as stored. An empty value means the column was null or empty for
            ' that row.
            hidden.Value = Convert.ToString(item.DataItem("PP_DELTYPE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidBirthPlace"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control21
            Return ctrl
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            ' Last per-row binding, copying PP_BIRTHPLACE. These handlers run only when the
            ' repeater is data-bound, not on postbacks that skip binding.
            hidden.Value = Convert.ToString(item.DataItem("PP_BIRTHPLACE"), CultureInfo.CurrentCulture)
        End Sub
    End Class
End Namespace
