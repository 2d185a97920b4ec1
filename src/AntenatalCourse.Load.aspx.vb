' Fills an antenatal entry page for the patient, visit and doctor named in the query string,
' drawing on stored consultation, antenatal-note, course, pregnancy and remark data. There are
' three paths. If the requesting doctor has a consultation for this visit and it has an obstetrics
' chart row, the form is filled from that row and the course and remark lists are limited to its
' start key. If the consultation has no chart row, or there is no consultation at all, the lists
' load unfiltered, and the diagnosis comes from a consultation by any doctor in the requesting
' doctor's department, or else from the patient's last recorded diagnosis. The form is then filled
' from a chart row dated within the past year. After whichever path ran, the highest start key
' across all of the patient's notes sets the previous-course list and its earliest date. Any
' exception is logged and not rethrown, so the page renders with whatever was filled before the
' failure.
Imports System.Data
Imports System.Globalization
Imports System.Reflection
Imports System.Web
Imports System.Web.UI
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain

Partial Class EMR_AntenatalCourse
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Reads the request keys sAscendOrder, DoCode, VisitNo, pt_no and PT_NO and writes only to
    ''' page controls; nothing is returned. The hidden field hidStartOPNKey carries the start key
    ''' between steps: set in the first path, read back through Val for the list queries, and
    ''' overwritten near the end. A missing PT_NO makes the ToString calls throw, and that lands in
    ''' the Catch below.
    ''' </summary>
    Public Sub LoadAntenatalCourse()
        'Retrieve EMR_ANTENATAL_NOTES table data which contains the latest antenatal course
        Dim objAntenatalBs As AntenatalBLL = New AntenatalBLL()
        ' This DTO is replaced by a second lookup in the two fallback paths, so later reads of
        ' OpnKey or OtherDiagnosis see whichever lookup ran last.
        Dim objOpConsultDto As OpConsultDto = New OpConsultDto()
        Dim objOpBs As OpConsultBLL = New OpConsultBLL()
        Dim objSettingsBs As SettingsBLL = New SettingsBLL()
        Dim objDocSettingDto As DoctorSettingsDto = New DoctorSettingsDto()
        ' Used both to format the vaccination dates and to write the exception log in the Catch.
        Dim objFunction As GenFunction = New GenFunction

        Dim dtOPNotes As DataTable = New DataTable()
        ' Holds the course rows for binding at first, and is later reused for the patient's full
        ' antenatal notes when computing the highest start key.
        Dim dtANCourse As DataTable = New DataTable()

        Dim drOPNotes As DataRow

        ' Passed unchanged to every LoadAntenatalCourse call as its ordering argument; "Y" is the
        ' value used when the request gives none.
        Dim sAscendOrder As String = "Y"

        Try
            ' Len of a missing request value is 0, so an absent or empty parameter keeps the
            ' default "Y".
            If Len(Request("sAscendOrder")) > 0 Then
                sAscendOrder = Request("sAscendOrder")
            End If
            '-----------------------------------------------

            objDocSettingDto = objSettingsBs.GetDoctorSettings(Request("DoCode"))
            ' Looks up the consultation for this visit and patient under the requesting doctor's
            ' code alone. The later lookups in the fallback paths pass a list of department doctor
            ' codes and "Y" in place of "N".
            objOpConsultDto = objOpBs.GetOpConsultation(Request("VisitNo"), Request("pt_no"), Request("DoCode"), "N")

            ' A positive OpnKey is the only test of whether a consultation was found; zero or less
            ' sends control to the last Else, which starts with InitialiseRepeater.
            If objOpConsultDto.OpnKey > 0 Then
                txtOtherDiagnosis.Value = objOpConsultDto.OtherDiagnosis
                hidOPNKey.Value = objOpConsultDto.OpnKey

                ' Asks for this consultation's obstetrics chart notes with no patient number or
                ' date range. Only the first returned row is ever read.
                dtOPNotes = objAntenatalBs.LoadAntenatalNotes(CInt(objOpConsultDto.OpnKey), "", "", Nothing, Nothing, "OBSTETRICSCHART")

                ' A Nothing or empty table means the consultation has no chart row yet, and
                ' control goes to the department fallback Else.
                If dtOPNotes IsNot Nothing AndAlso dtOPNotes.Rows.Count > 0 Then
                    drOPNotes = dtOPNotes.Rows(0)
                    ' Gravida and para are copied only when non-null, so a null leaves whatever
                    ' the control already held.
                    If Not IsDBNull(drOPNotes("GRAVIDA")) Then
                        txtGravida.Value = drOPNotes("GRAVIDA").ToString()
                    End If
                    If Not IsDBNull(drOPNotes("para")) Then
                        txtPara.Value = drOPNotes("para").ToString()
                    End If
                    If Not IsDBNull(drOPNotes("TOT_LIVE_BIRTH")) Then
                        ' A total of zero is treated like a null: for example, TOT_ABORTION = 0
                        ' leaves txttotabortions unchanged rather than showing "0". Only non-zero
                        ' counts are written.
                        If drOPNotes("TOT_LIVE_BIRTH") <> 0 Then
                            txtlivebirth.Value = drOPNotes("TOT_LIVE_BIRTH")
                        End If
                    End If
                    If Not IsDBNull(drOPNotes("TOT_ABORTION")) Then
                        If drOPNotes("TOT_ABORTION") <> 0 Then
                            txttotabortions.Value = drOPNotes("TOT_ABORTION")
                        End If
                    End If
                    If Not IsDBNull(drOPNotes("TOT_ECTOPIC")) Then
                        If drOPNotes("TOT_ECTOPIC") <> 0 Then
                            txtEctopic.Value = drOPNotes("TOT_ECTOPIC")
                        End If
                    End If
                    If Not IsDBNull(drOPNotes("TOT_STILLBIRTH")) Then
                        If drOPNotes("TOT_STILLBIRTH") <> 0 Then
                            txtStillbirths.Value = drOPNotes("TOT_STILLBIRTH")
                        End If
                    End If
                    ' This start key narrows the course and remark lists bound below. A null key
                    ' stores 0, which those calls receive through Val.
                    If Not IsDBNull(drOPNotes("ANN_STARTOPNKEY")) Then
                        hidStartOPNKey.Value = drOPNotes("ANN_STARTOPNKEY")
                    Else
                        hidStartOPNKey.Value = 0
                    End If

                    ' Text columns are copied without a null check; DBNull.ToString yields an
                    ' empty string, so a null occupation clears the field.
                    txtwifeoccupation.Value = drOPNotes("ANC_PATOCCUPATION").ToString()
                    txthusoccupation.Value = drOPNotes("ANC_HUSOCCUPATION").ToString()
                    txtHusbandBG.Value = drOPNotes("ANC_HUSBANDBG").ToString()
                    txtReview.Value = drOPNotes("ANC_REVIEW").ToString()
                    If Not IsDBNull(drOPNotes("AND_TD1")) Then
                        ' Each vaccination date is formatted as day/month/year through
                        ' GetDateString. A null date skips the assignment and leaves the field
                        ' unchanged.
                        txtTD1.Value = objFunction.GetDateString(drOPNotes("AND_TD1"), "dd/MM/yyyy")
                    End If

                    If Not IsDBNull(drOPNotes("AND_TD2")) Then
                        txtTD2.Value = objFunction.GetDateString(drOPNotes("AND_TD2"), "dd/MM/yyyy")
                    End If

                    If Not IsDBNull(drOPNotes("AND_TDAP")) Then
                        txtTDAP.Value = objFunction.GetDateString(drOPNotes("AND_TDAP"), "dd/MM/yyyy")
                    End If

                    If Not IsDBNull(drOPNotes("AND_ANTID")) Then
                        txtAntiD.Value = objFunction.GetDateString(drOPNotes("AND_ANTID"), "dd/MM/yyyy")
                    End If

                    If Not IsDBNull(drOPNotes("AND_INFLUVAC")) Then
                        txtInfluvac.Value = objFunction.GetDateString(drOPNotes("AND_INFLUVAC"), "dd/MM/yyyy")
                    End If
                    ' The six ultrasound columns are copied as text, with nulls becoming empty
                    ' strings.
                    txtUSG1.Value = drOPNotes("ANC_USG1").ToString()
                    txtUSG2.Value = drOPNotes("ANC_USG2").ToString()
                    txtUSG3.Value = drOPNotes("ANC_USG3").ToString()
                    txtUSG4.Value = drOPNotes("ANC_USG4").ToString()
                    txtUSG5.Value = drOPNotes("ANC_USG5").ToString()
                    txtUSG6.Value = drOPNotes("ANC_USG6").ToString()

                    ' Each diet checkbox is ticked only for an exact "Y"; "N", null (which becomes
                    ' an empty string) or a lowercase "y" all leave it unticked.
                    If drOPNotes("ANC_POSTNATALDIET").ToString() = "Y" Then
                        chkPostNatal.Checked = True
                    Else
                        chkPostNatal.Checked = False
                    End If

                    If drOPNotes("ANC_LOWSODIUM").ToString() = "Y" Then
                        chkLowSodium.Checked = True
                    Else
                        chkLowSodium.Checked = False
                    End If

                    If drOPNotes("ANC_LOWCHOLESTROL").ToString() = "Y" Then
                        chlLowCholestrol.Checked = True
                    Else
                        chlLowCholestrol.Checked = False
                    End If

                    If drOPNotes("ANC_PCOSDIET").ToString() = "Y" Then
                        chkPCOS.Checked = True
                    Else
                        chkPCOS.Checked = False
                    End If

                    If drOPNotes("ANC_DIABETICDIET").ToString() = "Y" Then
                        chkDiabeticDiet.Checked = True
                    Else
                        chkDiabeticDiet.Checked = False
                    End If

                    If drOPNotes("ANC_ANTENATALDIET").ToString() = "Y" Then
                        chkANtenatalDiet.Checked = True
                    Else
                        chkANtenatalDiet.Checked = False
                    End If

                    If drOPNotes("ANC_NORMALDIET").ToString() = "Y" Then
                        chkNormalDiet.Checked = True
                    Else
                        chkNormalDiet.Checked = False
                    End If

                    If drOPNotes("ANC_IRONRICHDIET").ToString() = "Y" Then
                        chkIronRich.Checked = True
                    Else
                        chkIronRich.Checked = False
                    End If

                    If drOPNotes("ANC_HIGHPROTEIN").ToString() = "Y" Then
                        chkHighProtein.Checked = True
                    Else
                        chkHighProtein.Checked = False
                    End If
                    ' Follow-up, NIPT and counseling are filled from the row here. Of the three
                    ' chart-row fills in this method, only this one also sets review, NIPT and
                    ' counseling.
                    txtFollowup.Value = drOPNotes("ANC_FOLLOWUP").ToString()
                    txtNIPT.Value = drOPNotes("ACC_NIPT").ToString()
                    txtCounseling.Value = drOPNotes("ANC_COUNSELING").ToString()
                    '------- To check data present in EMR_ANTENATAL_COURSE table -----------

                    dtANCourse = objAntenatalBs.LoadAntenatalCourse(0, Request("PT_NO").ToString().Trim(), sAscendOrder, CLng(Val(hidStartOPNKey.Value)))
                    ' The course rows were just loaded for this patient in the requested order,
                    ' limited by the start key read back from the hidden field. Val turns an empty
                    ' or non-numeric value into 0.
                    rptCourseDetail.DataSource = dtANCourse
                    rptCourseDetail.DataBind()

                    Dim dtPregDetail As DataTable = New DataTable()

                    ' Previous pregnancies are fetched with this consultation's key and the
                    ' untrimmed patient number.
                    dtPregDetail = objAntenatalBs.LoadPrevPregnancyDetails(CInt(objOpConsultDto.OpnKey), Request("PT_NO").ToString(), "", Nothing, Nothing)

                    ' When the call returns Nothing, the repeater is not rebound and keeps any
                    ' earlier binding.
                    If dtPregDetail IsNot Nothing Then
                        rptPregDetail.DataSource = dtPregDetail
                        rptPregDetail.DataBind()
                    End If
                    '----------- For obstetric remarks --------
                    Dim dtRemarks As DataTable = New DataTable()
                    ' Obstetric remarks use the same trimmed patient number and start key as the
                    ' course list above.
                    dtRemarks = objAntenatalBs.LoadObstetricsRemarks(0, Request("PT_NO").ToString().Trim(), CLng(Val(hidStartOPNKey.Value)))
                    rptObstetricsRemarks.DataSource = dtRemarks
                    rptObstetricsRemarks.DataBind()
                Else
                    '------- To check data present in EMR_ANTENATAL_COURSE table -----------
                    dtANCourse = objAntenatalBs.LoadAntenatalCourse(0, Request("PT_NO").ToString().Trim(), sAscendOrder, 0)
                    ' No chart row exists for this consultation, so the course list was loaded
                    ' with start key 0 and hidStartOPNKey is left untouched in this path.
                    rptCourseDetail.DataSource = dtANCourse
                    rptCourseDetail.DataBind()

                    Dim dtPregDetail As DataTable = New DataTable()

                    ' Unlike the first path, pregnancies are fetched with key 0 instead of the
                    ' consultation key.
                    dtPregDetail = objAntenatalBs.LoadPrevPregnancyDetails(0, Request("PT_NO").ToString(), "", Nothing, Nothing)

                    If dtPregDetail IsNot Nothing Then
                        rptPregDetail.DataSource = dtPregDetail
                        rptPregDetail.DataBind()
                    End If
                    '----------- For obstetric remarks --------
                    Dim dtRemarks As DataTable = New DataTable()
                    ' Remarks are also loaded with start key 0 here.
                    dtRemarks = objAntenatalBs.LoadObstetricsRemarks(0, Request("PT_NO").ToString().Trim(), 0)
                    rptObstetricsRemarks.DataSource = dtRemarks
                    rptObstetricsRemarks.DataBind()
                    ' Collects every doctor in the requesting doctor's department so that a
                    ' consultation by any of them can supply the diagnosis.
                    Dim doctorBs = New DoctorBLL()
                    Dim cri = New Criteria()

                    Dim dt As DataTable = New DataTable()

                    ' Filters doctors on DP_CODE equal to the department from the requesting
                    ' doctor's settings loaded at the top of the method.
                    cri.Add("DP_CODE", "=", objDocSettingDto.DepartmentCode, "")

                    Dim sessDocCode As String = ""
                    ' The doctor query is scoped by the HoCode value held in the session.
                    dt = doctorBs.RetrieveAsDt(cri, Session("HoCode"))

                    ' Builds a code list with "','" between entries, for example rows D1, D2 and
                    ' D3 give D1','D2','D3. No outer quotes are added here, and an empty doctor
                    ' table leaves the string empty.
                    For Each drw As DataRow In dt.Rows
                        If sessDocCode <> "" Then
                            sessDocCode = sessDocCode + "','"

                        End If
                        sessDocCode = sessDocCode & drw("DoCode")

                    Next
                    ' Second consultation lookup for this visit, using the department list and
                    ' "Y". Its result replaces objOpConsultDto.
                    objOpConsultDto = objOpBs.GetOpConsultation(Request("VisitNo"), Request("pt_no"), sessDocCode, "Y")

                    ' The diagnosis text is taken from the department consultation if it is found
                    ' and non-blank. Otherwise the first row of the patient's last recorded
                    ' diagnosis is used, and if neither has data the field stays as it was.
                    If objOpConsultDto.OpnKey > 0 Then
                        If objOpConsultDto.OtherDiagnosis.Trim() <> "" Then
                            txtOtherDiagnosis.Value = objOpConsultDto.OtherDiagnosis
                        Else
                            Dim dtPrevOtherDiagnosis As DataTable = New DataTable()
                            dtPrevOtherDiagnosis = objOpBs.GetLastOtherDiagnosis(Request("pt_no"), "")
                            If dtPrevOtherDiagnosis.Rows.Count > 0 Then
                                txtOtherDiagnosis.Value = dtPrevOtherDiagnosis.Rows(0)("OPC_DIAGN").ToString()
                            End If
                        End If
                    Else
                        ' Same fallback as above when no department consultation exists.
                        Dim dtPrevOtherDiagnosis As DataTable = New DataTable()
                        dtPrevOtherDiagnosis = objOpBs.GetLastOtherDiagnosis(Request("pt_no"), "")
                        If dtPrevOtherDiagnosis.Rows.Count > 0 Then
                            txtOtherDiagnosis.Value = dtPrevOtherDiagnosis.Rows(0)("OPC_DIAGN").ToString()
                        End If
                    End If

                    ' With no chart row for the consultation, the search falls back to the
                    ' patient's chart notes dated from 365 days before today up to today. For
                    ' example, a note entered 400 days ago is not considered. Only the first row
                    ' is used.
                    dtOPNotes = objAntenatalBs.LoadAntenatalNotes(0, Request("pt_no"), "", Date.Today.AddDays(-365), Date.Today, "OBSTETRICSCHART")

                    If dtOPNotes IsNot Nothing AndAlso dtOPNotes.Rows.Count > 0 Then
                        ' hdnChanged is set to "1" only in the paths that fill the form from this
                        ' date-ranged lookup, never from the consultation's own row.
                        hdnChanged.Value = "1"
                        drOPNotes = dtOPNotes.Rows(0)
                        If Not IsDBNull(drOPNotes("GRAVIDA")) Then
                            txtGravida.Value = drOPNotes("GRAVIDA").ToString()
                        End If

                        If Not IsDBNull(drOPNotes("para")) Then
                            txtPara.Value = drOPNotes("para").ToString()
                        End If

                        If Not IsDBNull(drOPNotes("TOT_LIVE_BIRTH")) Then
                            If drOPNotes("TOT_LIVE_BIRTH") <> 0 Then
                                txtlivebirth.Value = drOPNotes("TOT_LIVE_BIRTH")
                            End If
                        End If
                        If Not IsDBNull(drOPNotes("TOT_ABORTION")) Then
                            If drOPNotes("TOT_ABORTION") <> 0 Then
                                txttotabortions.Value = drOPNotes("TOT_ABORTION")
                            End If
                        End If
                        If Not IsDBNull(drOPNotes("TOT_ECTOPIC")) Then
                            If drOPNotes("TOT_ECTOPIC") <> 0 Then
                                txtEctopic.Value = drOPNotes("TOT_ECTOPIC")
                            End If
                        End If
                        If Not IsDBNull(drOPNotes("TOT_STILLBIRTH")) Then
                            If drOPNotes("TOT_STILLBIRTH") <> 0 Then
                                txtStillbirths.Value = drOPNotes("TOT_STILLBIRTH")
                            End If
                        End If
                        ' This fill omits ANN_STARTOPNKEY, review, NIPT and counseling, so those
                        ' controls keep their existing values here.
                        txtwifeoccupation.Value = drOPNotes("ANC_PATOCCUPATION").ToString()
                        txthusoccupation.Value = drOPNotes("ANC_HUSOCCUPATION").ToString()
                        txtHusbandBG.Value = drOPNotes("ANC_HUSBANDBG").ToString()
                        If Not IsDBNull(drOPNotes("AND_TD1")) Then
                            txtTD1.Value = objFunction.GetDateString(drOPNotes("AND_TD1"), "dd/MM/yyyy")
                        End If
                        If Not IsDBNull(drOPNotes("AND_TD2")) Then
                            txtTD2.Value = objFunction.GetDateString(drOPNotes("AND_TD2"), "dd/MM/yyyy")
                        End If
                        If Not IsDBNull(drOPNotes("AND_TDAP")) Then
                            txtTDAP.Value = objFunction.GetDateString(drOPNotes("AND_TDAP"), "dd/MM/yyyy")
                        End If

                        If Not IsDBNull(drOPNotes("AND_ANTID")) Then
                            txtAntiD.Value = objFunction.GetDateString(drOPNotes("AND_ANTID"), "dd/MM/yyyy")
                        End If

                        If Not IsDBNull(drOPNotes("AND_INFLUVAC")) Then
                            txtInfluvac.Value = objFunction.GetDateString(drOPNotes("AND_INFLUVAC"), "dd/MM/yyyy")
                        End If

                        ' Ultrasound text is copied the same way as in the first path.
                        txtUSG1.Value = drOPNotes("ANC_USG1").ToString()
                        txtUSG2.Value = drOPNotes("ANC_USG2").ToString()
                        txtUSG3.Value = drOPNotes("ANC_USG3").ToString()
                        txtUSG4.Value = drOPNotes("ANC_USG4").ToString()
                        txtUSG5.Value = drOPNotes("ANC_USG5").ToString()
                        txtUSG6.Value = drOPNotes("ANC_USG6").ToString()

                        ' Diet checkboxes follow the same exact-"Y" rule as the first path.
                        If drOPNotes("ANC_POSTNATALDIET").ToString() = "Y" Then
                            chkPostNatal.Checked = True
                        Else
                            chkPostNatal.Checked = False
                        End If

                        If drOPNotes("ANC_LOWSODIUM").ToString() = "Y" Then
                            chkLowSodium.Checked = True
                        Else
                            chkLowSodium.Checked = False
                        End If

                        If drOPNotes("ANC_LOWCHOLESTROL").ToString() = "Y" Then
                            chlLowCholestrol.Checked = True
                        Else
                            chlLowCholestrol.Checked = False
                        End If

                        If drOPNotes("ANC_PCOSDIET").ToString() = "Y" Then
                            chkPCOS.Checked = True
                        Else
                            chkPCOS.Checked = False
                        End If

                        If drOPNotes("ANC_DIABETICDIET").ToString() = "Y" Then
                            chkDiabeticDiet.Checked = True
                        Else
                            chkDiabeticDiet.Checked = False
                        End If

                        If drOPNotes("ANC_ANTENATALDIET").ToString() = "Y" Then
                            chkANtenatalDiet.Checked = True
                        Else
                            chkANtenatalDiet.Checked = False
                        End If

                        If drOPNotes("ANC_NORMALDIET").ToString() = "Y" Then
                            chkNormalDiet.Checked = True
                        Else
                            chkNormalDiet.Checked = False
                        End If

                        If drOPNotes("ANC_IRONRICHDIET").ToString() = "Y" Then
                            chkIronRich.Checked = True
                        Else
                            chkIronRich.Checked = False
                        End If

                        If drOPNotes("ANC_HIGHPROTEIN").ToString() = "Y" Then
                            chkHighProtein.Checked = True
                        Else
                            chkHighProtein.Checked = False
                        End If
                        ' Follow-up is the last field this fill sets.
                        txtFollowup.Value = drOPNotes("ANC_FOLLOWUP").ToString()
                    End If

                End If
                '----------------------------------------------------
                'Loads previous pregnancy details whether anc is started or not
            Else
                ' No consultation at all: InitialiseRepeater runs first, and the start key is set
                ' to 0 so later Val reads see 0.
                InitialiseRepeater()
                hidStartOPNKey.Value = 0
                Dim dtPregDetail As DataTable = New DataTable()

                ' Pregnancies are loaded before the course list in this path, both without a
                ' consultation key or start key.
                dtPregDetail = objAntenatalBs.LoadPrevPregnancyDetails(0, Request("PT_NO").ToString(), "", Nothing, Nothing)

                If dtPregDetail IsNot Nothing Then
                    rptPregDetail.DataSource = dtPregDetail
                    rptPregDetail.DataBind()
                End If

                ' The course list is unfiltered here, as in the second path.
                dtANCourse = objAntenatalBs.LoadAntenatalCourse(0, Request("PT_NO").ToString().Trim(), sAscendOrder, 0)
                rptCourseDetail.DataSource = dtANCourse
                rptCourseDetail.DataBind()

                ' Department lookup identical to the second path, used to find any department
                ' doctor's consultation for the diagnosis.
                Dim doctorBs = New DoctorBLL()
                Dim cri = New Criteria()

                Dim dt As DataTable = New DataTable()

                cri.Add("DP_CODE", "=", objDocSettingDto.DepartmentCode, "")

                Dim sessDocCode As String = ""
                dt = doctorBs.RetrieveAsDt(cri, Session("HoCode"))

                ' Joins the department doctor codes with "','" separators, as above.
                For Each drw As DataRow In dt.Rows
                    If sessDocCode <> "" Then
                        sessDocCode = sessDocCode + "','"

                    End If
                    sessDocCode = sessDocCode & drw("DoCode")

                Next
                ' Replaces objOpConsultDto with the department-wide consultation lookup.
                objOpConsultDto = objOpBs.GetOpConsultation(Request("VisitNo"), Request("pt_no"), sessDocCode, "Y")

                ' Diagnosis comes from this consultation when it is non-blank, otherwise from the
                ' patient's last recorded diagnosis.
                If objOpConsultDto.OpnKey > 0 Then
                    If objOpConsultDto.OtherDiagnosis.Trim() <> "" Then
                        txtOtherDiagnosis.Value = objOpConsultDto.OtherDiagnosis
                    Else
                        Dim dtPrevOtherDiagnosis As DataTable = New DataTable()
                        dtPrevOtherDiagnosis = objOpBs.GetLastOtherDiagnosis(Request("pt_no"), "")
                        If dtPrevOtherDiagnosis.Rows.Count > 0 Then
                            txtOtherDiagnosis.Value = dtPrevOtherDiagnosis.Rows(0)("OPC_DIAGN").ToString()
                        End If
                    End If
                Else
                    Dim dtPrevOtherDiagnosis As DataTable = New DataTable()
                    dtPrevOtherDiagnosis = objOpBs.GetLastOtherDiagnosis(Request("pt_no"), "")
                    If dtPrevOtherDiagnosis.Rows.Count > 0 Then
                        txtOtherDiagnosis.Value = dtPrevOtherDiagnosis.Rows(0)("OPC_DIAGN").ToString()
                    End If
                End If

                ' Same one-year chart-note lookup by patient number as in the second path.
                dtOPNotes = objAntenatalBs.LoadAntenatalNotes(0, Request("pt_no"), "", Date.Today.AddDays(-365), Date.Today, "OBSTETRICSCHART")

                If dtOPNotes IsNot Nothing AndAlso dtOPNotes.Rows.Count > 0 Then
                    ' Marks the form as filled from the date-ranged lookup, as in the second path.
                    hdnChanged.Value = "1"
                    drOPNotes = dtOPNotes.Rows(0)
                    If Not IsDBNull(drOPNotes("GRAVIDA")) Then
                        txtGravida.Value = drOPNotes("GRAVIDA").ToString()
                    End If

                    If Not IsDBNull(drOPNotes("para")) Then
                        txtPara.Value = drOPNotes("para").ToString()
                    End If

                    If Not IsDBNull(drOPNotes("TOT_LIVE_BIRTH")) Then
                        If drOPNotes("TOT_LIVE_BIRTH") <> 0 Then
                            txtlivebirth.Value = drOPNotes("TOT_LIVE_BIRTH")
                        End If
                    End If
                    If Not IsDBNull(drOPNotes("TOT_ABORTION")) Then
                        If drOPNotes("TOT_ABORTION") <> 0 Then
                            txttotabortions.Value = drOPNotes("TOT_ABORTION")
                        End If
                    End If
                    If Not IsDBNull(drOPNotes("TOT_ECTOPIC")) Then
                        If drOPNotes("TOT_ECTOPIC") <> 0 Then
                            txtEctopic.Value = drOPNotes("TOT_ECTOPIC")
                        End If
                    End If
                    If Not IsDBNull(drOPNotes("TOT_STILLBIRTH")) Then
                        If drOPNotes("TOT_STILLBIRTH") <> 0 Then
                            txtStillbirths.Value = drOPNotes("TOT_STILLBIRTH")
                        End If
                    End If
                    ' As in the second path, start key, review, NIPT and counseling are not read
                    ' from this row.
                    txtwifeoccupation.Value = drOPNotes("ANC_PATOCCUPATION").ToString()
                    txthusoccupation.Value = drOPNotes("ANC_HUSOCCUPATION").ToString()
                    txtHusbandBG.Value = drOPNotes("ANC_HUSBANDBG").ToString()
                    If Not IsDBNull(drOPNotes("AND_TD1")) Then
                        txtTD1.Value = objFunction.GetDateString(drOPNotes("AND_TD1"), "dd/MM/yyyy")
                    End If
                    If Not IsDBNull(drOPNotes("AND_TD2")) Then
                        txtTD2.Value = objFunction.GetDateString(drOPNotes("AND_TD2"), "dd/MM/yyyy")
                    End If
                    If Not IsDBNull(drOPNotes("AND_TDAP")) Then
                        txtTDAP.Value = objFunction.GetDateString(drOPNotes("AND_TDAP"), "dd/MM/yyyy")
                    End If

                    If Not IsDBNull(drOPNotes("AND_ANTID")) Then
                        txtAntiD.Value = objFunction.GetDateString(drOPNotes("AND_ANTID"), "dd/MM/yyyy")
                    End If

                    If Not IsDBNull(drOPNotes("AND_INFLUVAC")) Then
                        txtInfluvac.Value = objFunction.GetDateString(drOPNotes("AND_INFLUVAC"), "dd/MM/yyyy")
                    End If

                    txtUSG1.Value = drOPNotes("ANC_USG1").ToString()
                    txtUSG2.Value = drOPNotes("ANC_USG2").ToString()
                    txtUSG3.Value = drOPNotes("ANC_USG3").ToString()
                    txtUSG4.Value = drOPNotes("ANC_USG4").ToString()
                    txtUSG5.Value = drOPNotes("ANC_USG5").ToString()
                    txtUSG6.Value = drOPNotes("ANC_USG6").ToString()

                    ' Diet checkboxes are ticked only for an exact "Y".
                    If drOPNotes("ANC_POSTNATALDIET").ToString() = "Y" Then
                        chkPostNatal.Checked = True
                    Else
                        chkPostNatal.Checked = False
                    End If

                    If drOPNotes("ANC_LOWSODIUM").ToString() = "Y" Then
                        chkLowSodium.Checked = True
                    Else
                        chkLowSodium.Checked = False
                    End If

                    If drOPNotes("ANC_LOWCHOLESTROL").ToString() = "Y" Then
                        chlLowCholestrol.Checked = True
                    Else
                        chlLowCholestrol.Checked = False
                    End If

                    If drOPNotes("ANC_PCOSDIET").ToString() = "Y" Then
                        chkPCOS.Checked = True
                    Else
                        chkPCOS.Checked = False
                    End If

                    If drOPNotes("ANC_DIABETICDIET").ToString() = "Y" Then
                        chkDiabeticDiet.Checked = True
                    Else
                        chkDiabeticDiet.Checked = False
                    End If

                    If drOPNotes("ANC_ANTENATALDIET").ToString() = "Y" Then
                        chkANtenatalDiet.Checked = True
                    Else
                        chkANtenatalDiet.Checked = False
                    End If

                    If drOPNotes("ANC_NORMALDIET").ToString() = "Y" Then
                        chkNormalDiet.Checked = True
                    Else
                        chkNormalDiet.Checked = False
                    End If

                    If drOPNotes("ANC_IRONRICHDIET").ToString() = "Y" Then
                        chkIronRich.Checked = True
                    Else
                        chkIronRich.Checked = False
                    End If

                    If drOPNotes("ANC_HIGHPROTEIN").ToString() = "Y" Then
                        chkHighProtein.Checked = True
                    Else
                        chkHighProtein.Checked = False
                    End If

                    txtFollowup.Value = drOPNotes("ANC_FOLLOWUP").ToString()
                End If
                '----------- For obstetric remarks --------
                Dim dtRemarks As DataTable = New DataTable()
                ' In this path remarks are bound last, after the diagnosis and chart fill, with
                ' start key 0.
                dtRemarks = objAntenatalBs.LoadObstetricsRemarks(0, Request("PT_NO").ToString().Trim(), 0)
                rptObstetricsRemarks.DataSource = dtRemarks
                rptObstetricsRemarks.DataBind()

            End If

            ' The course repeater was already bound from this table, so emptying it here does not
            ' remove the items created from it before the variable is reused.
            dtANCourse.Clear()
            '----------------------------------------------------
            'To Show Last ANC Start Date
            'For ANC Chart
            Dim intMaxStartNum As Integer
            ' Starts as an empty table so the previous-course repeater below binds to an empty
            ' table, not Nothing, when the patient has no notes.
            Dim dtDistinctAnc As DataTable = New DataTable()
            ' Loads all of the patient's antenatal notes with no consultation key, date range or
            ' chart type, to find the latest start key.
            dtANCourse = objAntenatalBs.LoadAntenatalNotes(0, Request("PT_NO").ToString().Trim(), "", Nothing, Nothing, "")
            If dtANCourse IsNot Nothing AndAlso dtANCourse.Rows.Count > 0 Then
                ' Compute returns the largest ANN_STARTOPNKEY over every antenatal note of the
                ' patient, not just the chart row read above, so this replaces the start key used
                ' for the course and remarks lists. If every row holds null, Compute returns
                ' DBNull, which Val reads as 0.
                intMaxStartNum = Val(dtANCourse.Compute("max(ANN_STARTOPNKEY)", "").ToString())
                ' Overwrites the start key set earlier in the method with this highest value for
                ' the rest of the page.
                hidStartOPNKey.Value = intMaxStartNum
                ' Fetches the course rows that belong to that highest start key.
                dtDistinctAnc = objAntenatalBs.LoadPrevCourseDetails(intMaxStartNum, Request("PT_NO").ToString().Trim())

                If dtDistinctAnc IsNot Nothing AndAlso dtDistinctAnc.Rows.Count > 0 Then

                    ' The earliest ACDATE among those rows is shown as the start date of the
                    ' latest course. A Date compared with Nothing is compared with its default
                    ' value.
                    Dim dtmMinDate As DateTime = dtDistinctAnc.Compute("min(ACDATE)", "")
                    If dtmMinDate <> Nothing Then
                        ' The invariant culture keeps "/" as a literal slash; under some server
                        ' cultures "/" in a format string is replaced by the local date separator.
                        lblPrevDate.InnerText = dtmMinDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
                    Else
                        ' The date span is hidden whenever no date can be shown: here when the
                        ' minimum is the default value, and below when there are no course rows or
                        ' no notes.
                        spanPrevDate.Visible = False
                    End If
                Else
                    spanPrevDate.Visible = False
                End If
            Else
                spanPrevDate.Visible = False
            End If

            ' Bound on every path that reaches this point; the table is empty when no notes or no
            ' course rows were found.
            rptPrevCourse.DataSource = dtDistinctAnc
            rptPrevCourse.DataBind()
            ' Queued last, after every field and repeater on the page has been given its value.
            RunScript("setDatePicker();", False)
        Catch ex As Exception
            ' Logs the method name, message and raw request URL along with the exception. Controls
            ' set before the failure keep their values, and the rest keep their defaults.
            objFunction.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

End Class
