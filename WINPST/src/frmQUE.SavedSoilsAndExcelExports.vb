' Imports soil rows from a Soils.xml file into the job-soils table under a scenario name, and
' writes the form's in-memory soil and active-ingredient lists to new Excel workbooks through
' Syncfusion XlsIO. Every routine is Shared and reaches its state through frmQUE.m_frmQUE, so that
' instance must already exist, with OleDbConnection3, adpJobSoils, xxSoils and xxAIs set up. The
' import opens the connection, reads the XML, and stops if no rows came in. Otherwise it fills the
' typed dataset, then maps and saves one row at a time, closing the connection in every outcome.
' Both exports write a bold header row and one data row per list item, and return "OK" or the
' exception text.
Imports System.IO
Imports System.Xml
Imports Syncfusion.XlsIO
Imports Syncfusion.Data
Imports System.Data.SqlClient
Imports Syncfusion.Grouping
Imports Syncfusion.Collections
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports System.Net.Mail
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmQUE
    Inherits System.Windows.Forms.Form

    ' this class variable will be available to every where with in this class, It will be private

    Public Shared Sub AddSavedSoils(ByVal sScenario As String)
        '=======================================================================
        If frmQUE.m_frmQUE.OleDbConnection3.State = ConnectionState.Closed Then frmQUE.m_frmQUE.OleDbConnection3.Open()
        ' AddSavedSoils starts with the form's shared connection opened if it was closed, and
        ' every exit path below closes it again. dsOut receives the raw XML rows; dsT receives the
        ' existing job-soil rows plus the new ones.
        Dim dsOut As New DataSet
        Dim dsT As DataSet
        Const filename As String = "Soils.xml"
        Dim fs As FileStream = Nothing
        Dim xmlr As XmlTextReader = Nothing
        Try
            ' FileMode.Open throws if Soils.xml is absent from the startup folder. That error is
            ' only logged, so dsOut stays empty and the method returns quietly through the
            ' HasChanges check below.
            fs = New FileStream(Application.StartupPath & "\" & filename, FileMode.Open)
            xmlr = New XmlTextReader(fs)
            ' With no resolver, the reader does not fetch external resources that the XML document
            ' refers to.
            xmlr.XmlResolver = Nothing
            dsOut.ReadXml(xmlr, XmlReadMode.Auto)
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, "frmQUE+AddSavedSoils")
        Finally
            ' Both objects are closed whether or not the read succeeded, with the reader closed
            ' before the stream it wraps.
            If xmlr IsNot Nothing Then xmlr.Close()
            If fs IsNot Nothing Then fs.Close()
        End Try
        ' Rows loaded by ReadXml are in the Added state, so HasChanges is False exactly when no
        ' rows were read, whether the file was missing, unreadable or empty. In that case there is
        ' nothing to insert.
        If dsOut.HasChanges = False Then
            frmQUE.m_frmQUE.OleDbConnection3.Close()
        Else
            ' Constraints are switched off so that neither Fill nor the new rows are rejected by
            ' the typed dataset's keys or column rules.
            dsT = New dsJobSoils
            dsT.EnforceConstraints = False
            Try
                ' A failed Fill is logged, the connection is closed, and the exception is passed
                ' to the caller. The row loop therefore never runs against a half-filled dataset.
                frmQUE.m_frmQUE.adpJobSoils.Fill(dsT)
            Catch ex As Exception
                putLogFunctions.WriteToErrorLogFile(ex.Message, ex, "frmQUE+AddSavedSoils")
                frmQUE.m_frmQUE.OleDbConnection3.Close()
                Throw ex
            End Try
            Try
                Dim drXML As DataRow
                Dim drT As DataRow
                Dim dt As DataRowCollection
                ' Only the first table read from the XML is used. Each of its rows becomes exactly
                ' one new row in the first table of dsT. If an expected column is missing from the
                ' XML, the indexer throws and the outer Catch handles it.
                For Each drXML In dsOut.Tables(0).Rows
                    dt = dsT.Tables(0).Rows
                    drT = dsT.Tables(0).NewRow
                    ' Every imported row is tagged with the scenario name passed in, which is how
                    ' these rows are tied to a job.
                    drT("JobName") = sScenario.ToString

                    ' Text columns turn an empty or DBNull value (DBNull.ToString gives "") into a
                    ' single space, except SSANAME, which stays an empty string. For example,
                    ' COMP_NAME "" is stored as " ", and "Alpha" is stored as "Alpha".
                    drT("COMP_NAME") = IIf(drXML("COMP_NAME").ToString.Length = 0, " ", drXML("COMP_NAME").ToString)
                    drT("SSANAME") = IIf(drXML("SSANAME").ToString.Length = 0, "", drXML("SSANAME").ToString)
                    drT("STATE") = IIf(drXML("STATE").ToString.Length = 0, " ", drXML("STATE").ToString)
                    drT("SSAID") = IIf(drXML("SSAID").ToString.Length = 0, " ", drXML("SSAID").ToString)
                    drT("HYDRO") = IIf(drXML("HYDRO").ToString.Length = 0, " ", drXML("HYDRO").ToString)
                    drT("TEXTURE") = IIf(drXML("TEXTURE").ToString.Length = 0, " ", drXML("TEXTURE").ToString)
                    drT("MUSYM") = IIf(drXML("MUSYM").ToString.Length = 0, " ", drXML("MUSYM").ToString)
                    drT("SHRINKSW") = IIf(drXML("SHRINKSW").ToString.Length = 0, " ", drXML("SHRINKSW").ToString)
                    drT("WTBEG") = IIf(drXML("WTBEG").ToString.Length = 0, " ", drXML("WTBEG").ToString)
                    drT("WTEND") = IIf(drXML("WTEND").ToString.Length = 0, " ", drXML("WTEND").ToString)
                    drT("WTKIND") = IIf(drXML("WTKIND").ToString.Length = 0, " ", drXML("WTKIND").ToString)
                    ' The three flag columns are copied as-is with no empty-value handling. The
                    ' XML column HWTLT24 is stored into HWT_LT_24.
                    drT("CRACKSGR24") = drXML("CRACKSGR24")
                    drT("SLOPEGR15") = drXML("SLOPEGR15")
                    drT("HWT_LT_24") = drXML("HWTLT24")
                    ' Each numeric column follows the same pattern: an empty or non-numeric value
                    ' becomes DBNull, and anything else is converted to Double. For example, "2.5"
                    ' gives 2.5, while "" or "n/a" gives DBNull.
                    If drXML("USER_OM").ToString.Length > 0 Then
                        If IsNumeric(drXML("USER_OM")) Then
                            drT("USER_OM") = Convert.ToDouble(drXML("USER_OM"))
                        Else
                            drT("USER_OM") = Convert.DBNull
                        End If
                    Else
                        drT("USER_OM") = Convert.DBNull
                    End If
                    If drXML("KFACT").ToString.Length > 0 Then
                        If IsNumeric(drXML("KFACT")) Then
                            drT("KFACT") = Convert.ToDouble(drXML("KFACT"))
                        Else
                            drT("KFACT") = Convert.DBNull
                        End If
                    Else
                        drT("KFACT") = Convert.DBNull
                    End If
                    If drXML("USER_DEPTH").ToString.Length > 0 Then
                        If IsNumeric(drXML("USER_DEPTH")) Then
                            drT("USER_DEPTH") = Convert.ToDouble(drXML("USER_DEPTH"))
                        Else
                            drT("USER_DEPTH") = Convert.DBNull
                        End If
                    Else
                        drT("USER_DEPTH") = Convert.DBNull
                    End If
                    If drXML("SEQNUM").ToString.Length > 0 Then
                        If IsNumeric(drXML("SEQNUM")) Then
                            drT("SEQNUM") = Convert.ToDouble(drXML("SEQNUM"))
                        Else
                            drT("SEQNUM") = Convert.DBNull
                        End If
                    Else
                        drT("SEQNUM") = Convert.DBNull
                    End If
                    ' The XML column PERCENT is stored into PCT_COMP. It is the only numeric field
                    ' whose name changes.
                    If drXML("PERCENT").ToString.Length > 0 Then
                        If IsNumeric(drXML("PERCENT")) Then
                            drT("PCT_COMP") = Convert.ToDouble(drXML("PERCENT"))
                        Else
                            drT("PCT_COMP") = Convert.DBNull
                        End If
                    Else
                        drT("PCT_COMP") = Convert.DBNull
                    End If
                    ' MUKEY is copied as-is, like the flag columns, without conversion.
                    drT("MUKEY") = drXML("MUKEY")

                    If drXML("OM_L").ToString.Length > 0 Then
                        If IsNumeric(drXML("OM_L")) Then
                            drT("OM_L") = Convert.ToDouble(drXML("OM_L"))
                        Else
                            drT("OM_L") = Convert.DBNull
                        End If
                    Else
                        drT("OM_L") = Convert.DBNull
                    End If
                    If drXML("OM_H").ToString.Length > 0 Then
                        If IsNumeric(drXML("OM_H")) Then
                            drT("OM_H") = Convert.ToDouble(drXML("OM_H"))
                        Else
                            drT("OM_H") = Convert.DBNull
                        End If
                    Else
                        drT("OM_H") = Convert.DBNull
                    End If
                    If drXML("PHL").ToString.Length > 0 Then
                        If IsNumeric(drXML("PHL")) Then
                            drT("PHL") = Convert.ToDouble(drXML("PHL"))
                        Else
                            drT("PHL") = Convert.DBNull
                        End If
                    Else
                        drT("PHL") = Convert.DBNull
                    End If
                    If drXML("PHH").ToString.Length > 0 Then
                        If IsNumeric(drXML("PHH")) Then
                            drT("PHH") = Convert.ToDouble(drXML("PHH"))
                        Else
                            drT("PHH") = Convert.DBNull
                        End If
                    Else
                        drT("PHH") = Convert.DBNull
                    End If
                    If drXML("ROCKDEPL").ToString.Length > 0 Then
                        If IsNumeric(drXML("ROCKDEPL")) Then
                            drT("ROCKDEPL") = Convert.ToDouble(drXML("ROCKDEPL"))
                        Else
                            drT("ROCKDEPL") = Convert.DBNull
                        End If
                    Else
                        drT("ROCKDEPL") = Convert.DBNull
                    End If
                    If drXML("ROCKDEPH").ToString.Length > 0 Then
                        If IsNumeric(drXML("ROCKDEPH")) Then
                            drT("ROCKDEPH") = Convert.ToDouble(drXML("ROCKDEPH"))
                        Else
                            drT("ROCKDEPH") = Convert.DBNull
                        End If
                    Else
                        drT("ROCKDEPH") = Convert.DBNull
                    End If
                    If drXML("H1_DEPTH").ToString.Length > 0 Then
                        If IsNumeric(drXML("H1_DEPTH")) Then
                            drT("H1_DEPTH") = Convert.ToDouble(drXML("H1_DEPTH"))
                        Else
                            drT("H1_DEPTH") = Convert.DBNull
                        End If
                    Else
                        drT("H1_DEPTH") = Convert.DBNull
                    End If
                    If drXML("SLOPE_L").ToString.Length > 0 Then
                        If IsNumeric(drXML("SLOPE_L")) Then
                            drT("SLOPE_L") = Convert.ToDouble(drXML("SLOPE_L"))
                        Else
                            drT("SLOPE_L") = Convert.DBNull
                        End If
                    Else
                        drT("SLOPE_L") = Convert.DBNull
                    End If
                    If drXML("SLOPE_H").ToString.Length > 0 Then
                        If IsNumeric(drXML("SLOPE_H")) Then
                            drT("SLOPE_H") = Convert.ToDouble(drXML("SLOPE_H"))
                        Else
                            drT("SLOPE_H") = Convert.DBNull
                        End If
                    Else
                        drT("SLOPE_H") = Convert.DBNull
                    End If
                    If drXML("WTDEPL").ToString.Length > 0 Then
                        If IsNumeric(drXML("WTDEPL")) Then
                            drT("WTDEPL") = Convert.ToDouble(drXML("WTDEPL"))
                        Else
                            drT("WTDEPL") = Convert.DBNull
                        End If
                    Else
                        drT("WTDEPL") = Convert.DBNull
                    End If
                    If drXML("WTDEPH").ToString.Length > 0 Then
                        If IsNumeric(drXML("WTDEPH")) Then
                            drT("WTDEPH") = Convert.ToDouble(drXML("WTDEPH"))
                        Else
                            drT("WTDEPH") = Convert.DBNull
                        End If
                    Else
                        drT("WTDEPH") = Convert.DBNull
                    End If

                    ' Saving happens once per row, so rows added before a failure are already
                    ' written to the database when the loop aborts. AcceptChanges marks the saved
                    ' rows unchanged, so later Update calls do not send them again.
                    dt.Add(drT)
                    frmQUE.m_frmQUE.adpJobSoils.Update(dsT)
                    dsT.Tables(0).AcceptChanges()
                Next
            Catch ex As Exception
                putLogFunctions.WriteToErrorLogFile(ex.Message, ex, "frmQUE+AddSavedSoils")
                ' Failures in the loop are logged and shown with the stack trace but not rethrown.
                ' The caller returns normally even when only some rows were saved.
                WinPstCommon.MDMsgBox(ex.Message.ToString & ex.StackTrace.ToString, "AddSavedSoils Failed", MDMsgBoxStyleEnum.Msg, "", "", False)
            Finally
                ' The connection is closed here after both success and failure of the loop.
                frmQUE.m_frmQUE.OleDbConnection3.Close()
            End Try
        End If
    End Sub
