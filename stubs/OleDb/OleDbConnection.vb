' Stands in for OleDbConnection of System.Data.OleDb with the Jet 4.0 provider; it is not it.
' It opens the SQLite file that lies at the .mdb path, through Mono.Data.Sqlite.
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Of the connection string only Data Source (the .mdb path, backslashes made '/') and Mode are
    ''' read; Mode=Read opens the file read-only. The other Jet keys are ignored.
    ''' </summary>
    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private sConnectionString As String = String.Empty
        Private cnnSqlite As SqliteConnection
        Private sDataSource As String = String.Empty
        ' Databases reached by IN '<file>.mdb', by path, with the name they were attached as.
        Private dAttached As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private hsTextColumns As HashSet(Of String)

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            MyBase.New()
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString() As String
            Get
                Return sConnectionString
            End Get
            Set(ByVal value As String)
                If State = ConnectionState.Open Then
                    Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property while the connection (state=Open).")
                End If
                ' The string is stored unchecked, unlike OleDbConnection, which parses it when it
                ' is set and rejects a malformed one.
                sConnectionString = If(value, String.Empty)
            End Set
        End Property

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                If cnnSqlite Is Nothing Then Return ConnectionState.Closed
                Return ConnectionState.Open
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource() As String
            Get
                Return sDataSource
            End Get
        End Property

        Public Overrides ReadOnly Property Database() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                ' A fixed value, returned even while closed, where OleDbConnection reads it from
                ' the provider and throws on a closed connection.
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Public Overrides Sub Open()
            If State = ConnectionState.Open Then
                Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            End If
            sDataSource = ConnectionKey("Data Source").Replace("\", "/")
            Dim bReadOnly As Boolean = ConnectionKey("Mode").Trim.ToLower = "read"
            If sDataSource.Length = 0 OrElse Not File.Exists(sDataSource) Then
                Throw New OleDbException("Could not find file '" & sDataSource & "'.", Nothing)
            End If
            Dim cnnNew As New SqliteConnection("Data Source=" & sDataSource & ";Version=3;FailIfMissing=True" & If(bReadOnly, ";Read Only=True", ""))
            Try
                cnnNew.Open()
            Catch ex As SqliteException
                cnnNew.Dispose()
                Throw New OleDbException(ex.Message, ex)
            End Try
            cnnSqlite = cnnNew
        End Sub

        Public Overrides Sub Close()
            If cnnSqlite Is Nothing Then Exit Sub
            cnnSqlite.Dispose()
            cnnSqlite = Nothing
            dAttached.Clear()
            hsTextColumns = Nothing
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return DirectCast(BeginDbTransaction(IsolationLevel.Unspecified), OleDbTransaction)
        End Function

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            ' The isolation level is dropped, unlike OleDbConnection, which passes it on to the
            ' provider.
            Return New OleDbTransaction(Me, Sqlite.BeginTransaction())
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand(String.Empty, Me)
        End Function

        ''' <summary>
        ''' Lists the user tables (SQLite's own tables left out), with TABLE_NAME in column 2 as the
        ''' provider gives it. Only the Tables schema is served.
        ''' </summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            ' The restrictions are ignored, only four columns are built and every row is a TABLE,
            ' whereas the Jet provider filters by the restrictions, returns more columns and lists
            ' views and system tables too.
            If schema <> OleDbSchemaGuid.Tables Then Throw New NotSupportedException()
            Dim dt As New DataTable("Tables")
            dt.Columns.Add("TABLE_CATALOG", GetType(String))
            dt.Columns.Add("TABLE_SCHEMA", GetType(String))
            dt.Columns.Add("TABLE_NAME", GetType(String))
            dt.Columns.Add("TABLE_TYPE", GetType(String))
            For Each sTable As String In UserTables()
                dt.Rows.Add(DBNull.Value, DBNull.Value, sTable, "TABLE")
            Next
            Return dt
        End Function

        Friend ReadOnly Property Sqlite() As SqliteConnection
            Get
                If cnnSqlite Is Nothing Then
                    Throw New InvalidOperationException("The connection's current state is closed.")
                End If
                Return cnnSqlite
            End Get
        End Property

        ''' <summary>
        ''' Attaches the database at sPath once per opening and returns the name it is reached by.
        ''' </summary>
        Friend Function Attach(ByVal sPath As String) As String
            sPath = sPath.Replace("\", "/")
            Dim sName As String = Nothing
            If dAttached.TryGetValue(sPath, sName) Then Return sName
            If Not File.Exists(sPath) Then Throw New OleDbException("Could not find file '" & sPath & "'.", Nothing)
            sName = "jetdb" & (dAttached.Count + 1).ToString
            Using cmd As New SqliteCommand("ATTACH DATABASE @path AS " & sName, Sqlite)
                cmd.Parameters.Add(New SqliteParameter("@path", sPath))
                cmd.ExecuteNonQuery()
            End Using
            dAttached.Add(sPath, sName)
            Return sName
        End Function

        ''' <summary>
        ''' True when some table of the database declares a text column of this name; it decides
        ''' whether '+' joins text.
        ''' </summary>
        Friend Function IsTextColumn(ByVal sName As String) As Boolean
            If hsTextColumns Is Nothing Then
                hsTextColumns = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                For Each sTable As String In UserTables()
                    Using cmd As New SqliteCommand("PRAGMA table_info([" & sTable & "])", Sqlite)
                        Using rdr As SqliteDataReader = cmd.ExecuteReader()
                            While rdr.Read()
                                If OleDbDataReader.JetType(rdr("type").ToString) Is GetType(String) Then hsTextColumns.Add(rdr("name").ToString)
                            End While
                        End Using
                    End Using
                Next
            End If
            Return hsTextColumns.Contains(sName)
        End Function

        Private Function UserTables() As List(Of String)
            Dim lstTables As New List(Of String)
            Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite\_%' ESCAPE '\' ORDER BY name", Sqlite)
                Using rdr As SqliteDataReader = cmd.ExecuteReader()
                    While rdr.Read()
                        lstTables.Add(rdr.GetString(0))
                    End While
                End Using
            End Using
            Return lstTables
        End Function

        Private Function ConnectionKey(ByVal sKey As String) As String
            Dim m As Match = Regex.Match(sConnectionString, "(?:^|;)\s*" & sKey & "\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
            If Not m.Success Then Return String.Empty
            Return m.Groups(1).Value.Trim.Trim(""""c)
        End Function
    End Class

End Namespace
