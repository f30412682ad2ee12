' Stand-in for SQL Server and the host's connection library (Syvoza.slConnect): SQL Server cannot
' be had here, so the T-SQL that LINQ to SQL writes runs on a SQLite file (Mono.Data.Sqlite), which
' is attached as the schema dbo. A new file gets schema.sql (shipped with the module) and the
' sample rows of sample.sql.
Imports Mono.Data.Sqlite
Imports System.Text.RegularExpressions

Namespace Syvoza.slConnect

    Public Module defs
        Public gTxMgr As New cTxMgr
    End Module

    Public Class cTxMgr
        ''' <summary>The open connection to the host's database.</summary>
        Public cx As cSqlConnection

        Public Sub Open(dbFile As String)
            cx = New cSqlConnection(dbFile)
            cx.Open()
        End Sub
    End Class

    Public Class cSqlConnection
        Inherits DbConnection

        ''' <summary>
        ''' The connection is an in-memory SQLite database with the file attached as dbo, not a SQL
        ''' Server connection. Only dbo-qualified tables reach the file.
        ''' </summary>
        Friend ReadOnly inner As New SqliteConnection("Data Source=:memory:")
        Private ReadOnly dbFile As String

        Public Sub New(dbFile As String)
            Me.dbFile = dbFile
        End Sub

        Public Overrides Sub Open()
            Dim isNew = Not File.Exists(dbFile)
            inner.Open()
            Using c = inner.CreateCommand()
                c.CommandText = "ATTACH DATABASE @f AS dbo"
                c.Parameters.AddWithValue("@f", dbFile)
                c.ExecuteNonQuery()
            End Using
            If isNew Then
                Dim dir = AppDomain.CurrentDomain.BaseDirectory
                For Each script In {"schema.sql", "sample.sql"}
                    Using c = inner.CreateCommand()
                        c.CommandText = File.ReadAllText(Path.Combine(dir, script))
                        c.ExecuteNonQuery()
                    End Using
                Next
            End If
        End Sub

        Public Overrides Sub Close()
            inner.Close()
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return "Data Source=" & dbFile
            End Get
            Set(value As String)
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return "dbo"
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return dbFile
            End Get
        End Property

        ''' <summary>LINQ to SQL picks its SQL dialect from this: SQL Server 2008.</summary>
        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "10.00.1600"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return inner.State
            End Get
        End Property

        ''' <summary>
        ''' Nothing happens here, unlike SQL Server's connection, which switches the current
        ''' database.
        ''' </summary>
        Public Overrides Sub ChangeDatabase(databaseName As String)
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return New cSqlTransaction(Me, inner.BeginTransaction())
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New cSqlCommand(Me)
        End Function
    End Class

    Public Class cSqlTransaction
        Inherits DbTransaction

        Private ReadOnly cx As cSqlConnection
        Friend ReadOnly inner As SqliteTransaction

        Public Sub New(cx As cSqlConnection, inner As SqliteTransaction)
            Me.cx = cx
            Me.inner = inner
        End Sub

        ''' <summary>SubmitChanges checks that this is the connection it was given.</summary>
        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return cx
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return inner.IsolationLevel
            End Get
        End Property

        Public Overrides Sub Commit()
            inner.Commit()
        End Sub

        Public Overrides Sub Rollback()
            inner.Rollback()
        End Sub
    End Class

    Public Class cSqlCommand
        Inherits DbCommand

        Private cx As cSqlConnection
        Private tx As cSqlTransaction
        Private ReadOnly inner As SqliteCommand

        Public Sub New(cx As cSqlConnection)
            Me.cx = cx
            inner = cx.inner.CreateCommand()
        End Sub

        Public Overrides Property CommandText As String
        Public Overrides Property CommandTimeout As Integer
        Public Overrides Property CommandType As CommandType
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return cx
            End Get
            Set(value As DbConnection)
                cx = CType(value, cSqlConnection)
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return tx
            End Get
            Set(value As DbTransaction)
                tx = CType(value, cSqlTransaction)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return inner.Parameters
            End Get
        End Property

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return inner.CreateParameter()
        End Function

        ''' <summary>
        ''' SQLite has no "SELECT TOP (n) ...": the limit moves to the end of the statement.
        ''' </summary>
        Private Function Prepared() As SqliteCommand
            inner.CommandText = Regex.Replace(CommandText, "^SELECT TOP \((\w+)\) (.*)$", "SELECT $2 LIMIT $1", RegexOptions.Singleline)
            inner.Transaction = If(tx Is Nothing, Nothing, tx.inner)
            Return inner
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return Prepared().ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Prepared().ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return Prepared().ExecuteScalar()
        End Function

        ''' <summary>
        ''' Cancel does nothing here, unlike SQL Server's command, which tries to stop a running
        ''' command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub
    End Class
End Namespace
