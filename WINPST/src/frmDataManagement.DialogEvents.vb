' Event handlers and helpers for the data management dialog, working against one shared OleDb
' connection, OleDbConnection1. On load, the global database paths and flags are copied into
' staged form fields (the sLoad… members), and the active ingredient, alternate name and product
' lists are bound from the database. OK writes the checked survey areas and the SSURGO flag to
' SiteOptions, copies them back to the globals, and saves the paths only if they changed. Cancel
' resets the staged paths from the globals. The reset routines run bulk updates inside a
' transaction. Every close then saves the database paths and the main options. RunScalar and the
' reset routines close the connection when they finish, but the list handlers leave it open.
Imports System.Object
Imports System.IO
Imports System.ComponentModel
Imports System.Windows.Forms

Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports Syncfusion
Imports Syncfusion.Windows
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms.Tools.XPMenus

Imports WINPST.WinPstCommon
Imports WINPST.putLogFunctions
Imports System.Math

Partial Public Class frmDataManagement
    Inherits System.Windows.Forms.Form

#Region "Dialog Form Code"
    ''' <summary>
    ''' The count covers rows whose fourth column reads "Y". The warning appears only when some row
    ''' is not "Y" and nothing is checked. For example, with 5 rows, 2 of them "Y" and no checks,
    ''' the prompt is shown; with all 5 "Y", no prompt is shown. Answering No leaves the dialog open
    ''' with nothing saved.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Dim myItem As ListViewItem
            Dim iCount As Integer = 0
            For Each myItem In lvSurveyAreas.Items
                If myItem.SubItems(3).Text.ToString() = "Y" Then
                    iCount += 1
                End If
            Next
            If lvSurveyAreas.Items.Count <> iCount Then
                If (lvSurveyAreas.CheckedItems.Count = 0) Then
                    Dim choice As DialogResult = MDMsgBox("When no Soil Survey Area selections are made, all Soil Survey Areas in the SSURGO database will be selected." & vbNewLine & "This may take some time." & vbNewLine & vbNewLine & "Do you want to continue?", "Warning - No Soil Survey Areas were selected", MDMsgBoxStyleEnum.MsgYesNo, "", "", False)
                    If choice = System.Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            ' Each checked row adds "|" plus its second column. Checking ids A and B gives "|A|B",
            ' and SaveSurveyAreas trims that to "A|B". An empty string means no areas were chosen.
            Me.sLoadsgblstssaid = String.Empty
            Dim item As ListViewItem
            For Each item In Me.lvSurveyAreas.Items
                If item.Checked Then
                    Me.sLoadsgblstssaid = Me.sLoadsgblstssaid & "|" & item.SubItems(1).Text.ToString.Trim
                End If
            Next
            ' SaveSurveyAreas logs and rethrows on failure, so control jumps to the catch below
            ' and DialogResult is never set, which keeps the dialog open.
            SaveSurveyAreas()
            ' The database paths are saved here only when either staged path differs from its
            ' global. The Closing handler saves them again regardless.
            If sLoadSSURGODBPath = sgblSSURGODBPath And sLoadMainDBPath = sgblMainDBPath Then
            Else
                SaveDataBaseFilePaths()
            End If

            Dim bForm As Form = Me.ParentForm
            ' Setting DialogResult closes the modal dialog, which raises the Closing handler
            ' below.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+btnClose_Click")
        End Try

    End Sub

    ''' <summary>
    ''' ResetAIs handles its own rollback and message, so this catch only sees failures raised
    ''' before its transaction starts, such as opening the connection.
    ''' </summary>
    Private Sub btnResetAIs_Click(sender As Object, e As EventArgs) Handles btnResetAIs.Click
        Try
            ResetAIs()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+btnResetAIs_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the AI reset, except that ResetProducts closes the connection only if it is
    ''' open.
    ''' </summary>
    Private Sub btnResetProducts_Click(sender As Object, e As EventArgs) Handles btnResetProducts.Click
        Try
            ResetProducts()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+btnResetProducts_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Every AIS row whose PC_CODE matches the combo text gets the selected alternate name. OleDb
    ''' binds "?" markers by position, so the two AddWithValue calls must stay in this order. The
    ''' connection is left open afterwards.
    ''' </summary>
    Private Sub btnSetName_Click(sender As Object, e As EventArgs) Handles btnSetName.Click
        Try
            Dim cmd As New OleDbCommand
            If (OleDbConnection1.State = ConnectionState.Closed) Then OleDbConnection1.Open()
            cmd.Connection = OleDbConnection1
            cmd.CommandText = " Update  AIS  Set  ai_name  =  ? Where PC_CODE=?"
            cmd.Parameters.AddWithValue("@ai_name", lstAltNames.Text)
            cmd.Parameters.AddWithValue("@PC_CODE", cboAIPCCode.Text)

            cmd.ExecuteNonQuery()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+btnSetName_Click")
        Finally
        End Try

    End Sub
    ''' <summary>
    ''' Row i of the product table is taken as the row behind list index i, which holds only while
    ''' the bound list shows the table rows in table order. Duplicates are detected by display text
    ''' and skipped with a message. Update then sends the added rows to the database, and
    ''' AcceptChanges marks them unchanged.
    ''' </summary>
    Private Sub btnAddProduct_Click(sender As Object, e As EventArgs) Handles btnAddProduct.Click
        Try
            Dim selectedList As ArrayList = New ArrayList
            Dim r As DataRow
            Dim i As Integer
            Dim str As String
            For i = 0 To lstProducts.Items.Count - 1
                If lstProducts.GetSelected(i) Then
                    str = lstProducts.GetItemText(lstProducts.Items(i))
                    If lstUserProducts.FindStringExact(str) = -1 Then
                        r = DsProducts1.Tables(0).Rows(i)
                        DsUserProducts1.Tables(0).Rows.Add(r.ItemArray)
                    Else
                        MsgBox(" That one is already in the list.")
                    End If
                End If
            Next
            adpUserProducts.Update(DsUserProducts1.Tables(0))
            DsUserProducts1.Tables(0).AcceptChanges()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+btnAddProduct_Click")
        End Try
    End Sub
    ''' <summary>
    ''' The loop runs backwards because removing a row shifts the later indexes. With items 1 and 3
    ''' of 5 selected, item 3 goes first, so index 1 still points at the right row. Each row is
    ''' deleted in the database by Reg_No, then removed from the table, so the adapter Update has no
    ''' pending delete for it.
    ''' </summary>
    Private Sub btnRemoveProduct_Click(sender As Object, e As EventArgs) Handles btnRemoveProduct.Click

        Try
            Dim i As Integer
            Dim r As DataRow
            Dim cmd As New OleDbCommand
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            cmd.Connection = OleDbConnection1
            For i = lstUserProducts.Items.Count - 1 To 0 Step -1
                If lstUserProducts.GetSelected(i) Then
                    r = DsUserProducts1.Tables(0).Rows(i)
                    cmd.CommandText = "DELETE FROM USERProducts WHERE (Reg_No = ? )"
                    ' The command is reused on every pass, so the parameters from the previous
                    ' Reg_No must be cleared first.
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@Reg_No", r("Reg_No"))
                    cmd.ExecuteNonQuery()
                    DsUserProducts1.Tables(0).Rows.Remove(r)
                End If
            Next
            adpUserProducts.Update(DsUserProducts1.Tables(0))
            DsUserProducts1.Tables(0).AcceptChanges()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+btnRemoveProduct_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Only the staged paths are put back. The Closing handler runs after this, so it saves the
    ''' global values rather than any edits made in the dialog.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try

            If Me.sLoadSSURGODBPath <> sgblSSURGODBPath Then
                Me.sLoadSSURGODBPath = sgblSSURGODBPath
            End If
            If Me.sLoadMainDBPath <> sgblMainDBPath Then
                Me.sLoadMainDBPath = sgblMainDBPath
            End If
            ' Set here, after the paths are put back: Mono closes a dialog as soon as a button
            ' sets its DialogResult, before the button's Click handler runs.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+btnCancel_Click")
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' The help file sits next to the executable, and if it is absent the button does nothing. The
    ''' topic follows the first visible tab, checked in the order soil, AI, chemical, main database;
    ''' if none is visible, no help opens.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim sPathAppl As String
        Try

            sPathAppl = Application.StartupPath + "\" & "WinPstHelp.chm"
            If (Not File.Exists(sPathAppl)) Then Exit Sub
            If tabSoil.Visible = True Then
                System.Windows.Forms.Help.ShowHelp(Me, sPathAppl, "DataManagement\DMSoils.htm")
            ElseIf tabAI.Visible = True Then
                System.Windows.Forms.Help.ShowHelp(Me, sPathAppl, "DataManagement\DMActiveIngredients.htm")
            ElseIf tabChemical.Visible = True Then
                System.Windows.Forms.Help.ShowHelp(Me, sPathAppl, "DataManagement\DMProducts.htm")
            ElseIf tabMainDB.Visible = True Then
                System.Windows.Forms.Help.ShowHelp(Me, sPathAppl, "DataManagement\DMMainDatabase.htm")
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+btnHelp_Click")
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' The handler runs while the form is enabled, which includes the SelectedIndex = 0 assignment
    ''' during load. It fills the alternate name list with the Chemname rows for the selected PC
    ''' code and shows the third column, PC_NAME.
    ''' </summary>
    Private Sub cboAIPCCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAIPCCode.SelectedIndexChanged
        Try
            If Not Enabled Then Exit Sub
            Dim cmdAINames As New OleDbCommand("SELECT  PC_CODE, CNAME_TYPE , PC_NAME, EPA_CNAME_Type  FROM   Chemname WHERE    Chemname.PC_CODE =?", OleDbConnection1)
            cmdAINames.Parameters.AddWithValue("@PC_CODE", cboAIPCCode.Text)
            Dim adpAINames As New OleDbDataAdapter(cmdAINames)
            Dim dtAINames As New DataTable("AINameTable")
            adpAINames.Fill(dtAINames)
            lstAltNames.DataSource = dtAINames
            lstAltNames.DisplayMember = dtAINames.Columns(2).ToString()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+cboAIPCCode_SelectedIndexChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Survey areas come either from the SSURGO database through WinPstSoil or from Soil_ma. For
    ''' Soil_ma, the query joins name, ": ", state and id into a single SSANAME column. If
    ''' WinPstSoil returns Nothing, the method exits at once.
    ''' </summary>
    Private Sub getSoilSurveyAreas()
        Dim soildt As New DataTable("SoilTable")
        Dim selcted As New DataTable("Selected")

        Try

            If bLoadUseSSURGODB = True Then
                Dim sdb As New WinPstSoil
                sdb.DBPath = sLoadSSURGODBPath
                soildt = sdb.getSurveyAreas
                If soildt Is Nothing Then
                    Exit Sub
                End If

            Else
                Dim cmdSSA As New OleDbCommand("select Distinct   SSANAME  + ': ' +  STATE + SSAID as SSANAME FROM Soil_ma ", OleDbConnection1)
                Dim adpSSA As New OleDbDataAdapter(cmdSSA)
                Try
                    ' A Soil_ma query failure is both logged and shown to the user, together with
                    ' the stack trace.
                    adpSSA.Fill(soildt)
                Catch ex As Exception
                    WriteToErrorLogFile(ex.Message, ex, ToString() & "+getSoilSurveyAreas")
                    MsgBox(ex.Message + ex.StackTrace)
                Finally
                End Try
            End If


        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+getSoilSurveyAreas")
        Finally
        End Try

    End Sub
    Private Sub frmDataManagement_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Dim szS As Char = Chr(34)
        Try

            StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, "Loading Data Management, please wait ...")
            ' The connection string must be set before any fill or command below uses
            ' OleDbConnection1.
            OleDbConnection1.ConnectionString = _sconnect
            '# Use SSURGO

            bgblUseSSURGODB = True

            ' These staged copies are what the dialog edits. btnClose copies them back to the
            ' globals; btnCancel resets them from the globals.
            Me.sLoadMainDBPath = sgblMainDBPath
            Me.sLoadSSURGODBPath = sgblSSURGODBPath
            Me.sLoadsgblstssaid = sgblstssaid
            Me.bLoadUseSSURGODB = bgblUseSSURGODB
            SetDBUseMain(sgblMainDBPath)
            SetDBUseSSURGO(sgblSSURGODBPath)
            Me.bUseMainDefault = bDatabaseUseMainDefault
            Me.bUseSSURGODefault = bDatabaseUseSSURGODefault

            ' The cached SSURGO list is read using the main database path. When it comes back
            ' Nothing the combo stays unbound, but its text is still set to the current SSURGO
            ' path.
            Me.ddDataSet = GetCachedSSURGODBs(sgblMainDBPath)
            If Me.ddDataSet IsNot Nothing Then
                Me.cboSSURGOCached.DataSource = Me.ddDataSet.Tables("DBContent")
                Me.cboSSURGOCached.DisplayMember = "Path"
                Me.cboSSURGOCached.ValueMember = "File"
            End If
            Me.cboSSURGOCached.Text = sLoadSSURGODBPath.ToString()

            Me.ddMDBDataTable = dtMainDBLocations
            Me.cboDBMain.DataSource = Me.ddMDBDataTable
            Me.cboDBMain.DisplayMember = "Path"
            Me.cboDBMain.ValueMember = "File"

            loadMainInfo(Me.sLoadMainDBPath.ToString(), True)
            tbxMDBLocation.Text = Me.sLoadMainDBPath.ToString().Trim


            Me.btnHelp.Visible = True

            Me.btnChangeMainMDB.Enabled = False

            ' The SSURGO branch shows the SSURGO path and its reset and count controls. The other
            ' branch shows the main database path and hides those controls.
            If bgblUseSSURGODB = True Then
                Me.txtssurgopath.Text = Me.sLoadSSURGODBPath
                Me.btnResetLoaded.Visible = True
                Me.btnResetLoaded.Enabled = True
                Me.lblDBNbrLoaded.Visible = True
                Me.txtDBNbrLoaded.Visible = True
                Me.txtDBNbrLoaded.Enabled = True
                Me.grpDataFilters.Text = "Soil Survey Geographic (SSURGO) database"
            Else
                Me.txtssurgopath.Text = Me.sLoadMainDBPath
                Me.btnResetLoaded.Visible = False
                Me.btnResetLoaded.Enabled = False
                Me.lblDBNbrLoaded.Visible = False
                Me.txtDBNbrLoaded.Visible = False
                Me.txtDBNbrLoaded.Enabled = False
                Me.grpDataFilters.Text = "WinPst database ( -using default Massachusetts soils- )"
            End If
            Me.chkUseSSURGO.Checked = bgblUseSSURGODB

            If bUseMainDefault = True Then
                Me.cbxDBMainDatabaseDefault.Checked = True
            Else
                Me.cbxDBMainDatabaseDefault.Checked = False
            End If

            If bUseSSURGODefault = True Then
                Me.cbxDBSSURGODatabaseDefault.Checked = True
            Else
                Me.cbxDBSSURGODatabaseDefault.Checked = False
            End If

            Me.showSoilsInListView()

            ' One table feeds both the AI name list and the PC code combo, so the two stay aligned
            ' row for row. Setting SelectedIndex to 0 fires cboAIPCCode_SelectedIndexChanged,
            ' which loads the alternate names for the first code. An empty AIS table makes that
            ' assignment throw, which the inner catch logs and displays.
            Dim cmdAINames As New OleDbCommand("select AIS.AI_NAME,AIS.PC_CODE FROM AIS ORDER BY AIS.AI_NAME", OleDbConnection1)

            Dim adpAINames As New OleDbDataAdapter(cmdAINames)
            Dim dtAINames As New DataTable("AITable")

            Try
                adpAINames.Fill(dtAINames)
                lstAI.DataSource = dtAINames
                lstAI.DisplayMember = dtAINames.Columns(0).ToString()

                cboAIPCCode.DataSource = dtAINames
                cboAIPCCode.DisplayMember = dtAINames.Columns(1).ToString()
                cboAIPCCode.SelectedIndex = 0
            Catch ex As Exception
                WriteToErrorLogFile(ex.Message, ex, ToString() & "+frmDataManagement_Load")
                MsgBox(ex.Message + ex.StackTrace)
            Finally
            End Try

            DsUserProducts1.EnforceConstraints = False

            ' dtProducts and dtUserProducts are added here, and every later Tables(0) in this form
            ' refers to them.
            DsProducts1.Tables.Add(dtProducts)
            DsUserProducts1.Tables.Add(dtUserProducts)

            Try
                ' A failed product fill is only logged. A failed user products fill is also shown.
                ' Either way, the lists below are still bound to whatever rows loaded.
                adpProducts.Fill(DsProducts1.Tables(0))
            Catch ex As Exception
                WriteToErrorLogFile(ex.Message, ex, ToString() & "+frmDataManagement_Load")
            Finally
            End Try
            Try
                adpUserProducts.Fill(DsUserProducts1.Tables(0))
            Catch ex As Exception
                WriteToErrorLogFile(ex.Message, ex, ToString() & "+frmDataManagement_Load")
                MsgBox(ex.Message + ex.StackTrace)
            Finally
            End Try
            Me.lstProducts.DataSource = DsProducts1.Tables(0)
            Me.lstUserProducts.DataSource = DsUserProducts1.Tables(0)

            Me.lstProducts.DisplayMember = DsProducts1.Tables(0).Columns("PROD_NAME").ToString()
            Me.lstUserProducts.DisplayMember = DsUserProducts1.Tables(0).Columns("PROD_NAME").ToString()

            bDDLoaded = True
            bDDMDBLoaded = True

            ' A SSURGO path of exactly "C:\" is taken to mean no SSURGO database has been chosen
            ' yet. OK and Cancel are both disabled, so the user must locate one first.
            If Me.sLoadSSURGODBPath.ToString = "C:\" Then
                Me.btnCancel.Enabled = False
                Me.btnClose.Enabled = False
                StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, "Locate a starting SSURGO Database.")
            Else
                StatusBarMessage(Me, mnNotify, MessageTypes.TypeStandard, "")
            End If

            WriteToLogFile("X> frmDataManagement_Load", 1)

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+frmDataManagement_Load")
        Finally
        End Try
    End Sub

#End Region

#Region "  AI Defaults DB Reset"
    ''' <summary>
    ''' Each checked option overwrites one column in every AIS row. All of the chosen updates commit
    ''' together or roll back together. For example, with area and rate checked, two UPDATEs run
    ''' under one commit. The connection is closed on exit even if it was open before the call.
    ''' </summary>
    Public Sub ResetAIs()
        Dim cmd As New OleDbCommand
        If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
        cmd.Connection = OleDbConnection1
        Dim trans As OleDbTransaction
        trans = OleDbConnection1.BeginTransaction()
        cmd.Transaction = trans
        Try
            If chkAIAppArea.Checked Then
                cmd.CommandText = "Update  AIS  Set  app_area  =  'Broadcast'"
                cmd.ExecuteNonQuery()
            End If
            If Me.chkAIAppMethod.Checked() Then
                cmd.CommandText = "Update AIS   Set  app_meth  =  'Surface Applied'"
                cmd.ExecuteNonQuery()
            End If
            If chkAIAppRate.Checked Then
                cmd.CommandText = "Update  AIS  Set  app_rate  =  'Standard'"
                cmd.ExecuteNonQuery()
            End If

            trans.Commit()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+ResetAIs")
            ' Rollback can itself fail, for example if the connection dropped. That failure is
            ' logged separately so it does not hide the original error.
            Try
                trans.Rollback()
            Catch exRollback As Exception
                WriteToErrorLogFile(exRollback.Message, exRollback, ToString() & "+ResetAIs")
            End Try
            MsgBox("Sorry...that didn't go so well , it was rolled back.")
        Finally
            OleDbConnection1.Close()
        End Try
    End Sub
