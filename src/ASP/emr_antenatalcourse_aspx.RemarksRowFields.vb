' Builds the hidden input fields inside each item of a Repeater on this antenatal course page, and
' copies one column of the item's bound row into each field when the item data-binds. Each builder
' creates an HtmlInputHidden, ties it to this page as its template control, sets its type
' attribute and server ID, and wires its DataBinding event to a matching handler. That handler
' reads the named column from the RepeaterItem's DataItem and stores it as text in Value. The last
' builder returns a literal that places sixteen bound values in adjacent table cells.
Namespace ASP
Partial Public Class emr_antenatalcourse_aspx
    Inherits Global.EMR_AntenatalCourse

    ''' <summary>
    ''' Fills one row's hidden field from the ORD_DATE column while that row binds. It relies on the
    ''' sender being the hidden input and on that input's binding container being the row.
    ''' </summary>
    Public Sub __DataBinding__control144(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        ' The event passes the control that raised it as Object, so it is cast back here. A sender
        ' of any other type makes CType throw InvalidCastException.
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        ' BindingContainer is the nearest data-binding naming container, which is the RepeaterItem
        ' here. The cast fails if the input is moved into some other kind of container.
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is typed Object, so the column is fetched by a late-bound default-member lookup
        ' by name, and the row object must expose an indexer that accepts "ORD_DATE". A DBNull or
        ' Nothing value becomes an empty string through Convert.ToString. The text follows the
        ' server thread's current culture, so a date here renders in that culture's format.
        target.Value = Convert.ToString(container.DataItem("ORD_DATE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes debuggers that use Just My Code step over this builder instead of
    ''' into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control145() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ' A new input is created on each call, so every Repeater item instantiated from the
        ' template gets its own field rather than sharing one.
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ' Setting TemplateControl to this page makes it the template control that the input
        ' resolves template-relative paths against.
        __ctrl.TemplateControl = Me
        ' Writes type="hidden" into the input's attribute collection through IAttributeAccessor,
        ' so the rendered tag carries that type explicitly.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' Every item repeats this same ID. Because RepeaterItem is a naming container, the
        ' rendered client IDs still differ per row, and server code can reach a row's field with
        ' FindControl("hidBloodGroup") on that item.
        __ctrl.ID = "hidBloodGroup"
        ' The value is not read at build time. It is filled only when DataBind reaches this
        ' control, after the row has been attached to the RepeaterItem.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control145
        ' The input is returned without a parent and renders only after it is added to a control
        ' collection.
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies the ORC_BLOODGROUP column of the current row into hidBloodGroup during the row's
    ''' DataBinding event.
    ''' </summary>
    Public Sub __DataBinding__control145(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The value is converted with the current culture. For example, a numeric column holding
        ' 12.5 becomes "12.5" under a culture with a point separator and "12,5" under one with a
        ' comma separator.
        target.Value = Convert.ToString(container.DataItem("ORC_BLOODGROUP"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control146() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' This ID is the key under which the haemoglobin field is found within its item, and it
        ' stays fixed across all rows.
        __ctrl.ID = "hidHaemoglobin"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control146
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ORC_HAEMOGLOBIN into hidHaemoglobin for the row being bound.
    ''' </summary>
    Public Sub __DataBinding__control146(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' A missing column fails at bind time, inside the late-bound lookup, and not when the
        ' control is built. Renaming the column in the data source therefore breaks only data
        ' binding.
        target.Value = Convert.ToString(container.DataItem("ORC_HAEMOGLOBIN"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control147() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' Each row's urine field carries this server ID, and the row's naming container keeps the
        ' client copies apart.
        __ctrl.ID = "hidUrine"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control147
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ORC_URINE into hidUrine when its Repeater item binds.
    ''' </summary>
    Public Sub __DataBinding__control147(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' A DBNull in this column gives Value an empty string, so code reading the field cannot
        ' tell a null from a stored empty text.
        target.Value = Convert.ToString(container.DataItem("ORC_URINE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control148() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' The ID hidRBS is repeated in every row and kept distinct on the client by the
        ' RepeaterItem naming container.
        __ctrl.ID = "hidRBS"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control148
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ORC_RBS into hidRBS for the current item.
    ''' </summary>
    Public Sub __DataBinding__control148(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The column value is first converted to a string. For a decimal such as 5.25, the
        ' separator in the result depends on the current culture.
        target.Value = Convert.ToString(container.DataItem("ORC_RBS"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control149() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' Each row's input is registered under this ID so it can be looked up by name inside its
        ' item.
        __ctrl.ID = "hidGCT"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control149
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ORC_GCT into hidGCT while the row binds.
    ''' </summary>
    Public Sub __DataBinding__control149(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The sender and container casts follow the same rules as the other handlers, so this
        ' handler is only valid for an input placed directly within a RepeaterItem template.
        target.Value = Convert.ToString(container.DataItem("ORC_GCT"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control150() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' Any change to this ID must also be made wherever the field is located by name.
        __ctrl.ID = "hidGTT"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control150
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ORC_GTT into hidGTT for the row being bound.
    ''' </summary>
    Public Sub __DataBinding__control150(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The value lands in the hidden field's Value, which is written into the rendered markup
        ' and sent back to the server on postback.
        target.Value = Convert.ToString(container.DataItem("ORC_GTT"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control151() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' Each row gets its own input under this ID within the item's naming scope.
        __ctrl.ID = "hidHBSAG"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control151
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ORC_HBSAG into hidHBSAG when the item data-binds.
    ''' </summary>
    Public Sub __DataBinding__control151(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The column value, of whatever type, is turned into text with the current culture before
        ' it is stored.
        target.Value = Convert.ToString(container.DataItem("ORC_HBSAG"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control152() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' The ID is the same for every repeated row, and its rendered client ID is prefixed per
        ' item.
        __ctrl.ID = "hidHIV"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control152
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ORC_HIV into hidHIV for the current Repeater item.
    ''' </summary>
    Public Sub __DataBinding__control152(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' A null column yields an empty Value rather than an exception, because Convert.ToString
        ' maps Nothing and DBNull to an empty string.
        target.Value = Convert.ToString(container.DataItem("ORC_HIV"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control153() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' This field's name-based lookup within an item depends on this exact ID.
        __ctrl.ID = "hidVRDL"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control153
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ORC_VRDL into hidVRDL when its row binds.
    ''' </summary>
    Public Sub __DataBinding__control153(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The lookup is late-bound by column name, so a typo in "ORC_VRDL" surfaces only at run
        ' time, when binding reaches this row.
        target.Value = Convert.ToString(container.DataItem("ORC_VRDL"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control154() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' Each item holds its own input with this ID under the item's naming container.
        __ctrl.ID = "hidTSH"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control154
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ORC_TSH into hidTSH for the row being bound.
    ''' </summary>
    Public Sub __DataBinding__control154(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Numeric results are formatted with the current culture. A value of 2.5 can render as
        ' "2,5" where the decimal separator is a comma.
        target.Value = Convert.ToString(container.DataItem("ORC_TSH"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control155() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' The ID is repeated in every row and kept unique on the client by the RepeaterItem naming
        ' container.
        __ctrl.ID = "hidPlatelet"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control155
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ORC_PLATELET into hidPlatelet while the item binds.
    ''' </summary>
    Public Sub __DataBinding__control155(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' An empty Value here can mean either a DBNull or an empty string in the source column.
        target.Value = Convert.ToString(container.DataItem("ORC_PLATELET"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control156() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' Each row's field is registered under this ID within its item.
        __ctrl.ID = "hidHCV"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control156
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ORC_HCV into hidHCV for the current item.
    ''' </summary>
    Public Sub __DataBinding__control156(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The read is evaluated once per item, at bind time. Later changes to the row are not
        ' reflected until the Repeater binds again.
        target.Value = Convert.ToString(container.DataItem("ORC_HCV"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control157() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' Lookups of this field by name within a row must use this ID exactly.
        __ctrl.ID = "hidHBA1C"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control157
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ORC_HBA1C into hidHBA1C when the row binds.
    ''' </summary>
    Public Sub __DataBinding__control157(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' A decimal column such as 6.8 becomes text using the current culture's decimal separator.
        target.Value = Convert.ToString(container.DataItem("ORC_HBA1C"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control158() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' Each item gets its own input under this ID, and the client ID is made unique per row.
        __ctrl.ID = "hidFBS"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control158
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ORC_FBS into hidFBS during the row's DataBinding event.
    ''' </summary>
    Public Sub __DataBinding__control158(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The casts and column lookup here share the same preconditions as the other handlers.
        target.Value = Convert.ToString(container.DataItem("ORC_FBS"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control159() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' The ID is repeated per row and scoped by the item's naming container.
        __ctrl.ID = "hidPPBS"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control159
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ORC_PPBS into hidPPBS for the row being bound.
    ''' </summary>
    Public Sub __DataBinding__control159(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' As with the other fields, a null column gives an empty Value.
        target.Value = Convert.ToString(container.DataItem("ORC_PPBS"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control160() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' This input carries a per-row marker read from the "Saved" column rather than an ORC_
        ' column, so the bound rows must expose that column as well.
        __ctrl.ID = "hidSaved"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control160
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies the Saved column into hidSaved when the item binds.
    ''' </summary>
    Public Sub __DataBinding__control160(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Whatever type Saved holds is rendered as text. A Boolean, for example, becomes "True" or
        ' "False".
        target.Value = Convert.ToString(container.DataItem("Saved"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control161() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' The ID is lowercase, unlike the other fields, so lookups by name must spell it exactly
        ' as hidremoved.
        __ctrl.ID = "hidremoved"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control161
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies the Removed column into hidremoved for the current row.
    ''' </summary>
    Public Sub __DataBinding__control161(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Like Saved, this column has no ORC_ prefix and must be present in every bound row, or
        ' the late-bound lookup fails.
        target.Value = Convert.ToString(container.DataItem("Removed"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control162() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' This field holds each row's OPN_KEY, which ties the row's rendered inputs to its source
        ' record.
        __ctrl.ID = "hidOPNKey"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control162
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies OPN_KEY into hidOPNKey while the row binds.
    ''' </summary>
    Public Sub __DataBinding__control162(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The key is written into the page as text. After a postback, Value holds whatever the
        ' browser sent back, not a fresh copy from the data source.
        target.Value = Convert.ToString(container.DataItem("OPN_KEY"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control163() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' The literal holds 17 static strings and 16 data-bound slots. Rendering alternates them
        ' as static 0, bound 0, static 1, and so on, ending with bound 15 and then static 16.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(17, 16)
        __ctrl.TemplateControl = Me
        ' The first static string closes the table cell left open before this literal and opens
        ' the cell for the first bound value.
        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                    </td>" & ControlChars.NewLine & "                                    <td>")
        ' Each middle string closes one value cell and opens the next, so the 16 bound values land
        ' in 16 adjacent cells of the same row.
        __ctrl.SetStaticString(1, "</td>" & ControlChars.NewLine & "                                    <td>")
        __ctrl.SetStaticString(2, "</td>" & ControlChars.NewLine & "                                    <td>")
        __ctrl.SetStaticString(3, "</td>" & ControlChars.NewLine & "                                    <td>")
        __ctrl.SetStaticString(4, "</td>" & ControlChars.NewLine & "                                    <td>")
        __ctrl.SetStaticString(5, "</td>" & ControlChars.NewLine & "                                    <td>")
        __ctrl.SetStaticString(6, "</td>" & ControlChars.NewLine & "                                    <td>")
        __ctrl.SetStaticString(7, "</td>" & ControlChars.NewLine & "                                    <td>")
        __ctrl.SetStaticString(8, "</td>" & ControlChars.NewLine & "                                    <td>")
        __ctrl.SetStaticString(9, "</td>" & ControlChars.NewLine & "                                    <td>")
        __ctrl.SetStaticString(10, "</td>" & ControlChars.NewLine & "                                    <td>")
        __ctrl.SetStaticString(11, "</td>" & ControlChars.NewLine & "                                    <td>")
        __ctrl.SetStaticString(12, "</td>" & ControlChars.NewLine & "                                    <td>")
        __ctrl.SetStaticString(13, "</td>" & ControlChars.NewLine & "                                    <td>")
        __ctrl.SetStaticString(14, "</td>" & ControlChars.NewLine & "                                    <td>")
        __ctrl.SetStaticString(15, "</td>" & ControlChars.NewLine & "                                    <td>")
        ' The last string closes the sixteenth value cell and opens one more cell with
        ' indentation, leaving it open for the markup that follows this literal.
        __ctrl.SetStaticString(16, "</td>" & ControlChars.NewLine & "                                    <td >" & ControlChars.NewLine & "                                        ")
        ' The bound slots stay unset, and so render nothing, until the DataBinding handler
        ' attached here runs when the item binds.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control163
        Return __ctrl
    End Function

End Class
End Namespace
