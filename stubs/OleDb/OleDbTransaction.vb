' Stands in for OleDbTransaction, OleDbException and OleDbSchemaGuid of System.Data.OleDb; it is
' not them.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' A SQLite transaction on the connection. Once committed or rolled back it can't be used again.
    ''' </summary>
    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly cnnOleDb As OleDbConnection
        Private trnSqlite As SqliteTransaction

        Friend Sub New(ByVal connection As OleDbConnection, ByVal transaction As SqliteTransaction)
            MyBase.New()
            cnnOleDb = connection
            trnSqlite = transaction
        End Sub

        Friend ReadOnly Property Sqlite() As SqliteTransaction
            Get
                Return trnSqlite
            End Get
        End Property

        Public Shadows ReadOnly Property Connection() As OleDbConnection
            Get
                Return cnnOleDb
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection() As DbConnection
            Get
                Return cnnOleDb
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel() As IsolationLevel
            Get
                ' Always ReadCommitted in this stub; the public class reports the isolation level
                ' the transaction was begun with.
                Return IsolationLevel.ReadCommitted
            End Get
        End Property

        Public Overrides Sub Commit()
            Take().Commit()
        End Sub

        Public Overrides Sub Rollback()
            Take().Rollback()
        End Sub

        Private Function Take() As SqliteTransaction
            If trnSqlite Is Nothing Then
                Throw New InvalidOperationException("This OleDbTransaction has completed; it is no longer usable.")
            End If
            Dim trn As SqliteTransaction = trnSqlite
            trnSqlite = Nothing
            Return trn
        End Function
    End Class

    ''' <summary>
    ''' What a statement or an opening that fails raises.
    ''' </summary>
    Public NotInheritable Class OleDbException
        Inherits DbException

        Friend Sub New(ByVal message As String, ByVal innerException As Exception)
            MyBase.New(message, innerException)
        End Sub
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As Guid = New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

End Namespace
