Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' New course, the gestational age page method, the lab panel and the column options.
''' </summary>
Public Class PanelTests

    <Fact>
    Public Sub NewCourseAsksFirstThenEmptiesTheListsAndSaveStartsACourseHere()
        Dim pt = NewId("P"), doc = NewId("D")
        ' OneCourse gives both consultations the first one's key as start key, so the page opened
        ' on V2 shows the first consultation's course row.
        Dim keys = OneCourse(pt, doc), first = keys(0), current = keys(1)
        Exec("INSERT INTO EMR_ANTENATAL_COURSE (OPN_KEY, AC_SLNO, PT_NO, AC_DATE, AND_RETVISIT) VALUES (@0, 1, @1, '2026-01-05', '2026-02-05')", first, pt)
        Exec("INSERT INTO EMR_OBSTETRIC_REMARKS (OPN_KEY, ORN_SLNO, PT_NO, ORD_DATE) VALUES (@0, 1, @1, '2026-01-05')", first, pt)
        Dim b As New Browser()
        b.Open("pt_no=" & pt & "&VisitNo=V2&DoCode=" & doc & "&VisitDate=05/02/2026")
        Assert.Equal(first.ToString(), b.Value("hidStartOPNKey"))

        ' While hidNewflag is not T, New only asks for confirmation through ShowDialog and leaves
        ' the lists as they are.
        Assert.Contains("ShowDialog();", b.Post("btnNew"))
        Assert.Equal("F", b.Value("hidNewflag"))
        Assert.Single(b.Values("rptCourseDetail", "hidDate"))

        ' With hidNewflag set to T, the same post empties both lists, sets the start key to 0 and
        ' resets the flag to F.
        b.SetField("hidNewflag", "T")
        b.Post("btnNew")
        Assert.Empty(b.Values("rptCourseDetail", "hidDate"))
        Assert.Empty(b.Values("rptObstetricsRemarks", "hidDate"))
        Assert.Equal("0", b.Value("hidStartOPNKey"))
        Assert.Equal("F", b.Value("hidNewflag"))

        ' Saving with start key 0 makes the current consultation the start of a new course, both
        ' in its notes row and on the page.
        Assert.Contains("Data saved successfully", b.Post("btSave"))
        Assert.Equal(current, CLng(Scalar("SELECT ANN_STARTOPNKEY FROM EMR_ANTENATAL_NOTES WHERE OPN_KEY = @0", current)))
        Assert.Equal(current.ToString(), b.Value("hidStartOPNKey"))
    End Sub

    <Fact>
    Public Sub GestationalAgeComesFromTheLatestEddAndTheVitalsOnOrBeforeTheDate()
        Dim pt = NewId("P"), noEdd = NewId("P")
        Dim key = Consult("V1", pt, "D1", "2026-01-05")
        Exec("INSERT INTO EMR_ANTENATAL_NOTES (OPN_KEY, PT_NO, EDD) VALUES (@0, @1, '2026-06-20')", key, pt)
        Exec("INSERT INTO VITALS (PT_NO, VT_DATE, WEIGHT, SBP, DBP) VALUES (@0, '2026-02-01', '61', '110', '70'), (@0, '2026-02-10', '63', '120', '80'), (@1, '2026-02-01', '58', '100', '60')", pt, noEdd)

        ' Posts JSON straight to the page method. The answer comes wrapped in d as the gestational
        ' age, the weight and the BP (systolic/diastolic), joined by @.
        Dim ask = Function(patient As String, courseDate As String)
                      Dim content As New StringContent("{""PatientNo"":""" & patient & """,""Coursedate"":""" & courseDate & """}", Text.Encoding.UTF8, "application/json")
                      Return New HttpClient().PostAsync(Browser.SiteUrl & "/EMR/Antenatalcourse.aspx/GetGestAge", content).Result.Content.ReadAsStringAsync().Result
                  End Function

        ' The expected ages fit a count from 13/09/2025, which is 280 days before the EDD of
        ' 20/06/2026. 05/02/2026 is 145 days on, giving 20W 5D, and 14/02/2026 is 154 days on,
        ' giving 22W with an empty day part. Weight and BP come from the latest vitals on or
        ' before the date: 01/02 and then 10/02.
        Assert.Equal("{""d"":""20W 5D@61@110/70""}", ask(pt, "05/02/2026"))
        Assert.Equal("{""d"":""22W @63@120/80""}", ask(pt, "14/02/2026"))
        ' 04/07/2026 lies past the EDD and gives EXLIMIT. A date before 13/09/2025 gives LESSLMP,
        ' and with no vitals up to that date the weight and BP are empty. A patient with no EDD
        ' gets an empty age but still gets vitals.
        Assert.Equal("{""d"":""EXLIMIT@63@120/80""}", ask(pt, "04/07/2026"))
        Assert.Equal("{""d"":""LESSLMP@@""}", ask(pt, "10/09/2025"))
        Assert.Equal("{""d"":""@58@100/60""}", ask(noEdd, "05/02/2026"))
    End Sub

    <Fact>
    Public Sub LabPanelShowsTheMarkedTestsResultsOfThePeriod()
        Dim pt = NewId("P"), doc = NewId("D"), unmarked = NewId("D")
        Doctor(doc, NewId("DEP"))
        Consult("V0", pt, doc, "2026-01-05")
        Consult("V1", pt, doc, "2026-02-05")
        ' Only tests marked for the doctor appear, each headed by its TSN_COL_NAME. TSH is marked
        ' but has no results.
        Exec("INSERT INTO LAB_PANEL (DO_CODE, TSC_PDCODESUB, TSN_COL_NAME, TSC_POS) VALUES (@0, 'HB', 'Haemoglobin', 2), (@0, 'TSH', 'Thyroid TSH', 1)", doc)
        Exec("INSERT INTO LAB_RESULT (PT_NO, TSC_PDCODESUB, BMD_DATE, BILLDATETIME, TSN_RESULT, TSN_FROM_NORM, TSN_TO_NORM, TSC_RESULTSYMBOL) VALUES (@0, 'HB', '2026-01-20 09:30:00', 'B1', 9.5, 11, 15, 'g/dL'), (@0, 'HB', '2026-01-28 10:00:00', 'B2', 12.5, 11, 15, 'g/dL'), (@0, 'HB', '2025-12-20 09:30:00', 'B0', 7.25, 11, 15, 'g/dL')", pt)
        Dim panel = Function(doctor As String, visitDate As String)
                        Dim html = New Browser().Open("pt_no=" & pt & "&VisitNo=V1&DoCode=" & doctor & "&VisitDate=" & visitDate)
                        Return Regex.Match(html, "<div id=""divLbRslists"">(.*?)</div>\s*</div>", RegexOptions.Singleline).Groups(1).Value
                    End Function

        ' For the visit of 05/02/2026 both January results appear. 9.5 is shown in red because it
        ' is under its range of 11 to 15, while the December result falls outside the period. Two
        ' units shown means two results.
        Dim results = panel(doc, "05/02/2026")
        Assert.Contains("<b>Haemoglobin</b>", results)
        Assert.Contains("20/01/2026 09:30:00 AM", results)
        Assert.Contains("<span style='color:red'>9.5  g/dL</span>", results)
        Assert.DoesNotContain("7.25", results)
        Assert.Equal(2, Regex.Matches(results, "g/dL").Count)

        ' When no results fall in the period, the panel reports no remarks but still lists the
        ' headings of the marked tests.
        Assert.Contains("No Remarks found.", panel(doc, "10/01/2026"))
        Assert.Contains("<b>Thyroid TSH</b>", panel(doc, "10/01/2026"))
        ' A doctor with no marked tests is told to mark them.
        Assert.Contains("Mark lab tests in settings page.", panel(unmarked, "05/02/2026"))
    End Sub

    <Fact>
    Public Sub ColumnOptionsHideTheirCells()
        Dim pt = NewId("P"), doc = NewId("D")
        Dim keys = OneCourse(pt, doc), first = keys(0), current = keys(1)
        Exec("INSERT INTO EMR_ANTENATAL_COURSE (OPN_KEY, AC_SLNO, PT_NO, AC_DATE, AND_RETVISIT) VALUES (@0, 1, @1, '2026-01-05', '2026-02-05')", first, pt)
        Dim query = "pt_no=" & pt & "&VisitNo=V2&DoCode=" & doc & "&VisitDate=05/02/2026"
        Dim cells = Function(extra As String, list As String)
                        Dim html = New Browser().Open(query & extra)
                        ' Collects, in page order, the distinct th and td ids of one repeater's
                        ' items, dropping the item prefix and any numeric suffix.
                        Return Regex.Matches(html, "id=""" & list & "_ctl\d+_(\w+?)(?:_\d+)?""").Cast(Of Match).Select(Function(m) m.Groups(1).Value).Where(Function(id) id.StartsWith("th") OrElse id.StartsWith("td")).Distinct().ToList()
                    End Function
        Dim optionCells = {"GestAgeD", "Liq", "Odema", "Signature", "High"}

        Dim course = cells("", "rptCourseDetail")
        Dim previous = cells("", "rptPrevCourse")
        Assert.Equal(18, course.Count)
        Assert.Equal(12, previous.Count)
        Dim hidden = cells("&Type=HIDECOLUMNS&HideUrine=Y", "rptCourseDetail")
        ' HIDECOLUMNS removes every course cell whose id contains one of the option names, and
        ' HideUrine=Y also removes the urine cells; the remaining cells keep their order. The
        ' previous course list loses the same option cells.
        Assert.Equal(course.Where(Function(id) Not optionCells.Any(Function(o) id.IndexOf(o, StringComparison.OrdinalIgnoreCase) >= 0) AndAlso id.IndexOf("Urine", StringComparison.OrdinalIgnoreCase) < 0), hidden)
        Assert.Equal(previous.Where(Function(id) Not optionCells.Any(Function(o) id.IndexOf(o, StringComparison.OrdinalIgnoreCase) >= 0)), cells("&Type=HIDECOLUMNS", "rptPrevCourse"))
    End Sub

End Class
