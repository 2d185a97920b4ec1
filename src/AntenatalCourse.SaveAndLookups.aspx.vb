Imports Cylaza.Mediware.CAS.Domain
Imports CylazaFx40.Mediware.CAS.Core
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports CylazaFx40.Mediware.CAS.Domain
Imports System.Web.Services
Partial Class EMR_AntenatalCourse
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Commits any half-filled footer rows before saving. If any of the three footers has its key
    ''' field set (course date, pregnancy year or remarks date), the method fakes an add-button
    ''' click on each such footer and then calls SaveCourseDetails. Otherwise it refuses to save a
    ''' course footer that has other fields filled but no date. The footers must already exist,
    ''' because each one is found as the repeater's last child control.
    ''' </summary>
    Protected Sub btSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btSave.Click

        Dim Ctrl As Control = Nothing
        ' A repeater's footer is its last child control, and its first child is the container that
        ' FindControl searches for the footer inputs. Ctrl is reused by every course-footer lookup
        ' below.
        Ctrl = rptCourseDetail.Controls(rptCourseDetail.Controls.Count - 1).Controls(0)
        If ((CType(Ctrl.FindControl("txtfooterdate"), HtmlInputText).Value <> "") Or _
        (CType(rptPregDetail.Controls(rptPregDetail.Controls.Count - 1).Controls(0).FindControl("txtfooteryear"), HtmlInputText).Value <> "") Or _
       (CType(rptObstetricsRemarks.Controls(rptObstetricsRemarks.Controls.Count - 1).FindControl("txtDate"), HtmlInputText).Value <> "")) Then
            ' The fake command copies imgAdd's CommandName and CommandArgument, and its item is
            ' the footer RepeaterItem. This lets rptCourseDetail_ItemCommand take the same path as
            ' a real click and read the typed values from that item.
            If CType(Ctrl.FindControl("txtfooterdate"), HtmlInputText).Value <> "" Then
                Dim bbtn As ImageButton
                Dim cmarg As CommandEventArgs
                Dim itemargs As RepeaterCommandEventArgs
                bbtn = CType(Ctrl.FindControl("imgAdd"), ImageButton)
                cmarg = New CommandEventArgs(bbtn.CommandName, bbtn.CommandArgument)
                itemargs = New RepeaterCommandEventArgs(CType(rptCourseDetail.Controls(rptCourseDetail.Controls.Count - 1), RepeaterItem), bbtn, cmarg)
                Call rptCourseDetail_ItemCommand(bbtn, itemargs)
            End If

            ' The pregnancy footer is keyed on its year field. Its command name and argument come
            ' from the imgAdd button found in the course footer Ctrl, while its item is
            ' rptPregDetail's last child.
            If CType(rptPregDetail.Controls(rptPregDetail.Controls.Count - 1).Controls(0).FindControl("txtfooteryear"), HtmlInputText).Value <> "" Then
                Dim bbtn As ImageButton
                Dim cmarg As CommandEventArgs
                Dim itemargs As RepeaterCommandEventArgs
                bbtn = CType(Ctrl.FindControl("imgAdd"), ImageButton)
                cmarg = New CommandEventArgs(bbtn.CommandName, bbtn.CommandArgument)
                itemargs = New RepeaterCommandEventArgs(CType(rptPregDetail.Controls(rptPregDetail.Controls.Count - 1), RepeaterItem), bbtn, cmarg)
                Call rptPregDetail_ItemCommand(bbtn, itemargs)
            End If

            ' The remarks footer is keyed on txtDate, looked up directly on rptObstetricsRemarks'
            ' last child. Its command values again come from the imgAdd in Ctrl.
            If CType(rptObstetricsRemarks.Controls(rptObstetricsRemarks.Controls.Count - 1).FindControl("txtDate"), HtmlInputText).Value <> "" Then
                Dim bbtn As ImageButton
                Dim cmarg As CommandEventArgs
                Dim itemargs As RepeaterCommandEventArgs
                bbtn = CType(Ctrl.FindControl("imgAdd"), ImageButton)
                cmarg = New CommandEventArgs(bbtn.CommandName, bbtn.CommandArgument)
                itemargs = New RepeaterCommandEventArgs(CType(rptObstetricsRemarks.Controls(rptObstetricsRemarks.Controls.Count - 1), RepeaterItem), bbtn, cmarg)
                Call rptObstetricsRemarks_ItemCommand(bbtn, itemargs)
            End If

            ' Saving runs only after the footer add handlers above, so rows just added from the
            ' footers are included in the save.
            Call SaveCourseDetails()
        Else
            ' This guard applies only when none of the three key fields is set. If the course date
            ' is blank but any other course footer field holds non-blank text, the save is
            ' blocked. If every field is blank, it falls through and saves the existing rows.
            If CType(Ctrl.FindControl("txtfooterdate"), HtmlInputText).Value.Trim = "" And ((CType(Ctrl.FindControl("txtfooterWeight"), HtmlInputText).Value.Trim <> "") Or
                                                                                                 (CType(Ctrl.FindControl("txtfooterBP"), HtmlInputText).Value.Trim <> "") Or
                                                                                                 (CType(Ctrl.FindControl("txtFooterComplaints"), HtmlTextArea).Value.Trim <> "") Or
                                                                                                 (CType(Ctrl.FindControl("txtfootergestageU"), HtmlInputText).Value.Trim <> "") Or
                                                                                                 (CType(Ctrl.FindControl("txtselect"), HtmlInputText).Value.Trim <> "") Or
                                                                                                 (CType(Ctrl.FindControl("txtfooterFHS"), HtmlInputText).Value.Trim <> "") Or
                                                                                                 (CType(Ctrl.FindControl("txtfooterodema"), HtmlInputText).Value.Trim <> "") Or
                                                                                                 (CType(Ctrl.FindControl("txtfooterHb"), HtmlInputText).Value.Trim <> "") Or
                                                                                                 (CType(Ctrl.FindControl("txtfooterLiquorstatus"), HtmlInputText).Value.Trim <> "") Or
                                                                                                 (CType(Ctrl.FindControl("txtFooterHighrisk"), HtmlInputText).Value.Trim <> "") Or
                                                                                                 (CType(Ctrl.FindControl("txtFooterComments"), HtmlTextArea).Value.Trim <> "")
            ) Then
                ' Shows the warning, moves focus to the date box and re-runs setDatePicker here,
                ' because Exit Sub skips the setDatePicker call at the end of the method.
                RunScript("ShowError('Warning','Date cannot be blank');", False)
                CType(Ctrl.FindControl("txtfooterdate"), HtmlInputText).Focus()
                RunScript("setDatePicker();", False)
                Exit Sub
            End If
            Call SaveCourseDetails()
        End If
        Ctrl = Nothing
        ' Runs after either save path, so the date picker script is always issued once the method
        ' does not exit early.
        RunScript("setDatePicker();", False)

    End Sub

    ''' <summary>
    ''' Binds the list of previous course rows. A row whose own hidopnkey equals the page's
    ''' hidOPNKey is hidden, so the visit shown on the page is left out of the list. Five columns
    ''' are hidden or shown based on the Type request value. Header cells are toggled under the same
    ''' test, which keeps header and data columns aligned.
    ''' </summary>
    Protected Sub rptPrevCourse_ItemDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles rptPrevCourse.ItemDataBound
        If e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem Then
            If CType(e.Item.FindControl("hidopnkey"), HtmlInputHidden).Value = hidOPNKey.Value Then
                e.Item.Visible = False
            End If
            Dim tdGestAgeD = CType(e.Item.FindControl("tdGestAgeD"), HtmlTableCell)
            Dim tdliquorState = CType(e.Item.FindControl("tdliquorState"), HtmlTableCell)
            Dim tdOdema = CType(e.Item.FindControl("tdOdema"), HtmlTableCell)
            Dim tdHighRisk = CType(e.Item.FindControl("tdHighrisk"), HtmlTableCell)
            Dim tdSignature = CType(e.Item.FindControl("tdSignature"), HtmlTableCell)
            ' Comparing a String with Nothing in VB also treats an empty string as Nothing. So a
            ' Type that is missing or empty shows the columns, and only the exact value
            ' HIDECOLUMNS hides them.
            If (Request.Item("Type") <> Nothing) AndAlso Request.Item("Type") = "HIDECOLUMNS" Then
                tdGestAgeD.Visible = False
                tdliquorState.Visible = False
                tdOdema.Visible = False
                tdSignature.Visible = False
                tdHighRisk.Visible = False
            Else
                ' Visibility is set in both branches, so the result depends only on Type and not
                ' on the default set in the markup.
                tdGestAgeD.Visible = True
                tdliquorState.Visible = True
                tdOdema.Visible = True
                tdSignature.Visible = True
                tdHighRisk.Visible = True
            End If
        End If
        ' The header item gets the same show or hide choice as the data rows, using its th cells.
        If e.Item.ItemType = ListItemType.Header Then
            Dim thGestAgeD = CType(e.Item.FindControl("thGestAgeD"), HtmlTableCell)
            Dim thliquorstatus = CType(e.Item.FindControl("thliquorstatus"), HtmlTableCell)
            Dim thOdema = CType(e.Item.FindControl("thOdema"), HtmlTableCell)
            Dim thSignature = CType(e.Item.FindControl("thSignature"), HtmlTableCell)
            Dim thHighRisk = CType(e.Item.FindControl("thHighRisk"), HtmlTableCell)
            If (Request.Item("Type") <> Nothing) AndAlso Request.Item("Type") = "HIDECOLUMNS" Then
                thGestAgeD.Visible = False
                thliquorstatus.Visible = False
                thOdema.Visible = False
                thSignature.Visible = False
                thHighRisk.Visible = False
            Else
                thGestAgeD.Visible = True
                thliquorstatus.Visible = True
                thOdema.Visible = True
                thSignature.Visible = True
                thHighRisk.Visible = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Page method called from client script. It returns one string of three parts joined by '@':
    ''' gestational age, weight and blood pressure. For example "25W 5D@60@120/80". A part is empty
    ''' when its data is missing, and the whole result is Nothing if any exception occurs.
    ''' </summary>
    <WebMethod()>
    Public Shared Function GetGestAge(PatientNo As String, Coursedate As String) As String
        Dim objAntenatalBLL As New AntenatalBLL()
        Dim dtNotes As DataTable
        Dim objGen As New GenFunction()
        dtNotes = New DataTable
        Dim value As String
        Dim dtCourseDate As Date
        Dim GestAge As String = ""
        Dim Weeks As Integer = 0
        Dim Days As Integer = 0
        Dim objVitalsBLL As New VitalsBLL
        Dim dtVitals As DataTable
        Dim vWeight As String = ""
        Dim vBp As String = ""
        Try
            ' Coursedate must be in dd/MM/yyyy form. The parsed value is read back from
            ' dtCourseDate and used for both the vitals lookup and the age calculation.
            objGen.ConvertToDate(Coursedate, dtCourseDate, "dd/MM/yyyy")
            ' Only the first vitals row is used. Weight is taken as is, and BP is built as
            ' SBP/DBP, for example 120 and 80 giving "120/80". With no rows, both parts stay
            ' empty.
            dtVitals = objVitalsBLL.RetrieveByVisitDateinRightPanel(PatientNo, 10, dtCourseDate)
            If dtVitals.Rows.Count > 0 Then
                vWeight = dtVitals.Rows(0)("Weight").ToString
                vBp = dtVitals.Rows(0)("SBP").ToString & "/" & dtVitals.Rows(0)("DBP").ToString
            End If
            ' Only the EDD in the first antenatal notes row is used. If there are no notes, or EDD
            ' is DB null, gestational age stays empty and only weight and BP are returned.
            dtNotes = objAntenatalBLL.LoadAntenatalNotes(0, PatientNo, "", Date.MinValue, Date.MinValue, "")
            If dtNotes IsNot Nothing AndAlso dtNotes.Rows.Count > 0 Then
                Dim dtRow As DataRow = dtNotes.Rows(0)
                If Not IsDBNull(dtRow("EDD")) Then
                    Dim dtEDD As Date = CType(dtRow("EDD"), Date)
                    objGen.ConvertToDate(Coursedate, dtCourseDate, "dd/MM/yyyy")
                    ' Gestational age counts back from a 280-day term: days pregnant = 280 minus
                    ' the days left until EDD. For example, EDD 100 days after the course date
                    ' gives 180 days, which is 25 weeks (Fix of 25.7) and 5 days, shown as "25W
                    ' 5D".
                    Dim results As TimeSpan = dtEDD.Subtract(dtCourseDate)
                    Dim WDDiff As Double = results.Days
                    Weeks = CInt(Fix((280 - WDDiff) / 7))
                    Days = CInt(((280 - WDDiff) Mod 7))

                    ' Results past 40 whole weeks, meaning 287 or more days (a course date at
                    ' least a week past EDD), return EXLIMIT. A count of zero or less returns
                    ' LESSLMP. For example, EDD 290 days away gives -10 days, so Fix gives -1 week
                    ' and Mod gives -3 days.
                    If Weeks > 40 Then
                        GestAge = "EXLIMIT"
                    ElseIf (Weeks <= 0 And Days <= 0) Then
                        GestAge = "LESSLMP"
                    Else
                        ' Zero parts are left out. Exactly 14 days gives "2W " with a trailing
                        ' space, and 5 days gives "5D".
                        If Weeks <> 0 Then
                            GestAge = CStr(Weeks) & "W "
                        End If
                        If Days <> 0 Then
                            GestAge = GestAge & CStr(Days) & "D"
                        End If
                    End If

                    value = GestAge & "@" & vWeight & "@" & vBp
                Else
                    value = GestAge & "@" & vWeight & "@" & vBp
                End If
            Else
                value = GestAge & "@" & vWeight & "@" & vBp
            End If
        Catch ex As Exception
            ' The log entry records the method name, the message and the request's raw URL.
            ' Returning Nothing gives the client a null result instead of the '@' string.
            objGen.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return Nothing
        End Try
        Return value
    End Function

    ''' <summary>
    ''' Builds an HTML grid of lab results into divLbRslists and returns True, or returns False
    ''' after logging an error. With sHistory "Y" it asks for results with the "S" flag over the
    ''' last 50 months. Otherwise the date window comes from the patient's outpatient visits around
    ''' the VisitDate request value.
    ''' </summary>
    Private Function LoadLabResult(Optional ByVal sHistory As String = "") As Boolean
        Dim dtLabResults As DataTable, vResult As Date
        Dim stbLabResult As New System.Text.StringBuilder
        Dim vstartdate As Date, venddate As Date
        Dim i As Integer = 0, dtlab As New DataTable
        Dim objDb As ClassDbFunctions
        Dim sSymbol As String
        Dim style As String = ""
        Dim objBLL As New LabResultBLL
        Dim objOp As New OpConsultBLL
        objDb = New ClassDbFunctions
        Dim dtopv As DataTable = New DataTable
        Dim showasnormal As String = "Y"
        Dim strWhere As String = ""
        Dim dtPreviousVisits As DataTable
        Try

            If sHistory = "Y" Then
                showasnormal = "S"
            End If
            Dim sPatientNo As String = Request("pt_no")
            ' An empty pt_no produces no output, so divLbRslists keeps its earlier content.
            If sPatientNo.Length > 0 Then
                If showasnormal = "S" Then
                    venddate = Date.Today
                    vstartdate = Date.Today.AddMonths(-50)
                Else
                    objDb.ConvertToDate(Request("VisitDate"), vResult, "dd/MM/yyyy")
                    venddate = vResult
                    dtopv = objOp.GetOpVisits(Request("pt_no"), Request("DoCode"), 0, "N")
                    If dtopv.Rows.Count > 0 Then
                        ' Uses the visits on or before the visit date, newest first. The window
                        ' ends at the newest of these and starts at the one before it. For
                        ' example, visits on 01/03 and 15/03 with VisitDate 20/03 give 01/03 to
                        ' 15/03. A single visit gives a one-day window. If no visit is early
                        ' enough, vstartdate keeps the Date default and venddate stays at the
                        ' visit date.
                        If dtopv.Select("VISITDATE <= #" & vResult.ToString & "#").Length > 0 Then
                            dtPreviousVisits = (dtopv.Select("VISITDATE <= #" & vResult.ToString & "#", "VISITDATE DESC")).CopyToDataTable()
                            If dtPreviousVisits.Rows.Count > 0 Then
                                venddate = CType(dtPreviousVisits.Rows(0)("VISITDATE"), Date)
                                If dtPreviousVisits.Rows.Count > 1 Then
                                    vstartdate = CType(dtPreviousVisits.Rows(1)("VISITDATE"), Date)
                                Else
                                    vstartdate = CType(dtPreviousVisits.Rows(0)("VISITDATE"), Date)
                                End If
                            End If
                        End If
                    Else
                        ' With no visits at all, the window is only the visit date itself.
                        venddate = vResult
                        vstartdate = vResult
                    End If

                End If
                ' The wrapper div caps the panel at 220px and scrolls anything taller.
                stbLabResult.Append("<div  style='max-height:220px;overflow:auto;'>")
                stbLabResult.Append("<table class='TableData FS11' bgcolor='#FFFFFF' style='width: 100%;'>")

                ' This count decides what is shown. Zero shows the settings prompt, a positive
                ' value loads results, and a negative value leaves the table empty.
                Dim cnt As Integer = objBLL.SelecteLabResulsforRightPanel(Request("DoCode"))
                If cnt <> 0 Then
                    If cnt > 0 Then
                        dtLabResults = objBLL.GetLabResults(Request("pt_no"), vstartdate, venddate, "", "", "", "", Request("DoCode"), showasnormal, 0, "", 0, "")
                        ' strWhere is empty, so this Select matches every row and only checks that
                        ' any results came back.
                        If dtLabResults.Select(strWhere, "bmd_date DESC").Length > 0 Then

                            ' Column headers are the distinct header names from the ordered rows.
                            ' Row keys are the distinct sub-test codes ordered by position.
                            Dim headers() As String = (From row As DataRow In dtLabResults.Rows
                                                   Order By row("TSC_COL_SPAN") Descending, row("TSC_POS") Descending, row("TSC_HDR_NAME")
                                                  Select CStr(row("TSC_HDR_NAME"))).Distinct.ToArray

                            Dim testCodes() As String = (From row As DataRow In dtLabResults.Rows
                                               Order By row("TSC_POS") Descending
                                              Select CStr(row("TSC_PDCODESUB"))).Distinct.ToArray

                            stbLabResult.Append(" <tr>")
                            stbLabResult.Append(" <td class='TableHead'><b>Date</b></td>")

                            For iCount As Integer = 0 To headers.Length - 1 Step 1

                                stbLabResult.Append("<td class='TableHead' style='text-align: center;'><b>" & HttpUtility.HtmlEncode(headers(iCount)) & "</b></td>")
                            Next

                            stbLabResult.Append("</tr>")

                            ' For each test code, every result of that code (newest first) adds a
                            ' date cell. It then adds one cell per test code, filled from the rows
                            ' with the same billdatetime, so tests billed together line up under
                            ' their columns.
                            For iCount As Integer = 0 To testCodes.Length - 1 Step 1
                                stbLabResult.Append("<tr>")

                                If dtLabResults.Select("tsc_pdcodesub='" & testCodes(iCount) & "'", "bmd_date DESC").Length > 0 Then
                                    For Each drow As DataRow In dtLabResults.Select("tsc_pdcodesub='" & testCodes(iCount) & "'", "bmd_date DESC")
                                        i = i + 1
                                        ' TSC_CHECKED "P" marks a provisional result. The P badge
                                        ' is put before every value cell produced for that
                                        ' result's date.
                                        If drow("TSC_CHECKED") = "P" Then
                                            sSymbol = "<span class='Provisional' title='Provisional Result'>P</span>"
                                            style = "class='ProvisionalColor' title='Provisional Result' "
                                        Else
                                            sSymbol = ""
                                            style = ""
                                        End If
                                        stbLabResult.Append("<td class='TableData' style='padding-left: 2px;background-color: #ccc;font-weight: bold;padding-top: 3px;' >" & objDb.GetDateString(CDate(drow("bmd_date")), "dd/MM/yyyy hh:mm:ss tt") & "</td>")
                                        For i1 As Integer = 0 To testCodes.Length - 1 Step 1
                                            If dtLabResults.Select("tsc_pdcodesub='" & testCodes(i1) & "' and billdatetime='" & drow("billdatetime") & "'", "bmd_date DESC").Length > 0 Then
                                                For Each drow1 As DataRow In dtLabResults.Select("tsc_pdcodesub='" & testCodes(i1) & "' and billdatetime='" & drow("billdatetime") & "'", "bmd_date DESC")
                                                    ' A text result in TSC_RESULT comes first. If it is
                                                    ' empty, TSN_RESULT is shown through Val, in red
                                                    ' when both norms are numeric and the value falls
                                                    ' outside them. For example, norms 11 to 15 with a
                                                    ' result of 9.5 shows in red. If neither result is
                                                    ' set, the cell is empty.
                                                    If IsDBNull(drow1("TSC_RESULT")) = False And drow1("TSC_RESULT").ToString.Trim <> "" Then
                                                        stbLabResult.Append("<td  class='TableData FB' style='padding-top: 3px;text-align: center;'>" & sSymbol & "" & HttpUtility.HtmlEncode(Convert.ToString(drow1("TSC_RESULT"))) & " " & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(drow1("tsc_resultsymbol")), "", drow1("tsc_resultsymbol")))) & "</td>")
                                                    ElseIf IsDBNull(drow1("TSN_RESULT")) = False And drow1("TSN_RESULT").ToString.Trim <> "" Then
                                                        If IsNumeric(drow1("TSN_FROM_NORM")) And IsNumeric(drow1("TSN_TO_NORM")) Then
                                                            If drow1("TSN_RESULT") < drow1("TSN_FROM_NORM") Or drow1("TSN_RESULT") > drow1("TSN_TO_NORM") Then
                                                                stbLabResult.Append("<td  class='TableData FB' style='padding-top: 3px;text-align: center;'>" & sSymbol & "<span style='color:red'>" & Val(drow1("TSN_RESULT")) & "  " & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(drow1("tsc_resultsymbol")), "", drow1("tsc_resultsymbol")))) & "</span></td>")
                                                            Else
                                                                stbLabResult.Append("<td  class='TableData FB' style='padding-top: 3px;text-align: center;'>" & sSymbol & "" & Val(drow1("TSN_RESULT")) & "  " & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(drow1("tsc_resultsymbol")), "", drow1("tsc_resultsymbol")))) & "</td>")
                                                            End If
                                                        Else
                                                            stbLabResult.Append("<td  class='TableData FB' style='padding-top: 3px;text-align: center;'>" & sSymbol & "" & Val(drow1("TSN_RESULT")) & "  " & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(drow1("tsc_resultsymbol")), "", drow1("tsc_resultsymbol")))) & "</td>")
                                                        End If
                                                    Else
                                                        stbLabResult.Append("<td  class='TableData FB' style='padding-top: 3px;text-align: center;'></td>")
                                                    End If
                                                Next
                                            Else
                                                ' An empty cell keeps the column count the same when
                                                ' a test has no row for this bill time.
                                                stbLabResult.Append("<td  class='TableData FB' style='padding-top: 3px;text-align: center;'></td>")
                                            End If
                                        Next
                                    Next
                                Else
                                    stbLabResult.Append("<td  class='TableData FB' style='padding-top: 3px;text-align: center;'></td>")
                                End If
                                stbLabResult.Append("</tr>")
                            Next

                        Else
                            ' When no lab rows match, a header row is built from the column names
                            ' returned by ObstetricsRemarks, followed by "No Remarks found." This
                            ' is appended as its own complete table inside the outer one.
                            Dim objantbll As New AntenatalBLL()
                            dtlab = objantbll.ObstetricsRemarks(Request("DoCode"))
                            If dtlab.Rows.Count > 0 Then
                                Dim headers() As String = (From row As DataRow In dtlab.Rows
                                                 Order By row("TSN_Col_Name") Ascending
                                                Select CStr(row("TSN_Col_Name"))).Distinct.ToArray
                                stbLabResult.Append("<table class='TableData FS11' bgcolor='#FFFFFF' style='width: 100%;'>")
                                stbLabResult.Append(" <tr>")
                                stbLabResult.Append(" <td class='TableHead'><b>Date</b></td>")
                                For iCount As Integer = 0 To headers.Length - 1 Step 1
                                    stbLabResult.Append("<td class='TableHead' style='text-align: center;'><b>" & HttpUtility.HtmlEncode(headers(iCount)) & "</b></td>")
                                Next
                                stbLabResult.Append(" </tr>")
                                stbLabResult.Append(" <tr><td class='TableData' style='text-align: left;' colspan='3'>" & "No Remarks found." & "</td></tr>")
                                stbLabResult.Append("</table>")
                            Else
                                stbLabResult.Append(" <tr><td class='TableData' style='text-align: left;' colspan='3'>" & "No Remarks found." & "</td></tr>")
                            End If
                        End If
                    End If
                Else

                    ' Shown when no lab tests are marked for this DoCode.
                    stbLabResult.Append(" <tr><td class='TableData' style='text-align: center;' colspan='3'>" & "Mark lab tests in settings page." & "</td></tr>")

                End If
                ' The outer table and div are closed on every non-exception path before the markup
                ' replaces the panel's contents.
                stbLabResult.Append("</table>")
                stbLabResult.Append("</div>")
                divLbRslists.InnerHtml = stbLabResult.ToString()
            End If
        Catch ex As Exception
            Dim objGen As New GenFunction
            ' Logs the method name, the message and the request URL, then reports failure by
            ' returning False, leaving divLbRslists unchanged.
            objGen.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
        Return True
    End Function

End Class
