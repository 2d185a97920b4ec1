Imports System.IO
Imports System.Web.Configuration
Imports Mono.Data.Sqlite

''' <summary>
''' The database helper of the business layer: the connection from web.config (the schema is
''' applied when the file is missing), parameterized queries into DataTables and commands in one
''' transaction.
''' </summary>
Public Class ClassDbFunctions
    Inherits GenFunction

    Private Shared ReadOnly SchemaLock As New Object

    Public Function OpenConnection() As SqliteConnection
        Dim builder As New SqliteConnectionStringBuilder(WebConfigurationManager.ConnectionStrings("EMR").ConnectionString)
        Dim file As String = builder.DataSource
        If HttpContext.Current IsNot Nothing Then file = HttpContext.Current.Server.MapPath(file)
        builder.DataSource = file
        Dim conn As New SqliteConnection(builder.ConnectionString)
        SyncLock SchemaLock
            Dim isNew As Boolean = Not System.IO.File.Exists(file)
            If isNew Then Directory.CreateDirectory(Path.GetDirectoryName(file))
            conn.Open()
            If isNew Then
                Using cmd As New SqliteCommand(System.IO.File.ReadAllText(Path.Combine(Path.GetDirectoryName(file), "schema.sql")), conn)
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End SyncLock
        Return conn
    End Function

    ''' <summary>
    ''' Runs the query with the parameters given as name, value pairs.
    ''' </summary>
    Public Function GetDataTable(ByVal sql As String, ByVal ParamArray args() As Object) As DataTable
        Using conn As SqliteConnection = OpenConnection()
            Using cmd As SqliteCommand = NewCommand(conn, Nothing, sql, args)
                ' An adapter fills the rows without the key constraints that a reader's schema would
                ' add, so rows of a composite key load as they are.
                Dim dt As New DataTable()
                Using adapter As New SqliteDataAdapter(cmd)
                    adapter.Fill(dt)
                End Using
                Return dt
            End Using
        End Using
    End Function

    Public Function NewCommand(ByVal conn As SqliteConnection, ByVal tran As SqliteTransaction, ByVal sql As String, ByVal ParamArray args() As Object) As SqliteCommand
        Dim cmd As New SqliteCommand(sql, conn, tran)
        For i As Integer = 0 To args.Length - 2 Step 2
            Dim value As Object = args(i + 1)
            If value Is Nothing OrElse (TypeOf value Is Date AndAlso CDate(value) = Date.MinValue) Then value = DBNull.Value
            If TypeOf value Is Date Then value = CDate(value).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
            cmd.Parameters.AddWithValue(CStr(args(i)), value)
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Runs the work in one transaction: committed when it returns, rolled back when it throws.
    ''' </summary>
    Public Sub InTransaction(ByVal work As Action(Of SqliteConnection, SqliteTransaction))
        Using conn As SqliteConnection = OpenConnection()
            Using tran As SqliteTransaction = conn.BeginTransaction()
                work(conn, tran)
                tran.Commit()
            End Using
        End Using
    End Sub

End Class
