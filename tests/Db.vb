Imports Mono.Data.Sqlite

''' <summary>
''' The site's database: tests put in the rows they need, with a patient of their own.
''' </summary>
Public Module Db
    Public ReadOnly File As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "src", "App_Data", "emr.db"))

    Public Function NewId(ByVal prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    Public Sub Exec(ByVal sql As String, ByVal ParamArray args() As Object)
        Scalar(sql, args)
    End Sub

    ''' <summary>
    ''' Runs the SQL with the values as @0, @1, ... and returns the first value it selects.
    ''' </summary>
    Public Function Scalar(ByVal sql As String, ByVal ParamArray args() As Object) As Object
        Using conn As New SqliteConnection("Data Source=" & File & ";Default Timeout=30")
            conn.Open()
            Using cmd As New SqliteCommand(sql, conn)
                For i As Integer = 0 To args.Length - 1
                    cmd.Parameters.AddWithValue("@" & i, args(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' A consultation of the patient by the doctor on the date (yyyy-MM-dd); returns its key.
    ''' </summary>
    Public Function Consult(ByVal visitNo As String, ByVal ptNo As String, ByVal doCode As String, ByVal visitDate As String, Optional ByVal diagnosis As String = "") As Long
        Exec("INSERT INTO OP_CONSULT (OPN_VISITSLNO, PT_NO, DO_CODE, VISITDATE, OPC_DIAGN) VALUES (@0, @1, @2, @3, @4)", visitNo, ptNo, doCode, visitDate, diagnosis)
        Return CLng(Scalar("SELECT MAX(OPN_KEY) FROM OP_CONSULT WHERE PT_NO = @0", ptNo))
    End Function

    ''' <summary>
    ''' Two consultations of the patient by the doctor (V1 on 05/01/2026, V2 on 05/02/2026) with
    ''' chart notes of one course that the first started; returns their keys.
    ''' </summary>
    Public Function OneCourse(ByVal ptNo As String, ByVal doCode As String) As Long()
        Doctor(doCode, NewId("DEP"))
        Dim first = Consult("V1", ptNo, doCode, "2026-01-05")
        Dim second = Consult("V2", ptNo, doCode, "2026-02-05")
        Exec("INSERT INTO EMR_ANTENATAL_NOTES (OPN_KEY, PT_NO, ANN_STARTOPNKEY, ANC_OBSTETRICSCHART) VALUES (@0, @1, @0, 'Y'), (@2, @1, @0, 'Y')", first, ptNo, second)
        Return {first, second}
    End Function

    Public Sub Doctor(ByVal doCode As String, ByVal department As String)
        Exec("INSERT INTO DOCTOR (DO_CODE, DP_CODE, HO_CODE) VALUES (@0, @1, 'H1')", doCode, department)
    End Sub
End Module
