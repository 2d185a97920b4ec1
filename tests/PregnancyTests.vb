''' <summary>
''' The previous pregnancies list: Add with its checks, Edit and Delete.
''' </summary>
Public Class PregnancyTests

    ''' <summary>
    ''' Fills the footer's year, gender and birth place, then clicks Add. The returned page carries
    ''' any warning script, and the default empty place clears an earlier one.
    ''' </summary>
    Private Shared Function Add(ByVal b As Browser, ByVal year As String, ByVal gender As String, Optional ByVal place As String = "") As String
        b.SetField("$txtfooteryear", year)
        b.SetField("$txtfootergender", gender)
        b.SetField("$txtfooterbirthplace", place)
        Return b.Click("rptPregDetail", "imgAdd")
    End Function

    <Fact>
    Public Sub AddChecksYearAndGenderThenAddsTheRow()
        Dim b = Browser.OpenNew()
        Dim thisYear = Date.Now.Year
        ' The year is checked before the gender. A year that is blank, not a plain four-digit
        ' number, later than this year, or more than 150 years back is refused.
        Assert.Contains("ShowError('Warning','Year cannot be blank')", Add(b, "", "F"))
        Assert.Contains("ShowError('Warning','Enter A Valied Year')", Add(b, "202", "F"))
        Assert.Contains("ShowError('Warning','Year Must Be Less Than Current Year')", Add(b, (thisYear + 1).ToString(), "F"))
        Assert.Contains("ShowError('Warning','Enter A Valied Year')", Add(b, (thisYear - 151).ToString(), "F"))
        Assert.Contains("ShowError('Warning','Enter A Valied Year')", Add(b, "1a99", "F"))
        Assert.Contains("ShowError('Warning','Enter A Valied Gender')", Add(b, "2020", "X"))
        Assert.Empty(b.Values("rptPregDetail", "hidYear"))

        ' The bounds are inclusive: this year and exactly 150 years back are both accepted, and so
        ' are gender T and a blank gender.
        Add(b, thisYear.ToString(), "T", "City hospital")
        Add(b, (thisYear - 150).ToString(), "")
        Assert.Equal({thisYear.ToString(), (thisYear - 150).ToString()}, b.Values("rptPregDetail", "hidYear"))
        Assert.Equal({"T", ""}, b.Values("rptPregDetail", "hidGender"))
        Assert.Equal({"City hospital", ""}, b.Values("rptPregDetail", "hidBirthPlace"))
    End Sub

    <Fact>
    Public Sub EditLoadsTheRowAndTheNextAddUpdatesIt()
        Dim b = Browser.OpenNew()
        Add(b, "2019", "M")
        Add(b, "2021", "F")
        ' Edit copies row 1 into the footer, and the next Add overwrites that row in place.
        b.Click("rptPregDetail", "imgEdit", 1)
        Assert.Equal("2021", b.Value("$txtfooteryear"))
        Assert.Equal("F", b.Value("$txtfootergender"))
        Add(b, "2022", "F")
        Assert.Equal({"2019", "2022"}, b.Values("rptPregDetail", "hidYear"))
    End Sub

    <Fact>
    Public Sub DeleteDropsTheRow()
        Dim b = Browser.OpenNew()
        Add(b, "2017", "M")
        Add(b, "2019", "F")
        Add(b, "2021", "O")
        ' Deleting the middle row renumbers the rest, so the serial numbers stay 1, 2 with no gap.
        b.Click("rptPregDetail", "imgDelete", 1)
        Assert.Equal({"2017", "2021"}, b.Values("rptPregDetail", "hidYear"))
        Assert.Equal({"1", "2"}, b.Values("rptPregDetail", "hidItemSlno"))
    End Sub

End Class
