Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports CylazaFx40
Imports System.Web.Services
Imports System.Web.Script.Services
Imports System.Web.Script.Serialization

Partial Class EMR_AntenatalCourse
    Inherits System.Web.UI.Page

#Region "   Methods     "
    ''' <summary>
    ''' Adjusts each row, header and footer of the course repeater as it binds, using the query
    ''' string and the row's hidden fields. Header, item and footer cells are shown or hidden by the
    ''' same rules, so the table's columns stay lined up. Any exception is logged and kept from
    ''' leaving the handler.
    ''' </summary>
    Protected Sub rptCourseDetail_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptCourseDetail.ItemDataBound
        Try
            ' Only data rows carry the hidden fields read below. Header and footer rows are
            ' handled by their own blocks further down.
            If e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem Then
                ' A row whose hidRemoved value is "T" stays in the repeater, so SaveCourseDetails
                ' can still send it with Removed set to True, but it is no longer shown.
                If CType(e.Item.FindControl("hidRemoved"), HtmlInputHidden).Value = "T" Then
                    e.Item.Visible = False
                End If
                ' Val turns blank or non-numeric text into 0, so a row with no key counts as new
                ' and stays editable. For example, a row key of 45 against a page key of 50 hides
                ' the edit and delete images. A row key of 50, or of 0, leaves them visible.
                If Val(CType(e.Item.FindControl("hdnitemOpnkey"), HtmlInputHidden).Value) <> Val(Me.hidOPNKey.Value) And Val(CType(e.Item.FindControl("hdnitemOpnkey"), HtmlInputHidden).Value) > 0 Then
                    CType(e.Item.FindControl("imgEdit"), Image).Visible = False
                    CType(e.Item.FindControl("imgDelete"), Image).Visible = False
                End If

                Dim tdGestAgeD As HtmlTableCell = CType(e.Item.FindControl("tdGestAgeD"), HtmlTableCell)
                Dim tdliquorState As HtmlTableCell = CType(e.Item.FindControl("tdliquorState"), HtmlTableCell)
                Dim tdOdema As HtmlTableCell = CType(e.Item.FindControl("tdOdema"), HtmlTableCell)
                Dim tdHighRisk As HtmlTableCell = CType(e.Item.FindControl("tdHighrisk"), HtmlTableCell)
                Dim tdSignature As HtmlTableCell = CType(e.Item.FindControl("tdSignature"), HtmlTableCell)
                Dim tdUrineSugItem As HtmlTableCell = CType(e.Item.FindControl("tdUrineSugItem"), HtmlTableCell)


                ' In Visual Basic, comparing a string to Nothing with = treats Nothing as an empty
                ' string. So a missing Type parameter and an empty one both take the Else branch
                ' and show every column.
                If Not Request.Item("Type") = Nothing Then
                    ' Only the exact uppercase value "HIDECOLUMNS" hides the five columns. Any
                    ' other value sets them visible explicitly.
                    If Request.Item("Type") = "HIDECOLUMNS" Then
                        tdGestAgeD.Visible = False
                        tdliquorState.Visible = False
                        tdOdema.Visible = False

                        tdSignature.Visible = False
                        tdHighRisk.Visible = False
                    Else
                        tdGestAgeD.Visible = True
                        tdliquorState.Visible = True
                        tdOdema.Visible = True

                        tdSignature.Visible = True
                        tdHighRisk.Visible = True
                    End If
                Else
                    tdGestAgeD.Visible = True
                    tdliquorState.Visible = True
                    tdOdema.Visible = True

                    tdSignature.Visible = True
                    tdHighRisk.Visible = True
                End If
                ' HideUrine only ever hides the urine sugar cell and never sets it visible.
                ' Without "Y", the cell keeps whatever visibility the markup gives it.
                If Request.Item("HideUrine") = "Y" Then
                    tdUrineSugItem.Visible = False
                End If
            End If

            ' The header cell IDs differ from the item cell IDs (thliquorstatus against
            ' tdliquorState). A rename on either side must be matched here, or FindControl returns
            ' Nothing and the property set throws into the Catch.
            If e.Item.ItemType = ListItemType.Header Then
                Dim thGestAgeD As HtmlTableCell = CType(e.Item.FindControl("thGestAgeD"), HtmlTableCell)
                Dim thliquorstatus As HtmlTableCell = CType(e.Item.FindControl("thliquorstatus"), HtmlTableCell)
                Dim thOdema As HtmlTableCell = CType(e.Item.FindControl("thOdema"), HtmlTableCell)

                Dim thSignature As HtmlTableCell = CType(e.Item.FindControl("thSignature"), HtmlTableCell)
                Dim thHighrisk As HtmlTableCell = CType(e.Item.FindControl("thHighRisk"), HtmlTableCell)
                Dim thUrineSug As HtmlTableCell = CType(e.Item.FindControl("thUrineSug"), HtmlTableCell)

                ' This uses the same Type rule as the data rows, so each header cell matches the
                ' visibility of the column beneath it.
                If Not Request.Item("Type") = Nothing Then
                    If Request.Item("Type") = "HIDECOLUMNS" Then
                        thGestAgeD.Visible = False
                        thliquorstatus.Visible = False
                        thOdema.Visible = False

                        thSignature.Visible = False
                        thHighrisk.Visible = False
                    Else
                        thGestAgeD.Visible = True
                        thliquorstatus.Visible = True
                        thOdema.Visible = True

                        thSignature.Visible = True
                        thHighrisk.Visible = True
                    End If
                Else
                    thGestAgeD.Visible = True
                    thliquorstatus.Visible = True
                    thOdema.Visible = True

                    thSignature.Visible = True
                    thHighrisk.Visible = True
                End If
                If Request.Item("HideUrine") = "Y" Then
                    thUrineSug.Visible = False
                End If
            End If

            ' Footer cells get the same treatment so the footer row keeps the same number of
            ' visible columns as the rows above it.
            If e.Item.ItemType = ListItemType.Footer Then
                Dim tdfooterGestAgeD As HtmlTableCell = CType(e.Item.FindControl("tdfooterGestAgeD"), HtmlTableCell)
                Dim tdfooterLiqstatus As HtmlTableCell = CType(e.Item.FindControl("tdfooterLiqstatus"), HtmlTableCell)
                Dim tdfooterOdema As HtmlTableCell = CType(e.Item.FindControl("tdfooterOdema"), HtmlTableCell)

                Dim tdfooterSignature As HtmlTableCell = CType(e.Item.FindControl("tdfooterSignature"), HtmlTableCell)
                ' The control ID here is "tdfooterHighRisks", with a trailing s. It must match the
                ' footer markup exactly.
                Dim tdfooterHighrisk As HtmlTableCell = CType(e.Item.FindControl("tdfooterHighRisks"), HtmlTableCell)
                Dim tdUrineSug As HtmlTableCell = CType(e.Item.FindControl("tdUrineSug"), HtmlTableCell)

                If Not Request.Item("Type") = Nothing Then
                    If Request.Item("Type") = "HIDECOLUMNS" Then
                        tdfooterGestAgeD.Visible = False
                        tdfooterLiqstatus.Visible = False
                        tdfooterOdema.Visible = False

                        tdfooterSignature.Visible = False
                        tdfooterHighrisk.Visible = False
                    Else
                        tdfooterGestAgeD.Visible = True
                        tdfooterLiqstatus.Visible = True
                        tdfooterOdema.Visible = True

                        tdfooterSignature.Visible = True
                        tdfooterHighrisk.Visible = True
                    End If
                Else
                    tdfooterGestAgeD.Visible = True
                    tdfooterLiqstatus.Visible = True
                    tdfooterOdema.Visible = True

                    tdfooterSignature.Visible = True
                    tdfooterHighrisk.Visible = True
                End If
                If Request.Item("HideUrine") = "Y" Then
                    tdUrineSug.Visible = False
                End If
            End If

        Catch ex As Exception
            ' Logs the method name, message and raw URL. The exception does not propagate, so the
            ' rest of the page still renders even if a cell lookup fails.
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod.Name & " , " & "Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Collects the edited grids and form fields into one AntenatalDTO and saves it through
    ''' AntenatalBLL.SaveAntenatalCouse. Only if that succeeds does it save previous pregnancies
    ''' with SavePrevPregnancies. It reports the outcome through ShowError scripts, and after a full
    ''' success it reloads the data and clears the change flag.
    ''' </summary>
    Public Sub SaveCourseDetails()
        Dim objAntenatalBLL As AntenatalBLL
        Dim obj_AntenatalCourse As AntenatalCourseDTO
        Dim obj_AntenatalDTO As AntenatalDTO
        Dim objGen As GenFunction
        Dim opDto As New OpConsultDto
        objGen = New GenFunction
        Dim vDate As String
        Dim i As Integer, K As Integer
        Dim VisitDate As Date
        obj_AntenatalCourse = New AntenatalCourseDTO
        obj_AntenatalDTO = New AntenatalDTO
        objAntenatalBLL = New AntenatalBLL
        Dim objObsRemarks As New ObstetricsRemarks
        Try

            ' The visit date comes from the request in dd/MM/yyyy text. ConvertToDate is given
            ' that text, a target and the format, the same pattern used for every date on this
            ' page.
            vDate = Request.Item("VisitDate")
            objGen.ConvertToDate(vDate, VisitDate, "dd/MM/yyyy")

            If Me.rptCourseDetail.Items.Count > 0 Then
                With Me.rptCourseDetail
                    For i = 0 To (Me.rptCourseDetail.Items.Count - 1)
                        ' Only rows that belong to the page's current key, or that have no key yet
                        ' (Val gives 0), are sent. For example, with hidOPNKey at 50, rows keyed
                        ' 50 and 0 are collected and a row keyed 45 is skipped. Rows from other
                        ' keys are shown read-only by the ItemDataBound handler.
                        If (Val(CType(.Items(i).FindControl("hdnitemOpnkey"), HtmlInputHidden).Value) = Val(Me.hidOPNKey.Value)) Or (Val(CType(.Items(i).FindControl("hdnitemOpnkey"), HtmlInputHidden).Value) = 0) Then

                            ' A fresh DTO for each row keeps values from one row out of the next,
                            ' since each instance is added to the list by reference.
                            obj_AntenatalCourse = New AntenatalCourseDTO
                            ' A blank date is not converted, so Coursedate keeps the DTO's default
                            ' value.
                            If CType(.Items(i).FindControl("hidDate"), HtmlInputHidden).Value <> "" Then
                                objGen.ConvertToDate(CType(.Items(i).FindControl("hidDate"), HtmlInputHidden).Value, obj_AntenatalCourse.Coursedate, "dd/MM/yyyy")
                            End If
                            If CType(.Items(i).FindControl("hidGestAgeD"), HtmlInputHidden).Value <> "" Then
                                obj_AntenatalCourse.GestageD = CType(.Items(i).FindControl("hidGestAgeD"), HtmlInputHidden).Value
                            Else
                                obj_AntenatalCourse.GestageD = ""
                            End If
                            If CType(.Items(i).FindControl("hidGestAgeU"), HtmlInputHidden).Value <> "" Then
                                obj_AntenatalCourse.GestAgeU = CType(.Items(i).FindControl("hidGestAgeU"), HtmlInputHidden).Value
                            Else
                                obj_AntenatalCourse.GestAgeU = ""
                            End If
                            ' Apostrophes are stripped from the free-text fields here, so "it's"
                            ' is stored as "its".
                            obj_AntenatalCourse.fundalht = CType(.Items(i).FindControl("hidfundalht"), HtmlInputHidden).Value.Replace("'", "")
                            obj_AntenatalCourse.BP = CType(.Items(i).FindControl("hidBP"), HtmlInputHidden).Value
                            obj_AntenatalCourse.UrineSugar = CType(.Items(i).FindControl("hidUrineSugar"), HtmlInputHidden).Value
                            obj_AntenatalCourse.HB = CType(.Items(i).FindControl("hidHB"), HtmlInputHidden).Value
                            obj_AntenatalCourse.Presentation = CType(.Items(i).FindControl("hidPresentation"), HtmlInputHidden).Value
                            obj_AntenatalCourse.FH = CType(.Items(i).FindControl("hidFHS"), HtmlInputHidden).Value
                            obj_AntenatalCourse.Liquorstate = CType(.Items(i).FindControl("hidLiquorStatus"), HtmlInputHidden).Value

                            obj_AntenatalCourse.OdemaFT = CType(.Items(i).FindControl("hidOdema"), HtmlInputHidden).Value
                            ' Unlike the course date, the return visit date is converted without a
                            ' blank check, so ConvertToDate also receives empty text.
                            objGen.ConvertToDate(CType(.Items(i).FindControl("hidReturnVisit"), HtmlInputHidden).Value, obj_AntenatalCourse.ReturnVisit, "dd/MM/yyyy")
                            obj_AntenatalCourse.Signature = CType(.Items(i).FindControl("hidSignature"), HtmlInputHidden).Value
                            obj_AntenatalCourse.HighRisk = CType(.Items(i).FindControl("hidhighrisk"), HtmlInputHidden).Value
                            ' A blank weight leaves the DTO's default in place instead of
                            ' assigning an empty string.
                            If CType(.Items(i).FindControl("hidWeight"), HtmlInputHidden).Value <> "" Then
                                obj_AntenatalCourse.Weight = CType(.Items(i).FindControl("hidWeight"), HtmlInputHidden).Value
                            End If
                            obj_AntenatalCourse.Comments = CType(.Items(i).FindControl("hidcomments"), HtmlInputHidden).Value.Replace("'", "")
                            obj_AntenatalCourse.Complaints = CType(.Items(i).FindControl("hdnComplaints"), HtmlInputHidden).Value.Replace("'", "")

                            ' Removed rows are still added to the list, flagged True, so the save
                            ' layer receives deletions along with edits.
                            If CType(.Items(i).FindControl("hidRemoved"), HtmlInputHidden).Value = "T" Then
                                obj_AntenatalCourse.Removed = True
                            Else
                                obj_AntenatalCourse.Removed = False
                            End If
                            obj_AntenatalDTO.lstAntenatalcourse.Add(obj_AntenatalCourse)
                        End If
                    Next
                End With
            End If

            ' For obstetric remark
            If rptObstetricsRemarks.Items.Count > 0 Then
                With rptObstetricsRemarks
                    For K = 0 To (rptObstetricsRemarks.Items.Count - 1)
                        ' The remarks repeater keeps its key in a control named hidOPNKey rather
                        ' than hdnitemOpnkey, but it applies the same rule: current key or 0.
                        If (Val(CType(.Items(K).FindControl("hidOPNKey"), HtmlInputHidden).Value) = Val(Me.hidOPNKey.Value)) Or (Val(CType(.Items(K).FindControl("hidOPNKey"), HtmlInputHidden).Value) = 0) Then
                            objObsRemarks = New ObstetricsRemarks
                            If CType(.Items(K).FindControl("hidDate"), HtmlInputHidden).Value <> "" Then
                                objGen.ConvertToDate(CType(.Items(K).FindControl("hidDate"), HtmlInputHidden).Value, objObsRemarks.ORD_DATE, "dd/MM/yyyy")
                            End If


                            objObsRemarks.ORC_BLOODGROUP = CType(.Items(K).FindControl("hidBloodGroup"), HtmlInputHidden).Value.Replace("'", "")
                            objObsRemarks.ORC_HAEMOGLOBIN = CType(.Items(K).FindControl("hidHaemoglobin"), HtmlInputHidden).Value.Replace("'", "")

                            objObsRemarks.ORC_URINE = CType(.Items(K).FindControl("hidUrine"), HtmlInputHidden).Value.Replace("'", "")
                            objObsRemarks.ORC_RBS = CType(.Items(K).FindControl("hidRBS"), HtmlInputHidden).Value.Replace("'", "")
                            objObsRemarks.ORC_GCT = CType(.Items(K).FindControl("hidGCT"), HtmlInputHidden).Value.Replace("'", "")
                            objObsRemarks.ORC_GTT = CType(.Items(K).FindControl("hidGTT"), HtmlInputHidden).Value.Replace("'", "")
                            objObsRemarks.ORC_HBSAG = CType(.Items(K).FindControl("hidHBSAG"), HtmlInputHidden).Value.Replace("'", "")
                            objObsRemarks.ORC_HIV = CType(.Items(K).FindControl("hidHIV"), HtmlInputHidden).Value.Replace("'", "")
                            objObsRemarks.ORC_VRDL = CType(.Items(K).FindControl("hidVRDL"), HtmlInputHidden).Value.Replace("'", "")
                            objObsRemarks.ORC_TSH = CType(.Items(K).FindControl("hidTSH"), HtmlInputHidden).Value.Replace("'", "")
                            objObsRemarks.ORC_PLATELET = CType(.Items(K).FindControl("hidPlatelet"), HtmlInputHidden).Value.Replace("'", "")
                            objObsRemarks.ORC_HCV = CType(.Items(K).FindControl("hidHCV"), HtmlInputHidden).Value.Replace("'", "")
                            objObsRemarks.ORC_HBA1C = CType(.Items(K).FindControl("hidHBA1C"), HtmlInputHidden).Value.Replace("'", "")
                            objObsRemarks.ORC_FBS = CType(.Items(K).FindControl("hidFBS"), HtmlInputHidden).Value.Replace("'", "")
                            objObsRemarks.ORC_PPBS = CType(.Items(K).FindControl("hidPPBS"), HtmlInputHidden).Value.Replace("'", "")
                            ' The row's own key is copied unchanged, so new rows are passed on
                            ' with their blank or zero key.
                            objObsRemarks.OPN_KEY = CType(.Items(K).FindControl("hidOPNKey"), HtmlInputHidden).Value.Replace("'", "")
                            ' As with course rows, "T" marks a removed remark that is still
                            ' submitted, with Removed set to True.
                            If CType(.Items(K).FindControl("hidRemoved"), HtmlInputHidden).Value = "T" Then
                                objObsRemarks.Removed = True
                            Else
                                objObsRemarks.Removed = False
                            End If
                            obj_AntenatalDTO.ObsterticsRemarksList.Add(objObsRemarks)
                        End If
                    Next
                End With
            End If

            ' Gravida swaps each apostrophe for a space, while the fields below drop it entirely.
            obj_AntenatalDTO.Gravida = txtGravida.Value.Replace("'", " ")
            obj_AntenatalDTO.Para = txtPara.Value.Replace("'", "")
            obj_AntenatalDTO.sPatOccupation = txtwifeoccupation.Value.Replace("'", "")
            obj_AntenatalDTO.sHusOccupation = txthusoccupation.Value.Replace("'", "")
            obj_AntenatalDTO.sHusBloodGroup = txtHusbandBG.Value.Replace("'", "")
            obj_AntenatalDTO.sOtherDiagnosis = txtOtherDiagnosis.Value.Replace("'", "")
            ' A blank count becomes 0. Otherwise CInt must parse the text: "3" gives 3, while
            ' non-numeric text throws, jumps to the Catch and shows the save error before anything
            ' is saved.
            If txtlivebirth.Value <> "" Then
                obj_AntenatalDTO.TotallivBirth = CInt(txtlivebirth.Value)
            Else
                obj_AntenatalDTO.TotallivBirth = 0
            End If
            If txtStillbirths.Value <> "" Then
                obj_AntenatalDTO.TotalStillbirths = CInt(txtStillbirths.Value)
            Else
                obj_AntenatalDTO.TotalStillbirths = 0
            End If
            If txtEctopic.Value <> "" Then
                obj_AntenatalDTO.TotalEctopic = CInt(txtEctopic.Value)
            Else
                obj_AntenatalDTO.TotalEctopic = 0
            End If
            If Me.txttotabortions.Value <> "" Then
                obj_AntenatalDTO.TotalAbortions = CInt(txttotabortions.Value)
            Else
                obj_AntenatalDTO.TotalAbortions = 0
            End If
            ' StartOpnKey follows the same pattern: blank gives 0, and any other text must parse
            ' as an integer.
            If hidStartOPNKey.Value <> "" Then
                obj_AntenatalDTO.StartOpnKey = CInt(hidStartOPNKey.Value)
            Else
                obj_AntenatalDTO.StartOpnKey = 0
            End If
            ' These long-text fields double each apostrophe instead of removing it, so "it's"
            ' becomes "it''s". Keep this difference in mind when changing how the fields are read
            ' back.
            obj_AntenatalDTO.ANC_REVIEW = txtReview.Value.Replace("'", "''")

            ' The blank test trims the value, but the untrimmed text is what gets passed to
            ' ConvertToDate.
            If txtTD1.Value.Trim <> "" Then
                objGen.ConvertToDate(txtTD1.Value, obj_AntenatalDTO.AND_TD1, "dd/MM/yyyy")
            End If
            If txtTD2.Value.Trim <> "" Then
                objGen.ConvertToDate(txtTD2.Value, obj_AntenatalDTO.AND_TD2, "dd/MM/yyyy")
            End If
            If txtTDAP.Value.Trim <> "" Then
                objGen.ConvertToDate(txtTDAP.Value, obj_AntenatalDTO.AND_TDAP, "dd/MM/yyyy")
            End If
            If txtAntiD.Value.Trim <> "" Then
                objGen.ConvertToDate(txtAntiD.Value, obj_AntenatalDTO.AND_ANTID, "dd/MM/yyyy")
            End If
            If txtInfluvac.Value.Trim <> "" Then
                objGen.ConvertToDate(txtInfluvac.Value, obj_AntenatalDTO.AND_INFLUVAC, "dd/MM/yyyy")
            End If

            obj_AntenatalDTO.ANC_USG1 = txtUSG1.Value.Replace("'", "''")
            obj_AntenatalDTO.ANC_USG2 = txtUSG2.Value.Replace("'", "''")
            obj_AntenatalDTO.ANC_USG3 = txtUSG3.Value.Replace("'", "''")
            obj_AntenatalDTO.ANC_USG4 = txtUSG4.Value.Replace("'", "''")
            obj_AntenatalDTO.ANC_USG5 = txtUSG5.Value.Replace("'", "''")
            obj_AntenatalDTO.ANC_USG6 = txtUSG6.Value.Replace("'", "''")

            ' Each checkbox maps to a "Y" or "N" string. IIf returns Object, which is then
            ' assigned to the DTO property.
            obj_AntenatalDTO.ANC_POSTNATALDIET = IIf(chkPostNatal.Checked = True, "Y", "N")
            obj_AntenatalDTO.ANC_LOWSODIUM = IIf(chkLowSodium.Checked = True, "Y", "N")
            obj_AntenatalDTO.ANC_LOWCHOLESTROL = IIf(chlLowCholestrol.Checked = True, "Y", "N")
            obj_AntenatalDTO.ANC_PCOSDIET = IIf(chkPCOS.Checked = True, "Y", "N")
            obj_AntenatalDTO.ANC_FOLLOWUP = txtFollowup.Value.Replace("'", "''")

            obj_AntenatalDTO.ANC_ANTENATALDIET = IIf(chkANtenatalDiet.Checked = True, "Y", "N")
            obj_AntenatalDTO.ANC_IRONRICHDIET = IIf(chkIronRich.Checked = True, "Y", "N")
            obj_AntenatalDTO.ACC_NIPT = txtNIPT.Value.Replace("'", "''")
            obj_AntenatalDTO.ANC_COUNSELING = txtCounseling.Value.Replace("'", "''")
            obj_AntenatalDTO.ANC_HIGHPROTEIN = IIf(chkHighProtein.Checked = True, "Y", "N")
            obj_AntenatalDTO.ANC_DIABETICDIET = IIf(chkDiabeticDiet.Checked = True, "Y", "N")
            obj_AntenatalDTO.ANC_NORMALDIET = IIf(chkNormalDiet.Checked = True, "Y", "N")

            ' Request(...) searches the query string, form, cookies and server variables, so these
            ' values can come from any of those sources.
            opDto.DoctorCode = Request("DoCode")
            opDto.VisitSlNo = Request("VisitNo")
            opDto.PatientNo = Request("pt_no")
            ' The user code comes from session state rather than from the request.
            opDto.UserCode = Session("UserCode")
            opDto.VisitDate = VisitDate
            ' The obstetrics chart flag is always set to "Y" on a save from this page.
            obj_AntenatalDTO.ANC_OBSTETRICSCHART = "Y"
            ' The visit date is parsed again straight into opDto.VisitDate, replacing the value
            ' assigned just above. If VisitDate is absent, ToString on Nothing throws and the
            ' Catch reports a failed save.
            objGen.ConvertToDate(Request("VisitDate").ToString, opDto.VisitDate, "dd/MM/yyyy")

            ' Previous pregnancies are saved only after the course, the remarks and the header
            ' fields have been accepted. A False result skips them and shows the general failure
            ' message.
            If objAntenatalBLL.SaveAntenatalCouse(opDto, obj_AntenatalDTO) Then
                'Save Prev Preg Details
                Dim objPrevPreg As New PrevPregDTO
                objGen.ConvertToDate(vDate, VisitDate, "dd/MM/yyyy")
                ' With no previous-pregnancy rows, nothing more is saved and the success path runs
                ' straight away.
                If rptPregDetail.Items.Count > 0 Then
                    With rptPregDetail
                        ' Unlike the course and remarks grids, every previous-pregnancy row is
                        ' sent, with no key filter.
                        For i = 0 To (rptPregDetail.Items.Count - 1)
                            objPrevPreg = New PrevPregDTO
                            objPrevPreg.Slno = CType(.Items(i).FindControl("hidItemSlno"), HtmlInputHidden).Value
                            objPrevPreg.Year = CType(.Items(i).FindControl("hidYear"), HtmlInputHidden).Value
                            objPrevPreg.Gender = CType(.Items(i).FindControl("hidGender"), HtmlInputHidden).Value
                            If CType(.Items(i).FindControl("hidGestAge"), HtmlInputHidden).Value <> "" Then
                                objPrevPreg.GestAge = CType(.Items(i).FindControl("hidGestAge"), HtmlInputHidden).Value
                            Else
                                objPrevPreg.GestAge = ""
                            End If
                            If CType(.Items(i).FindControl("hidBirthWt"), HtmlInputHidden).Value <> "" Then
                                objPrevPreg.birthwt = Convert.ToDouble(CType(.Items(i).FindControl("hidBirthWt"), HtmlInputHidden).Value)
                            Else
                                objPrevPreg.birthwt = 0
                            End If

                            objPrevPreg.DelivaryType = CType(.Items(i).FindControl("hidDelType"), HtmlInputHidden).Value
                            objPrevPreg.BirthPlace = CType(.Items(i).FindControl("hidBirthPlace"), HtmlInputHidden).Value
                            objPrevPreg.duration = CType(.Items(i).FindControl("hidDuration"), HtmlInputHidden).Value
                            objPrevPreg.CurrentStatus = CType(.Items(i).FindControl("hidCurStatus"), HtmlInputHidden).Value
                            objPrevPreg.Comments = CType(.Items(i).FindControl("hidComments"), HtmlInputHidden).Value

                            If CType(.Items(i).FindControl("hidRemoved"), HtmlInputHidden).Value = "T" Then
                                objPrevPreg.Removed = True
                            Else
                                objPrevPreg.Removed = False
                            End If
                            ' Each row is stamped with the doctor code from the request. A missing
                            ' DoCode makes ToString throw.
                            objPrevPreg.Docode = Request("DoCode").ToString.Trim
                            ' A blank row key is sent as 0, the same value the other grids use to
                            ' mark a row with no key.
                            If CType(.Items(i).FindControl("hidOPNKey"), HtmlInputHidden).Value <> "" Then
                                objPrevPreg.OpnKey = CType(.Items(i).FindControl("hidOPNKey"), HtmlInputHidden).Value
                            Else
                                objPrevPreg.OpnKey = 0
                            End If
                            ' The rows are added to the same DTO that still holds the course and
                            ' remark lists, and that DTO is passed to SavePrevPregnancies.
                            obj_AntenatalDTO.lstPrevPreg.Add(objPrevPreg)
                        Next
                    End With
                    ' On failure, Exit Sub leaves before the success message, the reload, the
                    ' hdnChanged reset and the setDatePicker script, so the page stays in its
                    ' edited state.
                    If Not objAntenatalBLL.SavePrevPregnancies(opDto, obj_AntenatalDTO) Then
                        Me.RunScript("ShowError('Error','Failed to save previous pregnancy details');", False)
                        Exit Sub
                    End If

                End If
                ' The success message, the reload from storage and hdnChanged being set to "0"
                ' happen together, so the page then reflects saved data with no pending changes.
                Me.RunScript("ShowError('Info','Data saved successfully');", False)
                LoadAntenatalCourse()
                Me.hdnChanged.Value = "0"
            Else
                ' The main save returned False, so no previous pregnancies were saved and the
                ' grids are not reloaded.
                Me.RunScript("ShowError('Error','Failed to save details');", False)
            End If
            ' Reached after both the success and the failure of the main save, but not after the
            ' early exit above or an exception.
            Me.RunScript("setDatePicker();", False)
        Catch ex As Exception
            ' Any exception in reading, parsing or saving lands here. It is logged with the method
            ' name and raw URL, and the user sees the same message as a failed save.
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod.Name & " , " & "Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Me.RunScript("ShowError('Error','Failed to save details');", False)
        End Try
    End Sub

#End Region

End Class
