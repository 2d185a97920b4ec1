''' <summary>
''' The course list: Add with its checks, Edit and Delete, posted back as a browser does.
''' </summary>
Public Class CourseTests

    ''' <summary>
    ''' Stages the three footer fields for the next post. Passing an empty BP clears any value the
    ''' footer kept from an earlier edit.
    ''' </summary>
    Private Shared Sub FillFooter(ByVal b As Browser, ByVal courseDate As String, ByVal returnVisit As String, Optional ByVal bp As String = "")
        b.SetField("$txtfooterdate", courseDate)
        b.SetField("$txtFooterReturnVisit", returnVisit)
        b.SetField("$txtfooterBP", bp)
    End Sub

    <Fact>
    Public Sub AddChecksTheDatesThenAddsTheRow()
        Dim b = Browser.OpenNew()
        FillFooter(b, "", "05/03/2026")
        ' Each refused Add answers with a ShowError warning script in the returned page.
        Assert.Contains("ShowError('Warning','Date cannot be blank')", b.Click("rptCourseDetail", "imgAdd"))
        FillFooter(b, "03/25/2026", "05/03/2026")
        ' 03/25/2026 cannot be read as dd/MM/yyyy, the form of every date in these tests, since 25
        ' is no month.
        Assert.Contains("ShowError('Warning','Invalid Date ')", b.Click("rptCourseDetail", "imgAdd"))
        FillFooter(b, "05/02/2026", "")
        Assert.Contains("ShowError('Warning','Return visit date cannot be blank')", b.Click("rptCourseDetail", "imgAdd"))
        Assert.Empty(b.Values("rptCourseDetail", "hidDate"))

        FillFooter(b, "05/02/2026", "05/03/2026", "110/70")
        b.Click("rptCourseDetail", "imgAdd")
        FillFooter(b, "06/03/2026", "06/04/2026", "120/80")
        b.Click("rptCourseDetail", "imgAdd")
        ' Rows keep the order they were added in and take serial numbers 1 and 2. A successful Add
        ' also empties the footer date.
        Assert.Equal({"05/02/2026", "06/03/2026"}, b.Values("rptCourseDetail", "hidDate"))
        Assert.Equal({"110/70", "120/80"}, b.Values("rptCourseDetail", "hidBP"))
        Assert.Equal({"1", "2"}, b.Values("rptCourseDetail", "hidItemSlno"))
        Assert.Equal("", b.Value("$txtfooterdate"))

        ' With HideUrine=Y in the query the return visit is no longer required, so the same blank
        ' value is accepted.
        Dim hidden = Browser.OpenNew("&HideUrine=Y")
        FillFooter(hidden, "05/02/2026", "")
        hidden.Click("rptCourseDetail", "imgAdd")
        Assert.Equal({"05/02/2026"}, hidden.Values("rptCourseDetail", "hidDate"))
    End Sub

    <Fact>
    Public Sub EditLoadsTheRowAndTheNextAddUpdatesIt()
        Dim b = Browser.OpenNew()
        FillFooter(b, "05/02/2026", "05/03/2026", "110/70")
        b.Click("rptCourseDetail", "imgAdd")
        FillFooter(b, "06/03/2026", "06/04/2026", "120/80")
        b.Click("rptCourseDetail", "imgAdd")

        ' Edit copies row 0 into the footer. The next Add writes the footer back into that row
        ' instead of appending, so only its BP changes and the order of dates stays.
        b.Click("rptCourseDetail", "imgEdit", 0)
        Assert.Equal("05/02/2026", b.Value("$txtfooterdate"))
        Assert.Equal("110/70", b.Value("$txtfooterBP"))
        b.SetField("$txtfooterBP", "100/60")
        b.Click("rptCourseDetail", "imgAdd")

        Assert.Equal({"100/60", "120/80"}, b.Values("rptCourseDetail", "hidBP"))
        Assert.Equal({"05/02/2026", "06/03/2026"}, b.Values("rptCourseDetail", "hidDate"))

        ' Deleting the row being edited ends the edit, so the following Add appends a new row
        ' rather than updating the deleted one.
        b.Click("rptCourseDetail", "imgEdit", 1)
        b.Click("rptCourseDetail", "imgDelete", 1)
        FillFooter(b, "07/03/2026", "07/04/2026", "130/85")
        b.Click("rptCourseDetail", "imgAdd")
        Assert.Equal({"100/60", "130/85"}, b.Values("rptCourseDetail", "hidBP"))
    End Sub

    <Fact>
    Public Sub DeleteDropsAnUnsavedRowAndHidesASavedOne()
        Dim pt = NewId("P"), doc = NewId("D")
        Doctor(doc, NewId("DEP"))
        Dim key = Consult("V1", pt, doc, "2026-02-05")
        ' A saved course row of an earlier date, with notes whose start key is the consultation
        ' itself, so the page shows the row when it opens.
        Exec("INSERT INTO EMR_ANTENATAL_NOTES (OPN_KEY, PT_NO, ANN_STARTOPNKEY, ANC_OBSTETRICSCHART) VALUES (@0, @1, @0, 'Y')", key, pt)
        Exec("INSERT INTO EMR_ANTENATAL_COURSE (OPN_KEY, AC_SLNO, PT_NO, AC_DATE, AC_BP, AND_RETVISIT) VALUES (@0, 1, @1, '2026-01-05', '110/70', '2026-02-05')", key, pt)
        Dim b As New Browser()
        b.Open("pt_no=" & pt & "&VisitNo=V1&DoCode=" & doc & "&VisitDate=05/02/2026")
        FillFooter(b, "05/02/2026", "05/03/2026", "120/80")
        b.Click("rptCourseDetail", "imgAdd")
        Assert.Equal({"110/70", "120/80"}, b.Values("rptCourseDetail", "hidBP"))

        ' Index 1 is the row added on the page and index 0 is the saved one. After each delete the
        ' list no longer shows that row.
        b.Click("rptCourseDetail", "imgDelete", 1)
        Assert.Equal({"110/70"}, b.Values("rptCourseDetail", "hidBP"))
        b.Click("rptCourseDetail", "imgDelete", 0)
        Assert.Empty(b.Values("rptCourseDetail", "hidBP"))
    End Sub

End Class
