Imports System.Configuration
Imports System.IO
Imports System.Web.Hosting
Imports Mono.Data.Sqlite

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' The hospital database: an SQLite file named by the DatabaseFile setting. When the file is
    ''' missing, it is made from App_Data/Schema.sql. Values always go in as parameters, given as
    ''' name and value pairs ("@name", value, ...).
    ''' </summary>
    Friend NotInheritable Class Db
        Private Shared ReadOnly CreateLock As New Object

        Friend Shared Function Open() As SqliteConnection
            Dim dbFile As String = HostingEnvironment.MapPath(ConfigurationManager.AppSettings("DatabaseFile"))
            SyncLock CreateLock
                Dim isNew As Boolean = Not File.Exists(dbFile)
                Dim con As New SqliteConnection("Data Source=" & dbFile)
                con.Open()
                If isNew Then
                    Using cmd As New SqliteCommand(File.ReadAllText(HostingEnvironment.MapPath("~/App_Data/Schema.sql")), con)
                        cmd.ExecuteNonQuery()
                    End Using
                End If
                Return con
            End SyncLock
        End Function

        Friend Shared Function Command(ByVal con As SqliteConnection, ByVal tran As IDbTransaction, ByVal sql As String, ByVal args() As Object) As SqliteCommand
            Dim cmd As New SqliteCommand(sql, con, CType(tran, SqliteTransaction))
            For i As Integer = 0 To args.Length - 2 Step 2
                cmd.Parameters.AddWithValue(CStr(args(i)), If(args(i + 1), DBNull.Value))
            Next
            Return cmd
        End Function

        Friend Shared Function Query(ByVal sql As String, ByVal ParamArray args() As Object) As DataTable
            Dim dt As New DataTable
            Using con As SqliteConnection = Open(), cmd As SqliteCommand = Command(con, Nothing, sql, args), adapter As New SqliteDataAdapter(cmd)
                adapter.Fill(dt)
            End Using
            Return dt
        End Function

        Friend Shared Function Scalar(ByVal sql As String, ByVal ParamArray args() As Object) As Object
            Using con As SqliteConnection = Open(), cmd As SqliteCommand = Command(con, Nothing, sql, args)
                Return cmd.ExecuteScalar()
            End Using
        End Function

        ''' <summary>
        ''' Runs the work in the transaction given, or in one of its own that it commits; a failure
        ''' in the work rolls its own transaction back.
        ''' </summary>
        Friend Shared Sub InTransaction(ByVal tran As IDbTransaction, ByVal work As Action(Of IDbTransaction))
            If tran IsNot Nothing Then
                work(tran)
                Return
            End If
            Using con As SqliteConnection = Open(), own As SqliteTransaction = con.BeginTransaction()
                work(own)
                own.Commit()
            End Using
        End Sub

        ''' <summary>Inserts a row in the transaction; returns its row id.</summary>
        Friend Shared Function Insert(ByVal tran As IDbTransaction, ByVal sql As String, ByVal ParamArray args() As Object) As Long
            Using cmd As SqliteCommand = Command(CType(tran.Connection, SqliteConnection), tran, sql & "; SELECT last_insert_rowid();", args)
                Return CLng(cmd.ExecuteScalar())
            End Using
        End Function

        ''' <summary>Dates are kept as text that sorts by time: yyyy-MM-dd HH:mm:ss.</summary>
        Friend Shared Function DateText(ByVal value As Date) As String
            Return value.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A date left at its default means no bound: Nothing (NULL) in the query.</summary>
        Friend Shared Function DateBound(ByVal value As Date) As Object
            If value = Nothing Then Return Nothing
            Return value.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
