' Displays search hits in a three-column grid of Table, Field and Value strings. InitGrid must run
' before AddRow, because it creates the DataSet and the "ResultList" table that AddRow writes
' into. The Load handler styles the grid with a table style mapped to that same table name.
' Closing only hides the form, so its rows survive for reuse.
Option Strict Off
Option Explicit On 
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms

Public Class frmSrchResults
	Private mDataSet As DataSet
	Private mDataTable As DataTable

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	
	''' <summary>
	''' Each call builds a new DataSet and table and rebinds the grid, discarding any rows added
	''' earlier.
	''' </summary>
	Public Sub InitGrid()
		mDataSet = New DataSet("frmResults")
		
		'Create a new datatable
		mDataTable = New DataTable("ResultList")
		
		mDataTable.Columns.Add("Table", Type.GetType("System.String"))
		mDataTable.Columns.Add("Field", Type.GetType("System.String"))
		mDataTable.Columns.Add("Value", Type.GetType("System.String"))
		
		mDataSet.Tables.Add(mDataTable)
		
		DataGrid1.DataSource = mDataTable
	End Sub
	
	Public Sub AddRow(ByVal pstrTableName As String, ByVal pstrField As String, ByVal pstrPKs As String, ByVal pstrValue As String)
		
		'Create a new row
		Dim myRow As DataRow = mDataTable.NewRow
		' The row is attached to the table before its values are set, so the grid sees it as soon
		' as it is filled.
		mDataSet.Tables("ResultList").Rows.Add(myRow)
		
		'Set the data values in the appropriate column
		myRow("Table") = pstrTableName
		myRow("Field") = pstrField
		' pstrValue fills the Value column; pstrPKs is not stored in any column.
		myRow("Value") = pstrValue
		
		'Commit the changes to the data set
		mDataSet.AcceptChanges()
		
	End Sub

    ''' <summary>
    ''' Hiding keeps the form and its bound data alive for the next display.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Hide()
    End Sub

    Private Sub frmSrchResults_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        formatGrid(DataGrid1)
    End Sub

    Private Sub frmSrchResults_Closing(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles MyBase.Closing

    End Sub

    ''' <summary>
    ''' Widths come from DataGrid1's width: for a width of 500, Table and Field get 50 each and
    ''' Value gets 360. This leaves 8% of the width unallocated.
    ''' </summary>
    Public Sub formatGrid(ByRef mygrid As DataGrid)

        Dim TableMyStyle As New DataGridTableStyle()
        ' The style applies only because this name equals the DataTable name "ResultList".
        TableMyStyle.MappingName = "ResultList"

        Dim mywidth2, mywidth3, mywidth4 As Long
        mywidth3 = DataGrid1.Width * 0.1
        mywidth4 = DataGrid1.Width * 0.1
        mywidth2 = DataGrid1.Width * 0.72
        AddTableStyleColumn(TableMyStyle, "Table", "Table", mywidth3, True)
        AddTableStyleColumn(TableMyStyle, "Field", "Field", mywidth4, True)
        AddTableStyleColumn(TableMyStyle, "Value", "Value", mywidth2, True)
        TableMyStyle.ForeColor = Color.Navy
        TableMyStyle.BackColor = Color.Gainsboro
        TableMyStyle.AlternatingBackColor = Color.WhiteSmoke
        ' Clearing first leaves exactly one style in the grid when formatGrid runs again.
        mygrid.TableStyles.Clear()
        mygrid.TableStyles.Add(TableMyStyle)
    End Sub
End Class
