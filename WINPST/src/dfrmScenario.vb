' A dialog for entering, browsing and deleting named saved jobs, bound to the JobSafe table of a
' typed dataset that an adapter fills from the Jet database at sgblMainDBPath. GetInstance hands
' out one live form and replaces it once disposed. On load the dataset is filled and a blank row
' is appended for entry. Update writes pending changes through the adapter, then has frmQUE record
' the job's chems and soils and rebuild its saved job tab. Delete removes the named job from three
' tables inside one transaction and reloads.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Public Class dfrmScenario
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds the form GetInstance returns; a disposed form cannot be shown again, so a disposed one
    ''' is replaced rather than reused.
    ''' </summary>
    Private Shared m_SavedJob As dfrmScenario
    Public Shared Function GetInstance() As dfrmScenario
        If m_SavedJob Is Nothing Then
            m_SavedJob = New dfrmScenario
        ElseIf m_SavedJob.IsDisposed() Then
            m_SavedJob = New dfrmScenario
        End If
        GetInstance = m_SavedJob
    End Function


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Discards uncommitted edits to the current row, such as the blank row appended on load,
        ' before the form is disposed.
        Me.BindingContext(Me.objdsSavedJob, "JobSafe").CancelCurrentEdit()
        objdsSavedJob_PositionChanged()
        Dispose()

    End Sub

    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click
        ' Rows.Count - 1 is the last zero-based index: with 5 rows the position becomes 4 and the
        ' label reads "5 of  5".
        Me.BindingContext(Me.objdsSavedJob, "JobSafe").Position = objdsSavedJob.Tables("JobSafe").Rows.Count - 1
        objdsSavedJob_PositionChanged()
    End Sub

    Private Sub btnNavPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavPrev.Click
        ' The binding manager keeps Position inside its list, so pressing this on the first row
        ' leaves it there.
        Me.BindingContext(Me.objdsSavedJob, "JobSafe").Position -= 1
        objdsSavedJob_PositionChanged()
    End Sub

    Private Sub btnNavNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavNext.Click
        Me.BindingContext(Me.objdsSavedJob, "JobSafe").Position += 1
        objdsSavedJob_PositionChanged()
    End Sub

    Private Sub objdsSavedJob_PositionChanged()
        ' Position is zero-based, hence the + 1: position 2 of 7 rows shows "3 of  7".
        lblNavLocation.Text = (Me.BindingContext(Me.objdsSavedJob, "JobSafe").Position + 1).ToString & _
    " of  " & _
    Me.BindingContext(Me.objdsSavedJob, "JobSafe").Count.ToString
    End Sub




    Private Sub dfrmScenario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The path is read at load time, so sgblMainDBPath must be set before the form is first
        ' shown.
        OleDbConnection1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";User ID=Admin;Data Source=" & sgblMainDBPath & ";Mode=Share Deny None;Extended Properties="""";Jet OLEDB:System database="""";Jet OLEDB:Registry Path="""";Jet OLEDB:Database Password="""";Jet OLEDB:Engine Type=4;Jet OLEDB:Database Locking Mode=0;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"
        Try
            ' A failed load is only reported; the form still opens with whatever the dataset
            ' holds.
            LoadSavedJobDataSet()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        objdsSavedJob_PositionChanged()

        Try
            ' Commit any pending edit, then append a blank row so the dialog opens on an empty
            ' record; with three stored jobs the label then reads "4 of  4".
            Me.BindingContext(Me.objdsSavedJob, "JobSafe").EndCurrentEdit()
            Me.BindingContext(Me.objdsSavedJob, "JobSafe").AddNew()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        objdsSavedJob_PositionChanged()

    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim cmdDeleteSavedJob As OleDbCommand
        Dim objConnection As OleDbTransaction
        ' With an empty list there is nothing to delete and no connection is opened.
        If Me.BindingContext(Me.objdsSavedJob, "JobSafe").Count > 0 Then
            cmdDeleteSavedJob = New OleDbCommand()

            ' Open the connection if it's closed.
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            cmdDeleteSavedJob.Connection = OleDbConnection1

            ' Set the transaction for the command.
            objConnection = OleDbConnection1.BeginTransaction()
            ' All three deletes share this transaction, so they succeed or are undone together.
            cmdDeleteSavedJob.Transaction = objConnection
            Try

                ' Execute the command.
                cmdDeleteSavedJob.Parameters.AddWithValue("JobName", Me.editScenario.Text)
                ' The one parameter is reused by all three statements because each has a single
                ' positional placeholder; the job name comes from the edit box, not the current
                ' row.
                cmdDeleteSavedJob.CommandText = "DELETE FROM JobSafe WHERE (JobName = ? )"
                cmdDeleteSavedJob.ExecuteNonQuery()
                cmdDeleteSavedJob.CommandText = "DELETE FROM JobChems WHERE (JobName = ? )"
                cmdDeleteSavedJob.ExecuteNonQuery()
                cmdDeleteSavedJob.CommandText = "DELETE FROM JobSoils WHERE (JobName = ? )"
                cmdDeleteSavedJob.ExecuteNonQuery()
                objdsSavedJob_PositionChanged()
            Catch ex As Exception
                ' Roll back the transaction. 
                Try

                    ' Undoes any deletes already run; errors from the rollback itself are ignored.
                    objConnection.Rollback()
                Catch
                End Try
                MsgBox("Sorry...that didn't go so well - I had to undo it!")
            Finally
                ' Commit the transaction.
                Try

                    ' On success this makes all three deletes permanent together before the
                    ' connection is closed.
                    objConnection.Commit()

                    OleDbConnection1.Close()
                Catch
                End Try
            End Try
            ' Reloads so the deleted job disappears from the bound table and the label count.
            LoadSavedJobDataSet()
            objdsSavedJob_PositionChanged()
        End If
    End Sub


    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click


        If Me.BindingContext(Me.objdsSavedJob, "JobSafe").Count = 0 Then
            'dummy statement to keep program from crashing
        Else
            Dim ScenarioName As String
            ScenarioName = Me.editScenario.Text
            ' A job name is required; a blank or space-only name shows a message and leaves the
            ' dialog open.
            If Trim(Me.editScenario.Text) <> "" Then ' this is the mandatory value
                objdsSavedJob_PositionChanged()
                Try
                    UpdateDataSet()
                    objdsSavedJob_PositionChanged()

                    ' The last row of the first table is taken as the job just saved, the row
                    ' AddNew appended on load.
                    Dim MySavedJobCount As Long = Me.objdsSavedJob.Tables(0).Rows.Count - 1

                    ' Save the Chems in this job to the PstSavedChems Collection
                    frmQUE.AddSavedChems(Me.objdsSavedJob.Tables(0).Rows(MySavedJobCount).Item("JobName"))

                    ' Save the Soils in this job to the PstSavedSoils Collection
                    frmQUE.AddSavedSoils(Me.objdsSavedJob.Tables(0).Rows(MySavedJobCount).Item("JobName"))
                    ' reset contents of SavedJob Tab in frmQUE
                    frmQUE.BuildSavedJobTab()
                Catch ex As Exception
                Finally
                    ' Runs whether the save succeeded or not, so the dialog always closes after a
                    ' non-empty name; closing the modal dialog gives its owner back.
                    Me.DialogResult = DialogResult.OK
                End Try
            Else
                MsgBox(" What about the Jobname? ")
            End If

        End If

    End Sub
    Private Sub btnNavFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavFirst.Click
        Me.BindingContext(Me.objdsSavedJob, "JobSafe").Position = 0
        objdsSavedJob_PositionChanged()
    End Sub


    Public Sub UpdateDataSet()
        Dim objdsSavedJobChanged As DsSavedJob
        ' Pushes the bound controls' values into the row so GetChanges sees them.
        Me.BindingContext(Me.objdsSavedJob, "JobSafe").EndCurrentEdit()

        ' GetChanges returns Nothing when no row was added, changed or deleted, which skips the
        ' database call.
        objdsSavedJobChanged = CType(Me.objdsSavedJob.GetChanges(), WINPST.DsSavedJob)

        If objdsSavedJobChanged IsNot Nothing Then
            Try
                UpdateDataSource(objdsSavedJobChanged)

                ' Merging back and accepting marks the rows Unchanged, so a later update does not
                ' send them again.
                Me.objdsSavedJob.Merge(objdsSavedJobChanged)
                Me.objdsSavedJob.AcceptChanges()
            Catch excp As Exception
                Throw excp
            End Try
        End If
    End Sub

    Public Sub UpdateDataSource(ByRef ChangedRows As System.Data.DataSet)


        Try
            If ChangedRows IsNot Nothing Then
                If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
                ' The adapter sends each changed row through its insert, update or delete command;
                ' the Finally closes the connection whether or not this succeeds.
                Me.adpSavedJob.Update(ChangedRows)
            End If
        Catch exp As Exception

            Throw exp
        Finally
            OleDbConnection1.Close()
        End Try
    End Sub

    Public Sub LoadSavedJobDataSet()
        ' Fills a separate dataset and merges it in, so objdsSavedJob stays the same object the
        ' bindings point to.
        Dim dataSet As New DsSavedJob
        Try
            FillSavedJobDataSet(dataSet)
        Catch e As Exception
            Throw e
        End Try
        Try
            ' Clearing first keeps rows deleted in the database from lingering after the merge.
            Me.objdsSavedJob.Clear()
            Me.objdsSavedJob.Merge(dataSet)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub FillSavedJobDataSet(ByVal dataSet As DsSavedJob)
        ' Don't let the dataSet notify us when it changes.
        dataSet.EnforceConstraints = False
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            ' Constraints are off only while filling; turning them back on in the Finally throws
            ' if the loaded rows break them.
            Me.adpSavedJob.Fill(dataSet)
        Catch exp As Exception
            Throw exp
        Finally
            dataSet.EnforceConstraints = True
            OleDbConnection1.Close()
        End Try
    End Sub

    Private Sub dfrmScenario_Closing(ByVal sender As Object, _
           ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Disposing on close makes GetInstance build a new form next time.
        Me.Dispose()
    End Sub

End Class
