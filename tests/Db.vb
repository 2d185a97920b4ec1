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
        Using conn As New SqliteConnection("Data Source=" & File & ";Default Timeout=30")
            conn.Open()
            Using cmd As New SqliteCommand(sql, conn)
                For i As Integer = 0 To args.Length - 1
                    cmd.Parameters.AddWithValue("@" & i, args(i))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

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

    Public Sub Doctor(ByVal doCode As String, ByVal department As String)
        Exec("INSERT INTO DOCTOR (DO_CODE, DP_CODE, HO_CODE) VALUES (@0, @1, 'H1')", doCode, department)
    End Sub
End Module
