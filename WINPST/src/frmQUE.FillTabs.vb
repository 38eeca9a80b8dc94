Imports System.Data.OleDb

Partial Public Class frmQUE
    Inherits System.Windows.Forms.Form

#Region "Filling the tabs"

    Private dtTexture As DataTable
    Private colDirtyAIRows As New ArrayList
    Private colDirtyProductRows As New ArrayList
    ' The scenario row last clicked (grdSavedJobs_MouseUp): once its table is refilled, Mono's
    ' DataGrid keeps CurrentRowIndex at 0 whatever row is clicked.
    Private iScenarioRow As Integer

    ''' <summary>
    ''' Fills the soil tab from the soil survey areas chosen in SiteOptions (all areas of the soil
    ''' database when none are chosen). WinPstSoil loads an area that is not cached yet from the soil
    ''' database into SoilLoaded, then the soils come back from there.
    ''' </summary>
    Private Sub FillSoilGrid()
        Try
            sObj = New WinPstSoil
            sObj.DBPath = sgblSSURGODBPath
            sObj.WINPSTDBPath = sgblMainDBPath
            If Not sgblstssaid Is Nothing AndAlso sgblstssaid.Trim.Length > 2 Then
                aSymbol = Split(sgblstssaid, "|")
            Else
                aSymbol = Nothing
            End If
            dsQUESoils.Clear()
            If sObj.chkForSoilLoaded(dsQUESoils, aSymbol) Is Nothing Then
                WinPstCommon.StatusBarMessage(Me, mnNotify, MessageTypes.TypeError, "The soils could not be loaded.")
            End If
            dtSoil = dsQUESoils.Tables("Soil_ma")
            dvSoil.Table = dtSoil
            grdQUESoil.DataSource = dvSoil

            ' One entry per survey area; the soil grid shows the area chosen here.
            dsSurveyArea = New DataSet
            dsSurveyArea.Tables.Add(dtSoil.DefaultView.ToTable("Stssaid", True, "SSANAME", "STATE", "SSAID"))
            dsSurveyArea.Tables("Stssaid").DefaultView.Sort = "SSANAME"
            cboChgSurveyArea.ValueMember = ""
            cboChgSurveyArea.DataSource = dsSurveyArea.Tables("Stssaid").DefaultView
            cboChgSurveyArea.DisplayMember = "SSANAME"
            SetSurveyAreaFilter()
            WinPstCommon.StatusBarMessage(Me, mnNotify, MessageTypes.TypeStandard, "Ready ...")
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+FillSoilGrid")
        End Try
    End Sub

    ''' <summary>
    ''' Restricts the soil grid to the survey area chosen in cboChgSurveyArea.
    ''' </summary>
    Private Sub SetSurveyAreaFilter()
        Dim drvArea As DataRowView = TryCast(cboChgSurveyArea.SelectedItem, DataRowView)
        If drvArea Is Nothing Then
            SoilFilter = ""
        Else
            SoilFilter = "STATE = '" & drvArea("STATE").ToString.Replace("'", "''") & "' AND SSAID = '" & _
                         drvArea("SSAID").ToString.Replace("'", "''") & "'"
        End If
        FilterSoilsGrid()
    End Sub

    ''' <summary>
    ''' Fills the AI tab: each active ingredient with its properties (one row per pH where they
    ''' depend on it), its management and its toxicity, and the alternate names that the AI search
    ''' also looks through.
    ''' </summary>
    Private Sub FillAIGrid()
        Try
            Dim daAltNames As New OleDbDataAdapter(New OleDbCommand("SELECT PC_CODE, PC_NAME FROM CHEMNAME ORDER BY PC_CODE", OleDbConnection3))
            daAIs.SelectCommand = New OleDbCommand("SELECT AIS.AI_NAME AS Name, AIS.PC_CODE AS PCCode, CHEMBYPH.PH, CHEMBYPH.HL, " & _
                "CHEMBYPH.KOC, CHEMBYPH.SOL, AIS.APP_AREA, AIS.APP_METH, AIS.APP_RATE, '' AS PLP, '' AS PSRP, '' AS PARP, " & _
                "HUMTOX.TOX_PPB AS HumanTox, HUMTOX.TOX_TYPE AS HumanToxType, " & _
                "(SELECT MIN(TOX_PPB) FROM FISHTOX WHERE FISHTOX.PC_CODE = AIS.PC_CODE AND FISHTOX.TOX_TYPE = 'MATC') AS MATC, " & _
                "(SELECT MIN(TOX_PPB) FROM FISHTOX WHERE FISHTOX.PC_CODE = AIS.PC_CODE AND FISHTOX.TOX_TYPE = 'STV') AS STV, " & _
                "'' AS EATHuman, '' AS EATMATC, '' AS EATSTV " & _
                "FROM (AIS LEFT JOIN CHEMBYPH ON AIS.PC_CODE = CHEMBYPH.PC_CODE) LEFT JOIN HUMTOX ON AIS.PC_CODE = HUMTOX.PC_CODE " & _
                "ORDER BY AIS.AI_NAME, CHEMBYPH.PH", OleDbConnection3)
            dsAIs.Tables.Clear()
            dtAI = New DataTable("AITable")
            dtAIAltName = New DataTable("AlternateNames")
            dsAIs.Tables.Add(dtAI)
            dsAIs.Tables.Add(dtAIAltName)
            daAIs.Fill(dtAI)
            daAltNames.Fill(dtAIAltName)
            AddHandler dtAI.ColumnChanged, AddressOf dtManagement_ColumnChanged
            dvAI.Table = dtAI
            grdAIs.TableStyles.Clear()
            AddAITableStyle(grdAIs)
            grdAIs.DataSource = dvAI
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+FillAIGrid")
        Finally
            OleDbConnection3.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the product type combo, with "All" first, and the products grid: each product with
    ''' each of its active ingredients. Once the user has picked products in Data Management, only
    ''' those are listed.
    ''' </summary>
    Private Sub FillProdTypeCombo()
        Try
            DsProdType.Clear()
            adpProdTypeCBO.Fill(DsProdType)
            Dim drAll As DataRow = DsProdType.Tables("Typename").NewRow
            drAll("TYPE_CODE") = ""
            drAll("TYPE_DESC") = "All"
            DsProdType.Tables("Typename").Rows.InsertAt(drAll, 0)
            ' Bound to the table itself: Mono's combo box does not follow the designer's
            ' "Typename." path into the DataSet. The old binding goes first: on a rebuilt screen
            ' naming the members would move the empty combo to the list's position and throw.
            cboProdType.DataSource = Nothing
            cboProdType.DisplayMember = "TYPE_DESC"
            cboProdType.ValueMember = "TYPE_CODE"
            cboProdType.DataSource = DsProdType.Tables("Typename")

            dsProducts.Tables.Clear()
            adpUserProducts.Fill(dsProducts)
            Dim sUserOnly As String = ""
            If dsProducts.Tables("USERProducts").Rows.Count > 0 Then
                sUserOnly = "WHERE PRODUCTS.REG_NO IN (SELECT REG_NO FROM USERProducts) "
            End If
            adpProducts.SelectCommand.CommandText = "SELECT PRODUCTS.PROD_NAME AS Prod_Name, PRODUCTS.REG_NO AS Reg_No, " & _
                "PRODUCTS.LABEL AS Label, AIS.AI_NAME AS PC_Name, FORMULA.PC_CODE AS PC_Code, FORMULA.PC_PCT AS PC_Pct, " & _
                "PRODUCTS.APP_AREA AS App_Area, PRODUCTS.APP_METH AS APP_METH, FORMULA.APP_RATE AS APP_RATE, " & _
                "PRODTYPE.TYPE_CODE AS Type_Code " & _
                "FROM ((PRODUCTS INNER JOIN FORMULA ON PRODUCTS.REG_NO = FORMULA.REG_NO) " & _
                "INNER JOIN AIS ON FORMULA.PC_CODE = AIS.PC_CODE) LEFT JOIN PRODTYPE ON PRODUCTS.REG_NO = PRODTYPE.REG_NO " & _
                sUserOnly & "ORDER BY PRODUCTS.PROD_NAME, AIS.AI_NAME"
            ' The grid's table keeps the adapter's default name "Table", which its style maps.
            adpProducts.TableMappings.Clear()
            dtProducts = New DataTable("Table")
            dsProducts.Tables.Add(dtProducts)
            adpProducts.Fill(dtProducts)
            AddHandler dtProducts.ColumnChanged, AddressOf dtManagement_ColumnChanged
            dvProducts.Table = dtProducts
            grdProducts.TableStyles.Clear()
            AddProductsTableStyle(grdProducts)
            grdProducts.DataSource = dvProducts
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+FillProdTypeCombo")
        Finally
            OleDbConnection3.Close()
        End Try
    End Sub

    Public Sub FillSavedJob()
        Try
            DsSavedJob2.Clear()
            adpSavedJob.Fill(DsSavedJob2)
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+FillSavedJob")
        Finally
            OleDbConnection1.Close()
        End Try
    End Sub

    Public Sub FillJobChems()
        Try
            DsJobChems.Clear()
            adpJobChems.Fill(DsJobChems)
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+FillJobChems")
        Finally
            OleDbConnection3.Close()
        End Try
    End Sub

    Public Sub FillJobSoils()
        Try
            DsJobSoils.Clear()
            adpJobSoils.Fill(DsJobSoils)
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+FillJobSoils")
        Finally
            OleDbConnection3.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the three scenario category combos with "all" and the categories in use.
    ''' </summary>
    Public Sub BuildSavedTabCombos()
        Try
            Dim aCombos() As ComboBox = {cboJobCategory, cboJobGroup, cboJobType}
            For i As Integer = 0 To 2
                aCombos(i).Items.Clear()
                aCombos(i).Items.Add("all")
                BuildCombo("SELECT DISTINCT [Category " & (i + 1).ToString & "] FROM JobSafe WHERE [Category " & _
                           (i + 1).ToString & "] <> '' ORDER BY [Category " & (i + 1).ToString & "]", aCombos(i))
                aCombos(i).SelectedIndex = 0
            Next
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+BuildSavedTabCombos")
        Finally
            OleDbConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the soils and pesticides of the scenario chosen in the saved-scenario grid.
    ''' </summary>
    Private Sub SyncronizeScenarioGrids()
        Try
            Dim sFilter As String = "JobName = ''"
            If iScenarioRow >= 0 AndAlso iScenarioRow < dvSavedJobs.Count Then
                sFilter = "JobName = '" & dvSavedJobs(iScenarioRow)("JobName").ToString.Replace("'", "''") & "'"
            End If
            dvSavedSoils.RowFilter = sFilter
            dvSavedChems.RowFilter = sFilter
            grdSavedSoils.FollowView()
            grdSavedChems.FollowView()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+SyncronizeScenarioGrids")
        End Try
    End Sub

#End Region

#Region "Saving grid edits"

    ''' <summary>
    ''' Notes an AI or product row whose application area, method or rate the user changed, so
    ''' UpdateDatabase writes it. The ratings code accepts the rows' changes, so they can't be
    ''' found later by their row state.
    ''' </summary>
    Private Sub dtManagement_ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
        Select Case e.Column.ColumnName.ToUpper
            Case "APP_AREA", "APP_METH", "APP_RATE"
                Dim colDirty As ArrayList = IIf(sender Is dtAI, colDirtyAIRows, colDirtyProductRows)
                If Not colDirty.Contains(e.Row) Then colDirty.Add(e.Row)
                DirtyAIFlag = True
        End Select
    End Sub

    ''' <summary>
    ''' Writes the management values changed in the AI and product grids back to the main database:
    ''' AIS for an AI, PRODUCTS (area, method) and FORMULA (rate) for a product.
    ''' </summary>
    Private Sub UpdateDatabase()
        Dim dr As DataRow
        If Not DirtyAIFlag Then Exit Sub
        Try
            If OleDbConnection3.State = ConnectionState.Closed Then OleDbConnection3.Open()
            cmdAIupdate.Connection = OleDbConnection3
            For Each dr In colDirtyAIRows
                cmdAIupdate.CommandText = "UPDATE AIS SET APP_AREA = ?, APP_METH = ?, APP_RATE = ? WHERE PC_CODE = ?"
                cmdAIupdate.Parameters.Clear()
                cmdAIupdate.Parameters.AddWithValue("APP_AREA", dr("APP_AREA"))
                cmdAIupdate.Parameters.AddWithValue("APP_METH", dr("APP_METH"))
                cmdAIupdate.Parameters.AddWithValue("APP_RATE", dr("APP_RATE"))
                cmdAIupdate.Parameters.AddWithValue("PC_CODE", dr("PCCode"))
                cmdAIupdate.ExecuteNonQuery()
            Next
            For Each dr In colDirtyProductRows
                cmdAIupdate.CommandText = "UPDATE PRODUCTS SET APP_AREA = ?, APP_METH = ? WHERE REG_NO = ?"
                cmdAIupdate.Parameters.Clear()
                cmdAIupdate.Parameters.AddWithValue("APP_AREA", dr("App_Area"))
                cmdAIupdate.Parameters.AddWithValue("APP_METH", dr("APP_METH"))
                cmdAIupdate.Parameters.AddWithValue("REG_NO", dr("Reg_No"))
                cmdAIupdate.ExecuteNonQuery()
                cmdAIupdate.CommandText = "UPDATE FORMULA SET APP_RATE = ? WHERE REG_NO = ? AND PC_CODE = ?"
                cmdAIupdate.Parameters.Clear()
                cmdAIupdate.Parameters.AddWithValue("APP_RATE", dr("APP_RATE"))
                cmdAIupdate.Parameters.AddWithValue("REG_NO", dr("Reg_No"))
                cmdAIupdate.Parameters.AddWithValue("PC_CODE", dr("PC_Code"))
                cmdAIupdate.ExecuteNonQuery()
            Next
            colDirtyAIRows.Clear()
            colDirtyProductRows.Clear()
            DirtyAIFlag = False
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+UpdateDatabase")
        Finally
            OleDbConnection3.Close()
        End Try
    End Sub

#End Region

#Region "Tooltip texts"

    ''' <summary>
    ''' Explains an application code of the AI and product grids: kind "A" area, "M" method and
    ''' "R" rate, code in lower case.
    ''' </summary>
    Private Function GetAppTT(ByVal sCode As String, ByVal sKind As String) As String
        Select Case sKind & ":" & sCode
            Case "A:broadcast"
                Return "applied over the whole field"
            Case "A:banded"
                Return "applied in bands over or beside the rows, part of the field"
            Case "A:spot"
                Return "applied to spots only, a small part of the field"
            Case "M:surface applied"
                Return "left on the soil surface"
            Case "M:soil incorporated"
                Return "mixed into the soil, which lowers the loss in runoff"
            Case "M:foliar"
                Return "sprayed on the leaves of the crop"
            Case "R:standard"
                Return "the usual label rate"
            Case "R:low"
                Return "a rate of a quarter to a half of the usual one"
            Case "R:ultra low"
                Return "a rate below a quarter of the usual one"
        End Select
        Return "no description"
    End Function

    ''' <summary>
    ''' The name of a soil texture code, from the TALA table of the main database; the code itself
    ''' when the table does not name it.
    ''' </summary>
    Private Function GetTexture(ByVal sCode As String) As String
        Try
            If dtTexture Is Nothing Then
                dtTexture = New DataTable("TALA")
                Dim daTexture As New OleDbDataAdapter(New OleDbCommand("SELECT TEXTURE, TEXTNAME FROM TALA", OleDbConnection3))
                daTexture.Fill(dtTexture)
            End If
            Dim aFound() As DataRow = dtTexture.Select("TEXTURE = '" & sCode.Replace("'", "''") & "'")
            If aFound.Length > 0 Then Return aFound(0)("TEXTNAME").ToString
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+GetTexture")
        Finally
            OleDbConnection3.Close()
        End Try
        Return sCode
    End Function

#End Region

End Class
