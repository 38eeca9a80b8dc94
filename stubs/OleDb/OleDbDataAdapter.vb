' Stands in for OleDbDataAdapter of System.Data.OleDb; it is not it.
' Fill and Update are DbDataAdapter's own: Update sends each changed row through the Insert, Update
' or Delete command, filling the parameters from SourceColumn and SourceVersion.
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' The public class also has constructors taking a select text with a connection or a
    ''' connection string, and raises RowUpdating and RowUpdated during Update; this stub has
    ''' neither.
    ''' </summary>
    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter
        Implements IDbDataAdapter

        Private cmdSelect As OleDbCommand
        Private cmdInsert As OleDbCommand
        Private cmdUpdate As OleDbCommand
        Private cmdDelete As OleDbCommand

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            MyBase.New()
            cmdSelect = selectCommand
        End Sub

        Public Shadows Property SelectCommand() As OleDbCommand
            Get
                Return cmdSelect
            End Get
            Set(ByVal value As OleDbCommand)
                cmdSelect = value
            End Set
        End Property

        Public Shadows Property InsertCommand() As OleDbCommand
            Get
                Return cmdInsert
            End Get
            Set(ByVal value As OleDbCommand)
                cmdInsert = value
            End Set
        End Property

        Public Shadows Property UpdateCommand() As OleDbCommand
            Get
                Return cmdUpdate
            End Get
            Set(ByVal value As OleDbCommand)
                cmdUpdate = value
            End Set
        End Property

        Public Shadows Property DeleteCommand() As OleDbCommand
            Get
                Return cmdDelete
            End Get
            Set(ByVal value As OleDbCommand)
                cmdDelete = value
            End Set
        End Property

        ' DbDataAdapter finds its commands through IDbDataAdapter.
        Private Property IDbDataAdapter_SelectCommand() As IDbCommand Implements IDbDataAdapter.SelectCommand
            Get
                Return cmdSelect
            End Get
            Set(ByVal value As IDbCommand)
                cmdSelect = DirectCast(value, OleDbCommand)
            End Set
        End Property

        Private Property IDbDataAdapter_InsertCommand() As IDbCommand Implements IDbDataAdapter.InsertCommand
            Get
                Return cmdInsert
            End Get
            Set(ByVal value As IDbCommand)
                cmdInsert = DirectCast(value, OleDbCommand)
            End Set
        End Property

        Private Property IDbDataAdapter_UpdateCommand() As IDbCommand Implements IDbDataAdapter.UpdateCommand
            Get
                Return cmdUpdate
            End Get
            Set(ByVal value As IDbCommand)
                cmdUpdate = DirectCast(value, OleDbCommand)
            End Set
        End Property

        Private Property IDbDataAdapter_DeleteCommand() As IDbCommand Implements IDbDataAdapter.DeleteCommand
            Get
                Return cmdDelete
            End Get
            Set(ByVal value As IDbCommand)
                cmdDelete = DirectCast(value, OleDbCommand)
            End Set
        End Property
    End Class

End Namespace
