' Handles the server side of an antenatal course page: starting a new course and keeping an
' obstetric remarks grid whose rows exist only in the rendered repeater between postbacks. Each
' remark row carries its values in hidden inputs. Every add, edit or delete therefore rebuilds a
' DataTable from those hidden fields, changes it and rebinds the repeater. The repeater footer
' serves as the entry form: EditRow copies a row into it and sets hdnRemarksMode to E, and the
' next AddRow writes the footer back over that row instead of appending. Deleting marks saved rows
' as removed, which ItemDataBound then hides, and drops unsaved rows outright.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Partial Class EMR_AntenatalCourse
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Resets in two steps. The first click only fills the confirmation text and opens the dialog.
    ''' The clearing branch runs only on a postback where hidNewflag arrives as T. Both branches set
    ''' the flag back to F, so the next click asks again.
    ''' </summary>
    Protected Sub btnNew_ServerClick(sender As Object, e As EventArgs) Handles btnNew.ServerClick
        Dim objGen As New GenFunction
        If hidNewflag.Value <> "T" Then
            hidNewflag.Value = "F"
            Dim strConfirmation As String = "Do you want to create new course ? "
            divconfirmation.InnerText = strConfirmation
            RunScript("$('#divconfirmation').text('" + strConfirmation + "');", False)
            RunScript("ShowDialog();", False)
        Else
            hidNewflag.Value = "F"
            ' hidStartOPNKey goes back to 0. Both repeaters are bound to an empty table with no
            ' columns, so neither shows any data rows after this postback.
            hidStartOPNKey.Value = 0
            rptCourseDetail.DataSource = New DataTable
            rptCourseDetail.DataBind()
            rptObstetricsRemarks.DataSource = New DataTable
            rptObstetricsRemarks.DataBind()
            ' Text boxes, text areas and checkboxes are cleared in the browser. Calling change()
            ' after unchecking fires any change handlers bound to those checkboxes, so dependent
            ' elements follow the cleared state.
            RunScript("$('input[type=text],textarea').val('');", True)
            RunScript("$('input[type=checkbox]').prop('checked', false).change(); ", True)
        End If
    End Sub

    ''' <summary>
    ''' Runs for each repeater row during DataBind. The item-type test skips header and footer
    ''' items.
    ''' </summary>
    Protected Sub rptObstetricsRemarks_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptObstetricsRemarks.ItemDataBound
        If (e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem) Then
            ' DeleteRow keeps soft-deleted rows in the data with hidRemoved set to T. They are
            ' hidden here rather than removed from the table.
            If (CType(e.Item.FindControl("hidRemoved"), HtmlInputHidden).Value = "T") Then
                e.Item.Visible = False
            End If
            ' Edit and delete icons are hidden only when the row's key is positive and differs
            ' from the page's hidOPNKey. Val turns blank or non-numeric text into 0, so such rows
            ' keep their icons. Example: with hidOPNKey 12, a row keyed 7 loses both icons, while
            ' rows keyed 12 or blank keep them.
            If (Not Val(CType(e.Item.FindControl("hidOPNKey"), HtmlInputHidden).Value) = Val(hidOPNKey.Value)) And Val(CType(e.Item.FindControl("hidOPNKey"), HtmlInputHidden).Value) > 0 Then
                CType(e.Item.FindControl("imgEdit"), Image).Visible = False
                CType(e.Item.FindControl("imgDelete"), Image).Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles the AddRow, EditRow and DeleteRow commands. Any other command name leaves the grid
    ''' untouched apart from clearing ViewState Added.
    ''' </summary>
    Protected Sub rptObstetricsRemarks_ItemCommand(source As Object, e As RepeaterCommandEventArgs) Handles rptObstetricsRemarks.ItemCommand

        Dim remarkDate As Date
        Dim dtObstetricsRemarks As DataTable
        Dim objGen As New GenFunction
        Dim drObstetricsRemarksandRow As DataRow
        Dim intItemLstSlNo As Integer = 0
        ' Added is cleared on every command and set to Y only after a successful add. It records
        ' whether this postback appended or updated a remark.
        ViewState("Added") = ""

        ' Working table that mirrors the hidden fields of each repeater row. Columns are added
        ' without a type, so every value is held as a string, including ORN_SLNo and OPN_KEY.
        dtObstetricsRemarks = New DataTable
        dtObstetricsRemarks.Columns.Add("ORN_SLNo")
        dtObstetricsRemarks.Columns.Add("ORD_DATE")
        dtObstetricsRemarks.Columns.Add("ORC_BLOODGROUP")
        dtObstetricsRemarks.Columns.Add("ORC_HAEMOGLOBIN")
        dtObstetricsRemarks.Columns.Add("ORC_URINE")
        dtObstetricsRemarks.Columns.Add("ORC_RBS")
        dtObstetricsRemarks.Columns.Add("ORC_GCT")
        dtObstetricsRemarks.Columns.Add("ORC_GTT")
        dtObstetricsRemarks.Columns.Add("ORC_HBSAG")
        dtObstetricsRemarks.Columns.Add("ORC_HIV")
        dtObstetricsRemarks.Columns.Add("ORC_VRDL")
        dtObstetricsRemarks.Columns.Add("ORC_TSH")
        dtObstetricsRemarks.Columns.Add("ORC_PLATELET")
        dtObstetricsRemarks.Columns.Add("ORC_HCV")
        dtObstetricsRemarks.Columns.Add("ORC_HBA1C")
        dtObstetricsRemarks.Columns.Add("ORC_FBS")
        dtObstetricsRemarks.Columns.Add("ORC_PPBS")
        ' Saved and Removed hold the T/F flags that DeleteRow and ItemDataBound act on.
        ' ItemDataBound compares OPN_KEY with hidOPNKey to decide whether a row may be edited.
        dtObstetricsRemarks.Columns.Add("Saved")
        dtObstetricsRemarks.Columns.Add("Removed")
        dtObstetricsRemarks.Columns.Add("OPN_KEY")

        Dim FooterItem As Control
        Dim i As Integer
        Dim RemarksFooter As Control

        Select Case e.CommandName
            Case "AddRow"
                ' The repeater's last child control is taken as the footer item, and its first
                ' child as the entry area. When that area is hidden, AddRow does nothing.
                If rptObstetricsRemarks.Controls(rptObstetricsRemarks.Controls.Count - 1).Controls(0).Visible = False Then

                Else
                    RemarksFooter = rptObstetricsRemarks.Controls(rptObstetricsRemarks.Controls.Count - 1).Controls(0)
                    ' The untrimmed blank test catches an empty box. A box holding only spaces
                    ' passes it and is rejected below by the trimmed-length branch as an invalid
                    ' date.
                    If CType(RemarksFooter.FindControl("txtDate"), HtmlInputText).Value = "" Then
                        RunScript("ShowError('Warning','Obstetric Remarks Date cannot be blank');", False)
                        CType(RemarksFooter.FindControl("txtDate"), HtmlInputText).Focus()
                        Exit Sub
                    Else
                        If CType(RemarksFooter.FindControl("txtDate"), HtmlInputText).Value.Trim.Length > 0 Then
                            ' The date must parse in dd/MM/yyyy form. A False result from
                            ' ConvertToDate stops the add and leaves the footer as typed. The row
                            ' later stores the footer text, not remarkDate.
                            If objGen.ConvertToDate(CType(RemarksFooter.FindControl("txtDate"), HtmlInputText).Value.Trim, remarkDate, "dd/MM/yyyy") = False Then
                                objGen.RunScript(Me, "ShowError('Warning','Invalid Date ');", False)
                                CType(RemarksFooter.FindControl("txtDate"), HtmlInputText).Focus()
                                Exit Sub
                            End If
                        Else
                            objGen.RunScript(Me, "ShowError('Warning','Invalid Date ');", False)
                            CType(RemarksFooter.FindControl("txtDate"), HtmlInputText).Focus()
                            Exit Sub
                        End If
                    End If

                    With rptObstetricsRemarks
                        ' Rebuilds the table from the hidden fields of every current item,
                        ' including soft-deleted ones. Values entered in earlier postbacks are
                        ' therefore carried into the rebound repeater.
                        For i = 0 To rptObstetricsRemarks.Items.Count - 1
                            drObstetricsRemarksandRow = dtObstetricsRemarks.NewRow()

                            ' Each hidden field maps to one table column. Adding a column means
                            ' adding its hidden input to the item template and matching lines
                            ' here, in the footer copy below, in EditRow and in DeleteRow.
                            drObstetricsRemarksandRow("ORN_SLNo") = CType(.Items(i).FindControl("hidItemSlno"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORD_DATE") = CType(.Items(i).FindControl("hidDate"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_BLOODGROUP") = CType(.Items(i).FindControl("hidBloodGroup"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_HAEMOGLOBIN") = CType(.Items(i).FindControl("hidHaemoglobin"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_URINE") = CType(.Items(i).FindControl("hidUrine"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_RBS") = CType(.Items(i).FindControl("hidRBS"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_GCT") = CType(.Items(i).FindControl("hidGCT"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_GTT") = CType(.Items(i).FindControl("hidGTT"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_HBSAG") = CType(.Items(i).FindControl("hidHBSAG"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_HIV") = CType(.Items(i).FindControl("hidHIV"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_VRDL") = CType(.Items(i).FindControl("hidVRDL"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_TSH") = CType(.Items(i).FindControl("hidTSH"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_PLATELET") = CType(.Items(i).FindControl("hidPlatelet"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_HCV") = CType(.Items(i).FindControl("hidHCV"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_HBA1C") = CType(.Items(i).FindControl("hidHBA1C"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_FBS") = CType(.Items(i).FindControl("hidFBS"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_PPBS") = CType(.Items(i).FindControl("hidPPBS"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("Saved") = CType(.Items(i).FindControl("hidSaved"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("Removed") = CType(.Items(i).FindControl("hidRemoved"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("OPN_KEY") = CType(.Items(i).FindControl("hidOPNKey"), HtmlInputHidden).Value
                            dtObstetricsRemarks.Rows.Add(drObstetricsRemarksandRow)

                            ' Keeps the serial number of the last item, not the largest, as the
                            ' base for a new row. Example: items numbered 1, 2, 4 give a new row
                            ' 5. With no items it stays 0, and the new row gets 1.
                            intItemLstSlNo = drObstetricsRemarksandRow("ORN_SLNo")
                        Next
                    End With

                    ' The footer is looked up again here. Its hidden inputs carry the serial
                    ' number and key that EditRow set.
                    FooterItem = rptObstetricsRemarks.Controls(rptObstetricsRemarks.Controls.Count - 1).Controls(0)

                    ' Update path: the existing row is reused and overwritten in place only when
                    ' hdnRemarksMode is E and a row matches both the footer serial number and the
                    ' footer key. The mode is then cleared, so the following add appends again.
                    If Not dtObstetricsRemarks.Select("ORN_SLNo='" + CType(FooterItem.FindControl("hidFooterItemSlno"), HtmlInputHidden).Value + "' and OPN_KEY='" + CType(FooterItem.FindControl("hidFooterOPNKey"), HtmlInputHidden).Value + "'").Count = 0 And hdnRemarksMode.Value = "E" Then
                        hdnRemarksMode.Value = ""
                        drObstetricsRemarksandRow = dtObstetricsRemarks.Select("ORN_SLNo='" + CType(FooterItem.FindControl("hidfooterItemSlno"), HtmlInputHidden).Value + "' and OPN_KEY='" + CType(FooterItem.FindControl("hidFooterOPNKey"), HtmlInputHidden).Value + "'").FirstOrDefault
                    Else
                        ' Append path: the new row gets the last serial plus one and starts with
                        ' Saved and Removed both F.
                        drObstetricsRemarksandRow = dtObstetricsRemarks.NewRow()
                        drObstetricsRemarksandRow("ORN_SLNo") = intItemLstSlNo + 1
                        drObstetricsRemarksandRow("Saved") = "F"
                        drObstetricsRemarksandRow("Removed") = "F"
                    End If

                    ' Both paths copy every footer text box into the chosen row, so an edit
                    ' replaces all fields, not only the changed ones.
                    drObstetricsRemarksandRow("ORD_DATE") = CType(FooterItem.FindControl("txtDate"), HtmlInputText).Value
                    drObstetricsRemarksandRow("ORC_BLOODGROUP") = CType(FooterItem.FindControl("txtBloodGroup"), HtmlInputText).Value
                    drObstetricsRemarksandRow("ORC_HAEMOGLOBIN") = CType(FooterItem.FindControl("txtHaemoglobin"), HtmlInputText).Value
                    drObstetricsRemarksandRow("ORC_URINE") = CType(FooterItem.FindControl("txtUrine"), HtmlInputText).Value
                    drObstetricsRemarksandRow("ORC_RBS") = CType(FooterItem.FindControl("txtRBS"), HtmlInputText).Value
                    drObstetricsRemarksandRow("ORC_GCT") = CType(FooterItem.FindControl("txtGCT"), HtmlInputText).Value
                    drObstetricsRemarksandRow("ORC_GTT") = CType(FooterItem.FindControl("txtGTT"), HtmlInputText).Value
                    drObstetricsRemarksandRow("ORC_HBSAG") = CType(FooterItem.FindControl("txtHBSAG"), HtmlInputText).Value
                    drObstetricsRemarksandRow("ORC_HIV") = CType(FooterItem.FindControl("txtHIV"), HtmlInputText).Value
                    drObstetricsRemarksandRow("ORC_VRDL") = CType(FooterItem.FindControl("txtVRDL"), HtmlInputText).Value
                    drObstetricsRemarksandRow("ORC_TSH") = CType(FooterItem.FindControl("txtTSH"), HtmlInputText).Value
                    drObstetricsRemarksandRow("ORC_PLATELET") = CType(FooterItem.FindControl("txtPlatelet"), HtmlInputText).Value
                    drObstetricsRemarksandRow("ORC_HCV") = CType(FooterItem.FindControl("txtHCV"), HtmlInputText).Value
                    drObstetricsRemarksandRow("ORC_HBA1C") = CType(FooterItem.FindControl("txtHBA1C"), HtmlInputText).Value
                    drObstetricsRemarksandRow("ORC_FBS") = CType(FooterItem.FindControl("txtFBS"), HtmlInputText).Value
                    drObstetricsRemarksandRow("ORC_PPBS") = CType(FooterItem.FindControl("txtPPBS"), HtmlInputText).Value

                    ' A blank footer key means a new entry, which takes the page's hidOPNKey. A
                    ' row loaded by EditRow keeps the key it was loaded with.
                    If CType(FooterItem.FindControl("hidFooterOPNKey"), HtmlInputHidden).Value = "" Then
                        drObstetricsRemarksandRow("OPN_KEY") = hidOPNKey.Value
                    Else
                        drObstetricsRemarksandRow("OPN_KEY") = CType(FooterItem.FindControl("hidFooterOPNKey"), HtmlInputHidden).Value
                    End If

                    ' A row is appended only when no existing row matches the footer keys. This
                    ' keeps an edited row, which is already in the table, from being added twice.
                    If dtObstetricsRemarks.Select("ORN_SLNo='" + CType(FooterItem.FindControl("hidFooterItemSlno"), HtmlInputHidden).Value + "' and OPN_KEY='" + CType(FooterItem.FindControl("hidFooterOPNKey"), HtmlInputHidden).Value + "'").Count = 0 Then
                        dtObstetricsRemarks.Rows.Add(drObstetricsRemarksandRow)
                    End If

                    ' AcceptChanges clears the row states before binding. The repeater is rebuilt
                    ' from the table, so its hidden fields again match the table's contents.
                    dtObstetricsRemarks.AcceptChanges()
                    rptObstetricsRemarks.DataSource = dtObstetricsRemarks
                    rptObstetricsRemarks.DataBind()
                    ViewState("Added") = "Y"

                    ' DataBind recreates the footer, so it is found again by position before its
                    ' date box gets focus.
                    rptObstetricsRemarks.Controls(rptObstetricsRemarks.Controls.Count - 1).Controls(0).FindControl("txtDate").Focus()
                End If
            ' Loads a row into the footer for editing without rebinding. The update itself happens
            ' on the next AddRow, which sees mode E.
            Case "EditRow"
                hdnRemarksMode.Value = "E"
                With rptObstetricsRemarks

                    dtObstetricsRemarks.Clear()
                    Dim strItem() As String
                    Dim j As Integer
                    ' CommandArgument is expected as serial and key separated by a comma, and both
                    ' parts must be present. A row is chosen only if both match its hidden fields.
                    ' Example: 3,12 selects the item whose hidItemSlno is 3 and hidOPNKey is 12.
                    strItem = e.CommandArgument.ToString.Split(",")

                    For j = 0 To rptObstetricsRemarks.Items.Count - 1

                        If strItem(0) = CType(.Items(j).FindControl("hidItemSlno"), HtmlInputHidden).Value And strItem(1) = CType(rptObstetricsRemarks.Items(j).FindControl("hidOPNKey"), HtmlInputHidden).Value Then

                            FooterItem = rptObstetricsRemarks.Controls(rptObstetricsRemarks.Controls.Count - 1).Controls(0)

                            CType(FooterItem.FindControl("hidfooterItemSlno"), HtmlInputHidden).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidItemSlno"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtDate"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidDate"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtBloodGroup"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidBloodGroup"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtHaemoglobin"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidHaemoglobin"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtUrine"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidUrine"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtRBS"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidRBS"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtGCT"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidGCT"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtGTT"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidGTT"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtHBSAG"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidHBSAG"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtHIV"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidHIV"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtVRDL"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidVRDL"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtTSH"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidTSH"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtPlatelet"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidPlatelet"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtHCV"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidHCV"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtHBA1C"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidHBA1C"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtFBS"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidFBS"), HtmlInputHidden).Value
                            CType(FooterItem.FindControl("txtPPBS"), HtmlInputText).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidPPBS"), HtmlInputHidden).Value
                            ' The footer key comes from the row, so AddRow's lookup finds this row
                            ' and its OPN_KEY stays unchanged.
                            CType(FooterItem.FindControl("hidFooterOPNKey"), HtmlInputHidden).Value = CType(rptObstetricsRemarks.Items(j).FindControl("hidOPNKey"), HtmlInputHidden).Value

                        End If
                    Next


                End With

                ' Focus goes to the footer date box so the loaded row can be amended directly.
                rptObstetricsRemarks.Controls(rptObstetricsRemarks.Controls.Count - 1).Controls(0).FindControl("txtDate").Focus()
            ' Rebuilds the table from all items and applies the delete to the one whose serial and
            ' key match the argument.
            Case "DeleteRow"
                With rptObstetricsRemarks
                    Dim strItem() As String
                    Dim k As Integer

                    dtObstetricsRemarks.Clear()

                    strItem = e.CommandArgument.ToString.Split(",")

                    For k = 0 To rptObstetricsRemarks.Items.Count - 1

                        ' Keeps every non-matching item, and keeps the matching item if it is
                        ' saved. An unsaved match is skipped, so it disappears on rebind. Serial
                        ' numbers are not renumbered: deleting unsaved row 3 of rows 1 to 4 leaves
                        ' 1, 2, 4.
                        If strItem(0) <> CType(.Items(k).FindControl("hidItemSlno"), HtmlInputHidden).Value Or strItem(1) <> CType(.Items(k).FindControl("hidOPNKey"), HtmlInputHidden).Value Or CType(.Items(k).FindControl("hidSaved"), HtmlInputHidden).Value = "T" Then
                            drObstetricsRemarksandRow = dtObstetricsRemarks.NewRow()
                            intItemLstSlNo = intItemLstSlNo + 1

                            drObstetricsRemarksandRow("ORN_SLNo") = CType(.Items(k).FindControl("hidItemSlno"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORD_DATE") = CType(.Items(k).FindControl("hidDate"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_BLOODGROUP") = CType(.Items(k).FindControl("hidBloodGroup"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_HAEMOGLOBIN") = CType(.Items(k).FindControl("hidHaemoglobin"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_URINE") = CType(.Items(k).FindControl("hidUrine"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_RBS") = CType(.Items(k).FindControl("hidRBS"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_GCT") = CType(.Items(k).FindControl("hidGCT"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_GTT") = CType(.Items(k).FindControl("hidGTT"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_HBSAG") = CType(.Items(k).FindControl("hidHBSAG"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_HIV") = CType(.Items(k).FindControl("hidHIV"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_VRDL") = CType(.Items(k).FindControl("hidVRDL"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_TSH") = CType(.Items(k).FindControl("hidTSH"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_PLATELET") = CType(.Items(k).FindControl("hidPlatelet"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_HCV") = CType(.Items(k).FindControl("hidHCV"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_HBA1C") = CType(.Items(k).FindControl("hidHBA1C"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_FBS") = CType(.Items(k).FindControl("hidFBS"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("ORC_PPBS") = CType(.Items(k).FindControl("hidPPBS"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("Saved") = CType(.Items(k).FindControl("hidSaved"), HtmlInputHidden).Value
                            drObstetricsRemarksandRow("Removed") = CType(.Items(k).FindControl("hidRemoved"), HtmlInputHidden).Value

                            drObstetricsRemarksandRow("Saved") = CType(.Items(k).FindControl("hidSaved"), HtmlInputHidden).Value
                            ' A saved match is kept with Removed set to T, so ItemDataBound hides
                            ' it while its data stays in the hidden fields. Every other kept row
                            ' keeps its existing Removed flag.
                            If strItem(0) = CType(.Items(k).FindControl("hidItemSlno"), HtmlInputHidden).Value And strItem(1) = CType(.Items(k).FindControl("hidOPNKey"), HtmlInputHidden).Value And CType(.Items(k).FindControl("hidSaved"), HtmlInputHidden).Value = "T" Then
                                drObstetricsRemarksandRow("Removed") = "T"
                            Else
                                drObstetricsRemarksandRow("Removed") = CType(.Items(k).FindControl("hidRemoved"), HtmlInputHidden).Value
                            End If
                            drObstetricsRemarksandRow("OPN_KEY") = CType(.Items(k).FindControl("hidOPNKey"), HtmlInputHidden).Value
                            dtObstetricsRemarks.Rows.Add(drObstetricsRemarksandRow)
                        End If
                    Next
                End With
                ' The rebuilt table replaces the repeater contents. Focus then returns to the
                ' recreated footer's date box.
                dtObstetricsRemarks.AcceptChanges()
                rptObstetricsRemarks.DataSource = dtObstetricsRemarks
                rptObstetricsRemarks.DataBind()
                rptObstetricsRemarks.Controls(rptObstetricsRemarks.Controls.Count - 1).Controls(0).FindControl("txtDate").Focus()

        End Select
    End Sub
End Class
