''' <summary>
''' Save stores the chart, the course rows, the remarks and the previous pregnancies, or says it
''' failed; rows of another consultation are shown without edit and delete.
''' </summary>
Public Class SaveTests

    <Fact>
    Public Sub SaveStoresTheChartAndTheListsAndReopensWithThem()
        Dim pt = NewId("P"), doc = NewId("D")
        Doctor(doc, NewId("DEP"))
        Dim key = Consult("V1", pt, doc, "2026-02-05")
        ' ANN_STARTOPNKEY is set to the consultation's own key, so the seeded chart belongs to
        ' this consultation.
        Exec("INSERT INTO EMR_ANTENATAL_NOTES (OPN_KEY, PT_NO, ANN_STARTOPNKEY, GRAVIDA, ANC_OBSTETRICSCHART) VALUES (@0, @1, @0, '1', 'Y')", key, pt)
        ' Seeds two course rows with ISO dates; the page shows them in day/month/year form, so
        ' '2026-01-20' comes back as "20/01/2026".
        Exec("INSERT INTO EMR_ANTENATAL_COURSE (OPN_KEY, AC_SLNO, PT_NO, AC_DATE, AC_BP, AND_RETVISIT) VALUES (@0, 1, @1, '2026-01-05', '110/70', '2026-02-05'), (@0, 2, @1, '2026-01-20', '115/75', '2026-02-05')", key, pt)
        Dim query = "pt_no=" & pt & "&VisitNo=V1&DoCode=" & doc & "&VisitDate=05/02/2026"
        Dim b As New Browser()
        b.Open(query)

        ' A footer row with a BP but no date blocks the whole save with a warning.
        b.SetField("$txtfooterBP", "130/90")
        Assert.Contains("ShowError('Warning','Date cannot be blank')", b.Post("btSave"))
        Assert.DoesNotContain("Data saved successfully", b.Html)
        b.SetField("$txtfooterBP", "")
        ' A non-numeric live-birth count makes the save fail with an error instead of a warning.
        b.SetField("txtlivebirth", "2a")
        Assert.Contains("ShowError('Error','Failed to save details')", b.Post("btSave"))
        b.SetField("txtlivebirth", "")

        ' Drops the 110/70 row, so after the save the list holds the remaining 115/75 row and the
        ' footer row's 120/80, which the save appends.
        b.Click("rptCourseDetail", "imgDelete", 0)
        b.SetField("txtGravida", "4")
        b.SetField("txtwifeoccupation", "Nurse")
        b.SetField("txtTD1", "01/02/2026")
        b.SetField("chkNormalDiet", "on")
        b.SetField("txtOtherDiagnosis", "Twin pregnancy")
        b.SetField("$txtfooteryear", "2020")
        b.SetField("$txtDate", "04/02/2026")
        b.SetField("$txtBloodGroup", "O-")
        b.SetField("$txtfooterdate", "05/02/2026")
        b.SetField("$txtFooterReturnVisit", "05/03/2026")
        b.SetField("$txtfooterBP", "120/80")
        Assert.Contains("ShowError('Info','Data saved successfully')", b.Post("btSave"))
        Assert.Equal({"115/75", "120/80"}, b.Values("rptCourseDetail", "hidBP"))

        ' A second browser reads the data back from the database instead of from this page's
        ' state.
        Dim again As New Browser()
        again.Open(query)
        Assert.Equal("4", again.Value("txtGravida"))
        Assert.Equal("Nurse", again.Value("txtwifeoccupation"))
        Assert.Equal("01/02/2026", again.Value("txtTD1"))
        Assert.Equal("on", again.Value("chkNormalDiet"))
        Assert.Equal("Twin pregnancy", again.Value("txtOtherDiagnosis"))
        Assert.Equal({"20/01/2026", "05/02/2026"}, again.Values("rptCourseDetail", "hidDate"))
        Assert.Equal({"05/02/2026", "05/03/2026"}, again.Values("rptCourseDetail", "hidReturnVisit"))
        Assert.Equal({"O-"}, again.Values("rptObstetricsRemarks", "hidBloodGroup"))
        Assert.Equal({"2020"}, again.Values("rptPregDetail", "hidYear"))
        ' Two rows are left in the table: two seeded, minus the deleted one, plus the footer row.
        ' This shows that the delete removed the row from the database.
        Assert.Equal(2L, Scalar("SELECT COUNT(*) FROM EMR_ANTENATAL_COURSE WHERE PT_NO = @0", pt))
    End Sub

    <Fact>
    Public Sub SaveTellsWhenThePreviousPregnanciesAreNotStored()
        ' The trigger aborts only inserts whose comment is 'refused', so this one
        ' previous-pregnancy row fails while the rest of the save runs.
        Exec("CREATE TRIGGER IF NOT EXISTS refuse_pregnancy BEFORE INSERT ON EMR_PREV_PREGNANCY WHEN NEW.PP_COMMENTS = 'refused' BEGIN SELECT RAISE(ABORT, 'refused'); END")
        Try
            Dim b = Browser.OpenNew()
            b.SetField("$txtfooteryear", "2020")
            b.SetField("$txtfootercomments", "refused")
            b.Click("rptPregDetail", "imgAdd")
            Assert.Contains("ShowError('Error','Failed to save previous pregnancy details')", b.Post("btSave"))
            Assert.DoesNotContain("Data saved successfully", b.Html)
            ' The refused row is still in the page's list after the failed save.
            Assert.Equal({"2020"}, b.Values("rptPregDetail", "hidYear"))
        Finally
            ' Dropping the trigger in Finally keeps it from affecting later tests, even when an
            ' assertion fails.
            Exec("DROP TRIGGER refuse_pregnancy")
        End Try
    End Sub

    <Fact>
    Public Sub RowsOfAnotherConsultationShowNoEditOrDelete()
        Dim pt = NewId("P"), doc = NewId("D")
        Dim keys = OneCourse(pt, doc), first = keys(0), second = keys(1)
        For Each k In {first, second}
            ' Each of the two consultations gets a course row and a remarks row dated on its own
            ' visit.
            Exec("INSERT INTO EMR_ANTENATAL_COURSE (OPN_KEY, AC_SLNO, PT_NO, AC_DATE, AND_RETVISIT) VALUES (@0, @0, @1, (SELECT VISITDATE FROM OP_CONSULT WHERE OPN_KEY = @0), '2026-03-05')", k, pt)
            Exec("INSERT INTO EMR_OBSTETRIC_REMARKS (OPN_KEY, ORN_SLNO, PT_NO, ORD_DATE) VALUES (@0, 1, @1, (SELECT VISITDATE FROM OP_CONSULT WHERE OPN_KEY = @0))", k, pt)
        Next

        Dim b As New Browser()
        b.Open("pt_no=" & pt & "&VisitNo=V2&DoCode=" & doc & "&VisitDate=05/02/2026")

        For Each list In {"rptCourseDetail", "rptObstetricsRemarks"}
            ' Both consultations' rows are listed in key order. The course list keeps the key in
            ' hdnitemOpnkey and the remarks list keeps it in hidOPNKey.
            Assert.Equal({first.ToString(), second.ToString()}, b.Values(list, If(list = "rptCourseDetail", "hdnitemOpnkey", "hidOPNKey")))
            ' In each list only one row has edit and delete buttons, the one under ctl02.
            Assert.Equal(1, System.Text.RegularExpressions.Regex.Matches(b.Html, "name=""" & list & "\$ctl\d+\$imgEdit""").Count)
            Assert.Equal(1, System.Text.RegularExpressions.Regex.Matches(b.Html, "name=""" & list & "\$ctl\d+\$imgDelete""").Count)
            Assert.Matches("name=""" & list & "\$ctl02\$imgEdit""", b.Html)
        Next
    End Sub

End Class
