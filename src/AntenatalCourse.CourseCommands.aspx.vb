' Handles the add, edit and delete commands of the antenatal course repeater. The list of visits
' is kept in the page's own markup, not in a server store. Each command rebuilds a DataTable of
' string columns from the hidden fields in every repeater item, changes that table and binds it
' back, so those hidden fields are the only state carried between postbacks. The footer row is
' also the entry form: EditRow copies a row into it and sets hidMode to "E", and a later AddRow
' writes the footer back over that row instead of appending a new one. RunScript queues
' client-side calls, such as error pop-ups and date picker setup, for the rendered page.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class EMR_AntenatalCourse
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Every branch rebuilds the table from the posted hidden fields, so a row exists only if the
    ''' previous render wrote its hidden inputs. Any exception in a branch ends the command and is
    ''' logged in the Catch block, and the repeater is left as it was posted.
    ''' </summary>
    Protected Sub rptCourseDetail_ItemCommand(ByVal source As Object, ByVal e As RepeaterCommandEventArgs) Handles rptCourseDetail.ItemCommand
        Try
            Dim dt As New DataTable
            Dim gF As New GenFunction
            ' Columns are added by name only, so each one holds strings. This is why the Select
            ' filters below compare AC_SLNO against a quoted value, such as AC_SLNO='3'.
            dt.Columns.Add("AC_DATE")
            dt.Columns.Add("AC_GESTAGE")
            dt.Columns.Add("AC_GESTAGEU")
            dt.Columns.Add("AC_FUNDALHT")
            dt.Columns.Add("AC_BP")
            dt.Columns.Add("AC_URINESUG")
            dt.Columns.Add("AC_HB")
            dt.Columns.Add("AC_PRESENTN")
            dt.Columns.Add("AC_FH")
            dt.Columns.Add("ACC_LIQUORSTATE")
            dt.Columns.Add("AC_ODEMAFT")
            dt.Columns.Add("AND_RETVISIT")
            dt.Columns.Add("AC_SIGN")
            dt.Columns.Add("AC_HRISK")
            dt.Columns.Add("AC_WEIGHT")
            dt.Columns.Add("AC_COMM")
            dt.Columns.Add("Removed")
            dt.Columns.Add("Saved")
            dt.Columns.Add("AC_SLNO")
            dt.Columns.Add("opn_key")
            dt.Columns.Add("ACC_COMPLAINTS")
            Dim dr As DataRow
            Dim i As Integer
            Dim slno As Integer = 0
            ' Cleared at the start of every command and set to "Y" only after an AddRow succeeds,
            ' so the flag reports on the current postback alone.
            ViewState("Added") = ""
            Select e.CommandName
                ' The footer is reached as the first child of the repeater's last control, and its
                ' fields are validated before any row is rebuilt, so a rejected entry leaves the
                ' list unchanged.
                Case "AddRow"
                    '********************Getting the value of footer part and adding as a new row****************
                    With rptCourseDetail.Controls(rptCourseDetail.Controls.Count - 1).Controls(0)
                        ' A blank date stops the add. A value of only spaces is not "" and passes
                        ' this test, but it fails the trimmed-length check below and gets the
                        ' "Invalid Date" message instead.
                        If CType(.FindControl("txtfooterdate"), HtmlControls.HtmlInputText).Value = "" Then
                            RunScript("ShowError('Warning','Date cannot be blank');")
                            CType(.FindControl("txtfooterdate"), HtmlControls.HtmlInputText).Focus()
                            RunScript("setDatePicker();")
                            Exit Sub
                        Else
                            If CType(.FindControl("txtfooterdate"), HtmlControls.HtmlInputText).Value.Trim.Length > 0 Then
                                Dim vardate As DateTime
                                ' The date must parse as dd/MM/yyyy. The parsed value is used only
                                ' for this check; the raw trimmed text is what goes into AC_DATE
                                ' later.
                                If gF.ConvertToDate(CType(.FindControl("txtfooterdate"), HtmlControls.HtmlInputText).Value.Trim, vardate, "dd/MM/yyyy") = False Then
                                    RunScript("ShowError('Warning','Invalid Date ');")
                                    CType(.FindControl("txtfooterdate"), HtmlControls.HtmlInputText).Focus()
                                    Exit Sub
                                End If
                            Else
                                RunScript("ShowError('Warning','Invalid Date ');")
                                CType(.FindControl("txtfooterdate"), HtmlControls.HtmlInputText).Focus()
                                Exit Sub
                            End If
                        End If

                        ' When the request value HideUrine is "Y", the return visit date is
                        ' optional. Otherwise a blank return visit date stops the add.
                        If Request("HideUrine") = "Y" Then
                        Else
                            If CType(.FindControl("txtFooterReturnVisit"), HtmlControls.HtmlInputText).Value = "" Then
                                RunScript("ShowError('Warning','Return visit date cannot be blank');")
                                CType(.FindControl("txtFooterReturnVisit"), HtmlControls.HtmlInputText).Focus()
                                RunScript("setDatePicker();")
                                Exit Sub
                            End If
                        End If

                    End With
                    With rptCourseDetail

                        ' Copies every current item's hidden fields into one table row each, in
                        ' display order, so that the footer entry can be merged into the full
                        ' list.
                        For i = 0 To rptCourseDetail.Items.Count - 1
                            dr = dt.NewRow
                            dr.Item("AC_DATE") = CType(.Items(i).FindControl("hidDate"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("AC_GESTAGE") = CType(.Items(i).FindControl("hidGestAgeD"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("AC_GESTAGEU") = CType(.Items(i).FindControl("hidGestAgeU"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("AC_FUNDALHT") = CType(.Items(i).FindControl("hidfundalht"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("AC_BP") = CType(.Items(i).FindControl("hidBP"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("AC_URINESUG") = CType(.Items(i).FindControl("hidUrineSugar"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("AC_HB") = CType(.Items(i).FindControl("hidHB"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("AC_PRESENTN") = CType(.Items(i).FindControl("hidPresentation"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("AC_FH") = CType(.Items(i).FindControl("hidFHS"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("ACC_LIQUORSTATE") = CType(.Items(i).FindControl("hidLiquorStatus"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("AC_ODEMAFT") = CType(.Items(i).FindControl("hidOdema"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("AND_RETVISIT") = CType(.Items(i).FindControl("hidReturnVisit"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("AC_SIGN") = CType(.Items(i).FindControl("hidSignature"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("AC_HRISK") = CType(.Items(i).FindControl("hidhighrisk"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("AC_WEIGHT") = CType(.Items(i).FindControl("hidWeight"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("AC_COMM") = CType(.Items(i).FindControl("hidcomments"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("Removed") = CType(.Items(i).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("Saved") = CType(.Items(i).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("AC_SLNO") = CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value

                            dr.Item("opn_key") = CType(.Items(i).FindControl("hdnitemOpnkey"), HtmlControls.HtmlInputHidden).Value
                            dr.Item("ACC_COMPLAINTS") = CType(.Items(i).FindControl("hdnComplaints"), HtmlControls.HtmlInputHidden).Value

                            dt.Rows.Add(dr)
                            ' After the loop, slno holds the AC_SLNO of the last item, not the
                            ' largest one, and a new row is numbered from it. A blank AC_SLNO
                            ' cannot convert to Integer, and the exception goes to the Catch
                            ' block.
                            slno = dr.Item("AC_SLNO")
                        Next

                    End With
                    With rptCourseDetail.Controls(rptCourseDetail.Controls.Count - 1).Controls(0)

                        ' Chooses between update and append. If the footer's hidden serial matches
                        ' an existing row, or the page is in edit mode, that row is reused.
                        ' Otherwise a fresh row is numbered slno + 1. For example, items numbered
                        ' 1, 2, 3 with an empty footer serial and hidMode "" produce a new row
                        ' with AC_SLNO 4, Saved "F" and Removed "F".
                        If dt.Select("AC_SLNO='" & CType(.FindControl("hidfooterItemSlno"), HtmlControls.HtmlInputHidden).Value & "'").Count <> 0 Or hidMode.Value = "E" Then

                            ' Leaving edit mode here means the next add appends unless EditRow is
                            ' used again.
                            hidMode.Value = ""
                            dr = dt.Select("AC_SLNO='" & CType(.FindControl("hidfooterItemSlno"), HtmlControls.HtmlInputHidden).Value & "'").FirstOrDefault
                        Else
                            dr = dt.NewRow
                            dr.Item("AC_SLNO") = slno + 1
                            dr.Item("Saved") = "F"
                            dr.Item("Removed") = "F"
                        End If
                        dr.Item("AC_DATE") = CType(.FindControl("txtfooterdate"), HtmlControls.HtmlInputText).Value
                        dr.Item("AC_GESTAGE") = CType(.FindControl("txtfootergestageD"), HtmlControls.HtmlInputText).Value
                        dr.Item("AC_GESTAGEU") = CType(.FindControl("txtfootergestageU"), HtmlControls.HtmlInputText).Value
                        dr.Item("AC_FUNDALHT") = CType(.FindControl("txtselect"), HtmlControls.HtmlInputText).Value
                        dr.Item("AC_BP") = CType(.FindControl("txtfooterBP"), HtmlControls.HtmlInputText).Value
                        ' Drop-down values are read from SelectedValue; the other footer fields
                        ' are read as raw input text.
                        dr.Item("AC_URINESUG") = CType(.FindControl("ddlFooterUrineSugar"), System.Web.UI.WebControls.DropDownList).SelectedValue
                        dr.Item("AC_HB") = CType(.FindControl("txtfooterHb"), HtmlControls.HtmlInputText).Value
                        dr.Item("AC_PRESENTN") = CType(.FindControl("ddlPresentation"), System.Web.UI.WebControls.DropDownList).SelectedValue
                        dr.Item("AC_FH") = CType(.FindControl("txtfooterFHS"), HtmlControls.HtmlInputText).Value
                        dr.Item("ACC_LIQUORSTATE") = CType(.FindControl("txtfooterLiquorstatus"), HtmlControls.HtmlInputText).Value
                        dr.Item("AC_ODEMAFT") = CType(.FindControl("txtfooterodema"), HtmlControls.HtmlInputText).Value
                        dr.Item("AND_RETVISIT") = CType(.FindControl("txtFooterReturnVisit"), HtmlControls.HtmlInputText).Value
                        dr.Item("AC_SIGN") = CType(.FindControl("txtfooterSignature"), HtmlControls.HtmlInputText).Value
                        dr.Item("AC_HRISK") = CType(.FindControl("txtFooterHighrisk"), HtmlControls.HtmlInputText).Value
                        dr.Item("AC_WEIGHT") = CType(.FindControl("txtfooterWeight"), HtmlControls.HtmlInputText).Value
                        dr.Item("AC_COMM") = CType(.FindControl("txtFooterComments"), HtmlControls.HtmlTextArea).Value

                        ' Val turns a blank or non-numeric key into 0.
                        dr.Item("opn_key") = Val(CType(.FindControl("hdnFootOpnkey"), HtmlControls.HtmlInputHidden).Value)
                        dr.Item("ACC_COMPLAINTS") = CType(.FindControl("txtFooterComplaints"), HtmlControls.HtmlTextArea).Value

                        ' An updated row is already in the table, so only a new row is added here;
                        ' adding the same DataRow twice would throw.
                        If dt.Select("AC_SLNO='" & CType(.FindControl("hidfooterItemSlno"), HtmlControls.HtmlInputHidden).Value & "'").Count = 0 Then
                            dt.Rows.Add(dr)
                        End If
                        ' DataBind recreates the items and the footer from the table. The footer
                        ' is then looked up again, because the earlier With reference points at
                        ' the control tree from before the rebind.
                        dt.AcceptChanges()
                        rptCourseDetail.DataSource = dt
                        rptCourseDetail.DataBind()
                        ViewState("Added") = "Y"
                        rptCourseDetail.Controls(rptCourseDetail.Controls.Count - 1).Controls(0).FindControl("txtfooterdate").Focus()
                        RunScript("setDatePicker();")
                    End With
                ' Does not rebind. It copies the chosen row's hidden values into the footer inputs
                ' and sets hidMode to "E", so the next AddRow overwrites that row.
                Case "EditRow"
                    hidMode.Value = "E"
                    With rptCourseDetail
                        dt.Clear()
                        ' The command argument has the form "serial,key", for example "3,12", and
                        ' is matched against each item's hidItemSlno and hdnitemOpnkey joined with
                        ' a comma.
                        For i = 0 To rptCourseDetail.Items.Count - 1
                            'Select particular row
                            If e.CommandArgument = CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value & "," & CType(rptCourseDetail.Items(i).FindControl("hdnitemOpnkey"), HtmlControls.HtmlInputHidden).Value Then
                                With rptCourseDetail.Controls(rptCourseDetail.Controls.Count - 1).Controls(0)
                                    CType(.FindControl("txtfooterdate"), HtmlControls.HtmlInputText).Value = CType(rptCourseDetail.Items(i).FindControl("hidDate"), HtmlControls.HtmlInputHidden).Value
                                    CType(.FindControl("txtfootergestageD"), HtmlControls.HtmlInputText).Value = CType(rptCourseDetail.Items(i).FindControl("hidGestAgeD"), HtmlControls.HtmlInputHidden).Value
                                    CType(.FindControl("txtfootergestageU"), HtmlControls.HtmlInputText).Value = CType(rptCourseDetail.Items(i).FindControl("hidGestAgeU"), HtmlControls.HtmlInputHidden).Value
                                    CType(.FindControl("txtselect"), HtmlControls.HtmlInputText).Value = CType(rptCourseDetail.Items(i).FindControl("hidfundalht"), HtmlControls.HtmlInputHidden).Value
                                    CType(.FindControl("txtfooterBP"), HtmlControls.HtmlInputText).Value = CType(rptCourseDetail.Items(i).FindControl("hidBP"), HtmlControls.HtmlInputHidden).Value
                                    ' SelectedValue must match one of the list's items. If it does
                                    ' not, an exception is thrown, the Catch block logs it, and
                                    ' the footer fields after this point stay unfilled.
                                    CType(.FindControl("ddlFooterUrineSugar"), System.Web.UI.WebControls.DropDownList).SelectedValue = CType(rptCourseDetail.Items(i).FindControl("hidUrineSugar"), HtmlControls.HtmlInputHidden).Value
                                    CType(.FindControl("txtfooterHb"), HtmlControls.HtmlInputText).Value = CType(rptCourseDetail.Items(i).FindControl("hidHB"), HtmlControls.HtmlInputHidden).Value
                                    CType(.FindControl("ddlPresentation"), System.Web.UI.WebControls.DropDownList).SelectedValue = CType(rptCourseDetail.Items(i).FindControl("hidPresentation"), HtmlControls.HtmlInputHidden).Value
                                    CType(.FindControl("txtfooterFHS"), HtmlControls.HtmlInputText).Value = CType(rptCourseDetail.Items(i).FindControl("hidFHS"), HtmlControls.HtmlInputHidden).Value
                                    CType(.FindControl("txtfooterLiquorstatus"), HtmlControls.HtmlInputText).Value = CType(rptCourseDetail.Items(i).FindControl("hidLiquorStatus"), HtmlControls.HtmlInputHidden).Value
                                    CType(.FindControl("txtfooterodema"), HtmlControls.HtmlInputText).Value = CType(rptCourseDetail.Items(i).FindControl("hidOdema"), HtmlControls.HtmlInputHidden).Value
                                    CType(.FindControl("txtFooterReturnVisit"), HtmlControls.HtmlInputText).Value = CType(rptCourseDetail.Items(i).FindControl("hidReturnVisit"), HtmlControls.HtmlInputHidden).Value
                                    CType(.FindControl("txtfooterSignature"), HtmlControls.HtmlInputText).Value = CType(rptCourseDetail.Items(i).FindControl("hidSignature"), HtmlControls.HtmlInputHidden).Value
                                    CType(.FindControl("txtFooterHighrisk"), HtmlControls.HtmlInputText).Value = CType(rptCourseDetail.Items(i).FindControl("hidhighrisk"), HtmlControls.HtmlInputHidden).Value
                                    CType(.FindControl("txtfooterWeight"), HtmlControls.HtmlInputText).Value = CType(rptCourseDetail.Items(i).FindControl("hidWeight"), HtmlControls.HtmlInputHidden).Value
                                    CType(.FindControl("txtFooterComments"), HtmlControls.HtmlTextArea).Value = CType(rptCourseDetail.Items(i).FindControl("hidcomments"), HtmlControls.HtmlInputHidden).Value
                                    ' Copying the serial into the footer is what lets AddRow's
                                    ' Select find this row again when the edit is submitted.
                                    CType(.FindControl("hidfooterItemSlno"), HtmlControls.HtmlInputHidden).Value = CType(rptCourseDetail.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value

                                    CType(.FindControl("hdnFootOpnkey"), HtmlControls.HtmlInputHidden).Value = CType(rptCourseDetail.Items(i).FindControl("hdnitemOpnkey"), HtmlControls.HtmlInputHidden).Value
                                    CType(.FindControl("txtFooterComplaints"), HtmlControls.HtmlTextArea).Value = CType(rptCourseDetail.Items(i).FindControl("hdnComplaints"), HtmlControls.HtmlInputHidden).Value
                                End With
                            End If
                        Next
                    End With
                    rptCourseDetail.Controls(rptCourseDetail.Controls.Count - 1).Controls(0).FindControl("txtfooterdate").Focus()
                    RunScript("setDatePicker();")
                Case "DeleteRow"
                    ' A row being edited may be the one deleted, so the next AddRow appends.
                    hidMode.Value = ""
                    With rptCourseDetail
                        dt.Clear()
                        ' Rebuilds the list without the targeted row. An unsaved row (Saved not
                        ' "T") is dropped entirely, while a saved one is kept so that its deletion
                        ' can be recorded as a flag.
                        For i = 0 To rptCourseDetail.Items.Count - 1
                            'Do not select the perticular row
                            If e.CommandArgument <> CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value & "," & CType(.Items(i).FindControl("hdnitemOpnkey"), HtmlControls.HtmlInputHidden).Value Or CType(.Items(i).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value = "T" Then

                                dr = dt.NewRow
                                slno = slno + 1
                                dr.Item("AC_SLNO") = CType(rptCourseDetail.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("AC_DATE") = CType(.Items(i).FindControl("hidDate"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("AC_GESTAGE") = CType(.Items(i).FindControl("hidGestAgeD"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("AC_GESTAGEU") = CType(.Items(i).FindControl("hidGestAgeU"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("AC_FUNDALHT") = CType(.Items(i).FindControl("hidfundalht"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("AC_BP") = CType(.Items(i).FindControl("hidBP"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("AC_URINESUG") = CType(.Items(i).FindControl("hidUrineSugar"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("AC_HB") = CType(.Items(i).FindControl("hidHB"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("AC_PRESENTN") = CType(.Items(i).FindControl("hidPresentation"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("AC_FH") = CType(.Items(i).FindControl("hidFHS"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("ACC_LIQUORSTATE") = CType(.Items(i).FindControl("hidLiquorStatus"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("AC_ODEMAFT") = CType(.Items(i).FindControl("hidOdema"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("AND_RETVISIT") = CType(.Items(i).FindControl("hidReturnVisit"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("AC_SIGN") = CType(.Items(i).FindControl("hidSignature"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("AC_HRISK") = CType(.Items(i).FindControl("hidhighrisk"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("AC_WEIGHT") = CType(.Items(i).FindControl("hidWeight"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("AC_COMM") = CType(.Items(i).FindControl("hidcomments"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("Removed") = CType(.Items(i).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value

                                dr.Item("Saved") = CType(.Items(i).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value

                                dr.Item("opn_key") = CType(.Items(i).FindControl("hdnitemOpnkey"), HtmlControls.HtmlInputHidden).Value
                                dr.Item("ACC_COMPLAINTS") = CType(.Items(i).FindControl("hdnComplaints"), HtmlControls.HtmlInputHidden).Value
                                ' A saved row is flagged Removed only when its key equals
                                ' hidOPNKey or is 0. For example, with hidOPNKey 12, deleting
                                ' "3,12" or "3,0" sets Removed to "T", while deleting "3,7" keeps
                                ' the row's existing Removed value.
                                If e.CommandArgument = CType(.Items(i).FindControl("hidItemSlno"), HtmlControls.HtmlInputHidden).Value & "," & CType(.Items(i).FindControl("hdnitemOpnkey"), HtmlControls.HtmlInputHidden).Value And CType(.Items(i).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value = "T" And (Val(CType(.Items(i).FindControl("hdnitemOpnkey"), HtmlControls.HtmlInputHidden).Value) = Val(hidOPNKey.Value) Or Val(CType(.Items(i).FindControl("hdnitemOpnkey"), HtmlControls.HtmlInputHidden).Value) = 0) Then
                                    dr.Item("Removed") = "T"
                                Else
                                    dr.Item("Removed") = CType(.Items(i).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value

                                End If
                                dt.Rows.Add(dr)

                            End If
                        Next
                        ' The rebind redraws the list with the dropped row gone and the flagged
                        ' row's new Removed value. Focus and the date picker are then restored on
                        ' the recreated footer.
                        dt.AcceptChanges()
                        rptCourseDetail.DataSource = dt
                        rptCourseDetail.DataBind()
                        rptCourseDetail.Controls(rptCourseDetail.Controls.Count - 1).Controls(0).FindControl("txtfooterdate").Focus()
                        RunScript("setDatePicker();")
                    End With
            End Select
        Catch ex As Exception
            ' A new GenFunction is created here because the one declared inside Try is out of
            ' scope in the Catch block. The log records the method name, the message and the raw
            ' request URL.
            Dim gF As New GenFunction
            gF.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name &
           " , Exception: " & ex.Message &
          " Exception Path : " &
          System.Web.HttpContext.Current.Request.RawUrl(), ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' With addScriptTag True, the script is wrapped in a jQuery document-ready call so it runs
    ''' after the page loads. Every caller in this class passes only the script, so the script is
    ''' registered as written.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag = True Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ' Registration through ScriptManager applies to partial postbacks as well as full ones.
        ' The key joins the current time to a random number so that several scripts in one
        ' postback, such as an error pop-up followed by setDatePicker, each get a distinct key
        ' instead of being dropped as duplicates.
        System.Web.UI.ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(1500)), Script, True)
    End Sub
End Class