#End Region

#Region "  Product DB Reset"
    ''' <summary>
    ''' Same transaction pattern as ResetAIs. The area and method options update AIS, while the rate
    ''' option updates the formula table.
    ''' </summary>
    Public Sub ResetProducts()
        Dim cmd As New OleDbCommand
        If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
        cmd.Connection = OleDbConnection1
        Dim trans As OleDbTransaction
        trans = OleDbConnection1.BeginTransaction()
        cmd.Transaction = trans
        Try
            If Me.chkProdAppArea.Checked() Then
                cmd.CommandText = " Update  AIS  Set  app_area  =  'Broadcast'"
                cmd.ExecuteNonQuery()
            End If
            If Me.chkProdAppMethod.Checked() Then
                cmd.CommandText = " Update  AIS  Set  app_meth  =  'Surface Applied'"
                cmd.ExecuteNonQuery()
            End If
            If Me.chkProdAppRate.Checked() Then
                cmd.CommandText = " Update  formula  Set  app_rate  =  'Standard'"
                cmd.ExecuteNonQuery()
            End If
            trans.Commit()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+ResetProducts")
            Try
                trans.Rollback()
            Catch exRollback As Exception
                WriteToErrorLogFile(exRollback.Message, exRollback, ToString() & "+ResetProducts")
            End Try
            MsgBox("Sorry...that didn't go so well , it was rolled back.")
        Finally
            ' The state check avoids closing a connection that is not open, which can happen if
            ' opening it failed.
            If OleDbConnection1.State = ConnectionState.Open Then OleDbConnection1.Close()
        End Try
    End Sub
