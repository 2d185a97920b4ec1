Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' The page's literal markup from its string resource: the lists' headings and the head script;
''' the scripts and style sheets that the page names are served.
''' </summary>
Public Class MarkupTests

    <Fact>
    Public Sub PageHoldsTheListHeadingsAndTheScriptFunctions()
        Dim b As New Browser()
        Dim html = b.Open("pt_no=" & NewId("P") & "&VisitNo=V1&DoCode=" & NewId("D") & "&VisitDate=05/02/2026")
        ' Collects each header cell's text. The two parts of a heading broken by <br /> are joined
        ' without a space, and spacing inside a part is kept, hence the four spaces in High
        ' Risk.
        Dim headings = Regex.Matches(html, "<th\b[^>]*>\s*([^<]*?)\s*(?:<br />\s*([^<]*?)\s*)?</th>").Cast(Of Match).Select(Function(m) (m.Groups(1).Value & m.Groups(2).Value).Trim()).ToList()

        For Each heading In {"Year", "Sex (M/F/O/T)", "Birth Weight (kg)", "Current Status", "Weight", "Complaints", "G.A(D)", "G.A(U)", "Fundal ht.", "FHS", "Odemaft.", "Presentation", "Urine Sug/Pro", "Hb", "Liquor status", "Return Visit", "Signature", "High    Risk", "Blood Group", "Haemoglobin", "HBsAg", "VDRL", "HbA1c", "PPBS"}
            Assert.Contains(heading, headings)
        Next
        Assert.Contains("<label for=""chkHighProtein"">High Protein Diet</label>", html)
        ' Each name must appear verbatim, so renaming a client function or the page method in the
        ' markup makes this fail.
        For Each definition In {"function ShowError(title, text)", "function ShowDialog()", "function setDatePicker()", "function numOnly(e)", "function numDotOnly(e)", "Antenatalcourse.aspx/GetGestAge", "function printSummaryDetails()"}
            Assert.Contains(definition, html)
        Next
        ' Only a src or href written straight after the tag name and starting with ../ is matched.
        ' Each match is fetched from the site root and must answer 200.
        For Each script In Regex.Matches(html, "<(?:script src|link href)=""\.\./([^""]+)""").Cast(Of Match)
            Assert.Equal(Net.HttpStatusCode.OK, New HttpClient().GetAsync(Browser.SiteUrl & "/" & script.Groups(1).Value).Result.StatusCode)
        Next
    End Sub

End Class
