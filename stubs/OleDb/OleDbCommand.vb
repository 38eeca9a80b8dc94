' Stands in for OleDbCommand of System.Data.OleDb with the Jet 4.0 provider; it is not it.
' Each statement is put into SQLite's dialect by JetSql and run through Mono.Data.Sqlite.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Parameters bind by position to the ? markers; the names given to them are not used, and only
    ''' as many are bound as the statement has markers. Errors from SQLite come out as OleDbException.
    ''' </summary>
    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private sCommandText As String = String.Empty
        Private cnnOleDb As OleDbConnection
        Private trnOleDb As OleDbTransaction
        Private ReadOnly colParameters As New OleDbParameterCollection
        Private eCommandType As CommandType = CommandType.Text
        Private eUpdatedRowSource As UpdateRowSource = UpdateRowSource.Both

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            MyBase.New()
            sCommandText = cmdText
            cnnOleDb = connection
        End Sub

        Public Overrides Property CommandText() As String
            Get
                Return sCommandText
            End Get
            Set(ByVal value As String)
                sCommandText = If(value, String.Empty)
            End Set
        End Property

        ''' <summary>
        ''' The type is stored but never read when the command runs, so the text always runs as SQL,
        ''' unlike OleDbCommand, which honours StoredProcedure and TableDirect.
        ''' </summary>
        Public Overrides Property CommandType() As CommandType
            Get
                Return eCommandType
            End Get
            Set(ByVal value As CommandType)
                eCommandType = value
            End Set
        End Property

        ''' <summary>
        ''' The value is fixed at 30 and a set value is dropped, unlike OleDbCommand, which keeps it
        ''' and rejects a negative one.
        ''' </summary>
        Public Overrides Property CommandTimeout() As Integer
            Get
                Return 30
            End Get
            Set(ByVal value As Integer)
            End Set
        End Property

        ''' <summary>
        ''' Setting it has no effect here, whereas OleDbCommand keeps the value it is given.
        ''' </summary>
        Public Overrides Property DesignTimeVisible() As Boolean
            Get
                Return True
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        Public Overrides Property UpdatedRowSource() As UpdateRowSource
            Get
                Return eUpdatedRowSource
            End Get
            Set(ByVal value As UpdateRowSource)
                eUpdatedRowSource = value
            End Set
        End Property

        Public Shadows Property Connection() As OleDbConnection
            Get
                Return cnnOleDb
            End Get
            Set(ByVal value As OleDbConnection)
                cnnOleDb = value
            End Set
        End Property

        Protected Overrides Property DbConnection() As DbConnection
            Get
                Return cnnOleDb
            End Get
            Set(ByVal value As DbConnection)
                cnnOleDb = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Public Shadows Property Transaction() As OleDbTransaction
            Get
                Return trnOleDb
            End Get
            Set(ByVal value As OleDbTransaction)
                trnOleDb = value
            End Set
        End Property

        Protected Overrides Property DbTransaction() As DbTransaction
            Get
                Return trnOleDb
            End Get
            Set(ByVal value As DbTransaction)
                trnOleDb = DirectCast(value, OleDbTransaction)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return colParameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
            Get
                Return colParameters
            End Get
        End Property

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        ''' <summary>
        ''' Does nothing, unlike OleDbCommand, which asks the provider to cancel the running
        ''' command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Does nothing, whereas OleDbCommand has the provider prepare the statement.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Dim cmd As SqliteCommand = PrepareSqlite()
            If cmd Is Nothing Then cmd = New SqliteCommand("SELECT 0 WHERE 0", cnnOleDb.Sqlite)
            Try
                Return New OleDbDataReader(cmd.ExecuteReader(behavior And Not CommandBehavior.CloseConnection), _
                                           If((behavior And CommandBehavior.CloseConnection) <> 0, cnnOleDb, Nothing))
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Dim cmd As SqliteCommand = PrepareSqlite()
            If cmd Is Nothing Then Return 0
            Try
                Using cmd
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' The first column of the first row, typed as Jet types it; Nothing when there is no row.
        ''' </summary>
        Public Overrides Function ExecuteScalar() As Object
            Using rdr As OleDbDataReader = ExecuteReader()
                If rdr.FieldCount > 0 AndAlso rdr.Read() Then Return rdr.GetValue(0)
            End Using
            Return Nothing
        End Function

        ''' <summary>
        ''' Returns Nothing for a statement that Jet accepts and that changes nothing here.
        ''' </summary>
        Private Function PrepareSqlite() As SqliteCommand
            If cnnOleDb Is Nothing Then Throw New InvalidOperationException("The Connection property has not been initialized.")
            If cnnOleDb.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The command requires an open and available Connection. The connection's current state is closed.")
            End If
            Dim nMarkers As Integer
            Dim sSql As String
            Try
                sSql = JetSql.Translate(sCommandText, cnnOleDb, nMarkers)
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
            If sSql Is Nothing Then Return Nothing
            If colParameters.Count < nMarkers Then
                Throw New OleDbException("No value given for one or more required parameters.", Nothing)
            End If
            Dim cmd As New SqliteCommand(sSql, cnnOleDb.Sqlite)
            ' The transaction is not checked against the connection's pending one, unlike
            ' OleDbCommand, which throws when a command on a connection with an open transaction
            ' has none set.
            If trnOleDb IsNot Nothing Then cmd.Transaction = trnOleDb.Sqlite
            For i As Integer = 1 To nMarkers
                cmd.Parameters.Add(New SqliteParameter("@p" & i.ToString, SqliteValue(colParameters(i - 1).Value)))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' Yes/No values are stored as 1 and 0, as the True and False literals are; currency goes as
        ''' a double.
        ''' </summary>
        Private Shared Function SqliteValue(ByVal oValue As Object) As Object
            If oValue Is Nothing Then Return DBNull.Value
            If TypeOf oValue Is Boolean Then Return If(CBool(oValue), 1, 0)
            If TypeOf oValue Is Decimal Then Return CDbl(oValue)
            Return oValue
        End Function
    End Class

End Namespace
