' Stand-in for the Jet OLE DB provider (Microsoft.Jet.OLEDB.4.0), which only Windows has: the
' OleDb members the program calls, handing every statement on to SQLite through Mono.Data.Sqlite.
' The Data Source of the connection string names the SQLite file. Jet SQL that SQLite refuses is
' rewritten: "delete * from" loses its "*", and "ALTER TABLE .. ALTER COLUMN .. TEXT(n)" does
' nothing, since SQLite keeps no column width.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits DbConnection
        Friend ReadOnly Sqlite As New SqliteConnection
        Private str_Con As String = ""

        Public Overrides Property ConnectionString As String
            Get
                Return str_Con
            End Get
            Set(value As String)
                str_Con = value
                Dim str_File As String = Regex.Match(value, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
                Sqlite.ConnectionString = "Data Source=" & str_File.Trim().Replace("\", "/") & ";FailIfMissing=True"
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return Sqlite.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Sqlite.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Sqlite.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Sqlite.State
            End Get
        End Property

        Public Overrides Sub Open()
            Sqlite.Open()
        End Sub

        Public Overrides Sub Close()
            Sqlite.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Sqlite.ChangeDatabase(databaseName)
        End Sub

        Public Overrides Function GetSchema(collectionName As String) As DataTable
            Return Sqlite.GetSchema(collectionName)
        End Function

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return Sqlite.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function
    End Class

    Public Class OleDbCommand
        Inherits DbCommand
        Private ReadOnly Sqlite As New SqliteCommand
        Private con As OleDbConnection

        ''' <summary>
        ''' Without a connection, the first Execute call fails on con.Sqlite with a
        ''' NullReferenceException, where OleDbCommand throws an InvalidOperationException.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            con = connection
        End Sub

        Public Overrides Property CommandText As String

        Public Overrides Property CommandTimeout As Integer

        Public Overrides Property CommandType As CommandType = CommandType.Text

        Public Overrides Property DesignTimeVisible As Boolean

        Public Overrides Property UpdatedRowSource As UpdateRowSource

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return con
            End Get
            Set(value As DbConnection)
                con = value
            End Set
        End Property

        ''' <summary>
        ''' The transaction is stored but never handed to the SQLite command, unlike OleDbCommand,
        ''' which runs under the transaction it is given.
        ''' </summary>
        Protected Overrides Property DbTransaction As DbTransaction

        Public Shadows ReadOnly Property Parameters As SqliteParameterCollection
            Get
                Return Sqlite.Parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return Sqlite.Parameters
            End Get
        End Property

        ' Hands the Jet statement to the SQLite command, rewritten where SQLite needs it.
        Private Function Sqlite_Befehl() As SqliteCommand
            Sqlite.Connection = con.Sqlite
            Sqlite.CommandText = Regex.Replace(CommandText, "^\s*delete\s+\*\s+from", "delete from", RegexOptions.IgnoreCase)
            Return Sqlite
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            If Regex.IsMatch(CommandText, "^\s*ALTER\s+TABLE\s+\S+\s+ALTER\s+COLUMN", RegexOptions.IgnoreCase) Then Return 0
            Return Sqlite_Befehl().ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return Sqlite_Befehl().ExecuteScalar()
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Sqlite_Befehl().ExecuteReader())
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return Sqlite_Befehl().ExecuteReader(behavior)
        End Function

        Public Overrides Sub Cancel()
            Sqlite.Cancel()
        End Sub

        ''' <summary>
        ''' Does nothing, where OleDbCommand.Prepare prepares the command on the data source.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return Sqlite.CreateParameter()
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Reader As SqliteDataReader

        Friend Sub New(sqliteReader As SqliteDataReader)
            Reader = sqliteReader
        End Sub

        Default Public ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return Reader(ordinal)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return Reader(name)
            End Get
        End Property

        Public Function Read() As Boolean
            Return Reader.Read()
        End Function

        Public Function GetInt32(ordinal As Integer) As Integer
            ' Converts the value with CInt, where OleDbDataReader.GetInt32 does no conversion and
            ' throws for a column that is not a 32-bit integer.
            Return CInt(Reader(ordinal))
        End Function

        Public Sub Close()
            Reader.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub
    End Class

End Namespace
