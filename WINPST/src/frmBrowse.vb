' Shows fish, human and bee toxicity tables in one grid and filters them by a chosen column as the
' user types. On load, loadData reads the fish and human tables over the OleDb connection. The bee
' table comes from the shared dsBeeToxData. Each table gets a default DataView kept in a dv field.
' FillGrid does the first binding and resets the search controls; after that, each change to the
' search text, match mode, column or table goes through showGridView, which builds a filtered view
' or falls back to the default one. The doColumns routines and doColumnWidths then order and size
' whatever columns the bound table has.
Imports System.Data.OleDb

Public Class frmBrowse

    ''' <summary>
    ''' showGridView sets this to the bee row filter when search text is present and clears it when
    ''' the box is empty.
    ''' </summary>
    Dim sFilterBee As String   'used to restore the original filter if not narrowed


    ''' <summary>
    ''' Filled by loadData and set to Nothing when a query fails before its table is created, which
    ''' frmBrowse_Load then reports as NOT FOUND.
    ''' </summary>
    Dim dsFish As DataSet
    Dim dsHum As DataSet

    ''' <summary>
    ''' Unfiltered views that are bound whenever the search box is empty. They are built once in
    ''' frmBrowse_Load, so each stays Nothing if its data set did not load.
    ''' </summary>
    Dim dvFish As DataView
    Dim dvHum As DataView
    Dim dvBee As DataView

    ''' <summary>
    ''' Passed to StatusBarMessage so that load progress and missing-data warnings reach the status
    ''' bar.
    ''' </summary>
    Public WithEvents mnNotify As WINPST.MNMsgNotify

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub 'New

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnClose_Click")
        End Try
    End Sub

    Private Sub frmBrowse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            WriteToLogFile("E> frmBrowse_Load", 1)

            ' When newer pesticide data is flagged, that warning stays on screen, because the
            ' closing Ready message is only posted when MSFPUNewer is False.
            If MSFPUNewer Then
                StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, "Updated Pesticide data is available from the FENNERIO WIN-PST web site.".ToString())
            Else
                StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, "Loading Toxicity data, please wait ...")
            End If

            ' The connection string must be set before loadData, which opens OleDbConnection1 if
            ' it is closed.
            MSFDatabaseSourceName = sgblMainDBPath
            OleDbConnection1.ConnectionString = MSFMainDBConnectstring

            loadData()
            grpBeeSort.Visible = False

            If dsFish Is Nothing Then
                StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, "Fish Toxicity data - NOT FOUND")
            Else
                ' Checking Fish here only selects the table; FillGrid below binds the grid
                ' directly rather than relying on the CheckedChanged handler, which refreshes only
                ' when the form is visible.
                rdoFish.Checked = True

                dvFish = New DataView
                dvFish.Table = dsFish.Tables("Fish")
                ' FillGrid runs only when fish data exists. dvHum and dvBee, built below, are
                ' bound later when their radio buttons are chosen.
                FillGrid()
            End If

            If dsHum Is Nothing Then
                StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, "Human Toxicity data - NOT FOUND")
            Else
                dvHum = New DataView
                dvHum.Table = dsHum.Tables("Human")
            End If

            ' Bee data is held in the shared dsBeeToxData and is loaded here only if it is absent.
            ' It is checked again afterwards, so a failed load disables the Bee choice instead of
            ' leaving a dead option.
            If dsBeeToxData Is Nothing Then LoadBeeToxTable()
            If dsBeeToxData Is Nothing Then
                StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, "Bee Toxicity data - NOT FOUND")
                rdoBee.Enabled = False
            Else
                dvBee = New DataView
                dvBee.Table = dsBeeToxData.Tables("BeeTox")
            End If

            If MSFPUNewer = False Then
                StatusBarMessage(Me, mnNotify, MessageTypes.TypeStandard, "Ready ...")
            End If

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+frmBrowse_Load")
        End Try

    End Sub
    ''' <summary>
    ''' Binds the default view for the checked table and applies that table's column order. It then
    ''' resets the search box and column picker, so no earlier filter carries over. If the checked
    ''' table's view is Nothing, the grid keeps its previous source.
    ''' </summary>
    Private Sub FillGrid()
        Try
            With DataGridView1
                .SuspendLayout()

                If rdoHuman.Checked Then
                    If dvHum Is Nothing Then
                    Else
                        DataGridView1.DataSource = dvHum
                        doColumnsHuman()
                    End If
                ElseIf rdoFish.Checked Then
                    If dvFish Is Nothing Then
                    Else
                        DataGridView1.DataSource = dvFish
                        doColumnsFish()
                    End If
                Else
                    If dvBee Is Nothing Then
                    Else
                        DataGridView1.DataSource = dvBee
                        doColumnsBee()
                    End If
                End If

                ' Clearing the text raises TextChanged, which calls showGridView without a
                ' Visible check; SelectedIndexChanged calls it only once the form is visible.
                txtContains.Text = ""
                ' Setting index 0 requires cboFind to hold at least one item; on an empty list the
                ' assignment throws, and the catch skips doColumnWidths.
                cboFind.SelectedIndex = 0

                doColumnWidths()
                .ResumeLayout()
            End With

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+FillGrid")
        End Try

    End Sub

    ''' <summary>
    ''' Switching tables raises CheckedChanged on both the cleared and the newly set radio button,
    ''' so showGridView can run twice for one click.
    ''' </summary>
    Private Sub rdoFish_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFish.CheckedChanged
        Try
            If Me.Visible Then showGridView()

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rdoFish_CheckedChanged")
        End Try
    End Sub

    Private Sub rdoHuman_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoHuman.CheckedChanged
        Try
            If Me.Visible Then showGridView()

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rdoHuman_CheckedChanged")
        End Try
    End Sub

    Private Sub rdoBee_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoBee.CheckedChanged
        Try
            If Me.Visible Then showGridView()

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rdoBee_CheckedChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Re-filters on every keystroke; emptying the box rebinds the stored unfiltered view.
    ''' </summary>
    Private Sub txtContains_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtContains.TextChanged
        Try
            showGridView()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+txtContains_TextChanged")

        End Try
    End Sub

    ''' <summary>
    ''' Changing the match mode raises this handler and rdoBeginsWith's handler, since one button
    ''' clears as the other is set; each handler rebuilds the filter.
    ''' </summary>
    Private Sub rdoContains_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoContains.CheckedChanged
        Try
            showGridView()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rdoContains_CheckedChanged")

        End Try
    End Sub

    Private Sub rdoBeginsWith_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoBeginsWith.CheckedChanged
        Try
            showGridView()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+frmBrowse_Load")
        End Try
    End Sub
    ''' <summary>
    ''' The event's Cancel flag is never set, so the close always goes ahead after the window state
    ''' is changed.
    ''' </summary>
    Private Sub frmBrowse_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            Me.WindowState = FormWindowState.Maximized

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+frmBrowse_Closing")

        End Try
    End Sub

    Private Sub cboFind_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFind.SelectedIndexChanged
        Try
            If Me.Visible Then showGridView()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cboFind_SelectedIndexChanged")

        End Try
    End Sub
    Private Sub cboBeeSort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBeeSort.SelectedIndexChanged
        Dim sBeeSort As String = ""
        Dim dtBeeTox As DataTable
        Dim dvTemp As DataView
        Try

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cboBeeSort_SelectedIndexChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Reads HUMTOX and FISHTOX into separate data sets with tables named Human and Fish. It opens
    ''' the shared connection only if it is closed, and Finally closes it on both success and
    ''' failure.
    ''' </summary>
    Private Sub loadData()

        Try

            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()

            Dim str As String
            Dim oCmd As OleDbCommand
            Dim oDa As OleDbDataAdapter

            'HumTox
            str = "SELECT " & _
                "HUMTOX.CHEMICAL, " & _
                "HUMTOX.CHEM_ID, " & _
                "HUMTOX.PC_CODE, " & _
                "HUMTOX.TOX_PPB, " & _
                "HUMTOX.TOX_TYPE, " & _
                "HUMTOX.TOX_TIME, " & _
                "HUMTOX.SOURCE, " & _
                "HUMTOX.CANCERGRP, " & _
                "HUMTOX.QSTAR, " & _
                "HUMTOX.OPPRFD, " & _
                "HUMTOX.WHORFD, " & _
                "HUMTOX.OWRFD, " & _
                "HUMTOX.EPARFD, " & _
                "HUMTOX.STUDY_NAME, " & _
                "HUMTOX.STUDY_CAS, " & _
                "HUMTOX.STUDY_PC, " & _
                "HUMTOX.STUDY_TIME, " & _
                "HUMTOX.COMMENT, " & _
                "HUMTOX.COMMENT1, " & _
                "HUMTOX.IMPORTDATE, " & _
                "CStr([CHEM_ID]) AS sCHEM_ID " & _
       "FROM HUMTOX"
            ' Each query adds sCHEM_ID, which is CHEM_ID converted to text by CStr. showGridView
            ' swaps CHEM_ID for this text column on the fish and human tables when it builds its
            ' LIKE filter.
            oCmd = New OleDbCommand(str, OleDbConnection1)
            oDa = New OleDbDataAdapter(oCmd)
            dsHum = New DataSet()
            oDa.Fill(dsHum, "Human")

            'Fishtox
            str = "SELECT " & _
                "FISHTOX.CHEMICAL, " & _
                "FISHTOX.CHEM_ID, " & _
                "FISHTOX.PC_CODE, " & _
                "FISHTOX.GT_LT, " & _
                "FISHTOX.TOX_PPB, " & _
                "FISHTOX.TOX_TYPE, " & _
                "FISHTOX.TOX_TIME, " & _
                "FISHTOX.SOURCE, " & _
                "FISHTOX.TAXA, " & _
                "FISHTOX.NAME, " & _
                "FISHTOX.TAXONOMIC, " & _
                "FISHTOX.AGE, " & _
                "FISHTOX.AI_PERCENT, " & _
                "FISHTOX.USEPATTERN, " & _
                "FISHTOX.STUDY_NAME, " & _
                "FISHTOX.STUDY_CAS, " & _
                "FISHTOX.STUDY_TIME, " & _
                "FISHTOX.COMMENT, " & _
                "FISHTOX.COMMENT1, " & _
                "FISHTOX.IMPORTDATE, " & _
                "CStr([CHEM_ID]) AS sCHEM_ID " & _
                "FROM FISHTOX"

            oCmd = New OleDbCommand(str, OleDbConnection1)
            oDa = New OleDbDataAdapter(oCmd)
            dsFish = New DataSet()
            oDa.Fill(dsFish, "Fish")

        Catch ex As Exception
            ' A failure before Fill creates the table leaves an empty data set, and nulling it
            ' makes frmBrowse_Load show NOT FOUND. If the human query throws, the fish query never
            ' runs in this call.
            If dsHum IsNot Nothing AndAlso dsHum.Tables("Human") Is Nothing Then dsHum = Nothing
            If dsFish IsNot Nothing AndAlso dsFish.Tables("Fish") Is Nothing Then dsFish = Nothing
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+loadData")
        Finally
            OleDbConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the grid for the checked table. With search text, it uses a new DataView filtered on
    ''' the chosen column and sorted ascending on it; with an empty box, it uses the stored default
    ''' view. Example: column CHEMICAL, text ben and Begins with give the filter CHEMICAL LIKE
    ''' 'ben*' and the sort CHEMICAL ASC; Contains gives CHEMICAL LIKE '*ben*'.
    ''' </summary>
    Private Sub showGridView()
        Dim dv As DataView
        Dim dt As DataTable

        Dim sColumn As String = String.Empty
        Dim sRowFilter As String = ""
        Dim sSort As String = ""
        Try
            ' With no column chosen there is nothing to filter on, so the grid is left unchanged.
            If cboFind.SelectedItem Is Nothing Then Exit Sub

            sColumn = cboFind.SelectedItem.ToString().Trim()
            ' Replace swaps the text inside the column name, so CHEM_ID becomes sCHEM_ID. Bee
            ' column names are used as chosen, since only the fish and human queries add sCHEM_ID.
            If rdoFish.Checked Or rdoHuman.Checked Then sColumn = Replace(sColumn, "CHEM_ID", "sCHEM_ID")
            sSort = sColumn & " ASC"
            ' Inner wildcard characters are escaped first, and single quotes are then doubled so
            ' that text such as it's stays inside the quoted literal as it''s.
            Dim sFind As String = EscapeLikeValue(txtContains.Text.ToString().Trim()).Replace("'", "''")
            ' The group caption follows the mode: Begins with anchors the match at the start,
            ' while Contains allows a match anywhere in the value.
            If rdoBeginsWith.Checked Then
                grpFilterAI.Text = "Locate records where"
                sRowFilter = sColumn & " LIKE '" & sFind & "*'"
            Else
                grpFilterAI.Text = "Show records where"
                sRowFilter = sColumn & " LIKE '*" & sFind & "*'"
            End If

            With DataGridView1
                .SuspendLayout()

                If rdoFish.Checked Then
                    ' The length test uses the untrimmed text, so a box holding only spaces still
                    ' builds a filtered view, with an empty search value inside the pattern.
                    If txtContains.Text.Length > 0 Then
                        dt = dsFish.Tables("Fish")
                        ' Fish and human views read OriginalRows, while the bee view below reads
                        ' CurrentRows of the shared bee table.
                        dv = New DataView(dt, sRowFilter, sSort, DataViewRowState.OriginalRows)
                        DataGridView1.DataSource = dv
                    Else
                        DataGridView1.DataSource = dvFish
                    End If
                    doColumnsFish()
                ElseIf rdoHuman.Checked Then
                    If txtContains.Text.Length > 0 Then
                        dt = dsHum.Tables("Human")
                        dv = New DataView(dt, sRowFilter, sSort, DataViewRowState.OriginalRows)
                        DataGridView1.DataSource = dv
                    Else
                        DataGridView1.DataSource = dvHum
                    End If
                    doColumnsHuman()
                Else                'bee
                    If txtContains.Text.Length > 0 Then

                        dt = dsBeeToxData.Tables("BeeTox")
                        dv = New DataView(dt, sRowFilter, sSort, DataViewRowState.CurrentRows)
                        DataGridView1.DataSource = dv
                        ' The applied bee filter is recorded in sFilterBee.
                        sFilterBee = sRowFilter
                    Else
                        DataGridView1.DataSource = dvBee
                        sFilterBee = ""
                    End If
                    doColumnsBee()
                End If

                ' Widths are reapplied after each rebind, because the newly bound view decides
                ' which columns the grid holds.
                doColumnWidths()
                .ResumeLayout()
            End With


        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+showGridView")
        End Try
    End Sub
    ''' <summary>
    ''' Makes *, %, [ and ] inside the text literal for a LIKE filter. A * or % at either end stays
    ''' a wildcard, as the filter allows them there.
    ''' </summary>
    Private Function EscapeLikeValue(ByVal s As String) As String
        ' Example: *a%b* trims to the core a%b, which becomes a[%]b, so the result is *a[%]b*.
        ' Input made only of wildcards, such as **, has an empty core and is returned unchanged.
        Dim sCore As String = s.Trim("*"c, "%"c)
        Dim sb As New System.Text.StringBuilder()
        For Each c As Char In sCore
            Select Case c
                Case "*"c, "%"c, "["c, "]"c
                    sb.Append("[").Append(c).Append("]")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return If(sCore = "", s, s.Replace(sCore, sb.ToString()))
    End Function

    ''' <summary>
    ''' Each width sits in its own Try because the fish, human and bee tables have different
    ''' columns. Looking up a missing column by name gives Nothing, and the resulting error is
    ''' swallowed so the remaining widths still apply.
    ''' </summary>
    Private Sub doColumnWidths()
        Try

            Try : DataGridView1.Columns("CHEMICAL").Width = 160 : Catch ex As Exception : End Try
            Try : DataGridView1.Columns("CHEM_ID").Width = 60 : Catch ex As Exception : End Try

            Try : DataGridView1.Columns("GT_LT").Width = 50 : Catch ex As Exception : End Try
            Try : DataGridView1.Columns("PC_CODE").Width = 70 : Catch ex As Exception : End Try
            Try : DataGridView1.Columns("TOX_PPB").Width = 70 : Catch ex As Exception : End Try
            Try : DataGridView1.Columns("TOX_TYPE").Width = 90 : Catch ex As Exception : End Try
            Try : DataGridView1.Columns("TOX_TIME").Width = 90 : Catch ex As Exception : End Try

            Try : DataGridView1.Columns("AGE").Width = 70 : Catch ex As Exception : End Try
            Try : DataGridView1.Columns("TAXA").Width = 70 : Catch ex As Exception : End Try

            Try : DataGridView1.Columns("sCHEM_ID").Width = 70 : Catch ex As Exception : End Try

            Try : DataGridView1.Columns("QSTAR").Width = 70 : Catch ex As Exception : End Try

            Try : DataGridView1.Columns("OPPRFD").Width = 80 : Catch ex As Exception : End Try
            Try : DataGridView1.Columns("WHORFD").Width = 80 : Catch ex As Exception : End Try
            Try : DataGridView1.Columns("OWRFD").Width = 80 : Catch ex As Exception : End Try
            Try : DataGridView1.Columns("EPARFD").Width = 80 : Catch ex As Exception : End Try
            Try : DataGridView1.Columns("STUDY_PC").Width = 90 : Catch ex As Exception : End Try

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+doColumnWidths")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the bee table's column order. All assignments share one Try, so the first column name
    ''' the bee table lacks stops the remaining assignments and is logged. Names such as
    ''' TOXICITY_(UGB) must match the bee table exactly.
    ''' </summary>
    Private Sub doColumnsBee()
        Try

            With DataGridView1
                .Columns("CHEMICAL").DisplayIndex = 0
                .Columns("PC_CODE").DisplayIndex = 1
                .Columns("CAS_NO").DisplayIndex = 2
                .Columns("USEPATTERN").DisplayIndex = 3
                .Columns("COMMON_NAME").DisplayIndex = 4
                .Columns("SCIENTIFIC_NAME").DisplayIndex = 5
                .Columns("TOXICITY_RATING").DisplayIndex = 6
                .Columns("TOXICITY_(UGB)").DisplayIndex = 7

                .Columns("AGE").DisplayIndex = 8
                .Columns("AI_PERCENT").DisplayIndex = 9
                .Columns("STUDY_TIME").DisplayIndex = 10
                .Columns("DOSE_TYPE").DisplayIndex = 11
                .Columns("GT_LT").DisplayIndex = 12
                .Columns("NOEL_GT_LT").DisplayIndex = 13
                .Columns("NOEL_(UGB)").DisplayIndex = 14
                .Columns("TAXA").DisplayIndex = 15

                .Columns("CHEM_ID").DisplayIndex = 16

            End With

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+doColumnsBee")
        End Try
    End Sub
    ''' <summary>
    ''' Orders the fish columns in the sequence of the FISHTOX query, with the text copy sCHEM_ID
    ''' last. As in the bee routine, a missing column ends the reordering at that point.
    ''' </summary>
    Private Sub doColumnsFish()
        Try
            With DataGridView1
                .Columns("CHEMICAL").DisplayIndex = 0
                .Columns("CHEM_ID").DisplayIndex = 1
                .Columns("PC_CODE").DisplayIndex = 2
                .Columns("GT_LT").DisplayIndex = 3
                .Columns("TOX_PPB").DisplayIndex = 4
                .Columns("TOX_TYPE").DisplayIndex = 5
                .Columns("TOX_TIME").DisplayIndex = 6
                .Columns("SOURCE").DisplayIndex = 7
                .Columns("TAXA").DisplayIndex = 8
                .Columns("NAME").DisplayIndex = 9
                .Columns("TAXONOMIC").DisplayIndex = 10
                .Columns("AGE").DisplayIndex = 11
                .Columns("AI_PERCENT").DisplayIndex = 12
                .Columns("USEPATTERN").DisplayIndex = 13
                .Columns("STUDY_NAME").DisplayIndex = 14
                .Columns("STUDY_CAS").DisplayIndex = 15
                .Columns("STUDY_TIME").DisplayIndex = 16
                .Columns("COMMENT").DisplayIndex = 17
                .Columns("COMMENT1").DisplayIndex = 18
                .Columns("IMPORTDATE").DisplayIndex = 19
                .Columns("sCHEM_ID").DisplayIndex = 20


            End With
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+doColumnsFish")

        End Try
    End Sub
    ''' <summary>
    ''' Orders the human columns in the sequence of the HUMTOX query, with sCHEM_ID last. Renaming a
    ''' column in the query requires the matching change here, or the reordering stops at that
    ''' column.
    ''' </summary>
    Private Sub doColumnsHuman()
        Try
            With DataGridView1
                .Columns("CHEMICAL").DisplayIndex = 0
                .Columns("CHEM_ID").DisplayIndex = 1
                .Columns("PC_CODE").DisplayIndex = 2
                .Columns("TOX_PPB").DisplayIndex = 3
                .Columns("TOX_TYPE").DisplayIndex = 4
                .Columns("TOX_TIME").DisplayIndex = 5
                .Columns("SOURCE").DisplayIndex = 6
                .Columns("CANCERGRP").DisplayIndex = 7
                .Columns("QSTAR").DisplayIndex = 8
                .Columns("OPPRFD").DisplayIndex = 9
                .Columns("WHORFD").DisplayIndex = 10
                .Columns("OWRFD").DisplayIndex = 11
                .Columns("EPARFD").DisplayIndex = 12
                .Columns("STUDY_NAME").DisplayIndex = 13
                .Columns("STUDY_CAS").DisplayIndex = 14
                .Columns("STUDY_PC").DisplayIndex = 15
                .Columns("STUDY_TIME").DisplayIndex = 16
                .Columns("COMMENT").DisplayIndex = 17
                .Columns("COMMENT1").DisplayIndex = 18
                .Columns("IMPORTDATE").DisplayIndex = 19
                .Columns("sCHEM_ID").DisplayIndex = 20

            End With

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+doColumnsHuman")
        End Try
    End Sub

End Class