#Region "Excel stuff"
    ''' <summary>
    ''' ExportSoilsToExcel writes a header in row 1 and puts list item i in row i + 2. The result is
    ''' "OK" on success, or the exception message after the error is logged and shown. The caller
    ''' can compare the result with "OK" to tell the two apart.
    ''' </summary>
    Public Shared Function ExportSoilsToExcel(ByVal sFilename As String) As String
        '=======================================================================================
        ExportSoilsToExcel = "OK"
        Dim index As Integer = 0
        ' xCount holds the worksheet row number as text and is appended to a column letter to
        ' build addresses such as "A1" or "C5".
        Dim xCount As String = "1"
        Dim excelEngine As ExcelEngine = Nothing
        Dim excelApp As IApplication = Nothing
        Dim excelWb As IWorkbook = Nothing
        Dim tmplWorksheet As IWorksheet = Nothing
        Try
            excelEngine = New ExcelEngine
            excelApp = excelEngine.Excel
            ' The workbook is created with a single worksheet, and all output goes to that sheet.
            excelWb = excelApp.Workbooks.Create(1)
            tmplWorksheet = excelWb.Worksheets(0)

            ' The header columns A to W must stay in the same order as the data assignments in the
            ' loop below, because each column letter is written separately in both places.
            tmplWorksheet.Range("A" + xCount.ToString).Text = "SSAID"
            tmplWorksheet.Range("B" + xCount.ToString).Text = "SSANAME"
            tmplWorksheet.Range("C" + xCount.ToString).Text = "MUSYM"
            tmplWorksheet.Range("D" + xCount.ToString).Text = "SEQNUM"
            tmplWorksheet.Range("E" + xCount.ToString).Text = "COMP_NAME"
            tmplWorksheet.Range("F" + xCount.ToString).Text = "TEXTURE"
            tmplWorksheet.Range("G" + xCount.ToString).Text = "PERCENT"
            tmplWorksheet.Range("H" + xCount.ToString).Text = "HYDRO"
            tmplWorksheet.Range("I" + xCount.ToString).Text = "KFACT"
            tmplWorksheet.Range("J" + xCount.ToString).Text = "USER_DEPTH"
            tmplWorksheet.Range("K" + xCount.ToString).Text = "USER_OM"
            tmplWorksheet.Range("L" + xCount.ToString).Text = "SLOPEGR15"
            tmplWorksheet.Range("M" + xCount.ToString).Text = "CRACKSGR24"
            tmplWorksheet.Range("N" + xCount.ToString).Text = "HWTLT24"
            tmplWorksheet.Range("O" + xCount.ToString).Text = "SLP"
            tmplWorksheet.Range("P" + xCount.ToString).Text = "SSRP"
            tmplWorksheet.Range("Q" + xCount.ToString).Text = "SARP"
            tmplWorksheet.Range("R" + xCount.ToString).Text = "TimeStamp"
            tmplWorksheet.Range("S" + xCount.ToString).Text = "JobName"
            tmplWorksheet.Range("T" + xCount.ToString).Text = "Category1"
            tmplWorksheet.Range("U" + xCount.ToString).Text = "Category2"
            tmplWorksheet.Range("V" + xCount.ToString).Text = "Category3"
            tmplWorksheet.Range("W" + xCount.ToString).Text = "MUKEY"   'these are not used in excel. but we're doing it in inserelExpoertScenario
            ' For an empty xxSoils the loop does not run, and the saved workbook contains only the
            ' header row.
            For index = 0 To frmQUE.m_frmQUE.xxSoils.Count - 1
                ' Worked example: index 0 writes row 2 and index 2 writes row 4, so three soils
                ' occupy rows 2 to 4 under the header.
                xCount = CStr(index + 2)
                ' Only SSAID is given a leading apostrophe in this sheet. The other columns are
                ' written unchanged.
                tmplWorksheet.Range("A" + xCount.ToString).Text = "'" & frmQUE.m_frmQUE.xxSoils(index).SSAID
                tmplWorksheet.Range("B" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).SSANAME
                tmplWorksheet.Range("C" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).MUSYM
                tmplWorksheet.Range("D" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).SEQNUM
                tmplWorksheet.Range("E" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).COMP_NAME
                tmplWorksheet.Range("F" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).TEXTURE
                tmplWorksheet.Range("G" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).PERCENT
                tmplWorksheet.Range("H" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).HYDRO
                tmplWorksheet.Range("I" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).KFACT
                tmplWorksheet.Range("J" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).USER_DEPTH
                tmplWorksheet.Range("K" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).USER_OM
                ' The three flag properties pass through CStr before being written, while the
                ' other properties are assigned to Text directly.
                tmplWorksheet.Range("L" + xCount.ToString).Text = CStr(frmQUE.m_frmQUE.xxSoils(index).SLOPEGR15)
                tmplWorksheet.Range("M" + xCount.ToString).Text = CStr(frmQUE.m_frmQUE.xxSoils(index).CRACKSGR24)
                tmplWorksheet.Range("N" + xCount.ToString).Text = CStr(frmQUE.m_frmQUE.xxSoils(index).HWTLT24)
                tmplWorksheet.Range("O" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).SLP
                tmplWorksheet.Range("P" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).SSRP
                tmplWorksheet.Range("Q" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).SARP
                ' The timestamp is the export time, not a stored value. Now is read again for each
                ' row and formatted by CStr with the current culture, so rows can differ slightly.
                tmplWorksheet.Range("R" + xCount.ToString).Text = CStr(Now)
                tmplWorksheet.Range("S" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).jobname
                tmplWorksheet.Range("T" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).Category1
                tmplWorksheet.Range("U" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).Category2
                tmplWorksheet.Range("V" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).Category3
                tmplWorksheet.Range("W" + xCount.ToString).Text = frmQUE.m_frmQUE.xxSoils(index).MUKEY
            Next
            ' Bolding is applied after the data loop and covers exactly the header cells A1 to W1.
            tmplWorksheet.Range("A1:W1").CellStyle.Font.Bold = True

            ' Returning inside the Try still runs the Finally block, so the workbook is closed and
            ' the engine disposed after a successful save.
            excelWb.SaveAs(sFilename)
            Return ExportSoilsToExcel
        Catch ex As Exception
            ' Any failure, from engine creation to SaveAs, lands here. It is logged, shown to the
            ' user, and its message becomes the return value instead of "OK".
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, "frmQUE+ExportSoilsToExcel")
            WinPstCommon.MDMsgBox(ex.Message.ToString, "Export Soils Failed", MDMsgBoxStyleEnum.Msg, "", "", False)
            Return ex.Message.ToString
        Finally
            ' The null checks cover failures before these objects were created. The workbook is
            ' closed before the engine that owns it is disposed.
            If excelWb IsNot Nothing Then
                excelWb.Close()
            End If
            If excelEngine IsNot Nothing Then
                excelEngine.Dispose()
            End If
        End Try
    End Function
    ''' <summary>
    ''' ExportChemsToExcel uses the same layout as the soil export, applied to xxAIs. It writes 27
    ''' columns, A to AA, with the header in row 1 and item i in row i + 2, and returns "OK" or the
    ''' error text.
    ''' </summary>
    Public Shared Function ExportChemsToExcel(ByVal sFilename As String) As String
        '=======================================================================================
        Dim index As Integer = 0
        Dim xCount As String = "1"
        Dim excelEngine As ExcelEngine = Nothing
        Dim excelApp As IApplication = Nothing
        Dim excelWb As IWorkbook = Nothing
        Dim tmplWorksheet As IWorksheet = Nothing
        ' The return value is preset to "OK" and is replaced only in the Catch block by the
        ' exception message.
        ExportChemsToExcel = "OK"
        Try
            excelEngine = New ExcelEngine
            excelApp = excelEngine.Excel
            excelWb = excelApp.Workbooks.Create(1)
            tmplWorksheet = excelWb.Worksheets(0)

            ' The header columns A to AA must match the column letters used in the data loop,
            ' including the two-letter column AA for Category3.
            tmplWorksheet.Range("A" + xCount.ToString).Text = "Product"
            tmplWorksheet.Range("B" + xCount.ToString).Text = "RegNum"
            tmplWorksheet.Range("C" + xCount.ToString).Text = "PC_Pct"
            tmplWorksheet.Range("D" + xCount.ToString).Text = "Name"
            tmplWorksheet.Range("E" + xCount.ToString).Text = "PC_CODE"
            tmplWorksheet.Range("F" + xCount.ToString).Text = "PH"
            tmplWorksheet.Range("G" + xCount.ToString).Text = "SOL"
            tmplWorksheet.Range("H" + xCount.ToString).Text = "KOC"
            tmplWorksheet.Range("I" + xCount.ToString).Text = "HL"
            tmplWorksheet.Range("J" + xCount.ToString).Text = "HUMANTOX"
            tmplWorksheet.Range("K" + xCount.ToString).Text = "HUMANTOXTYPE"
            tmplWorksheet.Range("L" + xCount.ToString).Text = "MATC"
            tmplWorksheet.Range("M" + xCount.ToString).Text = "STV"
            tmplWorksheet.Range("N" + xCount.ToString).Text = "APPAREA"
            tmplWorksheet.Range("O" + xCount.ToString).Text = "APPMETH"
            tmplWorksheet.Range("P" + xCount.ToString).Text = "APPRATE"
            tmplWorksheet.Range("Q" + xCount.ToString).Text = "PLP"
            tmplWorksheet.Range("R" + xCount.ToString).Text = "PSRP"
            tmplWorksheet.Range("S" + xCount.ToString).Text = "PARP"
            tmplWorksheet.Range("T" + xCount.ToString).Text = "EATHuman"
            tmplWorksheet.Range("U" + xCount.ToString).Text = "EATMATC"
            tmplWorksheet.Range("V" + xCount.ToString).Text = "EATSTV"
            tmplWorksheet.Range("W" + xCount.ToString).Text = "TimeStamp"
            tmplWorksheet.Range("X" + xCount.ToString).Text = "JobName"
            tmplWorksheet.Range("Y" + xCount.ToString).Text = "Category1"
            tmplWorksheet.Range("Z" + xCount.ToString).Text = "Category2"
            tmplWorksheet.Range("AA" + xCount.ToString).Text = "Category3"
            ' An empty xxAIs produces a workbook that holds only the header row.
            For index = 0 To frmQUE.m_frmQUE.xxAIs.Count - 1
                xCount = CStr(index + 2)
                tmplWorksheet.Range("A" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).product
                ' RegNum and PC_CODE are the two columns in this sheet written with a leading
                ' apostrophe.
                tmplWorksheet.Range("B" + xCount.ToString).Text = "'" & frmQUE.m_frmQUE.xxAIs(index).RegNum
                tmplWorksheet.Range("C" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).PC_Pct
                tmplWorksheet.Range("D" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).Name
                tmplWorksheet.Range("E" + xCount.ToString).Text = "'" & frmQUE.m_frmQUE.xxAIs(index).PC_CODE
                tmplWorksheet.Range("F" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).PH
                tmplWorksheet.Range("G" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).SOL
                tmplWorksheet.Range("H" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).KOC
                tmplWorksheet.Range("I" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).HL
                tmplWorksheet.Range("J" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).HUMANTOX
                tmplWorksheet.Range("K" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).HUMANTOXTYPE
                tmplWorksheet.Range("L" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).MATC
                tmplWorksheet.Range("M" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).STV
                tmplWorksheet.Range("N" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).APPAREA
                tmplWorksheet.Range("O" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).APPMETH
                tmplWorksheet.Range("P" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).APPRATE
                tmplWorksheet.Range("Q" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).PLP
                tmplWorksheet.Range("R" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).PSRP
                tmplWorksheet.Range("S" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).PARP
                tmplWorksheet.Range("T" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).EATHuman
                tmplWorksheet.Range("U" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).EATMATC
                tmplWorksheet.Range("V" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).EATSTV
                ' The export time is written to column W here, rather than column R as in the soil
                ' export, because this sheet has more columns before it.
                tmplWorksheet.Range("W" + xCount.ToString).Text = CStr(Now)
                tmplWorksheet.Range("X" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).jobname
                tmplWorksheet.Range("Y" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).Category1
                tmplWorksheet.Range("Z" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).Category2
                tmplWorksheet.Range("AA" + xCount.ToString).Text = frmQUE.m_frmQUE.xxAIs(index).Category3
            Next
            ' The bold range must cover the last header column, AA, so it must be updated if
            ' columns are added or removed.
            tmplWorksheet.Range("A1:AA1").CellStyle.Font.Bold = True

            excelWb.SaveAs(sFilename)
            Return ExportChemsToExcel
        Catch ex As Exception
            ' Failures follow the same path as in the soil export: they are logged, shown to the
            ' user, and returned as the message text.
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, "frmQUE+ExportChemsToExcel")
            WinPstCommon.MDMsgBox(ex.Message.ToString, "Export Chems Failed", MDMsgBoxStyleEnum.Msg, "", "", False)
            Return ex.Message.ToString
        Finally
            ' Cleanup matches the soil export: the workbook is closed first and the engine
            ' disposed second, each only if it was created.
            If excelWb IsNot Nothing Then
                excelWb.Close()
            End If
            If excelEngine IsNot Nothing Then
                excelEngine.Dispose()
            End If
        End Try
    End Function
#End Region

End Class
