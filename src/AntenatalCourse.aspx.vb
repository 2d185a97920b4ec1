' Sets up the antenatal course page on its first request only: it titles the page from the
' MenuName request value, binds three repeaters to empty tables, then calls LoadAntenatalCourse
' and LoadLabResult and registers the date picker script. Postbacks skip all of this setup.
Partial Class EMR_AntenatalCourse
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then

            ' Len returns 0 for Nothing, so a missing MenuName leaves the default title text in
            ' place.
            If Len(Request("MenuName")) > 0 Then
                divTitle.InnerText = Request("MenuName")
            End If

            InitialiseRepeater()

            ' A DataTable with no columns or rows makes the repeater render no items.
            rptPregDetail.DataSource = New DataTable()
            rptPregDetail.DataBind()

            rptObstetricsRemarks.DataSource = New DataTable()
            rptObstetricsRemarks.DataBind()

            LoadAntenatalCourse()
            LoadLabResult()

            RunScript("setDatePicker();", False)

        End If

    End Sub

    ''' <summary>
    ''' Binds rptCourseDetail to a zero-row table whose named columns, including Removed and Saved,
    ''' form its schema, so it starts empty.
    ''' </summary>
    Sub InitialiseRepeater()
        Dim dt As New DataTable()
        dt.Columns.Add("AC_DATE")
        dt.Columns.Add("AC_GESTAGE")
        dt.Columns.Add("AC_GESTAGEU")
        dt.Columns.Add("AC_FUNDALHT")
        dt.Columns.Add("AC_BP")
        dt.Columns.Add("AC_URINESUG")
        dt.Columns.Add("AC_HB")
        dt.Columns.Add("AC_PRESENTN")
        dt.Columns.Add("AC_FH")
        dt.Columns.Add("ACC_LIQUORSTATE")
        dt.Columns.Add("AC_ODEMAFT")
        dt.Columns.Add("AND_RETVISIT")
        dt.Columns.Add("AC_SIGN")
        dt.Columns.Add("AC_HRISK")
        dt.Columns.Add("AC_WEIGHT")
        dt.Columns.Add("AC_COMM")
        dt.Columns.Add("Removed")
        dt.Columns.Add("Saved")

        dt.Columns.Add("ACC_COMPLAINTS")

        rptCourseDetail.DataSource = dt
        rptCourseDetail.DataBind()
        ' The date picker script is registered here and again in Page_Load.
        RunScript("setDatePicker();", False)

    End Sub

End Class
