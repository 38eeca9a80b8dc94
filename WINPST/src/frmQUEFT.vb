Imports System.Data.OleDb
Imports System.Security.Permissions
Imports Microsoft.VisualBasic
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Xml

Partial Public Class frmQUE
    Inherits System.Windows.Forms.Form

    Private Sub syncProductManagement()
        ' Description: In WINPST 1, when the soil interactions are reloaded, the label is determined 
        '              by what the PEST_PRO records indicate.  In WINPST 2+, there is an additional
        '              data element that can override that default.  It must be synched with the
        '              interactions.

        Dim sProductName As String = "" 'product_name
        Dim sRegNo As String = "" 'reg_no
        Dim sAppArea As String  'app_area
        Dim sAppMeth As String  'app_meth
        Dim I As Long           'counter variable
        Dim iAppArea As Integer 'column index
        Dim iAppMeth As Integer 'column index
        Dim iProd As Integer    'column index
        Dim iReg As Integer     'column index
        Dim dr As System.Data.DataRow      'data row to receive new values

        Try
            ' Runs only when the view holds two or more rows; with one row or none, nothing is
            ' synced.
            If Me.dvProducts.Count > 1 Then
                I = Me.grdProducts.CurrentRowIndex

                Try
                    iProd = modScreenFunctions.GridColIndex("Prod_name", Me.grdProducts)
                    sProductName = Me.grdProducts.Item(I, iProd)

                    iReg = modScreenFunctions.GridColIndex("Reg_No", Me.grdProducts)
                    sRegNo = Me.grdProducts.Item(I, iReg)

                    iAppArea = modScreenFunctions.GridColIndex("APP_AREA", Me.grdProducts)
                    sAppArea = Me.grdProducts.Item(I, iAppArea)

                    iAppMeth = modScreenFunctions.GridColIndex("APP_METH", Me.grdProducts)
                    sAppMeth = Me.grdProducts.Item(I, iAppMeth)

                    'having all data from the managed products row, now update the qualifying rows in the 
                    'products data.  Since all qualifying records must be updated, we start at row 0 
                    'and proceed to the last row.
                    'Still, if the row in the view does not qualify for the update as determined by the key fields
                    'in the current row of the view, then continue to the next row.  We will update only the 
                    'underlying dataset fields that qualify.

                    For I = 0 To Me.dvProducts.Count - 1
                        ' A row qualifies only when both product name and registration number
                        ' match the current row; the current row matches itself and is rewritten
                        ' with its own values.
                        If Me.grdProducts.Item(I, iProd) = sProductName Then
                            If Me.grdProducts.Item(I, iReg) = sRegNo Then
                                dr = Me.dvProducts(I).Row
                                dr.BeginEdit()
                                dr(iAppArea) = sAppArea
                                dr(iAppMeth) = sAppMeth
                                ' AcceptChanges ends the edit and marks the row Unchanged, so
                                ' these copied values are not reported as pending changes.
                                dr.AcceptChanges()
                            End If
                        End If
                    Next

                Catch ex As Exception
                    WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+syncProductManagement")
                    ' Errors while syncing are both logged and shown to the user; the outer
                    ' handler only logs.
                    MDMsgBox(ex.Message.ToString & ex.StackTrace.ToString, "syncProductManagement Failed", MDMsgBoxStyleEnum.Msg, "", "", False)
                End Try

            End If

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+syncProductManagement")
        End Try

    End Sub

    Private Sub cboFindSoils_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFindSoils.SelectedIndexChanged
        'add filter on soil tab grid to eliminate soils not on 'one' region.

        Try
            ' The contains box is cleared first so its text no longer matches the filter set
            ' below.
            txtSoilsContains.Text = ""
            ' The two filter strings are joined with nothing between them, so SoilPCTFilter must
            ' be empty or start with its own connector for the result to be a valid expression.
            grdQUESoil.DataSource.RowFilter = Me.SoilFilter & Me.SoilPCTFilter
            grdQUESoil.FollowView()
            grdQUESoil.Refresh()
            grdQUESoil.ScrollToRow(0)
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cboFindSoils_SelectedIndexChanged")
        End Try

    End Sub

    Private Sub cboFindProducts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFindProducts.SelectedIndexChanged

        Try
            txtProductsContains.Text = ""
            ' Typed "contains" text is dropped, and the grid returns to the base ProductFilter.
            Me.grdProducts.DataSource.RowFilter = Me.ProductFilter
            Me.grdProducts.FollowView()
            Me.grdProducts.Refresh()
            Me.grdProducts.ScrollToRow(0)

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cboFindProducts_SelectedIndexChanged")
        End Try

    End Sub

    Private Sub LocateProdRecs()
        'OK will either call locate or do the warning thing on filter if the name doesn't exist already.
        Try
            ' Begins-with moves to a matching row; any other mode narrows the grid with a filter.
            If rdoProductBeginsWith.Checked = True Then
                LocateProductsRow()
            Else
                FilterProductsGrid()
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+LocateProdRecs")
        End Try
    End Sub

    Private Sub isReadyForReport()
        Try

            ' A preview needs at least one soil or one product in the queues; bReportsOk is kept
            ' equal to the button state.
            If Me.lvSoils.Items.Count > 0 Or Me.lvChemicals.Items.Count > 0 Then
                Me.btnPreview.Enabled = True
                bReportsOk = True
            Else
                Me.btnPreview.Enabled = False
                bReportsOk = False
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+isReadyForReport")
        End Try

    End Sub

    Private Function CleanSearchString(ByVal sStr As String) As String
        'Need to handle special characters ('%' and ''') as search has to increment through strings and add special chars

        Try

            ' Brackets make '[', '%' and a '*' inside the text literal characters in a DataView
            ' LIKE pattern; a '*' at either end stays a wildcard. Doubling the quote keeps it
            ' inside the quoted filter literal. For example, 50% o'clock becomes 50[%] o''clock.
            sStr = sStr.Replace("[", "[[]")
            sStr = sStr.Replace("%", "[%]")
            If sStr.Trim("*"c) <> "" Then sStr = sStr.Replace(sStr.Trim("*"c), sStr.Trim("*"c).Replace("*", "[*]"))
            sStr = sStr.Replace("'", "''")

            CleanSearchString = sStr

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+CleanSearchString")
            ' On failure the text is returned as far as it had been processed.
            CleanSearchString = sStr
        End Try

    End Function

    Private Sub loadToolTips()

        Try
            ' The mouse-move handlers read the AIsGrid and InteractionsGrid tables from this set.
            dsTTips = GetXMLData(SafeBSlashPathEndString(Application.StartupPath.ToString) & "SiteToolTips.xml".ToString, "")
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+loadToolTips")
        End Try

    End Sub

    Private Sub chkSearchAltNames_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSearchAltNames.CheckedChanged

        'OK, if this is checked then we have to look through everything, so only "contains" searching is allowed.

        Try
            lblFilterMsg.Text = ""

            ' Alternate names are only matched by contains searching, so begins-with stays
            ' disabled while this box is checked. Unchecking re-enables it but leaves Contains
            ' selected.
            If chkSearchAltNames.Checked = True Then
                Me.rdoAIContains.Checked = True
                Me.rdoAIBeginsWith.Checked = False
                Me.rdoAIBeginsWith.Enabled = False
            Else
                rdoAIBeginsWith.Enabled = True
            End If

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+chkSearchAltNames_CheckedChanged")
        End Try

    End Sub

    Private Sub grdAIs_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdAIs.MouseMove
        Dim hInfo As Global.System.Windows.Forms.DataGrid.HitTestInfo = Me.grdAIs.HitTest(e.X, e.Y)
        Dim iRow As Long
        Dim sAppArea As String
        Dim sAppAreaTxt As String
        Dim sAreaColStrPos As String
        Dim sAppMeth As String
        Dim sAppMethTxt As String
        Dim sAppMethColStrPos As String
        Dim sAppRate As String
        Dim sAppRateTxt As String
        Dim sAppRateColStrPos As String
        Dim TableStyle As DataGridTableStyle
        Dim ColumnStyle As DataGridColumnStyle
        Dim dr As System.Data.DataRow
        Dim sHitColIdx As String

        Try
            ' The header tooltip lookup depends on the global switch, but the cell tooltips below
            ' are always evaluated.
            If bShowTTipsOnGridHeaders = True Then
                If (hInfo.Type = Global.System.Windows.Forms.DataGrid.HitTestType.ColumnHeader) Then
                    TableStyle = Me.grdAIs.TableStyles(0)
                    ColumnStyle = TableStyle.GridColumnStyles(hInfo.Column)
                    If Me.dsTTips.Tables.Count > 0 Then
                        ' There is no Exit For, so if several visible rows map to the same column,
                        ' the last one's tooltip wins.
                        For Each dr In Me.dsTTips.Tables("AIsGrid").Rows
                            If ColumnStyle.MappingName.ToLower = dr("AIColMapName").ToString.ToLower Then
                                If dr("AIColVisible").ToString().ToLower = "y" Then
                                    frmQueToolTip.SetToolTip(Me.grdAIs, dr("AIColTTip").ToString())
                                End If
                            End If
                        Next
                    End If
                End If
            End If
            'OK, here's the story.  there are 3 columns to look at.  They may or may not be visible but they have tooltips.
            'We need to return the alternate tooltips to the user.
            '3 columns: APP_AREA => APP_RATE => and APP_METH
            'When the mouse hovers over a column, get the cursor row and mapped column reference.
            'Depending upon the column (based on mapping reference) look up the value and present it with the tooltip for
            'the product.

            sAppArea = String.Empty
            sAppAreaTxt = ""
            sAppMeth = String.Empty
            sAppMethTxt = ""
            sAppRate = String.Empty
            sAppRateTxt = ""

            'load column placement.
            sAreaColStrPos = GridColIndex("APP_AREA", Me.grdAIs)
            sAppMethColStrPos = GridColIndex("APP_METH", Me.grdAIs)
            sAppRateColStrPos = GridColIndex("APP_RATE", Me.grdAIs)
            sHitColIdx = hInfo.Column.ToString() ' this will change with different users.

            iRow = hInfo.Row
            ' Only a cell hit has a valid data row; a header hit has no row, so dvAI is indexed
            ' only here.
            If (hInfo.Type = Global.System.Windows.Forms.DataGrid.HitTestType.Cell) Then
                ' Both sides are strings, so the hit column number is compared as text with the
                ' index GridColIndex returned.
                If sHitColIdx = sAreaColStrPos Then ' App_AREA Column - do something.
                    'assign the app_area column value to the sAppArea variable

                    With Me.dvAI
                        Dim oRowView As DataRowView = .Item(iRow)
                        Dim oDC As DataColumn
                        For Each oDC In .Table.Columns
                            If oDC.ColumnName = "APP_AREA" Then
                                Application.DoEvents()
                                sAppArea = oRowView.Row(oDC).ToString
                                Exit For
                            End If
                        Next
                    End With

                    ' An empty value clears the tooltip so text from the previously hovered cell
                    ' does not linger.
                    If sAppArea = String.Empty Then
                        frmQueToolTip.SetToolTip(Me.grdAIs, "")
                    Else
                        ' The letter passed to GetAppTT differs per column: A for area, M for
                        ' method, R for rate.
                        sAppAreaTxt = sAppArea & " = " & GetAppTT(sAppArea.ToString.ToLower, "A")
                        frmQueToolTip.SetToolTip(Me.grdAIs, sAppAreaTxt)
                    End If

                ElseIf sHitColIdx = sAppMethColStrPos Then
                    'assign the app_meth column value to the sAppMeth variable

                    With Me.dvAI
                        Dim oRowView As DataRowView = .Item(iRow)
                        Dim oDC As DataColumn
                        For Each oDC In .Table.Columns
                            If oDC.ColumnName = "APP_METH" Then
                                Application.DoEvents()
                                sAppMeth = oRowView.Row(oDC).ToString
                                Exit For
                            End If
                        Next
                    End With

                    If sAppMeth = String.Empty Then
                        frmQueToolTip.SetToolTip(Me.grdAIs, "")
                    Else
                        sAppMethTxt = sAppMeth & " = " & GetAppTT(sAppMeth.ToString.ToLower, "M")
                        frmQueToolTip.SetToolTip(Me.grdAIs, sAppMethTxt)
                    End If

                ElseIf sHitColIdx = sAppRateColStrPos Then
                    'assign the app_rate column value to the sAppRate variable

                    With Me.dvAI
                        Dim oRowView As DataRowView = .Item(iRow)
                        Dim oDC As DataColumn
                        For Each oDC In .Table.Columns
                            If oDC.ColumnName = "APP_RATE" Then
                                Application.DoEvents()
                                sAppRate = oRowView.Row(oDC).ToString
                                Exit For
                            End If
                        Next
                    End With

                    If sAppRate = String.Empty Then
                        frmQueToolTip.SetToolTip(Me.grdAIs, "")
                    Else
                        sAppRateTxt = sAppRate & " = " & GetAppTT(sAppRate.ToString.ToLower, "R")
                        frmQueToolTip.SetToolTip(Me.grdAIs, sAppRateTxt)
                    End If

                Else
                    frmQueToolTip.SetToolTip(Me.grdAIs, "")
                End If
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+grdAIs_MouseMove")
        End Try


    End Sub

    Private Sub lstvwInteractions_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstvwInteractions.MouseMove

        'start by finding out what column is located at the point of the mouse to make sure that the mouse it pointing at a column header.

        Dim iColSpace As Integer
        Dim iColumn As Integer
        Dim ttrow As System.Data.DataRow

        Try

            Dim j As Integer = Me.lstvwInteractions.Columns.Count - 1
            Dim iColWidth(j) As Integer '.Width
            Dim sColHeadTxt As String = String.Empty

            ' Each entry holds the running right edge of its column, not its own width.
            For iColumn = 0 To j
                iColSpace += lstvwInteractions.Columns(iColumn).Width
                iColWidth(iColumn) = iColSpace
            Next

            'if the mouse is in the first column - the x is less or equal to the 0 value of the iColWidth array - pick 0, else figure out the column by width
            If e.X <= iColWidth(0) Then
                sColHeadTxt = Me.lstvwInteractions.Columns(0).Text
            Else
                ' Walks the right edges from the last column down. With widths 100, 80 and 120 the
                ' edges are 100, 180 and 300. At X = 150 the first edge passed is 100, so column 1
                ' is picked. At X = 350 every edge is passed, so the last column is picked.
                For I As Integer = j To 0 Step -1
                    If e.X > iColWidth(I) Then
                        If I < j Then
                            sColHeadTxt = Me.lstvwInteractions.Columns(I + 1).Text
                            Exit For
                        Else
                            sColHeadTxt = Me.lstvwInteractions.Columns(I).Text
                            Exit For
                        End If
                    End If
                Next
            End If

            ' Only pointer positions with Y below 100 look up a tooltip; anywhere lower, the
            ' tooltip is cleared.
            If Me.dsTTips.Tables.Count > 0 And e.Y < 100 Then
                For Each ttrow In Me.dsTTips.Tables("InteractionsGrid").Rows
                    If sColHeadTxt.ToLower = ttrow("INColMapName").ToString.ToLower Then
                        If ttrow("INColVisible").ToString().ToLower = "y" Then
                            frmQueToolTip.SetToolTip(Me.lstvwInteractions, ttrow("INColTTip").ToString())
                        End If
                        ' Stops at the first row whose name matches, even when that row is marked
                        ' not visible.
                        Exit For
                    End If
                Next
            Else
                frmQueToolTip.SetToolTip(Me.lstvwInteractions, "")
            End If

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+lstvwInteractions_MouseMove")
        End Try

    End Sub

    ''' <summary>
    ''' There is no Handles clause; the sender is cast to a MenuItem, and its Text must exactly
    ''' match one of the Case strings or nothing is cleared.
    ''' </summary>
    Private Sub btnClearQueue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Summary: remove all of the selected items in the queue that the user has chosen and then remove any remaining
        'interaction records from the interactions and flag the interactions list as no longer current.
        Dim Qitem As System.Windows.Forms.MenuItem = CType(sender, System.Windows.Forms.MenuItem)
        Dim I As Integer = 0
        Dim bCleaned As Boolean = False    'use to set update screen flag
        Dim sMenuItem As String

        Try
            'determine which list is to be cleaned.
            sMenuItem = Qitem.Text


            Select Case sMenuItem
                Case Is = "Clear Soils Queue"
                    'clean out the listview and the collection.
                    If Me.lvSoils.Items.Count > 0 Then
                        ' Removes from the end so the remaining indices do not shift, keeping the
                        ' listview and xxSoils removal at the same position; both must hold items
                        ' in the same order.
                        For I = Me.lvSoils.Items.Count - 1 To 0 Step -1
                            Me.lvSoils.Items.RemoveAt(I)
                            xxSoils.RemoveAt(I)
                        Next
                        bCleaned = True
                    End If
                Case Is = "Clear Pesticides Queue"
                    'clean out the listview and the collection
                    If Me.lvChemicals.Items.Count > 0 Then
                        For I = Me.lvChemicals.Items.Count - 1 To 0 Step -1
                            Me.lvChemicals.Items.RemoveAt(I)
                            ' A failed removal from xxAIs is only logged, so the listview still
                            ' empties completely.
                            Try
                                xxAIs.RemoveAt(I)
                            Catch ex As Exception
                                WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnRemove_Click")
                            End Try
                        Next
                        bCleaned = True
                    End If

                Case Is = "Clear Both"
                    'clean out the listviews and the collections
                    If Me.lvSoils.Items.Count > 0 Then
                        For I = Me.lvSoils.Items.Count - 1 To 0 Step -1
                            Me.lvSoils.Items.RemoveAt(I)
                            xxSoils.RemoveAt(I)
                        Next
                        bCleaned = True
                    End If

                    If Me.lvChemicals.Items.Count > 0 Then
                        For I = Me.lvChemicals.Items.Count - 1 To 0 Step -1
                            Me.lvChemicals.Items.RemoveAt(I)
                            Try
                                xxAIs.RemoveAt(I)
                            Catch ex As Exception
                                WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnRemove_Click")
                            End Try
                        Next
                        bCleaned = True
                    End If
            End Select

            ' Save is disabled only once both queues are empty; it is never re-enabled here.
            If Me.lvSoils.Items.Count <= 0 AndAlso Me.lvChemicals.Items.Count <= 0 Then
                Me.btnSaveJob.Enabled = False
            End If

            ' The interactions and all three collections are rewritten to XML only when something
            ' was actually removed.
            If bCleaned = True Then
                UpdateInteractionWindow()
                Me.xxInteractions.SetReportOuterGroup(xxSoils.Count)
                Me.xxInteractions.CreateXMLFile() 'save interactions
                Me.xxSoils.CreateXMLFile()
                Me.xxAIs.CreateXMLFile()
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                isReadyForReport()

            End If

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnClearQueue_Click")
        End Try

    End Sub

    Private Sub wbWINPSTPage_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbWINPSTPage.DocumentCompleted
        Dim InfoMessage As String = String.Empty
        'This is the information page for the information tab.


        Try

            'First - read the information from the loaded web page
            InfoMessage = GetUpdPestWebPageInfo(wbWINPSTPage.DocumentText)
            ' The warning is shown only when the page was read as "OK" and MSFPUNewer is True.
            If InfoMessage = "OK" Then
                If MSFPUNewer = True Then
                    StatusBarMessage(Me, Me.mnNotify, MessageTypes.TypeWarning, _
                                     "Updated Pesticide data is available from the FENNERIO WIN-PST web site.".ToString)
                    ' DocumentCompleted can fire once per frame of a page, so this count can rise
                    ' more than once per navigation.
                    MSFPUSoilsTabCnt += 1

                End If
            End If

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+wbWINPSTPage_DocumentCompleted")
        End Try

    End Sub
End Class
