Imports Cylaza.Sysatro.CAS.Domain
Imports Mono.Data.Sqlite

Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>
    ''' Looks up the department code of a doctor by doctor code and returns it in a settings object;
    ''' only the first matching row is read.
    ''' </summary>
    Public Class SettingsBLL
        ''' <summary>
        ''' The doctor's settings; DepartmentCode "" for an unknown doctor.
        ''' </summary>
        Public Function GetDoctorSettings(ByVal doCode As String) As DoctorSettingsDto
            Dim dt As DataTable = New ClassDbFunctions().GetDataTable("SELECT DP_CODE FROM DOCTOR WHERE DO_CODE = @do", "@do", doCode)
            Dim dto As New DoctorSettingsDto()
            ' A DBNull DP_CODE turns into an empty string through ToString, so a doctor with no
            ' department reads the same as one with a blank code.
            If dt.Rows.Count > 0 Then dto.DepartmentCode = dt.Rows(0)("DP_CODE").ToString()
            Return dto
        End Function
    End Class

    ''' <summary>
    ''' Lists doctor codes for one hospital, filtered by criteria items that each supply a column,
    ''' an operator, a value and a joiner to the next item.
    ''' </summary>
    Public Class DoctorBLL
        ''' <summary>
        ''' The codes (column DoCode) of the hospital's doctors that match the criteria.
        ''' </summary>
        Public Function RetrieveAsDt(ByVal cri As Criteria, ByVal hoCode As String) As DataTable
            ' The criteria are wrapped in parentheses after the hospital test, so an OR between
            ' items cannot widen the result beyond the hospital.
            Dim sql As String = "SELECT DO_CODE AS DoCode FROM DOCTOR WHERE HO_CODE = @ho AND ("
            Dim args As New List(Of Object) From {"@ho", hoCode}
            For i As Integer = 0 To cri.Items.Count - 1
                ' Item 0 is the column, item 1 the operator and item 3 the joiner to the next
                ' item, with AND when it is blank; the last item's joiner is dropped. For example,
                ' items (DO_NAME, LIKE, A%, "") and (DP_CODE, =, D1, "") give "DO_NAME LIKE @c0
                ' AND DP_CODE = @c1".
                sql &= cri.Items(i)(0) & " " & cri.Items(i)(1) & " @c" & i & " " & If(i < cri.Items.Count - 1, If(cri.Items(i)(3) = "", "AND", cri.Items(i)(3)), "") & " "
                args.Add("@c" & i)
                ' Only the value, item 2, is bound as a parameter; its name @cN matches the
                ' placeholder written into the SQL for the same index.
                args.Add(cri.Items(i)(2))
            Next
            ' With no items the parentheses would be empty, so "1=1" is added and every doctor of
            ' the hospital is returned.
            Return New ClassDbFunctions().GetDataTable(sql & If(cri.Items.Count = 0, "1=1", "") & ") ORDER BY DO_CODE", args.ToArray())
        End Function
    End Class

    ''' <summary>
    ''' Reads and lists consultations from OP_CONSULT by visit, patient and doctor, and returns a
    ''' patient's latest other diagnosis or visit dates.
    ''' </summary>
    Public Class OpConsultBLL
        ''' <summary>
        ''' The consultation of the visit and patient by the doctor (many = "N"), or by any of the
        ''' doctors whose codes are joined as A1','B2','C3 (many = "Y"). OpnKey 0 when there is none.
        ''' </summary>
        Public Function GetOpConsultation(ByVal visitNo As String, ByVal ptNo As String, ByVal doctorCodes As String, ByVal many As String) As OpConsultDto
            ' With many = "Y" the joined codes are split on the quote-comma-quote separator, so
            ' "A1','B2" gives A1 and B2, each bound as its own parameter. A Nothing list with many
            ' = "Y" becomes one empty code.
            Dim codes() As String = If(many = "Y", If(doctorCodes, "").Split(New String() {"','"}, StringSplitOptions.None), New String() {doctorCodes})
            Dim args As New List(Of Object) From {"@v", visitNo, "@p", ptNo}
            Dim names As New List(Of String)
            ' One placeholder, @d0, @d1 and so on, is made per code, so the IN list is always as
            ' long as the code array.
            For i As Integer = 0 To codes.Length - 1
                names.Add("@d" & i)
                args.Add("@d" & i)
                args.Add(codes(i))
            Next
            ' Ordering by OPN_KEY descending with LIMIT 1 keeps only the highest key when the
            ' visit has several matching consultations.
            Dim dt As DataTable = New ClassDbFunctions().GetDataTable("SELECT OPN_KEY, OPC_DIAGN, DO_CODE, VISITDATE, USER_CODE FROM OP_CONSULT WHERE OPN_VISITSLNO = @v AND PT_NO = @p AND DO_CODE IN (" & String.Join(",", names) & ") ORDER BY OPN_KEY DESC LIMIT 1", args.ToArray())
            Dim dto As New OpConsultDto With {.VisitSlNo = visitNo, .PatientNo = ptNo}
            If dt.Rows.Count > 0 Then
                dto.OpnKey = CLng(dt.Rows(0)("OPN_KEY"))
                dto.OtherDiagnosis = dt.Rows(0)("OPC_DIAGN").ToString()
                dto.DoctorCode = dt.Rows(0)("DO_CODE").ToString()
                dto.UserCode = dt.Rows(0)("USER_CODE").ToString()
                ' A NULL VISITDATE leaves the DTO's VisitDate as it was rather than failing in
                ' CDate.
                If Not IsDBNull(dt.Rows(0)("VISITDATE")) Then dto.VisitDate = CDate(dt.Rows(0)("VISITDATE"))
            End If
            Return dto
        End Function

        ''' <summary>
        ''' OPC_DIAGN of the patient's latest consultation whose other diagnosis is not blank.
        ''' </summary>
        Public Function GetLastOtherDiagnosis(ByVal ptNo As String, ByVal unused As String) As DataTable
            ' TRIM(OPC_DIAGN) <> '' skips blank diagnoses, and a NULL diagnosis is also skipped
            ' because a comparison with NULL is never true. OPN_KEY breaks ties between visits on
            ' the same date.
            Return New ClassDbFunctions().GetDataTable("SELECT OPC_DIAGN FROM OP_CONSULT WHERE PT_NO = @p AND TRIM(OPC_DIAGN) <> '' ORDER BY VISITDATE DESC, OPN_KEY DESC LIMIT 1", "@p", ptNo)
        End Function

        ''' <summary>
        ''' VISITDATE of the patient's visits to the doctor, newest first.
        ''' </summary>
        Public Function GetOpVisits(ByVal ptNo As String, ByVal doCode As String, ByVal unused As Integer, ByVal unused2 As String) As DataTable
            ' Dates written through NewCommand are stored as yyyy-MM-dd HH:mm:ss text, and text in
            ' that format sorts in time order.
            Return New ClassDbFunctions().GetDataTable("SELECT VISITDATE FROM OP_CONSULT WHERE PT_NO = @p AND DO_CODE = @do ORDER BY VISITDATE DESC", "@p", ptNo, "@do", doCode)
        End Function
    End Class

    ''' <summary>
    ''' Loads and stores the antenatal chart: notes, course rows, previous pregnancies and obstetric
    ''' remarks, grouped into a course by the start consultation key in the notes.
    ''' </summary>
    Public Class AntenatalBLL
        ''' <summary>
        ''' Dates are returned as dd/mm/yyyy strings for display. The constant Saved 'T' and Removed
        ''' 'F' columns flag each row as already stored and still in use. strftime yields NULL for a
        ''' value it cannot parse as a date.
        ''' </summary>
        Private Const CourseColumns As String = "c.AC_SLNO, c.OPN_KEY, strftime('%d/%m/%Y', c.AC_DATE) AS AC_DATE, c.AC_GESTAGE, c.AC_GESTAGEU, c.AC_FUNDALHT, c.AC_BP, c.AC_URINESUG, c.AC_HB, c.AC_PRESENTN, c.AC_FH, c.ACC_LIQUORSTATE, c.AC_ODEMAFT, strftime('%d/%m/%Y', c.AND_RETVISIT) AS AND_RETVISIT, c.AC_SIGN, c.AC_HRISK, c.AC_WEIGHT, c.AC_COMM, c.ACC_COMPLAINTS, 'T' AS Saved, 'F' AS Removed"
        ''' <summary>
        ''' A course is the set of consultations whose notes carry the same ANN_STARTOPNKEY, and
        ''' this subquery keeps rows of those consultations only.
        ''' </summary>
        Private Const InCourse As String = " AND c.OPN_KEY IN (SELECT OPN_KEY FROM EMR_ANTENATAL_NOTES WHERE ANN_STARTOPNKEY = @s)"

        ''' <summary>
        ''' Antenatal notes, newest first: of one consultation when opnKey is above 0, else of the
        ''' patient within fromDate..toDate (Date.MinValue: no bound). Chart "OBSTETRICSCHART" keeps
        ''' the rows saved from this chart.
        ''' </summary>
        Public Function LoadAntenatalNotes(ByVal opnKey As Long, ByVal ptNo As String, ByVal unused As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal chart As String) As DataTable
            Dim sql As String = "SELECT n.* FROM EMR_ANTENATAL_NOTES n JOIN OP_CONSULT o ON o.OPN_KEY = n.OPN_KEY WHERE "
            If opnKey > 0 Then
                sql &= "n.OPN_KEY = @k"
            Else
                sql &= "n.PT_NO = @p"
                ' Each bound is added only when set, and date() compares calendar days, so a visit
                ' later on the toDate day still counts.
                If fromDate <> Date.MinValue Then sql &= " AND date(o.VISITDATE) >= date(@from)"
                If toDate <> Date.MinValue Then sql &= " AND date(o.VISITDATE) <= date(@to)"
            End If
            If chart = "OBSTETRICSCHART" Then sql &= " AND n.ANC_OBSTETRICSCHART = 'Y'"
            ' All four parameters are passed whichever branch was taken; a Date.MinValue bound is
            ' sent as NULL by NewCommand but its clause is then not in the SQL.
            Return New ClassDbFunctions().GetDataTable(sql & " ORDER BY o.VISITDATE DESC, n.OPN_KEY DESC", "@k", opnKey, "@p", ptNo, "@from", fromDate, "@to", toDate)
        End Function

        ''' <summary>
        ''' The patient's course rows by date ("Y" oldest first); only the course started at
        ''' startOpnKey when it is above 0.
        ''' </summary>
        Public Function LoadAntenatalCourse(ByVal unused As Long, ByVal ptNo As String, ByVal ascending As String, ByVal startOpnKey As Long) As DataTable
            Dim order As String = If(ascending = "Y", "ASC", "DESC")
            ' The qualified c.AC_DATE in ORDER BY names the stored column, not the dd/mm/yyyy
            ' alias, so rows sort by real date. AC_SLNO always sorts ascending as the last
            ' tie-break.
            Return New ClassDbFunctions().GetDataTable("SELECT " & CourseColumns & " FROM EMR_ANTENATAL_COURSE c WHERE c.PT_NO = @p" & If(startOpnKey > 0, InCourse, "") & " ORDER BY c.AC_DATE " & order & ", c.OPN_KEY " & order & ", c.AC_SLNO", "@p", ptNo, "@s", startOpnKey)
        End Function

        ''' <summary>
        ''' The course rows of the course started at startOpnKey, with ACDATE as a date.
        ''' </summary>
        Public Function LoadPrevCourseDetails(ByVal startOpnKey As Long, ByVal ptNo As String) As DataTable
            ' ACDATE carries the stored date next to the formatted AC_DATE so callers can compare
            ' dates without parsing the display string.
            Return New ClassDbFunctions().GetDataTable("SELECT " & CourseColumns & ", c.AC_DATE AS ACDATE FROM EMR_ANTENATAL_COURSE c WHERE c.PT_NO = @p" & InCourse & " ORDER BY c.AC_DATE, c.OPN_KEY, c.AC_SLNO", "@p", ptNo, "@s", startOpnKey)
        End Function

        ''' <summary>
        ''' The patient's previous pregnancies.
        ''' </summary>
        Public Function LoadPrevPregnancyDetails(ByVal opnKey As Long, ByVal ptNo As String, ByVal unused As String, ByVal unused2 As Date, ByVal unused3 As Date) As DataTable
            ' Rows are keyed by patient only; SavePrevPregnancies renumbers PP_SLNO from 1 on each
            ' save, so this order is the order of the last save.
            Return New ClassDbFunctions().GetDataTable("SELECT PP_SLNO, PP_YEAR, PP_GENDER, PP_GESTAGE, PP_BIRTHWT, PP_DELTYPE, PP_BIRTHPLACE, PP_DURATION, PPC_CURRSTATUS, PP_COMMENTS, OPN_KEY, 'T' AS Saved, 'F' AS Removed FROM EMR_PREV_PREGNANCY WHERE PT_NO = @p ORDER BY PP_SLNO", "@p", ptNo)
        End Function

        ''' <summary>
        ''' The patient's obstetric remarks; only the course started at startOpnKey when it is
        ''' above 0.
        ''' </summary>
        Public Function LoadObstetricsRemarks(ByVal unused As Long, ByVal ptNo As String, ByVal startOpnKey As Long) As DataTable
            ' Same course filter and the same Saved/Removed flags as the course rows, sorted by
            ' the stored ORD_DATE.
            Return New ClassDbFunctions().GetDataTable("SELECT c.ORN_SLNO, strftime('%d/%m/%Y', c.ORD_DATE) AS ORD_DATE, c.ORC_BLOODGROUP, c.ORC_HAEMOGLOBIN, c.ORC_URINE, c.ORC_RBS, c.ORC_GCT, c.ORC_GTT, c.ORC_HBSAG, c.ORC_HIV, c.ORC_VRDL, c.ORC_TSH, c.ORC_PLATELET, c.ORC_HCV, c.ORC_HBA1C, c.ORC_FBS, c.ORC_PPBS, c.OPN_KEY, 'T' AS Saved, 'F' AS Removed FROM EMR_OBSTETRIC_REMARKS c WHERE c.PT_NO = @p" & If(startOpnKey > 0, InCourse, "") & " ORDER BY c.ORD_DATE, c.OPN_KEY, c.ORN_SLNO", "@p", ptNo, "@s", startOpnKey)
        End Function

        ''' <summary>
        ''' The names (TSN_Col_Name) of the lab tests that the doctor marked for the panel.
        ''' </summary>
        Public Function ObstetricsRemarks(ByVal doCode As String) As DataTable
            ' The alias gives the column the mixed-case name TSN_Col_Name that the summary names.
            Return New ClassDbFunctions().GetDataTable("SELECT TSN_COL_NAME AS TSN_Col_Name FROM LAB_PANEL WHERE DO_CODE = @do", "@do", doCode)
        End Function

        ''' <summary>
        ''' Stores the chart in one transaction: finds or creates the consultation, keeps its other
        ''' diagnosis, stores the notes (a start key of 0 starts a new course here) and replaces the
        ''' consultation's course rows and obstetric remarks with the rows not marked Removed.
        ''' </summary>
        Public Function SaveAntenatalCouse(ByVal op As OpConsultDto, ByVal dto As AntenatalDTO) As Boolean
            Dim db As New ClassDbFunctions()
            Try
                ' Every step below runs on one connection and transaction, so a failure at any
                ' point leaves the consultation, notes, course and remarks as they were.
                db.InTransaction(
                    Sub(conn, tran)
                        ' ExecuteScalar returns Nothing when no row matches, which is the case
                        ' that creates the consultation.
                        Dim found As Object = db.NewCommand(conn, tran, "SELECT OPN_KEY FROM OP_CONSULT WHERE OPN_VISITSLNO = @v AND PT_NO = @p AND DO_CODE = @do", "@v", op.VisitSlNo, "@p", op.PatientNo, "@do", op.DoctorCode).ExecuteScalar()
                        If found Is Nothing Then
                            db.NewCommand(conn, tran, "INSERT INTO OP_CONSULT (OPN_VISITSLNO, PT_NO, DO_CODE) VALUES (@v, @p, @do)", "@v", op.VisitSlNo, "@p", op.PatientNo, "@do", op.DoctorCode).ExecuteNonQuery()
                            ' last_insert_rowid is read on the same connection straight after the
                            ' insert, so it returns the key just created.
                            found = db.NewCommand(conn, tran, "SELECT last_insert_rowid()").ExecuteScalar()
                        End If
                        op.OpnKey = CLng(found)
                        ' NewCommand turns a Date.MinValue VisitDate into NULL, and a Nothing
                        ' other diagnosis is stored as an empty string.
                        db.NewCommand(conn, tran, "UPDATE OP_CONSULT SET VISITDATE = @vd, USER_CODE = @u, OPC_DIAGN = @dg WHERE OPN_KEY = @k", "@vd", op.VisitDate, "@u", op.UserCode, "@dg", If(dto.sOtherDiagnosis, ""), "@k", op.OpnKey).ExecuteNonQuery()
                        ' INSERT OR IGNORE skips the insert when it would break a constraint, so
                        ' the UPDATE that follows always has a notes row to write to.
                        db.NewCommand(conn, tran, "INSERT OR IGNORE INTO EMR_ANTENATAL_NOTES (OPN_KEY, PT_NO) VALUES (@k, @p)", "@k", op.OpnKey, "@p", op.PatientNo).ExecuteNonQuery()
                        ' A start key of 0 stores the consultation's own key, which makes this
                        ' consultation the first of a new course that later saves can name.
                        db.NewCommand(conn, tran, "UPDATE EMR_ANTENATAL_NOTES SET ANN_STARTOPNKEY = @s, GRAVIDA = @g, PARA = @pa, TOT_LIVE_BIRTH = @lb, TOT_ABORTION = @ab, TOT_ECTOPIC = @ec, TOT_STILLBIRTH = @sb, ANC_PATOCCUPATION = @po, ANC_HUSOCCUPATION = @ho, ANC_HUSBANDBG = @hb, ANC_REVIEW = @rv, AND_TD1 = @td1, AND_TD2 = @td2, AND_TDAP = @tdap, AND_ANTID = @antid, AND_INFLUVAC = @inf, ANC_USG1 = @u1, ANC_USG2 = @u2, ANC_USG3 = @u3, ANC_USG4 = @u4, ANC_USG5 = @u5, ANC_USG6 = @u6, ANC_POSTNATALDIET = @d1, ANC_LOWSODIUM = @d2, ANC_LOWCHOLESTROL = @d3, ANC_PCOSDIET = @d4, ANC_DIABETICDIET = @d5, ANC_ANTENATALDIET = @d6, ANC_NORMALDIET = @d7, ANC_IRONRICHDIET = @d8, ANC_HIGHPROTEIN = @d9, ANC_FOLLOWUP = @fu, ACC_NIPT = @nipt, ANC_COUNSELING = @co, ANC_OBSTETRICSCHART = @ch WHERE OPN_KEY = @k",
                            "@s", If(dto.StartOpnKey > 0, dto.StartOpnKey, op.OpnKey), "@g", dto.Gravida, "@pa", dto.Para, "@lb", dto.TotallivBirth, "@ab", dto.TotalAbortions, "@ec", dto.TotalEctopic, "@sb", dto.TotalStillbirths,
                            "@po", dto.sPatOccupation, "@ho", dto.sHusOccupation, "@hb", dto.sHusBloodGroup, "@rv", dto.ANC_REVIEW, "@td1", dto.AND_TD1, "@td2", dto.AND_TD2, "@tdap", dto.AND_TDAP, "@antid", dto.AND_ANTID, "@inf", dto.AND_INFLUVAC,
                            "@u1", dto.ANC_USG1, "@u2", dto.ANC_USG2, "@u3", dto.ANC_USG3, "@u4", dto.ANC_USG4, "@u5", dto.ANC_USG5, "@u6", dto.ANC_USG6,
                            "@d1", dto.ANC_POSTNATALDIET, "@d2", dto.ANC_LOWSODIUM, "@d3", dto.ANC_LOWCHOLESTROL, "@d4", dto.ANC_PCOSDIET, "@d5", dto.ANC_DIABETICDIET, "@d6", dto.ANC_ANTENATALDIET, "@d7", dto.ANC_NORMALDIET, "@d8", dto.ANC_IRONRICHDIET, "@d9", dto.ANC_HIGHPROTEIN,
                            "@fu", dto.ANC_FOLLOWUP, "@nipt", dto.ACC_NIPT, "@co", dto.ANC_COUNSELING, "@ch", dto.ANC_OBSTETRICSCHART, "@k", op.OpnKey).ExecuteNonQuery()

                        ' Course serials continue after those of the patient's other consultations,
                        ' so that one serial names one row in the course list.
                        db.NewCommand(conn, tran, "DELETE FROM EMR_ANTENATAL_COURSE WHERE OPN_KEY = @k", "@k", op.OpnKey).ExecuteNonQuery()
                        ' The serial subquery runs on each insert, so rows added in one save count
                        ' up: if the patient's highest serial outside this consultation is 7, two
                        ' new rows get 8 and 9.
                        For Each row As AntenatalCourseDTO In dto.lstAntenatalcourse.Where(Function(r) Not r.Removed)
                            db.NewCommand(conn, tran, "INSERT INTO EMR_ANTENATAL_COURSE (OPN_KEY, AC_SLNO, PT_NO, AC_DATE, AC_GESTAGE, AC_GESTAGEU, AC_FUNDALHT, AC_BP, AC_URINESUG, AC_HB, AC_PRESENTN, AC_FH, ACC_LIQUORSTATE, AC_ODEMAFT, AND_RETVISIT, AC_SIGN, AC_HRISK, AC_WEIGHT, AC_COMM, ACC_COMPLAINTS) VALUES (@k, (SELECT IFNULL(MAX(AC_SLNO), 0) + 1 FROM EMR_ANTENATAL_COURSE WHERE PT_NO = @p), @p, @dt, @ga, @gu, @fh, @bp, @us, @hb, @pr, @fhs, @lq, @od, @rv, @sg, @hr, @wt, @cm, @cp)",
                                "@k", op.OpnKey, "@p", op.PatientNo, "@dt", row.Coursedate, "@ga", row.GestageD, "@gu", row.GestAgeU, "@fh", row.fundalht, "@bp", row.BP, "@us", row.UrineSugar, "@hb", row.HB, "@pr", row.Presentation, "@fhs", row.FH,
                                "@lq", row.Liquorstate, "@od", row.OdemaFT, "@rv", row.ReturnVisit, "@sg", row.Signature, "@hr", row.HighRisk, "@wt", row.Weight, "@cm", row.Comments, "@cp", row.Complaints).ExecuteNonQuery()
                        Next

                        ' Remarks are replaced for this consultation only, so other consultations
                        ' of the course keep theirs.
                        db.NewCommand(conn, tran, "DELETE FROM EMR_OBSTETRIC_REMARKS WHERE OPN_KEY = @k", "@k", op.OpnKey).ExecuteNonQuery()
                        Dim slno As Integer = 0
                        For Each row As ObstetricsRemarks In dto.ObsterticsRemarksList.Where(Function(r) Not r.Removed)
                            ' The serial is counted only over kept rows, so remarks are numbered
                            ' 1..n with no gaps where rows were removed.
                            slno += 1
                            db.NewCommand(conn, tran, "INSERT INTO EMR_OBSTETRIC_REMARKS (OPN_KEY, ORN_SLNO, PT_NO, ORD_DATE, ORC_BLOODGROUP, ORC_HAEMOGLOBIN, ORC_URINE, ORC_RBS, ORC_GCT, ORC_GTT, ORC_HBSAG, ORC_HIV, ORC_VRDL, ORC_TSH, ORC_PLATELET, ORC_HCV, ORC_HBA1C, ORC_FBS, ORC_PPBS) VALUES (@k, @n, @p, @dt, @bg, @hae, @ur, @rbs, @gct, @gtt, @hbs, @hiv, @vrdl, @tsh, @pl, @hcv, @a1c, @fbs, @ppbs)",
                                "@k", op.OpnKey, "@n", slno, "@p", op.PatientNo, "@dt", row.ORD_DATE, "@bg", row.ORC_BLOODGROUP, "@hae", row.ORC_HAEMOGLOBIN, "@ur", row.ORC_URINE, "@rbs", row.ORC_RBS, "@gct", row.ORC_GCT, "@gtt", row.ORC_GTT,
                                "@hbs", row.ORC_HBSAG, "@hiv", row.ORC_HIV, "@vrdl", row.ORC_VRDL, "@tsh", row.ORC_TSH, "@pl", row.ORC_PLATELET, "@hcv", row.ORC_HCV, "@a1c", row.ORC_HBA1C, "@fbs", row.ORC_FBS, "@ppbs", row.ORC_PPBS).ExecuteNonQuery()
                        Next
                    End Sub)
                ' True is returned only after InTransaction has committed.
                Return True
            Catch ex As Exception
                ' Any failure, including one in commit, is logged with the exception and reported
                ' as False rather than thrown to the page.
                db.AddToLogFile("Method : SaveAntenatalCouse , Exception: " & ex.Message, ex, "", "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Replaces the patient's previous pregnancies with the rows not marked Removed.
        ''' </summary>
        Public Function SavePrevPregnancies(ByVal op As OpConsultDto, ByVal dto As AntenatalDTO) As Boolean
            ' Stores previous pregnancies in its own transaction, apart from SaveAntenatalCouse.
            Dim db As New ClassDbFunctions()
            Try
                db.InTransaction(
                    Sub(conn, tran)
                        ' The delete covers every previous pregnancy of the patient, not just this
                        ' consultation's, so the list passed in must be the full list.
                        db.NewCommand(conn, tran, "DELETE FROM EMR_PREV_PREGNANCY WHERE PT_NO = @p", "@p", op.PatientNo).ExecuteNonQuery()
                        Dim slno As Integer = 0
                        For Each row As PrevPregDTO In dto.lstPrevPreg.Where(Function(r) Not r.Removed)
                            slno += 1
                            ' A row keeps the consultation key it was first saved under when that
                            ' key is above 0; a new row takes the current consultation's key.
                            db.NewCommand(conn, tran, "INSERT INTO EMR_PREV_PREGNANCY (PT_NO, PP_SLNO, OPN_KEY, DO_CODE, PP_YEAR, PP_GENDER, PP_GESTAGE, PP_BIRTHWT, PP_DELTYPE, PP_BIRTHPLACE, PP_DURATION, PPC_CURRSTATUS, PP_COMMENTS) VALUES (@p, @n, @k, @do, @y, @g, @ga, @bw, @dt, @bp, @du, @cs, @cm)",
                                "@p", op.PatientNo, "@n", slno, "@k", If(row.OpnKey > 0, row.OpnKey, op.OpnKey), "@do", row.Docode, "@y", row.Year, "@g", row.Gender, "@ga", row.GestAge, "@bw", row.birthwt,
                                "@dt", row.DelivaryType, "@bp", row.BirthPlace, "@du", row.duration, "@cs", row.CurrentStatus, "@cm", row.Comments).ExecuteNonQuery()
                        Next
                    End Sub)
                Return True
            Catch ex As Exception
                db.AddToLogFile("Method : SavePrevPregnancies , Exception: " & ex.Message, ex, "", "")
                Return False
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Reads a patient's recent vital signs.
    ''' </summary>
    Public Class VitalsBLL
        ''' <summary>
        ''' The patient's latest vitals (Weight, SBP, DBP) on or before the date, newest first.
        ''' </summary>
        Public Function RetrieveByVisitDateinRightPanel(ByVal ptNo As String, ByVal count As Integer, ByVal onDate As Date) As DataTable
            ' LIMIT is bound to count, so the caller decides how many readings come back; date()
            ' compares days only, so any reading on onDate itself is included.
            Return New ClassDbFunctions().GetDataTable("SELECT WEIGHT AS Weight, SBP, DBP FROM VITALS WHERE PT_NO = @p AND date(VT_DATE) <= date(@d) ORDER BY VT_DATE DESC LIMIT @n", "@p", ptNo, "@d", onDate, "@n", count)
        End Function
    End Class

    ''' <summary>
    ''' Counts and reads the lab results of the tests that a doctor has placed on the panel.
    ''' </summary>
    Public Class LabResultBLL
        ''' <summary>
        ''' How many lab tests the doctor marked for the panel.
        ''' </summary>
        Public Function SelecteLabResulsforRightPanel(ByVal doCode As String) As Integer
            ' COUNT(*) always yields exactly one row, so Rows(0) exists even for a doctor with no
            ' panel tests.
            Return CInt(New ClassDbFunctions().GetDataTable("SELECT COUNT(*) AS N FROM LAB_PANEL WHERE DO_CODE = @do", "@do", doCode).Rows(0)("N"))
        End Function

        ''' <summary>
        ''' The patient's results of the doctor's panel tests between the dates.
        ''' </summary>
        Public Function GetLabResults(ByVal ptNo As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal doCode As String, ByVal showAsNormal As String, ByVal e As Integer, ByVal f As String, ByVal g As Integer, ByVal h As String) As DataTable
            ' Joining on LAB_PANEL with the doctor code keeps only results of that doctor's panel
            ' tests; BETWEEN on date() includes both end days. Only ptNo, the dates and doCode
            ' reach the query.
            Return New ClassDbFunctions().GetDataTable("SELECT p.TSC_COL_SPAN, p.TSC_POS, p.TSN_COL_NAME AS TSC_HDR_NAME, r.TSC_PDCODESUB, r.BMD_DATE AS bmd_date, r.BILLDATETIME AS billdatetime, r.TSC_RESULT, r.TSN_RESULT, r.TSN_FROM_NORM, r.TSN_TO_NORM, r.TSC_RESULTSYMBOL AS tsc_resultsymbol, r.TSC_CHECKED FROM LAB_RESULT r JOIN LAB_PANEL p ON p.TSC_PDCODESUB = r.TSC_PDCODESUB AND p.DO_CODE = @do WHERE r.PT_NO = @p AND date(r.BMD_DATE) BETWEEN date(@f) AND date(@t)", "@do", doCode, "@p", ptNo, "@f", fromDate, "@t", toDate)
        End Function
    End Class

End Namespace