#End Region
   
    ''' <summary>
    ''' The pipes added while building the list are trimmed, and the id list and SSURGO flag are
    ''' then written to the SiteOptions row for the current site. Single quotes are doubled to fit
    ''' inside the SQL literals. The Boolean flag is concatenated as text, True or False. The
    ''' globals change only after the write succeeds, and a failure is rethrown so btnClose stops.
    ''' </summary>
    Private Sub SaveSurveyAreas()
        Try
            Me.sLoadsgblstssaid = Me.sLoadsgblstssaid.ToString.TrimStart("|"c)
            Me.sLoadsgblstssaid = Me.sLoadsgblstssaid.ToString.TrimEnd("|"c)
            ' write to db

            Me.RunScalar("UPDATE SiteOptions Set SiteUseSSURGODB = " & Me.bLoadUseSSURGODB & _
                        ", SoilSurveyAreas = '" & Replace(Me.sLoadsgblstssaid, "'", "''") & "'  WHERE SiteName = '" & Replace(sgblSiteName, "'", "''") & "'", Me.OleDbConnection1)

            bgblUseSSURGODB = bLoadUseSSURGODB
            sgblstssaid = sLoadsgblstssaid
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+SaveSurveyAreas")
            Throw
        Finally
        End Try


    End Sub


    ''' <summary>
    ''' Runs a single statement and returns its first value as Int16. Returns 0 when the statement
    ''' yields no value (as an UPDATE does). A failure is logged and raised again. The connection is
    ''' closed on every exit.
    ''' </summary>
    Public Function RunScalar(ByVal strSQL As String, ByRef cnnRunScalar As OleDbConnection) As Int16
        Dim cmdRunScalar As OleDbCommand
        Dim ReturnedScalarValue As Int16
        Try
            cmdRunScalar = New OleDbCommand
            If cnnRunScalar.State = ConnectionState.Closed Then cnnRunScalar.Open()
            cmdRunScalar.Connection = cnnRunScalar
            cmdRunScalar.CommandText = strSQL
            ' CShort throws for a first value outside the Int16 range, such as 40000. That error
            ' reaches the catch, is logged and rethrown.
            ReturnedScalarValue = CShort(cmdRunScalar.ExecuteScalar)

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+RunScalar")
            Throw
        Finally
            If cnnRunScalar.State = ConnectionState.Open Then cnnRunScalar.Close()
        End Try
        Return ReturnedScalarValue

    End Function

    ''' <summary>
    ''' This runs on every close, whether by OK, Cancel or the window box, and always saves the
    ''' paths and main options. A save failure is only logged and does not cancel the close.
    ''' </summary>
    Private Sub frmDataManagement_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Try
            SaveDataBaseFilePaths()
            SaveDBMainOptionSettings()

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, ToString() & "+frmDataManagement_Closing")
        End Try
    End Sub

End Class
