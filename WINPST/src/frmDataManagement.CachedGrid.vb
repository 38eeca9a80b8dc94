' Backs the form's cached soil-survey-area grid: it forwards grid cell events to modCachedGrid,
' checks or unchecks every visible row, and keeps the header check box state,
' bColHeaderCheckValue, in step with the rows. It also deletes the checked areas and then rebuilds
' the grid from loadCachedInfo. Two check boxes switch the main and SSURGO database paths between
' their defaults and the loaded values. All of this works on dsCachedData.Tables(0) and its
' DefaultView filter.
Imports System.Data.OleDb
Imports System.Math



Imports System.Security

Imports Syncfusion.Windows.Forms.Tools

Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Grid

Partial Public Class frmDataManagement
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hands the form's header check state to the shared module so it can draw the column-header
    ''' check box.
    ''' </summary>
    Private Sub grdSelect_QueryCellInfo(ByVal sender As Object, ByVal e As GridQueryCellInfoEventArgs)
        modCachedGrid.grdSelect_QueryCellInfo(grdSelect, e, bColHeaderCheckValue)
    End Sub

    ''' <summary>
    ''' Passes the header check state along so the module can handle an edit to the header cell.
    ''' </summary>
    Private Sub grdSelect_SaveCellInfo(ByVal sender As Object, ByVal e As GridSaveCellInfoEventArgs)
        modCachedGrid.grdSelect_SaveCellInfo(grdSelect, e, bColHeaderCheckValue)
    End Sub

    Private Sub grdSelect_CurrentCellKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdSelect.CurrentCellKeyPress
        modCachedGrid.grdSelect_CurrentCellKeyPress(grdSelect, e)
    End Sub

    ''' <summary>
    ''' Changes only rows that pass the current view filter. It writes a row only when its value
    ''' differs, and AcceptChanges before and after leaves no pending row states.
    ''' </summary>
    Private Sub CheckAll(ByVal booCheckValue As Boolean)

        Dim iRowCounter As Integer
        Try

            ' Binding is suspended so the grid is not redrawn on every row change during the loop.
            Me.grdSelect.Binder.SuspendBinding()

            If Not dsCachedData.Tables(0) Is Nothing Then
                dsCachedData.Tables(0).AcceptChanges()
                For iRowCounter = 0 To dsCachedData.Tables(0).DefaultView.Count - 1
                    If booCheckValue = True Then
                        If Not CBool(dsCachedData.Tables(0).DefaultView(iRowCounter)("Selected")) Then
                            dsCachedData.Tables(0).DefaultView(iRowCounter)("Selected") = booCheckValue
                        End If
                    Else
                        If CBool(dsCachedData.Tables(0).DefaultView(iRowCounter)("Selected")) Then
                            dsCachedData.Tables(0).DefaultView(iRowCounter)("Selected") = booCheckValue
                        End If
                    End If
                Next iRowCounter

                dsCachedData.Tables(0).AcceptChanges()
            End If
            Me.grdSelect.Binder.ResumeBinding()
            Me.grdSelect.Refresh()

        Catch ex As Exception

            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+CheckAll")
        End Try
    End Sub 'CheckAll

    ''' <summary>
    ''' Sets the header check to True only when at least one row is visible and every visible row is
    ''' selected. No visible rows gives 0 = 0, which the nonzero test turns into False.
    ''' </summary>
    Private Sub SetCheckAllCheckBox()

        Dim iTotalSelectable As Integer
        Dim iTotalSelected As Integer
        Dim sTempString As String

        iTotalSelectable = 0
        iTotalSelected = 0
        sTempString = ""

        Try

            With dsCachedData.Tables(0)
                ' Visible rows and selected visible rows are both counted under the view's filter.
                iTotalSelectable = WinPstCommon.SafeIntegerValue(.Compute("Count(Selected)", .DefaultView.RowFilter))
                ' With the filter State='IA', the second count uses "(State='IA') AND
                ' Selected=true". The parentheses keep an OR inside the filter from escaping the
                ' AND.
                If .DefaultView.RowFilter <> "" Then sTempString = "(" & .DefaultView.RowFilter & ") AND "
                iTotalSelected = WinPstCommon.SafeIntegerValue(.Compute("Count(Selected)", sTempString & " Selected=true "))
            End With

            If (iTotalSelectable = iTotalSelected) AndAlso (iTotalSelected <> 0) Then
                bColHeaderCheckValue = True
            Else
                bColHeaderCheckValue = False
            End If

        Catch ex As Exception

            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+SetCheckAllCheckBox")
        End Try
    End Sub ' SetCheckAllCheckBox

    Private Sub btnDeleteCache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteCache.Click


        Dim iDeleteCnt As Integer
        Dim dlgRES As DialogResult
        Dim dr As DataRow
        Dim cmdDeleteNonSpatialSSA As New OleDbCommand

        Dim sfilterString As String = ""

        Dim iRows As Integer
        Dim sMetadataSQL As String
        Dim sSSAName As String
        Dim sOldSSAName As String
        Dim sStateCode As String
        Dim sDatabaseMain As String

        Try

            ' sfilterString is empty, so this counts selected rows in the whole table, including
            ' rows the view filter hides. The loop below deletes that same set.
            iDeleteCnt = WinPstCommon.SafeIntegerValue(Me.dsCachedData.Tables(0).Compute("Count(Selected)", sfilterString & " Selected=true "))

            dlgRES = MDMsgBox("Continue to delete the " & iDeleteCnt & " selected Soil Survey Areas?", "Delete Cached Soil Survey Areas", MDMsgBoxStyleEnum.MsgYesNo, "", "", False)
            ' Any answer except Yes leaves the cache untouched.
            If dlgRES <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If

            If Not (Me.dsCachedData Is Nothing) Then
                For Each dr In dsCachedData.Tables(0).Rows
                    ' Rows are read from Table.Rows rather than the view, so filtered-out
                    ' selections are deleted as well.
                    If dr("Selected") <> 0 Then

                        sOldSSAName = SafeNullString(dr("Area"))
                        ' Only five-character area codes are deleted. For "IA001", the state code
                        ' is "IA" and the survey area name is "001". Other lengths are skipped
                        ' silently.
                        If sOldSSAName.Length = 5 Then
                            sSSAName = sOldSSAName.Substring(2)
                            sStateCode = sOldSSAName.Substring(0, 2)
                            sDatabaseMain = Me.sLoadMainDBPath

                            sMetadataSQL = DeleteCachedSSURGOInfo(sDatabaseMain, sStateCode, sSSAName)
                        End If
                    End If
                Next
            End If

            ' The table is reloaded from the database so the grid shows only areas that remain
            ' after the deletes.
            iRows = Me.loadCachedInfo(Me.sLoadMainDBPath)

            With Me.grdSelect
                .BeginUpdate()
                .DataBindings.Clear()
                .DataSource = dsCachedData.Tables(0)
                .EndUpdate()
                .Refresh()
            End With

            ' With nothing left selected, the button returns to its idle label (Alt+D mnemonic)
            ' and is disabled.
            btnDeleteCache.Width = 112
            btnDeleteCache.Enabled = False
            btnDeleteCache.Text = "&Delete Cached"

            sLoadsgblstssaid = ""
            showSoilsInListView()

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnDeleteCache_Click")
        End Try

    End Sub  'btnDeleteCache_Click

    ''' <summary>
    ''' Checking loads the default main database and unchecking reloads sLoadMainDBPath. Either load
    ''' is skipped when the combo already shows that path.
    ''' </summary>
    Private Sub cbxDBMainDatabaseDefault_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxDBMainDatabaseDefault.CheckedChanged
        Try

            If cbxDBMainDatabaseDefault.Checked Then
                If Me.cboDBMain.Text <> sDatabaseMain Then
                    loadMainInfo(sDatabaseMain, False)
                    btnChangeMainMDB.Enabled = True
                End If

            Else

                If cboDBMain.Text <> sLoadMainDBPath.ToString Then
                    loadMainInfo(sLoadMainDBPath.ToString, False)
                    btnChangeMainMDB.Enabled = True
                End If
            End If

            ' The box is synced to whether the combo now shows the default. Setting Checked raises
            ' this event again only if the value changes, and the re-entry then finds nothing left
            ' to load.
            If Me.cboDBMain.Text = sDatabaseMain Then
                Me.cbxDBMainDatabaseDefault.Checked = True
            Else
                Me.cbxDBMainDatabaseDefault.Checked = False
            End If


        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cbxDBMainDatabaseDefault_CheckedChanged")
        End Try
    End Sub  'cbxDBMainDatabaseDefault_CheckedChanged
    ''' <summary>
    ''' Unchecking has no branch of its own. If the combo still shows the default SSURGO path, the
    ''' sync below checks the box again.
    ''' </summary>
    Private Sub cbxDBSSURGODatabaseDefault_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxDBSSURGODatabaseDefault.CheckedChanged
        Try

            If cbxDBSSURGODatabaseDefault.Checked Then

                If Me.cboSSURGOCached.Text <> sDatabaseSSURGO Then
                    sLoadSSURGODBPath = sDatabaseSSURGO
                    cboSSURGOCached.Text = sLoadSSURGODBPath.ToString
                    Me.txtssurgopath.Text = sLoadSSURGODBPath.ToString
                    ' Clearing the saved selection makes showSoilsInListView list areas from the
                    ' newly chosen database.
                    sLoadsgblstssaid = ""
                    showSoilsInListView()                   'need to reload choices
                    btnClose.Enabled = True

                End If
            End If

            If Me.cboSSURGOCached.Text = sDatabaseSSURGO Then
                Me.cbxDBSSURGODatabaseDefault.Checked = True
            Else
                Me.cbxDBSSURGODatabaseDefault.Checked = False
            End If

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cbxDBSSURGODatabaseDefault_CheckedChanged")
        End Try
    End Sub 'cbxDBSSURGODatabaseDefault_CheckedChanged

End Class
