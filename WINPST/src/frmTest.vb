' Lets the user pick a soil database file, lists its survey areas, and loads data for the chosen
' areas into a grid. Browsing stores the path in sgblSSURGODBPath and fills lstAvailable through
' WinPstSoil.getSurveyAreas. GO then reads the selected rows, passes their codes with an empty
' dsSoils set to WinPst_Create_Data, and shows the first resulting table. sgblSSURGODBPath is the
' shared state, so GO needs the path set beforehand.
Option Strict Off
Option Explicit On 
Imports System.Data

Public Class frmTest
	
	Public sgblSSURGODBPath As String

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

    Private Sub frmTest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub btnBrowseSoilMDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseSoilMDB.Click
        DataBaseFileDialog.FileName = txtssurgopath.Text
        DataBaseFileDialog.Title = " Specify Soil Database Path and File:"
        If DataBaseFileDialog.ShowDialog() = DialogResult.OK Then
            ' Directly get the string
            txtssurgopath.Text = DataBaseFileDialog.FileName
            sgblSSURGODBPath = DataBaseFileDialog.FileName
        End If
        ' Runs even when the dialog is cancelled, reloading the list from the current path.
        getSoilSurveyAreas()
    End Sub

    Private Sub getSoilSurveyAreas()
        ' Get the survey areas and list in the selectionform listbox
        Dim mydt As New DataTable("SoilTable")
        Dim mySelected As New DataTable("Selected")

        ' Unbinding first lets Items.Clear run on a list that was bound earlier.
        lstAvailable.DataSource = Nothing
        lstAvailable.Items.Clear()

        Dim mySoilData As New WinPstSoil
        mySoilData.DBPath = sgblSSURGODBPath
        mydt = mySoilData.getSurveyAreas()
        ' After this message the code goes on; reading Columns on Nothing then fails inside the
        ' Try, which swallows the error and leaves the list empty.
        If mydt Is Nothing Then
            MsgBox("OUCH!Can't find " & sgblSSURGODBPath & "! Change the settings and then restart the program.")
        End If
        Try
            lstAvailable.DataSource = mydt
            lstAvailable.DisplayMember = mydt.Columns("SSANAME").ToString
        Catch ex As Exception

        End Try
    End Sub 'getSoilSurveyAreas

    Private Sub btnGO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGO.Click
        Dim dsSoil As New dsSoils
        Dim mySoilData As New WinPstSoil
        Dim myRow As System.Data.DataRowView
        Dim myList() As String
        ' myList starts with one empty slot and grows by one after each write. With two selections
        ' it ends with three slots, indices 0 and 1 filled and 2 empty.
        ReDim Preserve myList(0)

        'copy the id's of the selected items into an array to use as a Where 
        'clause in the sql statement
        Dim xName As String

        For Each myRow In lstAvailable.SelectedItems
            xName = myRow.Row(0)
            ' Takes the last five characters of the first column. A value shorter than five
            ' characters makes Substring throw.
            myList.SetValue(xName.Substring((xName.Length - 5), 5), myList.GetUpperBound(0))
            ReDim Preserve myList(myList.GetLength(0))
        Next
        ' Drops the trailing empty slot. With no selection the upper bound is 0, so one empty
        ' element is passed on.
        If myList.GetUpperBound(0) > 0 Then ReDim Preserve myList(myList.GetUpperBound(0) - 1)

        Dim SoilMessage As String
        mySoilData.DBPath = sgblSSURGODBPath
        SoilMessage = mySoilData.WinPst_Create_Data(CType(dsSoil, DataSet), myList)


        ' Only the first table of the filled dataset is shown.
        DataGrid1.DataSource = dsSoil.Tables(0)

    End Sub

End Class
