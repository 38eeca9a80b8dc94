' Filters and row-locating for the form's saved-job, active-ingredient, product and soil grids,
' driven by change events on the search text boxes and the field combo boxes. A search either
' narrows a grid by writing its DataView RowFilter or, in begins-with name mode, keeps the rows
' and jumps to the first match with LocateText. Each grid's RowFilter is a form-level base filter
' (AIFilter, ProductFilter, or SoilFilter plus SoilPCTFilter) with a search clause appended, kept
' in AISearch, ProductSearch or SoilSearch. A search clause gets a leading " AND " only when the
' base part is non-empty, so both parts must be rebuilt together. Most errors are caught and
' written to the error log instead of being raised.
Imports System.Data.OleDb

Imports System.Math
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Imports System.Reflection
Imports Syncfusion.XlsIO
Imports System.Security

Partial Public Class frmQUE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects the first visible saved-job row and resets iScenarioRow to 0 before syncing the
    ''' scenario grids. When the grid has no visible rows, nothing changes.
    ''' </summary>
    Private Sub resetSavedJobSelection()
        Try
            If grdSavedJobs.VisibleRowCount >= 1 Then
                grdSavedJobs.Select(0)
                iScenarioRow = 0
                Call SyncronizeScenarioGrids()
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+resetSavedJobSelection")
        End Try
    End Sub
    ''' <summary>
    ''' Runs sSelect on OleDbConnection1 and adds the first column of each returned row to combbo.
    ''' Existing items are not cleared, so a second call on the same combo adds the values again.
    ''' </summary>
    Private Sub BuildCombo(ByVal sSelect As String, ByRef combbo As ComboBox)
        Dim myCommand As New OleDbCommand()
        Dim myDA As New OleDbDataAdapter()
        Try
            myCommand = New OleDbCommand(sSelect, OleDbConnection1)
            myDA = New OleDbDataAdapter(myCommand)
            Dim mydataset As New DataSet
            ' "JobSafe" only names the DataSet table; the loop below reads Tables(0) either way.
            myDA.Fill(mydataset, "JobSafe")
            Dim myDataRow As DataRow
            For Each myDataRow In mydataset.Tables(0).Rows
                ' Only column 0 of each row is used, and any further columns are ignored.
                combbo.Items.Add(myDataRow(0))
            Next
            myDA.Dispose()
            myCommand.Dispose()
            myDA.Dispose()
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+BuildCombo")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the saved-job filter from all three combos, so the order in which they change makes
    ''' no difference. "all" or empty text means no clause for that combo. Single quotes are doubled
    ''' so that a value containing one stays a valid string literal in the RowFilter expression.
    ''' </summary>
    Private Sub SetSavedJobFilter()
        Dim dv As DataView
        Try
            SavedJobCategoryFilter = IIf(cboJobCategory.Text = "all" Or cboJobCategory.Text = "", "", " [Category 1] = '" & cboJobCategory.Text.Replace("'", "''") & "'")
            SavedJobGroupFilter = IIf(cboJobGroup.Text = "all" Or cboJobGroup.Text = "", "", " [Category 2] = '" & cboJobGroup.Text.Replace("'", "''") & "'")
            SavedJobTypeFilter = IIf(cboJobType.Text = "all" Or cboJobType.Text = "", "", " [Category 3] = '" & cboJobType.Text.Replace("'", "''") & "'")
            ' The category clause replaces the whole RowFilter, and the group and type clauses are
            ' appended after it. dv refers to the same DataView as dvSavedJobs, so appending to
            ' dv.RowFilter changes dvSavedJobs. Example: category "A", group "all", type "C" gives
            ' " [Category 1] = 'A' AND  [Category 3] = 'C'".
            dvSavedJobs.RowFilter = SavedJobCategoryFilter
            If Not SavedJobGroupFilter = "" Then
                dv = dvSavedJobs
                dv.RowFilter += IIf(dvSavedJobs.RowFilter = "", SavedJobGroupFilter, " AND " & SavedJobGroupFilter)
            End If
            If Not SavedJobTypeFilter = "" Then
                dv = dvSavedJobs
                dv.RowFilter += IIf(dvSavedJobs.RowFilter = "", SavedJobTypeFilter, " AND " & SavedJobTypeFilter)
            End If
            grdSavedJobs.FollowView()
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+SetSavedJobFilter")
        End Try
    End Sub
    ''' <summary>
    ''' Each of the three category handlers only calls SetSavedJobFilter, which reads every combo
    ''' again.
    ''' </summary>
    Private Sub cboJobType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboJobType.SelectedIndexChanged
        Try
            SetSavedJobFilter()
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+cboJobType_SelectedIndexChanged")
        End Try
    End Sub
    Private Sub cboJobCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboJobCategory.SelectedIndexChanged
        Try
            SetSavedJobFilter()
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+cboJobCategory_SelectedIndexChanged")
        End Try
    End Sub
    Private Sub cboJobGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboJobGroup.SelectedIndexChanged
        Try
            SetSavedJobFilter()
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+cboJobGroup_SelectedIndexChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Builds AISearch from the typed text for the field chosen in cboFindAI and applies AIFilter
    ''' plus AISearch to grdAIs. When chkSearchAltNames is on, rows in dtAIAltName whose PC_NAME
    ''' contains the text add OR clauses for their PC_CODE values. With more than 500 such rows, no
    ''' search filter is applied and a message is shown.
    ''' </summary>
    Private Sub FilterAIsGrid()
        Dim strChildSQL As String
        Dim strSQL As String = String.Empty
        lblFilterMsg.Text = ""
        Try

            putLogFunctions.WriteToLogFile("D> frmQUE FilterAIsGrid txtAIsContains: " & txtAIsContains.Text & "; cboFindAI: " & cboFindAI.Text, 2)
            putLogFunctions.WriteToLogFile("D> frmQUE FilterAIsGrid chkSearchAltNames: " & chkSearchAltNames.Checked.ToString, 2)

            ' Empty text leaves the grid untouched here. txtAIsContains_TextChanged handles the
            ' empty case by restoring AIFilter.
            If Not txtAIsContains.Text = String.Empty Then
                ' These controls are re-enabled in the Finally block, so they come back even when
                ' building the filter fails.
                chkSearchAltNames.Enabled = False
                rdoAIBeginsWith.Enabled = False
                rdoAIContains.Enabled = False
                Dim bToManyRecs As Boolean = False
                Dim dr As DataRow
                Try
                    ' "Name" always uses a contains pattern, and "PCCode" honours the begins-with
                    ' option. Any other field leaves strSQL empty.
                    Select Case cboFindAI.Text
                        Case "Name"
                            ' Example: text "abc" with "Name" gives "Name LIKE '%abc%'".
                            strSQL = cboFindAI.Text & " LIKE '%" & CleanSearchString(txtAIsContains.Text) & "%'"
                        Case "PCCode"
                            If rdoAIBeginsWith.Checked Then
                                strSQL = cboFindAI.Text & " LIKE '" & CleanSearchString(txtAIsContains.Text) & "%'"
                            Else
                                strSQL = cboFindAI.Text & " LIKE '%" & CleanSearchString(txtAIsContains.Text) & "%'"
                            End If
                    End Select
                    ' The AND is added only when both parts are non-empty, because AIFilter and
                    ' AISearch are joined directly. Its parenthesis is closed after the alternate
                    ' names.
                    If ((Not Trim(strSQL) = "") And (Not AIFilter = "")) Then
                        ' The opening parenthesis groups the typed clause with the alternate-name
                        ' ORs, so AIFilter still restricts every match. It is closed further down.
                        strSQL = " AND (" & strSQL
                    End If
                    putLogFunctions.WriteToLogFile("D> frmQUE FilterAIsGrid strSQL: " & strSQL.ToString, 2)

                    If chkSearchAltNames.Checked Then
                        strChildSQL = " PC_NAME LIKE '%" & CleanSearchString(txtAIsContains.Text) & "%'"
                        Dim foundRows() As DataRow
                        foundRows = dtAIAltName.Select(strChildSQL)
                        Dim cntr As Integer = foundRows.GetLength(0)
                        putLogFunctions.WriteToLogFile("D> frmQUE FilterAIsGrid strChildSQL: " & strChildSQL.ToString & "; count: " & cntr.ToString, 2)
                        ' Up to 500 matching alternate-name rows are accepted; 501 or more sets
                        ' bToManyRecs.
                        If cntr < 501 Then
                            bToManyRecs = False
                            Dim sSavedPC_Code As String = ""
                            For Each dr In foundRows
                                ' sSavedPC_Code holds only the previous row's code, so duplicates
                                ' are skipped only when they are adjacent. Example: codes X, X, Y,
                                ' X give OR clauses for X, Y and X.
                                If Not (dr.Item("PC_CODE").ToString = sSavedPC_Code) Then
                                    ' Each match is appended with OR, inside the parenthesis when
                                    ' AIFilter is set, so it widens the typed match only.
                                    strSQL = strSQL & " or " & "PCCODE = '" & dr.Item("PC_CODE").ToString & "'"
                                    sSavedPC_Code = dr.Item("PC_CODE").ToString
                                End If
                            Next
                        Else
                            bToManyRecs = True
                        End If
                    End If
                    ' Closes the parenthesis opened above. Example: AIFilter set, text "abc", one
                    ' alternate code 7 gives " AND (Name LIKE '%abc%' or PCCODE = '7')".
                    If strSQL.StartsWith(" AND (") Then strSQL = strSQL & ")"
                    putLogFunctions.WriteToLogFile("D> frmQUE FilterAIsGrid bToManyRecs: " & bToManyRecs.ToString & "; strSQL: " & strSQL.ToString, 2)
                    If Not bToManyRecs Then
                        AISearch = strSQL
                        ' The final filter is AIFilter followed directly by AISearch, which is why
                        ' AISearch carries its own leading " AND ".
                        grdAIs.DataSource.RowFilter = AIFilter & AISearch
                        grdAIs.FollowView()
                        grdAIs.ScrollToRow(0)
                    Else
                        ' In the too-many case the RowFilter is cleared entirely, which also
                        ' removes AIFilter. AISearch keeps its earlier value.
                        grdAIs.DataSource.RowFilter = String.Empty
                        grdAIs.FollowView()
                        lblFilterMsg.Text = "No filter applied, need more text!"
                    End If
                Catch ex As Exception
                    putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+FilterAIsGrid")
                Finally
                    chkSearchAltNames.Enabled = True
                    rdoAIBeginsWith.Enabled = True
                    rdoAIContains.Enabled = True
                    strSQL = String.Empty
                End Try
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+FilterAIsGrid")
        End Try
    End Sub
    ''' <summary>
    ''' Maps the displayed choice to a column: "Name" gives Prod_name, "EPA Reg No" gives Label, and
    ''' any other value is used as the column name. Only the first two produce a search clause. For
    ''' any other choice ProductSearch becomes empty and the grid shows ProductFilter alone.
    ''' </summary>
    Private Sub FilterProductsGrid()
        Dim strSearchFld As String
        Dim strSQL As String = String.Empty
        Try
            Select Case cboFindProducts.Text
                Case "Name"
                    strSearchFld = "Prod_name"
                Case "EPA Reg No"
                    strSearchFld = "Label"
                Case Else
                    strSearchFld = cboFindProducts.Text
            End Select
            Select Case cboFindProducts.Text
                Case "Name"
                    strSQL = strSearchFld & " LIKE '%" & CleanSearchString(txtProductsContains.Text) & "%'"
                Case "EPA Reg No"
                    If rdoProductBeginsWith.Checked Then
                        strSQL = strSearchFld & " LIKE '" & CleanSearchString(txtProductsContains.Text) & "%'"
                    Else
                        strSQL = strSearchFld & " LIKE '%" & CleanSearchString(txtProductsContains.Text) & "%'"
                    End If
            End Select
            ' Example: ProductFilter set and "Name" with "xyz" gives ProductSearch " AND Prod_name
            ' LIKE '%xyz%'".
            If ((Not Trim(strSQL) = "") And (Not ProductFilter = "")) Then
                strSQL = " AND " & strSQL
            End If
            ProductSearch = strSQL
            'set the filter for the product grid 
            grdProducts.DataSource.RowFilter = ProductFilter & ProductSearch
            grdProducts.FollowView()
            grdProducts.ScrollToRow(0)
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+FilterProductsGrid")
            ' Besides the log entry, the error message and stack trace are shown to the user.
            WinPstCommon.MDMsgBox(ex.Message.ToString & ex.StackTrace.ToString, "FilterProductsGrid Failed", MDMsgBoxStyleEnum.Msg, "", "", False)
        End Try
    End Sub

    Private Sub FilterSoilsGrid()
        Dim strSQL As String = String.Empty
        ' The percent clause is built before the Try block, so an error there is not caught in
        ' this method.
        Dim CleanedContainsTxt As String = CleanSearchString(txtSoilsContains.Text)

        ' The percent clause goes straight after SoilFilter, so it starts with " AND " when
        ' SoilFilter is set. Example: sPCTCOMPSearch "20" gives " AND PCT_COMP > 20".
        If Not sPCTCOMPSearch = String.Empty Then
            ' Example: sPCTCOMPSearch "20" with SoilFilter empty gives "PCT_COMP > 20" with no
            ' leading AND.
            SoilPCTFilter = If(SoilFilter = "", "", " AND ") & "PCT_COMP > " & sPCTCOMPSearch
        Else
            SoilPCTFilter = ""
        End If
        Try
            Select Case cboFindSoils.Text
                Case "COMP_NAME"
                    ' strSQL is still empty here, so this concatenation is the same as a plain
                    ' assignment.
                    strSQL = strSQL & cboFindSoils.Text & " LIKE '%" & CleanedContainsTxt & "%'"
                Case "MUSYM"
                    If rdoSoilBeginsWith.Checked Then
                        strSQL = cboFindSoils.Text & " LIKE '" & CleanedContainsTxt & "%'"
                    Else
                        strSQL = cboFindSoils.Text & " LIKE '%" & CleanedContainsTxt & "%'"
                    End If
            End Select
            ' The AND prefix depends on SoilFilter and the percent clause, because the final filter
            ' is built as SoilFilter, then the percent clause, then this search clause.
            If ((Not Trim(strSQL) = "") And (Not SoilFilter & SoilPCTFilter = "")) Then
                strSQL = " AND " & strSQL
            End If
            SoilSearch = strSQL
            grdQUESoil.DataSource.RowFilter = SoilFilter & SoilPCTFilter & SoilSearch
            grdQUESoil.FollowView()
            grdQUESoil.ScrollToRow(0)
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+FilterSoilsGrid")
        End Try
    End Sub
    ''' <summary>
    ''' Jumps to the first row whose column, resolved from the chosen field name by GridColIndex,
    ''' matches the typed text. The filter is not changed. A result of -1 means no match, and the
    ''' current row stays where it is.
    ''' </summary>
    Private Sub LocateSoilsRow()
        Try
            Dim UIrow As Integer
            UIrow = grdQUESoil.LocateText(txtSoilsContains.Text, modScreenFunctions.GridColIndex(cboFindSoils.Text, grdQUESoil))
            If Not UIrow = -1 Then
                grdQUESoil.CurrentRowIndex = UIrow
                grdQUESoil.ScrollToRow(UIrow)
                txtSoilsContains.Focus()
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+LocateSoilsRow")
        End Try
    End Sub
    Private Sub LocateProductsRow()
        Dim strSearchFld As String
        Try
            ' This mapping must match the one in FilterProductsGrid so that locating and filtering
            ' use the same column.
            Select Case cboFindProducts.Text
                Case "Name"
                    strSearchFld = "Prod_name"
                Case "EPA Reg No"
                    strSearchFld = "Label"
                Case Else
                    strSearchFld = cboFindProducts.Text
            End Select
            Dim iRecno As Integer
            'In the next line the function "LocateText" of core productgrid(global PC_Code _
            'grid in general) is been invoked. This function should search amongst diagnotics product recs as _
            'well, but it doesn't. The problem is that it uses GridColIndex to translate the grid "column title" _
            'into the column index. Currently GridColIndex doesn't do that translation for diagnotic colObjects. _
            'BTW, GridColIndex and GridColName are inverses of each other. The only place indices are really used _
            'is in Array indexing. These are enumberated Arrays of of column header constants declared in Form.Designer.vb .
            'Right now , the values in the enumeration does not correspond, for some items, based on the position of the constant in the list or _
            'the constant value associated with the item to the positions that the corresponding arrays because _
            'they are not sorted the same. I don't like this though. I cannot find where the arrays are built. _
            'Maybe they are loaded from spf, which isn't pretty. But it should be GridColName and GridColIndex functions in the same module that build the arrays.
            iRecno = grdProducts.LocateText(txtProductsContains.Text, modScreenFunctions.GridColIndex(strSearchFld, grdProducts)) 'picks up offset
            If Not iRecno = -1 Then
                grdProducts.CurrentRowIndex = iRecno
                grdProducts.ScrollToRow(iRecno)
                txtProductsContains.Focus()
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+LocateProductsRow")
        End Try
    End Sub
    Private Sub LocateAIsRow()
        Try
            Dim iRecno As Integer
            ' cboFindAI.Text is passed to GridColIndex unchanged, with no mapping of display
            ' names.
            iRecno = grdAIs.LocateText(txtAIsContains.Text, modScreenFunctions.GridColIndex(cboFindAI.Text, grdAIs)) 'picks up offset
            If Not iRecno = -1 Then
                grdAIs.CurrentRowIndex = iRecno
                grdAIs.ScrollToRow(iRecno)
                txtAIsContains.Focus()
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+LocateAIsRow")
        End Try
    End Sub
    ''' <summary>
    ''' Blank or whitespace-only text restores the base soil filter, including the percent clause,
    ''' and SoilSearch is left as it was. Begins-with on COMP_NAME jumps to a row instead of
    ''' filtering. Begins-with on MUSYM filters with a begins-with pattern.
    ''' </summary>
    Private Sub txtSoilsContains_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSoilsContains.TextChanged
        Try
            If txtSoilsContains.Text.Trim = "" Then
                grdQUESoil.DataSource.RowFilter = SoilFilter & SoilPCTFilter
                grdQUESoil.FollowView()
                Exit Sub
            End If
            If rdoSoilBeginsWith.Checked And cboFindSoils.Text = "COMP_NAME" Then
                locateSoilRecs()
            Else
                FilterSoilsGrid()
                txtSoilsContains.Focus()
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+txtSoilsContains_TextChanged")
        End Try
    End Sub
    Private Sub txtExcludePCT_COMP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExcludePCT_COMP.TextChanged
        Try
            ' Values above 99 become 0, so 150 gives the clause "PCT_COMP > 0". sPCTCOMPSearch is
            ' never empty after this handler runs, so from then on the percent clause is always
            ' part of the soil filter.
            Dim iPCT As Int32 = WinPstCommon.SafeIntegerValue(txtExcludePCT_COMP.Text)
            If iPCT > 99 Then iPCT = 0
            sPCTCOMPSearch = iPCT.ToString
            FilterSoilsGrid()
            txtExcludePCT_COMP.Focus()
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+txtExcludePCT_COMP_TextChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Blank text restores ProductFilter alone. Begins-with on "Name" goes to LocateProdRecs; every
    ''' other combination filters the grid.
    ''' </summary>
    Private Sub txtProductsContains_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProductsContains.TextChanged
        Try
            If txtProductsContains.Text.Trim = "" Then
                grdProducts.DataSource.RowFilter = ProductFilter
                grdProducts.FollowView()
                Exit Sub
            End If
            If rdoProductBeginsWith.Checked And cboFindProducts.Text = "Name" Then
                LocateProdRecs()
            Else
                FilterProductsGrid()
                txtProductsContains.Focus()
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+txtProductsContains_TextChanged")
        End Try
    End Sub
    Private Sub txtAIsContains_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAIsContains.TextChanged
        Try
            If txtAIsContains.Text.Trim = "" Then
                grdAIs.DataSource.RowFilter = AIFilter
                grdAIs.FollowView()
            Else
                ' Begins-with on "Name" moves to the first match without filtering; every other
                ' combination filters through FilterAIsGrid.
                If rdoAIBeginsWith.Checked And cboFindAI.Text = "Name" Then
                    LocateAIsRow()
                Else
                    FilterAIsGrid()
                    txtAIsContains.Focus()
                End If
            End If
            ' Alternate-name search forces contains mode and disables begins-with. Because this
            ' runs after the search, the forced mode takes effect from the next change.
            If chkSearchAltNames.Checked Then
                rdoAIContains.Checked = True
                rdoAIBeginsWith.Checked = False
                rdoAIBeginsWith.Enabled = False
            Else
                rdoAIBeginsWith.Enabled = True
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+txtAIsContains_TextChanged")
        End Try
    End Sub

    Private Sub cboFindAI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFindAI.SelectedIndexChanged
        Try
            ' When the text changes, clearing it raises TextChanged, which restores AIFilter. The
            ' explicit reset below also covers text that was already empty, so a search clause
            ' from the old field is never left applied.
            txtAIsContains.Text = ""
            'don't let previous search filter the new grid source
            grdAIs.DataSource.RowFilter = AIFilter
            grdAIs.FollowView()
            grdAIs.Refresh()
            grdAIs.ScrollToRow(0)
            ' Alternate names are only searched for the "Name" field, so for other fields the
            ' option is unchecked and disabled.
            If cboFindAI.Text = "Name" Then
                chkSearchAltNames.Enabled = True
            Else
                chkSearchAltNames.Checked = False
                chkSearchAltNames.Enabled = False
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+cboFindAI_SelectedIndexChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Called from txtSoilsContains_TextChanged only with non-empty text and begins-with checked,
    ''' so there it always goes to LocateSoilsRow. The other branches apply when it is called in
    ''' other states.
    ''' </summary>
    Private Sub locateSoilRecs()
        Try
            If txtSoilsContains.Text.Trim = "" Then
                grdQUESoil.DataSource.RowFilter = SoilFilter & SoilPCTFilter
                grdQUESoil.FollowView()
            Else
                If rdoSoilBeginsWith.Checked Then
                    LocateSoilsRow()
                Else
                    FilterSoilsGrid()
                End If
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString() & "+locateSoilRecs")
        End Try
    End Sub
End Class
