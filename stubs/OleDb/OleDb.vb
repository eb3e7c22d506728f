' Stand-in for the OLE DB provider and the Access engine, which Mono and Linux lack. It is compiled
' into APhones2, where it takes the place of System.Data.OleDb, and hands the site's SQL on to SQLite
' (Mono.Data.Sqlite). SQLite reads the Data Source of the OLE DB connection string, |DataDirectory|
' included, and passes over its Provider. The SqlDataSource controls reach the same database through
' SQLite's own DbProviderFactory, which Web.config registers under the invariant name APhones2.OleDb.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Inner As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Inner = New SqliteConnection(connectionString)
        End Sub

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose()
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly inner As SqliteCommand

        ''' <summary>
        ''' Does to the SQL what Access does: parameters bind by position whatever their names, and
        ''' SELECT TOP n returns the first n rows.
        ''' </summary>
        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            sql = Regex.Replace(sql, "@\w+", "?")
            sql = Regex.Replace(sql, "^\s*SELECT\s+TOP\s+(\d+)\s+(.*)$", "SELECT $2 LIMIT $1", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            inner = New SqliteCommand(sql, connection.Inner)
        End Sub

        Public Property CommandType As CommandType
            Get
                Return inner.CommandType
            End Get
            Set(ByVal value As CommandType)
                inner.CommandType = value
            End Set
        End Property

        Public ReadOnly Property Parameters As SqliteParameterCollection
            Get
                Return inner.Parameters
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return inner.ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(inner.ExecuteReader())
        End Function

        Public Sub Dispose()
            inner.Dispose()
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly inner As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            inner = reader
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return inner.HasRows
            End Get
        End Property

        Public Function Read() As Boolean
            Return inner.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return inner(name)
            End Get
        End Property

        Public Sub Close()
            inner.Close()
        End Sub
    End Class

End Namespace
