''' <summary>
''' The obstetric remarks list: Add with its date checks, Edit and Delete.
''' </summary>
Public Class RemarksTests

    ''' <summary>
    ''' Fills the remark's date and blood group fields and clicks the list's add button, returning
    ''' the response text that the tests search for the ShowError call.
    ''' </summary>
    Private Shared Function Add(ByVal b As Browser, ByVal remarkDate As String, ByVal bloodGroup As String) As String
        b.SetField("$txtDate", remarkDate)
        b.SetField("$txtBloodGroup", bloodGroup)
        Return b.Click("rptObstetricsRemarks", "imgAdd")
    End Function

    <Fact>
    Public Sub AddChecksTheDateThenAddsTheRow()
        Dim b = Browser.OpenNew()
        ' A blank date, an ISO-style date and an all-space date are each refused with a warning.
        Assert.Contains("ShowError('Warning','Obstetric Remarks Date cannot be blank')", Add(b, "", "A+"))
        Assert.Contains("ShowError('Warning','Invalid Date ')", Add(b, "2026-02-05", "A+"))
        Assert.Contains("ShowError('Warning','Invalid Date ')", Add(b, "   ", "A+"))
        ' None of the refused adds put a row in the list.
        Assert.Empty(b.Values("rptObstetricsRemarks", "hidDate"))
        ' A day/month/year date is accepted.
        Add(b, "05/02/2026", "A+")
        Assert.Equal({"05/02/2026"}, b.Values("rptObstetricsRemarks", "hidDate"))
        Assert.Equal({"A+"}, b.Values("rptObstetricsRemarks", "hidBloodGroup"))
    End Sub

    <Fact>
    Public Sub EditLoadsTheRowAndTheNextAddUpdatesIt()
        Dim b = Browser.OpenNew()
        Add(b, "05/02/2026", "A+")
        ' Edit on the first row puts its blood group back into the input field.
        b.Click("rptObstetricsRemarks", "imgEdit", 0)
        Assert.Equal("A+", b.Value("$txtBloodGroup"))
        b.SetField("$txtBloodGroup", "AB-")
        b.Click("rptObstetricsRemarks", "imgAdd")
        ' Only one value is left, so the add after an edit replaced the row instead of appending
        ' one.
        Assert.Equal({"AB-"}, b.Values("rptObstetricsRemarks", "hidBloodGroup"))
    End Sub

    <Fact>
    Public Sub DeleteDropsTheRow()
        Dim b = Browser.OpenNew()
        Add(b, "05/02/2026", "A+")
        Add(b, "06/02/2026", "B+")
        ' Deleting index 0 removes the first row and leaves the second.
        b.Click("rptObstetricsRemarks", "imgDelete", 0)
        Assert.Equal({"B+"}, b.Values("rptObstetricsRemarks", "hidBloodGroup"))
    End Sub

End Class
