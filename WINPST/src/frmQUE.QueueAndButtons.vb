Imports System.Data.OleDb

Partial Public Class frmQUE
    Inherits System.Windows.Forms.Form

#Region "The queue"

    ''' <summary>
    ''' Adds what is selected on the current tab to the queue: soils, AIs, the AIs of products, or
    ''' the soils and pesticides of a saved scenario. One already queued is not added again. The
    ''' interactions and the queue files are rebuilt afterwards.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' i serves both as the For Each variable over the ArrayList of row positions and as the
        ' counter of the scenario loops.
        Dim i As Integer
        Try
            ' The Finally restores the cursor even if a build or add throws part way. Entries
            ' already added stay queued, but QueueChanged is not reached in that case.
            Cursor.Current = Cursors.WaitCursor
            ' The branch is chosen by the trimmed caption of the visible tab. A tab matching none
            ' of the four cases adds nothing but still runs QueueChanged.
            Select Case TabControl1.SelectedTab.Text.Trim
                Case "Soils"
                    ' Each position from SelectedRows indexes the view dvSoil, so dvSoil(i) is the
                    ' row at that place in the view, not in the table.
                    For Each i In SelectedRows(grdQUESoil)
                        AddSoilToQueue(BuildSoilObject(dvSoil(i).Row))
                    Next
                Case "AIs"
                    For Each i In SelectedRows(grdAIs)
                        Dim objAI As New clsActiveIngredient
                        ' The AI from the grid is rated here before queueing. BuildProductAIObject
                        ' and BuildSavedAIObject rate inside themselves, so every AI reaching the
                        ' queue carries ratings and symbols.
                        BuildAIObject(objAI, grdAIs, i, False)
                        CalculateAIRatings(objAI)
                        AddAIToQueue(objAI)
                    Next
                Case "Products"
                    For Each i In SelectedRows(grdProducts)
                        AddAIToQueue(BuildProductAIObject(dvProducts(i).Row))
                    Next
                Case "Scenarios"
                    ' No grid selection is used here: every row that dvSavedSoils and dvSavedChems
                    ' currently hold is offered to the queue, and duplicates are skipped by the
                    ' Add methods.
                    For i = 0 To dvSavedSoils.Count - 1
                        AddSoilToQueue(BuildSoilObject(dvSavedSoils(i).Row))
                    Next
                    For i = 0 To dvSavedChems.Count - 1
                        AddAIToQueue(BuildSavedAIObject(dvSavedChems(i).Row))
                    Next
            End Select
            ' The rebuild runs once, after the whole batch, rather than once per added entry.
            QueueChanged()
        Catch ex As Exception
            ' Failures are written to the error log under this form and handler name; no message
            ' is shown.
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnAdd_Click")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Takes the selected entries out of both queue lists and their collections.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim I As Integer
        Try
            ' From the end, so the list and its collection keep the same positions.
            For I = lvSoils.Items.Count - 1 To 0 Step -1
                If lvSoils.Items(I).Selected Then
                    lvSoils.Items.RemoveAt(I)
                    ' Remaining soils keep the COUNT they got when added. For example, removing
                    ' the second of three leaves COUNT values 1 and 3.
                    xxSoils.RemoveAt(I)
                End If
            Next
            For I = lvChemicals.Items.Count - 1 To 0 Step -1
                If lvChemicals.Items(I).Selected Then
                    lvChemicals.Items.RemoveAt(I)
                    xxAIs.RemoveAt(I)
                End If
            Next
            ' This runs even when nothing was selected, so the files are rewritten unchanged.
            QueueChanged()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnRemove_Click")
        End Try
    End Sub

    ''' <summary>
    ''' After the queue changed: rates the interactions again and rewrites the queue files that the
    ''' reports and scenarios read.
    ''' </summary>
    Private Sub QueueChanged()
        ' Interactions are rated first. The outer group is then set from the current soil count
        ' before the interaction file is written, followed by the soil and AI files.
        UpdateInteractionWindow()
        xxInteractions.SetReportOuterGroup(xxSoils.Count)
        xxInteractions.CreateXMLFile()
        xxSoils.CreateXMLFile()
        xxAIs.CreateXMLFile()
        ' Save stays enabled while either list has at least one entry.
        btnSaveJob.Enabled = (lvSoils.Items.Count > 0 Or lvChemicals.Items.Count > 0)
        isReadyForReport()
    End Sub

    ''' <summary>
    ''' The view positions of the rows selected in a grid, or the current row when none is.
    ''' </summary>
    Private Function SelectedRows(ByVal grid As WINPSTGrid) As ArrayList
        ' When GetSelectedGridRows finds no selected rows, the current row is used instead.
        Dim arrRows As ArrayList = GetSelectedGridRows(grid)
        ' The current row counts only if it lies inside the bound list. For example,
        ' CurrentRowIndex 0 on an empty list (count 0), or -1, adds nothing and leaves the list
        ' empty.
        If arrRows.Count = 0 AndAlso grid.CurrentRowIndex >= 0 AndAlso _
           grid.CurrentRowIndex < grid.BindingContext(grid.DataSource, grid.DataMember).Count Then
            arrRows.Add(grid.CurrentRowIndex)
        End If
        Return arrRows
    End Function

    Private Sub AddSoilToQueue(ByVal objSoil As clsSoil)
        ' SearchCount returns -1 when no match is queued. Any other value means an equal soil is
        ' already there, so this one is skipped silently; what counts as equal is decided by
        ' SearchCount.
        If xxSoils.SearchCount(objSoil) <> -1 Then Exit Sub
        ' COUNT is the 1-based position at the time of adding: with two soils queued, the new one
        ' gets 3.
        objSoil.COUNT = xxSoils.Count + 1
        xxSoils.Add(objSoil)
        With objSoil
            ' MUSYM becomes the item text and the array fills the subitems in order, so this order
            ' must match the columns of lvSoils.
            addListViewRow(lvSoils, .MUSYM, New String() {.PERCENT, .COMP_NAME, .TEXTURE, .USER_OM, .USER_DEPTH, .HYDRO, _
                .symbolSLP, .symbolSSRP, .symbolSARP, YesNo(.SLOPEGR15), YesNo(.CRACKSGR24), YesNo(.HWTLT24), _
                .STATE, .SSAID, .SEQNUM, .MUKEY})
        End With
    End Sub

    Private Sub AddAIToQueue(ByVal objAI As clsActiveIngredient)
        If xxAIs.SearchCount(objAI) <> -1 Then Exit Sub
        objAI.COUNT = xxAIs.Count + 1
        xxAIs.Add(objAI)
        With objAI
            ' The label is the AI name alone when there is no product or the product is the
            ' "*ACTIVE INGREDIENTS*" marker. Otherwise it is "product: name", e.g. product "X"
            ' with AI "Y" shows "X: Y".
            addListViewRow(lvChemicals, IIf(.product = "" Or .product = "*ACTIVE INGREDIENTS*", .Name, .product & ": " & .Name), _
                New String() {.PC_CODE, .RegNum, .symbolPLP, .symbolPSRP, .symbolPARP, .APPAREA, .APPMETH, .APPRATE})
        End With
    End Sub

    Private Function YesNo(ByVal bValue As Boolean) As String
        ' IIf returns an Object, which is converted to the String result.
        Return IIf(bValue, "Yes", "No")
    End Function

    ''' <summary>
    ''' A soil of the soil grid or of a saved scenario, with its leaching and runoff ratings.
    ''' </summary>
    Private Function BuildSoilObject(ByVal dr As DataRow) As clsSoil
        Dim objSoil As New clsSoil
        With objSoil
            .STATE = SafeNullString(dr("STATE"))
            .SSAID = SafeNullString(dr("SSAID"))
            .SSANAME = SafeNullString(dr("SSANAME"))
            .MUSYM = SafeNullString(dr("MUSYM"))
            .MUKEY = SafeNullString(dr("MUKEY"))
            .SEQNUM = SafeNullString(dr("SEQNUM"))
            .COMP_NAME = SafeNullString(dr("COMP_NAME"))
            .TEXTURE = SafeNullString(dr("TEXTURE"))
            ' The percentage comes from the PCT_COMP column.
            .PERCENT = SafeNullString(dr("PCT_COMP"))
            .HYDRO = SafeNullString(dr("HYDRO"))
            .KFACT = SafeNullString(dr("KFACT"))
            .USER_OM = SafeNullString(dr("USER_OM"))
            .USER_DEPTH = SafeNullString(dr("USER_DEPTH"))
            ' Only text equal to True.ToString sets a flag; any other text gives False. Note that
            ' HWTLT24 reads the column HWT_LT_24.
            .CRACKSGR24 = (SafeNullString(dr("CRACKSGR24")) = True.ToString)
            .SLOPEGR15 = (SafeNullString(dr("SLOPEGR15")) = True.ToString)
            .HWTLT24 = (SafeNullString(dr("HWT_LT_24")) = True.ToString)
            .OM_L = SafeNullString(dr("OM_L"))
            .OM_H = SafeNullString(dr("OM_H"))
            .PHL = SafeNullString(dr("PHL"))
            .PHH = SafeNullString(dr("PHH"))
            .ROCKDEPL = SafeNullString(dr("ROCKDEPL"))
            .ROCKDEPH = SafeNullString(dr("ROCKDEPH"))
            .SLOPE_L = SafeNullString(dr("SLOPE_L"))
            .SLOPE_H = SafeNullString(dr("SLOPE_H"))
            .SHRINKSW = SafeNullString(dr("SHRINKSW"))
            .H1_DEPTH = SafeNullString(dr("H1_DEPTH"))
            .WTBEG = SafeNullString(dr("WTBEG"))
            .WTEND = SafeNullString(dr("WTEND"))
            .WTDEPL = SafeNullString(dr("WTDEPL"))
            .WTDEPH = SafeNullString(dr("WTDEPH"))
            .WTKIND = SafeNullString(dr("WTKIND"))
            ' Ratings read the text fields through Val, which takes the leading number and gives 0
            ' for empty or non-numeric text, e.g. Val("2.5 %") = 2.5 and Val("") = 0.
            .SLP = Ratings.SLP(.HYDRO, Val(.USER_OM), Val(.USER_DEPTH), Val(.KFACT), .CRACKSGR24, .HWTLT24)
            ' SSRP depends on the hydrologic group alone, while SLP and SARP also use the other
            ' soil values.
            .SSRP = Ratings.SSRP(.HYDRO)
            .SARP = Ratings.SARP(.HYDRO, Val(.KFACT), .SLOPEGR15)
            ' Symbols are derived from the numeric ratings, so they must come after the three
            ' lines above.
            .symbolSLP = Ratings.symbolic_rating(.SLP)
            .symbolSSRP = Ratings.symbolic_rating(.SSRP)
            .symbolSARP = Ratings.symbolic_rating(.SARP)
        End With
        Return objSoil
    End Function

    ''' <summary>
    ''' An AI of a product row: the AI's properties from the AI tab's data, the product's name,
    ''' registration, percentage and management, rated.
    ''' </summary>
    Private Function BuildProductAIObject(ByVal drProduct As DataRow) As clsActiveIngredient
        Dim objAI As New clsActiveIngredient
        ' The AI table is filled on first need if it is still empty, since the product's AI
        ' properties are looked up in it.
        If dtAI.Rows.Count = 0 Then FillAIGrid()
        ' Single quotes in the code are doubled so the filter stays a literal, e.g. O'X becomes
        ' 'O''X'. Only the first match is used. With no match, the AI properties keep their
        ' defaults while the product fields below are still set.
        Dim aAI() As DataRow = dtAI.Select("PCCode = '" & SafeNullString(drProduct("PC_Code")).Replace("'", "''") & "'")
        With objAI
            If aAI.Length > 0 Then
                .PH = SafeNullString(aAI(0)("PH"))
                .HL = SafeNullString(aAI(0)("HL"))
                .KOC = SafeNullString(aAI(0)("KOC"))
                .SOL = SafeNullString(aAI(0)("SOL"))
                .HUMANTOX = SafeNullString(aAI(0)("HumanTox"))
                .HUMANTOXTYPE = SafeNullString(aAI(0)("HumanToxType"))
                .MATC = SafeNullString(aAI(0)("MATC"))
                .STV = SafeNullString(aAI(0)("STV"))
            End If
            ' The name comes from the product row's PC_Name, not from the AI table.
            .Name = SafeNullString(drProduct("PC_Name"))
            .PC_CODE = SafeNullString(drProduct("PC_Code"))
            .PC_Pct = SafeNullString(drProduct("PC_Pct"))
            .product = SafeNullString(drProduct("Prod_Name"))
            ' The registration number is taken from the Label column.
            .RegNum = SafeNullString(drProduct("Label"))
            .APPAREA = SafeNullString(drProduct("App_Area"))
            .APPMETH = SafeNullString(drProduct("APP_METH"))
            .APPRATE = SafeNullString(drProduct("APP_RATE"))
        End With
        ' Rating happens only after both the AI properties and the management fields are set.
        CalculateAIRatings(objAI)
        Return objAI
    End Function

    ''' <summary>
    ''' A pesticide of a saved scenario, rated again.
    ''' </summary>
    Private Function BuildSavedAIObject(ByVal dr As DataRow) As clsActiveIngredient
        Dim objAI As New clsActiveIngredient
        With objAI
            .Name = SafeNullString(dr("AI_NAME"))
            ' The product name of a saved pesticide is read from ProductLink.
            .product = SafeNullString(dr("ProductLink"))
            .PC_Pct = SafeNullString(dr("PC_PCT"))
            .PC_CODE = SafeNullString(dr("PC_CODE"))
            .HL = SafeNullString(dr("HL"))
            .KOC = SafeNullString(dr("KOC"))
            .SOL = SafeNullString(dr("SOL"))
            .HUMANTOX = SafeNullString(dr("HumanTox"))
            .HUMANTOXTYPE = SafeNullString(dr("HumanToxType"))
            .MATC = SafeNullString(dr("MATC"))
            .STV = SafeNullString(dr("STV"))
            .PH = SafeNullString(dr("PH"))
            .APPAREA = SafeNullString(dr("APP_AREA"))
            .APPMETH = SafeNullString(dr("APP_METH"))
            .APPRATE = SafeNullString(dr("APP_RATE"))
            .RegNum = SafeNullString(dr("RegNum"))
        End With
        ' Ratings are computed again from the stored properties rather than read from the saved
        ' row.
        CalculateAIRatings(objAI)
        Return objAI
    End Function

#End Region

#Region "Buttons"

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Try
            ' The reports menu is clicked only when this form is hosted in an frmMDI; otherwise
            ' the button does nothing.
            Dim frmMain As frmMDI = TryCast(Me.MdiParent, frmMDI)
            If Not frmMain Is Nothing Then frmMain.mnuReports.PerformClick()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnPreview_Click")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnClose_Click")
        End Try
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Try
            ' The help file is looked for in the application's startup folder.
            Dim fullHelpPathName As String = Application.StartupPath & "\WinPstHelp.chm"
            ' Help opens only when WinPstHelp.chm sits beside the executable.
            If System.IO.File.Exists(fullHelpPathName) Then
                ' Help opens at the queue introduction topic.
                Help.ShowHelp(Me, fullHelpPathName, "Queue\Queue_Introduction.htm")
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnHelp_Click")
        End Try
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            ' Any failure of UpdateDatabase is only logged here.
            UpdateDatabase()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnUpdate_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Save Scenario and Edit both open the scenario dialog, which saves the queue under a new name
    ''' and pages through or deletes the saved ones.
    ''' </summary>
    Private Sub btnSaveJob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveJob.Click, btnScenarioEdit.Click
        Try
            ' The dialog is a single shared instance, shown modally with this form as its owner.
            dfrmScenario.GetInstance().ShowDialog(Me)
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnSaveJob_Click")
        End Try
    End Sub

    Private Sub btnScenarioDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScenarioDelete.Click
        Dim cmdDelete As New OleDbCommand
        Try
            ' iScenarioRow is set by grdSavedJobs_MouseUp. A value outside the saved jobs, such as
            ' -1 or one left over after the list shrank, exits without asking.
            If iScenarioRow < 0 OrElse iScenarioRow >= dvSavedJobs.Count Then Exit Sub
            Dim sJobName As String = dvSavedJobs(iScenarioRow)("JobName").ToString
            ' Only a Yes answer goes on to delete.
            If MDMsgBox("Delete the scenario " & sJobName & "?", "Delete Scenario", MDMsgBoxStyleEnum.MsgYesNo) <> DialogResult.Yes Then Exit Sub
            ' The connection is opened only if closed. The Finally closes it on every path,
            ' including the early exits above.
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            cmdDelete.Connection = OleDbConnection1
            ' OleDb binds ? placeholders by position, so this one parameter serves each of the
            ' three statements that reuse the command.
            cmdDelete.Parameters.AddWithValue("JobName", sJobName)
            ' The job's rows are removed from all three tables under the same name, one statement
            ' per table.
            For Each sTable As String In New String() {"JobSafe", "JobChems", "JobSoils"}
                cmdDelete.CommandText = "DELETE FROM " & sTable & " WHERE JobName = ?"
                cmdDelete.ExecuteNonQuery()
            Next
            ' The saved-jobs tab is rebuilt so the deleted scenario disappears.
            BuildSavedJobTab()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnScenarioDelete_Click")
        Finally
            OleDbConnection1.Close()
        End Try
    End Sub

    Private Sub btnAltNames_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAltNames.Click
        Try
            ' Nothing is shown when the AI grid has no current row.
            Dim drAI As DataRow = GetTableCurRow(grdAIs)
            If drAI Is Nothing Then Exit Sub
            ' The alternate names share the AI's PC_CODE and are sorted by name; quotes are
            ' doubled as in the other filters.
            Dim dvNames As New DataView(dtAIAltName, "PC_CODE = '" & drAI("PCCode").ToString.Replace("'", "''") & "'", "PC_NAME", DataViewRowState.CurrentRows)
            ShowBrowse("Alternate names of " & drAI("Name").ToString, dvNames)
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnAltNames_Click")
        End Try
    End Sub

    Private Sub btnListProducts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListProducts.Click
        Try
            Dim drAI As DataRow = GetTableCurRow(grdAIs)
            If drAI Is Nothing Then Exit Sub
            ' Products containing the AI are found by joining on REG_NO, with the AI's percentage
            ' in each product, through OleDbConnection3.
            Dim daList As New OleDbDataAdapter(New OleDbCommand("SELECT PRODUCTS.PROD_NAME, PRODUCTS.LABEL, FORMULA.PC_PCT FROM PRODUCTS INNER JOIN FORMULA " & _
                "ON PRODUCTS.REG_NO = FORMULA.REG_NO WHERE FORMULA.PC_CODE = ? ORDER BY PRODUCTS.PROD_NAME", OleDbConnection3))
            daList.SelectCommand.Parameters.AddWithValue("PC_CODE", drAI("PCCode").ToString)
            Dim dtList As New DataTable("Products")
            ' Fill opens the connection itself when it is closed; the Finally closes it either
            ' way.
            daList.Fill(dtList)
            ShowBrowse("Products with " & drAI("Name").ToString, dtList.DefaultView)
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnListProducts_Click")
        Finally
            OleDbConnection3.Close()
        End Try
    End Sub

    Private Sub btnListAIs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListAIs.Click
        Try
            Dim drProduct As DataRow = GetTableCurRow(grdProducts)
            If drProduct Is Nothing Then Exit Sub
            ' Each row of dtProducts pairs a product with one AI, so rows sharing the Reg_No list
            ' that product's AIs.
            Dim dvAIs As New DataView(dtProducts, "Reg_No = '" & drProduct("Reg_No").ToString.Replace("'", "''") & "'", "PC_Name", DataViewRowState.CurrentRows)
            ShowBrowse("Active ingredients of " & drProduct("Prod_Name").ToString, dvAIs)
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnListAIs_Click")
        End Try
    End Sub

    Private Sub ShowBrowse(ByVal sTitle As String, ByVal dvList As DataView)
        ' Each call opens a new modeless window owned by this form.
        Dim frmList As New frmGenericBrowse
        frmList.Text = sTitle
        frmList.DataGrid1.DataSource = dvList
        frmList.Show(Me)
    End Sub

#End Region

#Region "Filters, column groups and grid clicks"

    Private Sub cboChgSurveyArea_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboChgSurveyArea.SelectedIndexChanged
        Try
            SetSurveyAreaFilter()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cboChgSurveyArea_SelectedIndexChanged")
        End Try
    End Sub

    Private Sub cboProdType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProdType.SelectedIndexChanged
        Try
            Dim sType As String = ""
            ' SelectedValue is read only while an item is selected. An empty value clears the
            ' filter.
            If cboProdType.SelectedIndex >= 0 Then sType = cboProdType.SelectedValue.ToString
            If sType = "" Then
                ProductFilter = ""
            Else
                ProductFilter = "Type_Code = '" & sType.Replace("'", "''") & "'"
            End If
            ' Before the grid is bound, only ProductFilter is stored for later use.
            If Not grdProducts.DataSource Is Nothing Then FilterProductsGrid()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cboProdType_SelectedIndexChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides a group of a grid's columns.
    ''' </summary>
    Private Sub ShowGridCols(ByVal grid As DataGrid, ByVal bShow As Boolean, ByVal ParamArray aColumns() As String)
        ' Without a table style the columns cannot be found by name, so nothing changes.
        If grid.TableStyles.Count = 0 Then Exit Sub
        For Each sColumn As String In aColumns
            If bShow Then ExpandGridCol(sColumn, grid) Else ShrinkGridCol(sColumn, grid)
        Next
        grid.Refresh()
    End Sub

    Private Sub chkSoilRatings_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSoilRatings.CheckedChanged
        Try
            ' Each check box below shows or hides a fixed set of columns by their names in the
            ' grid's table style.
            ShowGridCols(grdQUESoil, chkSoilRatings.Checked, "SLP", "SSRP", "SARP")
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+chkSoilRatings_CheckedChanged")
        End Try
    End Sub

    Private Sub chkSoilManage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSoilManage.CheckedChanged
        Try
            ShowGridCols(grdQUESoil, chkSoilManage.Checked, "USER_OM", "USER_DEPTH")
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+chkSoilManage_CheckedChanged")
        End Try
    End Sub

    Private Sub chkSoilProps_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSoilProps.CheckedChanged
        Try
            ShowGridCols(grdQUESoil, chkSoilProps.Checked, "TEXTURE", "HYDRO", "KFACT", "SLOPEGR15", "CRACKSGR24", "HWT_LT_24", _
                "H1_DEPTH", "OM_H", "OM_L", "PHH", "PHL", "ROCKDEPH", "ROCKDEPL", "SHRINKSW", "SLOPE_H", "SLOPE_L", _
                "WTBEG", "WTDEPH", "WTDEPL", "WTEND", "WTKIND")
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+chkSoilProps_CheckedChanged")
        End Try
    End Sub

    Private Sub chkAIRatings_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAIRatings.CheckedChanged
        Try
            ShowGridCols(grdAIs, chkAIRatings.Checked, "PLP", "PSRP", "PARP", "EATHuman", "EATMATC", "EATSTV")
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+chkAIRatings_CheckedChanged")
        End Try
    End Sub

    Private Sub chkAIProps_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAIProps.CheckedChanged
        Try
            ShowGridCols(grdAIs, chkAIProps.Checked, "PH", "HL", "KOC", "SOL", "HumanTox", "HumanToxType", "MATC", "STV")
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+chkAIProps_CheckedChanged")
        End Try
    End Sub

    Private Sub chkAIManage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAIManage.CheckedChanged
        Try
            ShowGridCols(grdAIs, chkAIManage.Checked, "APP_AREA", "APP_METH", "APP_RATE")
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+chkAIManage_CheckedChanged")
        End Try
    End Sub

    Private Sub chkProdManage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProdManage.CheckedChanged
        Try
            ShowGridCols(grdProducts, chkProdManage.Checked, "App_Area", "APP_METH", "APP_RATE")
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+chkProdManage_CheckedChanged")
        End Try
    End Sub

    ''' <summary>
    ''' A click on a column header turns the grid's row selection off; the next click on a cell
    ''' turns it on again.
    ''' </summary>
    Private Sub grdQUESoil_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdQUESoil.MouseUp
        Try
            ' Only a hit on a cell turns row selection back on; a hit on a header or empty area
            ' leaves it as it is.
            If grdQUESoil.HitTest(e.X, e.Y).Type = DataGrid.HitTestType.Cell Then grdQUESoil.SelectEntireRow = True
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+grdQUESoil_MouseUp")
        End Try
    End Sub

    Private Sub grdSavedJobs_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdSavedJobs.MouseUp
        Try
            Dim hti As DataGrid.HitTestInfo = grdSavedJobs.HitTest(e.X, e.Y)
            If hti.Type = DataGrid.HitTestType.Cell Then
                grdSavedJobs.SelectEntireRow = True
                ' The clicked row is remembered for btnScenarioDelete_Click.
                iScenarioRow = hti.Row
            End If
            ' Synchronising runs on every mouse-up, even outside a cell, using the last remembered
            ' row.
            SyncronizeScenarioGrids()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+grdSavedJobs_MouseUp")
        End Try
    End Sub

#End Region

End Class
