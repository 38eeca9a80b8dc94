' Stands in for OleDbParameter, its collection and OleDbType of System.Data.OleDb; it is not them.
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' The OLE DB types the designer code names.
    ''' </summary>
    Public Enum OleDbType
        [Integer] = 3
        [Double] = 5
        [Boolean] = 11
        ''' <summary>
        ''' VarChar is 129 here, while in the public OleDbType 129 is Char and VarChar is 200;
        ''' Integer, Double, Boolean and VarWChar keep the public values.
        ''' </summary>
        VarChar = 129
        VarWChar = 202
    End Enum

    ''' <summary>
    ''' A value for one ? marker. SourceColumn and SourceVersion tell OleDbDataAdapter.Update which
    ''' value of the row to put in it.
    ''' </summary>
    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Private sName As String = String.Empty
        Private oValue As Object
        Private eOleDbType As OleDbType = OleDbType.VarWChar
        Private nSize As Integer
        Private eDirection As ParameterDirection = ParameterDirection.Input
        Private bIsNullable As Boolean
        Private sSourceColumn As String = String.Empty
        Private eSourceVersion As DataRowVersion = DataRowVersion.Current
        Private bSourceColumnNullMapping As Boolean

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' The public class infers OleDbType from the value when none is set, so an Integer value
        ''' gives OleDbType.Integer; this stub keeps VarWChar whatever the value is, so DbType
        ''' reports String.
        ''' </summary>
        Public Sub New(ByVal name As String, ByVal value As Object)
            MyBase.New()
            sName = name
            oValue = value
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType)
            MyBase.New()
            sName = name
            eOleDbType = dataType
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal srcColumn As String)
            Me.New(name, dataType)
            nSize = size
            sSourceColumn = srcColumn
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection, _
                       ByVal isNullable As Boolean, ByVal precision As Byte, ByVal scale As Byte, ByVal srcColumn As String, _
                       ByVal srcVersion As DataRowVersion, ByVal value As Object)
            ' Precision and scale are dropped in this stub; the public class keeps them in its
            ' Precision and Scale properties.
            Me.New(parameterName, dbType, size, srcColumn)
            eDirection = direction
            bIsNullable = isNullable
            eSourceVersion = srcVersion
            oValue = value
        End Sub

        Public Property OleDbType() As OleDbType
            Get
                Return eOleDbType
            End Get
            Set(ByVal value As OleDbType)
                eOleDbType = value
            End Set
        End Property

        ''' <summary>
        ''' Setting DbType does nothing in this stub; the public class maps the given DbType to an
        ''' OleDbType, so setting DbType.Int32 there makes OleDbType Integer.
        ''' </summary>
        Public Overrides Property DbType() As DbType
            Get
                Select Case eOleDbType
                    Case OleDbType.Integer : Return DbType.Int32
                    Case OleDbType.Double : Return DbType.Double
                    Case OleDbType.Boolean : Return DbType.Boolean
                    Case OleDbType.VarChar : Return DbType.AnsiString
                End Select
                Return DbType.String
            End Get
            Set(ByVal value As DbType)
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            eOleDbType = OleDbType.VarWChar
        End Sub

        Public Overrides Property Direction() As ParameterDirection
            Get
                Return eDirection
            End Get
            Set(ByVal value As ParameterDirection)
                eDirection = value
            End Set
        End Property

        Public Overrides Property IsNullable() As Boolean
            Get
                Return bIsNullable
            End Get
            Set(ByVal value As Boolean)
                bIsNullable = value
            End Set
        End Property

        Public Overrides Property ParameterName() As String
            Get
                Return sName
            End Get
            Set(ByVal value As String)
                sName = If(value, String.Empty)
            End Set
        End Property

        Public Overrides Property Size() As Integer
            Get
                Return nSize
            End Get
            Set(ByVal value As Integer)
                nSize = value
            End Set
        End Property

        Public Overrides Property SourceColumn() As String
            Get
                Return sSourceColumn
            End Get
            Set(ByVal value As String)
                sSourceColumn = If(value, String.Empty)
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping() As Boolean
            Get
                Return bSourceColumnNullMapping
            End Get
            Set(ByVal value As Boolean)
                bSourceColumnNullMapping = value
            End Set
        End Property

        Public Overrides Property SourceVersion() As DataRowVersion
            Get
                Return eSourceVersion
            End Get
            Set(ByVal value As DataRowVersion)
                eSourceVersion = value
            End Set
        End Property

        Public Overrides Property Value() As Object
            Get
                Return oValue
            End Get
            Set(ByVal value As Object)
                oValue = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The parameters of a command, in the order of the statement's ? markers.
    ''' </summary>
    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly lstParameters As New List(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim prm As New OleDbParameter(parameterName, value)
            lstParameters.Add(prm)
            Return prm
        End Function

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return lstParameters(index)
            End Get
            Set(ByVal value As OleDbParameter)
                lstParameters(index) = value
            End Set
        End Property

        Public Overrides ReadOnly Property Count() As Integer
            Get
                Return lstParameters.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot() As Object
            Get
                Return DirectCast(lstParameters, ICollection).SyncRoot
            End Get
        End Property

        Public Overrides Function Add(ByVal value As Object) As Integer
            ' This stub accepts Nothing, and a parameter already held by another collection; the
            ' public class throws ArgumentNullException for the first and ArgumentException for
            ' the second.
            lstParameters.Add(DirectCast(value, OleDbParameter))
            Return lstParameters.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each prm As OleDbParameter In values
                lstParameters.Add(prm)
            Next
        End Sub

        Public Overrides Sub Clear()
            lstParameters.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            DirectCast(lstParameters, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return lstParameters.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return lstParameters(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            ' A name that is not present makes IndexOf return -1, and the List indexer then throws
            ' ArgumentOutOfRangeException, as RemoveAt and SetParameter by name also do; the
            ' public class throws IndexOutOfRangeException.
            Return lstParameters(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return lstParameters.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return lstParameters.FindIndex(Function(prm) String.Equals(prm.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            lstParameters.Insert(index, DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            lstParameters.Remove(DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            lstParameters.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            lstParameters.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            lstParameters(index) = DirectCast(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            lstParameters(IndexOf(parameterName)) = DirectCast(value, OleDbParameter)
        End Sub
    End Class

End Namespace
