' Keeps a list of pregnancy records editable on the page. Each repeater item holds its values in
' hidden inputs, and the footer holds the text inputs used to add or edit a record. On each
' command the handler rebuilds a DataTable from those hidden inputs, applies the change and
' rebinds the repeater, so the rendered hidden fields carry the list from one postback to the
' next. EditRow copies an item into the footer and sets hdnPregMode to "E", so that a following
' AddRow updates that item instead of appending one. DeleteRow drops unsaved items but only flags
' saved ones as removed, and ItemDataBound hides the flagged items.
#Region " Imports "

Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Web.Script.Serialization

#End Region

Partial Class EMR_AntenatalCourse
    Inherits System.Web.UI.Page

#Region " Repeater "


    ''' <summary>
    ''' Handles the three repeater commands. Each branch starts from an empty DataTable whose
    ''' columns match the hidden inputs of an item, because the items' values exist only in those
    ''' inputs.
    ''' </summary>
    Protected Sub rptPregDetail_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptPregDetail.ItemCommand

        Dim objGenFn As New GenFunction
        Dim dt As DataTable = New DataTable
        dt.Columns.Add("PP_SLNo")
        dt.Columns.Add("PP_YEAR")
        dt.Columns.Add("PP_GENDER")
        dt.Columns.Add("PP_GESTAGE")
        dt.Columns.Add("PP_BIRTHWT")
        dt.Columns.Add("PP_DELTYPE")
        dt.Columns.Add("PP_BIRTHPLACE")
        dt.Columns.Add("PP_DURATION")
        dt.Columns.Add("PPC_CURRSTATUS")
        dt.Columns.Add("PP_COMMENTS")
        dt.Columns.Add("Saved")
        dt.Columns.Add("Removed")
        dt.Columns.Add("OPN_KEY")
        Dim dr As DataRow
        Dim SlNo As Integer = 0
        Dim tempDate As DateTime

        Dim Index As Integer
        Dim EditArgs() As String

        Dim SelectIndex As Integer
        Dim DeleteArgs() As String

        Dim ChangedIndex As Integer

        ' Gives the year as a four-digit string in the invariant culture, so that CDbl below reads
        ' it as a plain number, e.g. "2024" becomes 2024.
        Dim currentYear = Date.Now.ToString("yyyy", System.Globalization.CultureInfo.InvariantCulture())
        ' Cleared on every command and set to "Y" only after a successful add, so a failed check
        ' or any other command leaves it empty.
        ViewState("Added") = ""

        Select Case e.CommandName
            Case "AddRow"
                ' The repeater's last child control is taken as the footer item, and its first
                ' child as the container searched for the footer inputs.
                Dim ctrFooter = rptPregDetail.Controls(rptPregDetail.Controls.Count - 1).Controls(0)

                ' Each failed check shows a warning through RunScript and jumps to LastHere, which
                ' skips the rebuild and rebind and leaves the footer values as the user typed
                ' them.
                If DirectCast(ctrFooter.FindControl("txtfooteryear"), HtmlControls.HtmlInputText).Value = "" Then
                    RunScript("ShowError('Warning','Year cannot be blank');", False)
                    DirectCast(ctrFooter.FindControl("txtfooteryear"), HtmlControls.HtmlInputText).Focus()
                    GoTo LastHere
                End If
                ' The trimmed text must have at least four characters, so "999" fails here before
                ' the numeric checks run.
                If DirectCast(ctrFooter.FindControl("txtfooteryear"), HtmlControls.HtmlInputText).Value.Trim().Length < 4 Then
                    RunScript("ShowError('Warning','Enter A Valied Year');", False)
                    GoTo LastHere
                End If
                ' Val reads the year's leading number, so this compares numbers: "10000" and
                ' " 2030" are later than the current year. Text that is no number is left to the
                ' check below.
                If Val(DirectCast(ctrFooter.FindControl("txtfooteryear"), HtmlControls.HtmlInputText).Value) > CDbl(currentYear) Then
                    RunScript("ShowError('Warning','Year Must Be Less Than Current Year');", False)
                    DirectCast(ctrFooter.FindControl("txtfooteryear"), HtmlControls.HtmlInputText).Focus()
                    GoTo LastHere
                End If

                ' Input that is not numeric, and years more than 150 before the current year, are
                ' rejected.
                If Not IsNumeric(DirectCast(ctrFooter.FindControl("txtfooteryear"), HtmlControls.HtmlInputText).Value) OrElse CDbl(DirectCast(ctrFooter.FindControl("txtfooteryear"), HtmlControls.HtmlInputText).Value) < (CDbl(currentYear) - 150) Then
                    RunScript("ShowError('Warning','Enter A Valied Year');", False)
                    DirectCast(ctrFooter.FindControl("txtfooteryear"), HtmlControls.HtmlInputText).Focus()
                    GoTo LastHere
                End If

                objGenFn.ConvertToDate(DirectCast(ctrFooter.FindControl("txtfooteryear"), HtmlControls.HtmlInputText).Value, tempDate, "dd/MM/yyyy")

                ' A blank gender is accepted. Any other value must be exactly "M", "F", "O" or
                ' "T", so lowercase "m" is rejected.
                If DirectCast(ctrFooter.FindControl("txtfootergender"), HtmlControls.HtmlInputText).Value = "" Then
                Else
                    If DirectCast(ctrFooter.FindControl("txtfootergender"), HtmlControls.HtmlInputText).Value <> "M" And DirectCast(ctrFooter.FindControl("txtfootergender"), HtmlControls.HtmlInputText).Value <> "F" And DirectCast(ctrFooter.FindControl("txtfootergender"), HtmlControls.HtmlInputText).Value <> "O" And DirectCast(ctrFooter.FindControl("txtfootergender"), HtmlControls.HtmlInputText).Value <> "T" Then
                        RunScript("ShowError('Warning','Enter A Valied Gender');", False)
                        DirectCast(ctrFooter.FindControl("txtfootergender"), HtmlControls.HtmlInputText).Focus()
                        GoTo LastHere
                    End If
                End If

                With rptPregDetail
                    ' Copies every item into dt, including items hidden as removed, so the rebind
                    ' keeps them all. After the loop SlNo holds the serial of the last item
                    ' (serials 1, 2, 3 give 3), and CInt needs that serial to be numeric.
                    For Index = 0 To rptPregDetail.Items.Count - 1
                        dr = dt.NewRow()
                        dr.Item("PP_SLNO") = CType(.Items.Item(Index).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value
                        dr.Item("PP_YEAR") = CType(.Items.Item(Index).FindControl("hidYear"), HtmlControls.HtmlInputHidden).Value
                        dr.Item("PP_GENDER") = CType(.Items.Item(Index).FindControl("hidGender"), HtmlControls.HtmlInputHidden).Value
                        dr.Item("PP_GESTAGE") = CType(.Items.Item(Index).FindControl("hidGestAge"), HtmlControls.HtmlInputHidden).Value
                        dr.Item("PP_BIRTHWT") = CType(.Items.Item(Index).FindControl("hidBirthWt"), HtmlControls.HtmlInputHidden).Value
                        dr.Item("PP_DELTYPE") = CType(.Items.Item(Index).FindControl("hidDelType"), HtmlControls.HtmlInputHidden).Value
                        dr.Item("PP_BIRTHPLACE") = CType(.Items.Item(Index).FindControl("hidBirthPlace"), HtmlControls.HtmlInputHidden).Value
                        dr.Item("PP_DURATION") = CType(.Items.Item(Index).FindControl("hidDuration"), HtmlControls.HtmlInputHidden).Value
                        dr.Item("PPC_CURRSTATUS") = CType(.Items.Item(Index).FindControl("hidCurStatus"), HtmlControls.HtmlInputHidden).Value
                        dr.Item("PP_COMMENTS") = CType(.Items.Item(Index).FindControl("hidComments"), HtmlControls.HtmlInputHidden).Value
                        dr.Item("Saved") = CType(.Items.Item(Index).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value
                        dr.Item("Removed") = CType(.Items.Item(Index).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value
                        dr.Item("OPN_KEY") = CType(.Items.Item(Index).FindControl("hidOPNKey"), HtmlControls.HtmlInputHidden).Value
                        dt.Rows.Add(dr)
                        SlNo = CInt(dr("PP_SLNO"))
                    Next
                End With

                ctrFooter = rptPregDetail.Controls(rptPregDetail.Controls.Count - 1).Controls(0)
                ' An existing row is updated in place only when the footer's serial and key both
                ' match a row and EditRow has set the mode to "E". Clearing the mode makes the
                ' next add append. Otherwise the new row takes the next serial (4 after 1, 2, 3),
                ' and Saved and Removed start as "F".
                If dt.Select("PP_SLNO='" + DirectCast(ctrFooter.FindControl("hidFooterItemSlno"), HtmlControls.HtmlInputHidden).Value + "' and OPN_KEY='" + DirectCast(ctrFooter.FindControl("hidFooterOPNKey"), HtmlControls.HtmlInputHidden).Value + "'").Count > 0 And hdnPregMode.Value = "E" Then
                    hdnPregMode.Value = ""
                    dr = dt.Select("PP_SLNO='" + DirectCast(ctrFooter.FindControl("hidfooterItemSlno"), HtmlControls.HtmlInputHidden).Value + "' and OPN_KEY='" + DirectCast(ctrFooter.FindControl("hidFooterOPNKey"), HtmlControls.HtmlInputHidden).Value + "'").FirstOrDefault()
                Else
                    dr = dt.NewRow()
                    dr.Item("PP_SLNO") = SlNo + 1
                    dr.Item("Saved") = "F"
                    dr.Item("Removed") = "F"
                End If

                ' The footer values overwrite every data column of dr, whether dr is a matched row
                ' or a new one. A matched row keeps its Saved and Removed flags.
                dr.Item("PP_YEAR") = DirectCast(ctrFooter.FindControl("txtfooteryear"), HtmlControls.HtmlInputText).Value
                dr.Item("PP_GENDER") = DirectCast(ctrFooter.FindControl("txtfootergender"), HtmlControls.HtmlInputText).Value
                dr.Item("PP_GESTAGE") = DirectCast(ctrFooter.FindControl("txtfootergestage"), HtmlControls.HtmlInputText).Value
                dr.Item("PP_BIRTHWT") = DirectCast(ctrFooter.FindControl("txtfooterbirthweight"), HtmlControls.HtmlInputText).Value
                dr.Item("PP_DELTYPE") = DirectCast(ctrFooter.FindControl("txtfooterdeliverytype"), HtmlControls.HtmlInputText).Value
                dr.Item("PP_BIRTHPLACE") = DirectCast(ctrFooter.FindControl("txtfooterbirthplace"), HtmlControls.HtmlInputText).Value
                dr.Item("PP_DURATION") = DirectCast(ctrFooter.FindControl("txtfooterduration"), HtmlControls.HtmlInputText).Value
                dr.Item("PPC_CURRSTATUS") = DirectCast(ctrFooter.FindControl("txtFooterCurStatus"), HtmlControls.HtmlInputText).Value
                dr.Item("PP_COMMENTS") = DirectCast(ctrFooter.FindControl("txtfootercomments"), HtmlControls.HtmlInputText).Value
                ' When the footer key is empty, as for a new entry, the page-level key in
                ' hidOPNKey is used. An edited row keeps its own key.
                If DirectCast(ctrFooter.FindControl("hidFooterOPNKey"), HtmlControls.HtmlInputHidden).Value = "" Then
                    dr.Item("OPN_KEY") = hidOPNKey.Value
                Else
                    dr.Item("OPN_KEY") = DirectCast(ctrFooter.FindControl("hidFooterOPNKey"), HtmlControls.HtmlInputHidden).Value
                End If
                ' A match means dr already belongs to dt, and adding it again would throw, so only
                ' a new row is added here.
                If dt.Select("PP_SLNO='" + DirectCast(ctrFooter.FindControl("hidFooterItemSlno"), HtmlControls.HtmlInputHidden).Value + "' and OPN_KEY='" + DirectCast(ctrFooter.FindControl("hidFooterOPNKey"), HtmlControls.HtmlInputHidden).Value + "'").Count = 0 Then
                    dt.Rows.Add(dr)
                End If


                ' Rebinding recreates the items from dt, so their hidden fields hold the updated
                ' list for the next postback.
                dt.AcceptChanges()
                rptPregDetail.DataSource = dt
                rptPregDetail.DataBind()
                ViewState("Added") = "Y"
                rptPregDetail.Controls(rptPregDetail.Controls.Count - 1).Controls(0).FindControl("txtfooteryear").Focus()
' Jump target for the failed checks above. Reaching it ends the AddRow branch without saving or
' rebinding.
LastHere:
            ' CommandArgument must be "serial,key". Fewer than two parts makes EditArgs(1) throw.
            Case "EditRow"
                ' Mode "E" is set before the search, so it stays set even when no item matches the
                ' argument.
                hdnPregMode.Value = "E"
                With rptPregDetail
                    dt.Clear()
                    EditArgs = e.CommandArgument.ToString().Split(",")
                    For SelectIndex = 0 To rptPregDetail.Items.Count - 1
                        ' An item is identified by its serial and key together. The matching
                        ' item's values are copied into the footer, including the serial and key
                        ' hidden fields that AddRow later uses to find the row. There is no rebind
                        ' here, so the footer renders these values back for editing.
                        If EditArgs(0) = CType(.Items.Item(SelectIndex).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value And EditArgs(1) = CType(rptPregDetail.Items.Item(SelectIndex).FindControl("hidOPNKey"), HtmlControls.HtmlInputHidden).Value Then
                            With rptPregDetail.Controls(rptPregDetail.Controls.Count - 1).Controls(0)
                                CType(.FindControl("hidfooterItemSlno"), HtmlControls.HtmlInputHidden).Value = CType(rptPregDetail.Items.Item(SelectIndex).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value
                                CType(.FindControl("txtfooteryear"), HtmlControls.HtmlInputText).Value = CType(rptPregDetail.Items.Item(SelectIndex).FindControl("hidYear"), HtmlControls.HtmlInputHidden).Value
                                CType(.FindControl("txtfootergender"), HtmlControls.HtmlInputText).Value = CType(rptPregDetail.Items.Item(SelectIndex).FindControl("hidGender"), HtmlControls.HtmlInputHidden).Value
                                CType(.FindControl("txtfootergestage"), HtmlControls.HtmlInputText).Value = CType(rptPregDetail.Items.Item(SelectIndex).FindControl("hidGestAge"), HtmlControls.HtmlInputHidden).Value
                                CType(.FindControl("txtfooterbirthweight"), HtmlControls.HtmlInputText).Value = CType(rptPregDetail.Items.Item(SelectIndex).FindControl("hidBirthWt"), HtmlControls.HtmlInputHidden).Value
                                CType(.FindControl("txtfooterdeliverytype"), HtmlControls.HtmlInputText).Value = CType(rptPregDetail.Items.Item(SelectIndex).FindControl("hidDelType"), HtmlControls.HtmlInputHidden).Value
                                CType(.FindControl("txtfooterbirthplace"), HtmlControls.HtmlInputText).Value = CType(rptPregDetail.Items.Item(SelectIndex).FindControl("hidBirthPlace"), HtmlControls.HtmlInputHidden).Value
                                CType(.FindControl("txtfooterduration"), HtmlControls.HtmlInputText).Value = CType(rptPregDetail.Items.Item(SelectIndex).FindControl("hidDuration"), HtmlControls.HtmlInputHidden).Value
                                CType(.FindControl("txtFooterCurStatus"), HtmlControls.HtmlInputText).Value = CType(rptPregDetail.Items.Item(SelectIndex).FindControl("hidCurStatus"), HtmlControls.HtmlInputHidden).Value
                                CType(.FindControl("txtfootercomments"), HtmlControls.HtmlInputText).Value = CType(rptPregDetail.Items.Item(SelectIndex).FindControl("hidComments"), HtmlControls.HtmlInputHidden).Value
                                CType(.FindControl("hidFooterOPNKey"), HtmlControls.HtmlInputHidden).Value = CType(rptPregDetail.Items.Item(SelectIndex).FindControl("hidOPNKey"), HtmlControls.HtmlInputHidden).Value
                            End With
                        End If
                    Next
                End With
                rptPregDetail.Controls(rptPregDetail.Controls.Count - 1).Controls(0).FindControl("txtfooteryear").Focus()
            Case "DeleteRow"
                With rptPregDetail
                    dt.Clear()
                    ' Uses the same "serial,key" argument format as EditRow and indexes
                    ' DeleteArgs(1) in the same way.
                    DeleteArgs = e.CommandArgument.ToString().Split(",")
                    For ChangedIndex = 0 To rptPregDetail.Items.Count - 1
                        ' Keeps every item except an unsaved one that matches both serial and key;
                        ' that item is dropped from the list entirely. A matching item whose
                        ' hidSaved is "T" is kept.
                        If DeleteArgs(0) <> CType(.Items.Item(ChangedIndex).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value Or DeleteArgs(1) <> CType(.Items.Item(ChangedIndex).FindControl("hidOPNKey"), HtmlControls.HtmlInputHidden).Value Or CType(.Items.Item(ChangedIndex).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value = "T" Then
                            dr = dt.NewRow()
                            ' Serials are renumbered from 1 in the kept order, counting hidden
                            ' removed rows too. For example, serials 1, 2, 3 with unsaved 2
                            ' deleted become 1, 2, so AddRow's "last serial + 1" again yields the
                            ' next number.
                            SlNo = SlNo + 1
                            dr.Item("PP_SLNO") = SlNo
                            dr.Item("PP_YEAR") = CType(.Items.Item(ChangedIndex).FindControl("hidYear"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("PP_GENDER") = CType(.Items.Item(ChangedIndex).FindControl("hidGender"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("PP_GESTAGE") = CType(.Items.Item(ChangedIndex).FindControl("hidGestAge"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("PP_BIRTHWT") = CType(.Items.Item(ChangedIndex).FindControl("hidBirthWt"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("PP_DELTYPE") = CType(.Items.Item(ChangedIndex).FindControl("hidDelType"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("PP_BIRTHPLACE") = CType(.Items.Item(ChangedIndex).FindControl("hidBirthPlace"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("PP_DURATION") = CType(.Items.Item(ChangedIndex).FindControl("hidDuration"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("PPC_CURRSTATUS") = CType(.Items.Item(ChangedIndex).FindControl("hidCurStatus"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("PP_COMMENTS") = CType(.Items.Item(ChangedIndex).FindControl("hidComments"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("Saved") = CType(.Items.Item(ChangedIndex).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value
                            ' A saved item that matches is flagged Removed "T" rather than
                            ' dropped. It stays in the table, and ItemDataBound hides it. Every
                            ' other kept item keeps its own Removed value.
                            If DeleteArgs(0) = CType(.Items.Item(ChangedIndex).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value And DeleteArgs(1) = CType(.Items.Item(ChangedIndex).FindControl("hidOPNKey"), HtmlControls.HtmlInputHidden).Value And CType(.Items.Item(ChangedIndex).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value = "T" Then
                                dr.Item("Removed") = "T"
                            Else
                                dr.Item("Removed") = CType(.Items.Item(ChangedIndex).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value
                            End If
                            dr.Item("OPN_KEY") = CType(.Items.Item(ChangedIndex).FindControl("hidOPNKey"), HtmlControls.HtmlInputHidden).Value
                            dt.Rows.Add(dr)
                        End If
                    Next
                    dt.AcceptChanges()
                    rptPregDetail.DataSource = dt
                    rptPregDetail.DataBind()

                    rptPregDetail.Controls(rptPregDetail.Controls.Count - 1).Controls(0).FindControl("txtfooteryear").Focus()
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Runs for each item during DataBind. An item whose hidden Removed flag is "T" is not shown
    ''' but stays in Items, so the command loops above still read it and carry it into the next
    ''' rebuilt table.
    ''' </summary>
    Protected Sub rptPregDetail_ItemDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles rptPregDetail.ItemDataBound
        Select Case e.Item.ItemType
            Case ListItemType.AlternatingItem, ListItemType.Item
                If CType(e.Item.FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value = "T" Then
                    e.Item.Visible = False
                End If
        End Select
    End Sub

#End Region

End Class
