' Stands in for OleDbDataReader of System.Data.OleDb with the Jet 4.0 provider; it is not it.
' It reads a Mono.Data.Sqlite reader and gives each column the type Jet gives it.
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Column types follow the declared Jet type (LONG and COUNTER Int32, YESNO Boolean, DATETIME
    ''' DateTime, DOUBLE Double, TEXT and MEMO String); a computed column such as COUNT(*) or a
    ''' number literal is Int32 when whole. GetDataTypeName gives the OLE DB type names. Opened with
    ''' CommandBehavior.CloseConnection, closing the reader closes its connection.
    ''' </summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly rdrSqlite As SqliteDataReader
        Private ReadOnly cnnToClose As OleDbConnection

        Friend Sub New(ByVal reader As SqliteDataReader, ByVal closeWithReader As OleDbConnection)
            MyBase.New()
            rdrSqlite = reader
            cnnToClose = closeWithReader
        End Sub

        ''' <summary>
        ''' The .NET type for a declared column type; Nothing for a type that is not Jet's.
        ''' </summary>
        Friend Shared Function JetType(ByVal sDeclared As String) As Type
            Dim sType As String = sDeclared.Split("("c)(0).Trim.ToUpperInvariant
            Select Case sType
                Case "TEXT", "MEMO", "LONGTEXT", "CHAR", "VARCHAR" : Return GetType(String)
                Case "LONG", "INTEGER", "INT", "COUNTER" : Return GetType(Integer)
                Case "SHORT", "SMALLINT" : Return GetType(Short)
                Case "BYTE" : Return GetType(Byte)
                Case "YESNO", "BIT", "BOOLEAN" : Return GetType(Boolean)
                Case "DATETIME", "DATE" : Return GetType(Date)
                Case "DOUBLE", "FLOAT" : Return GetType(Double)
                Case "SINGLE", "REAL" : Return GetType(Single)
                Case "CURRENCY" : Return GetType(Decimal)
            End Select
            Return Nothing
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Dim t As Type = JetType(rdrSqlite.GetDataTypeName(ordinal))
            If t IsNot Nothing Then Return t
            t = rdrSqlite.GetFieldType(ordinal)
            If t Is GetType(Long) Then Return GetType(Integer)
            Return t
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Dim t As Type = GetFieldType(ordinal)
            If t Is GetType(String) Then
                Select Case rdrSqlite.GetDataTypeName(ordinal).Split("("c)(0).Trim.ToUpperInvariant
                    Case "MEMO", "LONGTEXT" : Return "DBTYPE_WLONGVARCHAR"
                End Select
                Return "DBTYPE_WVARCHAR"
            End If
            If t Is GetType(Integer) Then Return "DBTYPE_I4"
            If t Is GetType(Short) Then Return "DBTYPE_I2"
            If t Is GetType(Byte) Then Return "DBTYPE_UI1"
            If t Is GetType(Boolean) Then Return "DBTYPE_BOOL"
            If t Is GetType(Date) Then Return "DBTYPE_DATE"
            If t Is GetType(Double) Then Return "DBTYPE_R8"
            If t Is GetType(Single) Then Return "DBTYPE_R4"
            If t Is GetType(Decimal) Then Return "DBTYPE_CY"
            Return "DBTYPE_VARIANT"
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Dim oValue As Object
            Try
                oValue = rdrSqlite.GetValue(ordinal)
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
            If TypeOf oValue Is DBNull Then Return oValue
            Dim t As Type = GetFieldType(ordinal)
            If t Is GetType(Object) OrElse t Is oValue.GetType() Then Return oValue
            If t Is GetType(Boolean) AndAlso Not TypeOf oValue Is String Then Return Convert.ToDouble(oValue) <> 0
            Return Convert.ChangeType(oValue, t, CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Try
                Return rdrSqlite.Read()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Public Overrides Function NextResult() As Boolean
            Return rdrSqlite.NextResult()
        End Function

        Public Overrides Sub Close()
            If Not rdrSqlite.IsClosed Then rdrSqlite.Close()
            If cnnToClose IsNot Nothing Then cnnToClose.Close()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides ReadOnly Property IsClosed() As Boolean
            Get
                Return rdrSqlite.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows() As Boolean
            Get
                Return rdrSqlite.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount() As Integer
            Get
                Return rdrSqlite.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected() As Integer
            Get
                Return rdrSqlite.RecordsAffected
            End Get
        End Property

        Public Overrides ReadOnly Property Depth() As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return rdrSqlite.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return rdrSqlite.GetOrdinal(name)
        End Function

        ''' <summary>
        ''' Passes on the SQLite reader's schema table, so its DataType and provider type columns
        ''' are SQLite's and need not match the Jet types that GetFieldType reports here; the public
        ''' class builds this table from the provider's OLE DB column information.
        ''' </summary>
        Public Overrides Function GetSchemaTable() As DataTable
            Return rdrSqlite.GetSchemaTable()
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return rdrSqlite.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        ' The typed getters convert nothing more, as the provider's: asking for another type than
        ' the column's, or reading a null, throws InvalidCastException.
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return DirectCast(GetValue(ordinal), Boolean)
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return DirectCast(GetValue(ordinal), Byte)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return DirectCast(GetValue(ordinal), Char)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return DirectCast(GetValue(ordinal), Date)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return DirectCast(GetValue(ordinal), Decimal)
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return DirectCast(GetValue(ordinal), Double)
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return DirectCast(GetValue(ordinal), Single)
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return DirectCast(GetValue(ordinal), Guid)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return DirectCast(GetValue(ordinal), Short)
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return DirectCast(GetValue(ordinal), Integer)
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return DirectCast(GetValue(ordinal), Long)
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return DirectCast(GetValue(ordinal), String)
        End Function

        ''' <summary>
        ''' Always throws in this stub; the public class copies up to length bytes of the column,
        ''' starting at dataOffset, into buffer at bufferOffset and returns how many it copied.
        ''' </summary>
        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Throw New NotSupportedException()
        End Function

        ''' <summary>
        ''' Always throws in this stub; the public class copies up to length characters of the
        ''' column, starting at dataOffset, into buffer at bufferOffset and returns how many it
        ''' copied.
        ''' </summary>
        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Throw New NotSupportedException()
        End Function
    End Class

End Namespace
