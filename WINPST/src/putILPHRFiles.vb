' Builds two report data files, ILPHR1.xml and ILPHR2.xml in the application's startup folder,
' from the soils, pesticides, interactions and report options XML files in the same folder.
' CreateILPHRFiles is the only public entry. It reads the display flags, copies each soil into
' ArrSSSoils and places each interaction row in a grid of soils by pesticide position. It then
' calls createILPHRXML1 and, only if that returns "OK", createILPHRXML2. Both writers read the
' grid and the flags from instance fields, so they depend on CreateILPHRFiles filling them first.
' They lay the grid out the same way, three soils across and four pesticides down, with the same
' running page numbers, so header rows in the first file and detail rows in the second share each
' ReportPageName.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Xml
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Math

''' <summary>
''' Holds one run's state in instance fields. A display flag is overwritten only by a non-null
''' option value, so calling CreateILPHRFiles twice on one instance can carry a flag over from the
''' earlier run.
''' </summary>
Public Class putILPHRFiles

    ''' <summary>
    ''' The number of soils across a page and of pesticide rows down a page. Both writers pad
    ''' their counts up to multiples of these.
    ''' </summary>
    Const SoilsPerPage As Integer = 3
    Const PesticidesPerPage As Integer = 4

    ''' <summary>
    ''' Filled by CreateILPHRFiles from the four XML files. Only the first table of each is read,
    ''' and getPestInfo searches dsRPests again for every interaction row.
    ''' </summary>
    Private dsROptions As DataSet
    Private dsRSoils As DataSet
    Private dsRPests As DataSet
    Private dsRInters As DataSet
    ''' <summary>
    ''' Row counts of Soils.xml and Pesticides.xml. nSoilsRows is where the soil index wraps while
    ''' interaction rows are placed, and nPestRows sizes every soil's SSPests array.
    ''' </summary>
    Private nSoilsRows As Integer = 0
    Private nPestRows As Integer = 0

    ''' <summary>
    ''' Display flags for the interactions report, all on by default. Each is replaced only when the
    ''' interactions row of RptOptions.xml has a non-null value in its column. bShowPCCode,
    ''' bShowCasNo and bShowRegNo are read from the columns ShowThis, ShowThat and ShowTheOther.
    ''' createILPHRXML2 reads the ratings, fish, human, PC code and registration number flags while
    ''' filling detail rows.
    ''' </summary>
    Private bShowRatings As Boolean = True
    Private bShowHuman As Boolean = True
    Private bShowFish As Boolean = True
    Private bShowPCCode As Boolean = True
    Private bShowCasNo As Boolean = True
    Private bShowRegNo As Boolean = True

    ''' <summary>
    ''' One soil's header text for the report plus its row of interaction results, where SSPests(p)
    ''' holds the interaction for the pesticide in position p. Every field is text, and the percent
    ''' already carries a trailing % sign.
    ''' </summary>
    Public Structure SoilStruct
        Public SSCOMP_NAME As String
        Public SSSSAID As String
        Public SSMUSYM As String
        Public SSSEQNUM As String
        Public SSTEXTURE As String
        Public SSPERCENT As String
        Public SSHYDRO As String
        Public SSUSER_OM As String
        Public SSUSER_DEPTH As String
        Public SSPests() As PestStruct

        ''' <summary>
        ''' nCnt is the upper bound, so SSPests gets nCnt + 1 slots, 0 to nCnt. ReDim Preserve on
        ''' the not yet allocated array just creates it. The text fields start as String.Empty
        ''' rather than Nothing.
        ''' </summary>
        Public Sub New(ByVal nCnt As Integer)
            SSCOMP_NAME = String.Empty
            SSSSAID = String.Empty
            SSMUSYM = String.Empty
            SSSEQNUM = String.Empty
            SSTEXTURE = String.Empty
            SSPERCENT = String.Empty
            SSHYDRO = String.Empty
            SSUSER_OM = String.Empty
            SSUSER_DEPTH = String.Empty
            ReDim Preserve SSPests(0 To nCnt)
        End Sub
    End Structure

    ''' <summary>
    ''' Text of one soil-pesticide interaction as shown in the report. The product, pesticide name
    ''' and all symbols come from the Interactions.xml row, while RegNum, PC_Pct and PC_CODE come
    ''' from the matching Pesticides.xml row. A slot never written by CreateILPHRFiles keeps Nothing
    ''' in each field. createILPHRXML2 reads every slot below index nPestRows of each real soil, so
    ''' the interaction rows are expected to fill all of them.
    ''' </summary>
    Public Structure PestStruct
        Public product As String
        Public RegNum As String
        Public PC_Pct As String
        Public CAS_NO As String
        Public PC_CODE As String
        Public Pesticide As String
        Public symbolILP As String
        Public symbolISRP As String
        Public symbolIARP As String
        Public symbolFishILP As String
        Public symbolFishISRP As String
        Public symbolFishIARP As String
        Public symbolHumanILP As String
        Public symbolHumanISRP As String
    End Structure

    ''' <summary>
    ''' Soils in Soils.xml order, sized 0 to nSoilsRows: one slot more than there are soils. The
    ''' last slot stays a default structure. Both writers take UBound minus 1 as the last real soil
    ''' and write blanks for any index past it.
    ''' </summary>
    Private ArrSSSoils() As SoilStruct

    ''' <summary>
    ''' Loads the inputs, builds the soil grid and writes both report files. Returns "OK" on
    ''' success. Otherwise it returns a "File: ... is empty" message when a required input has no
    ''' rows, the text of the first writer that does not return "OK", or the text of any exception
    ''' after logging it.
    ''' </summary>
    Public Function CreateILPHRFiles() As String

        Dim sReturnValue As String = "OK"
        Dim row As DataRow
        Dim oRowView As DataRowView
        Dim nCnt As Integer = 0
        Dim bFirst As Boolean = True

        Try

            ' All four files are read from the startup folder through WinPstCommon.GetXMLData. The
            ' checks below turn a Nothing result, or a first table with no rows, into an "is
            ' empty" message; the three data files are also checked for having any table at all.
            dsROptions = WinPstCommon.GetXMLData(WinPstCommon.SafeBSlashPathEndString(Application.StartupPath.ToString) + "RptOptions.xml".ToString, "")
            dsRSoils = WinPstCommon.GetXMLData(WinPstCommon.SafeBSlashPathEndString(Application.StartupPath.ToString) + "Soils.xml".ToString, "")
            dsRPests = WinPstCommon.GetXMLData(WinPstCommon.SafeBSlashPathEndString(Application.StartupPath.ToString) + "Pesticides.xml".ToString, "")
            dsRInters = WinPstCommon.GetXMLData(WinPstCommon.SafeBSlashPathEndString(Application.StartupPath.ToString) + "Interactions.xml".ToString, "")

            Dim nCount As Integer = 0
            If dsROptions Is Nothing = False Then nCount = dsROptions.Tables(0).Rows.Count
            If nCount = 0 Then
                Return "File: " & "RptOptions.xml".ToString & " is empty"
            Else
                ' An exception while reading options, such as a missing column or a value CBool
                ' cannot convert, silently ends this loop. Flags already set keep their new
                ' values, the rest keep their earlier ones, and the run goes on.
                Try
                    For Each row In dsROptions.Tables(0).Rows
                        ' The report name is matched case-insensitively after trimming. Each
                        ' matching row is applied in turn, so with several interactions rows the
                        ' last non-null value in each column wins.
                        If row("ReportName").ToString.ToLower.Trim = "interactions" Then
                            If IsDBNull(row("ShowRatings")) = False Then bShowRatings = CBool(row("ShowRatings"))
                            If IsDBNull(row("ShowHuman")) = False Then bShowHuman = CBool(row("ShowHuman"))
                            If IsDBNull(row("ShowFish")) = False Then bShowFish = CBool(row("ShowFish"))
                            If IsDBNull(row("ShowThis")) = False Then bShowPCCode = CBool(row("ShowThis"))
                            If IsDBNull(row("ShowThat")) = False Then bShowCasNo = CBool(row("ShowThat"))
                            If IsDBNull(row("ShowTheOther")) = False Then bShowRegNo = CBool(row("ShowTheOther"))
                        End If
                    Next row
                Catch ex As Exception

                End Try

            End If

            nCount = 0
            ' Soils, pesticides and interactions must each have at least one row. The first empty
            ' one stops the run with its message before anything is written.
            If dsRSoils Is Nothing = False AndAlso dsRSoils.Tables.Count > 0 Then
                nCount = dsRSoils.Tables(0).Rows.Count
                putLogFunctions.WriteToLogFile("D> putILPHRFiles CreateILPHRFiles dsRSoils rows count=" & nCount.ToString, 2)
            End If
            If nCount = 0 Then
                Return "File: " & "Soils.xml".ToString & " is empty"
            End If

            nCount = 0
            If dsRPests Is Nothing = False AndAlso dsRPests.Tables.Count > 0 Then
                nCount = dsRPests.Tables(0).Rows.Count
                putLogFunctions.WriteToLogFile("D> putILPHRFiles CreateILPHRFiles dsRPests rows count=" & nCount.ToString, 2)
            End If
            If nCount = 0 Then
                Return "File: " & "Pesticides.xml".ToString & " is empty"
            End If

            nCount = 0
            If dsRInters Is Nothing = False AndAlso dsRInters.Tables.Count > 0 Then
                nCount = dsRInters.Tables(0).Rows.Count
                putLogFunctions.WriteToLogFile("D> putILPHRFiles CreateILPHRFiles dsRInters rows count=" & nCount.ToString, 2)
            End If
            If nCount = 0 Then
                Return "File: " & "Interactions.xml".ToString & " is empty"
            End If

            ' With 4 soils and 5 pesticide rows, ArrSSSoils gets slots 0 to 4 and each soil's
            ' SSPests gets slots 0 to 5. The writers never read the last slot of either array.
            nSoilsRows = dsRSoils.Tables(0).Rows.Count
            ReDim ArrSSSoils(0 To nSoilsRows)
            nPestRows = dsRPests.Tables(0).Rows.Count
            Dim sSSSoils As New SoilStruct(nPestRows)

            ' Process the soils info
            For Each row In dsRSoils.Tables(0).Rows
                ' Fields are copied trimmed. SEQNUM is stored, but createILPHRXML1 prints "1" in
                ' its place.
                sSSSoils.SSCOMP_NAME = row("COMP_NAME").ToString.Trim
                sSSSoils.SSSSAID = row("SSANAME").ToString.Trim
                sSSSoils.SSMUSYM = row("MUSYM").ToString.Trim
                sSSSoils.SSSEQNUM = row("SEQNUM").ToString.Trim
                sSSSoils.SSTEXTURE = row("TEXTURE").ToString.Trim
                ' The % sign is appended even when the column is empty, giving just "%".
                sSSSoils.SSPERCENT = row("PERCENT").ToString.Trim + "%"
                sSSSoils.SSHYDRO = row("HYDRO").ToString.Trim
                sSSSoils.SSUSER_OM = row("USER_OM").ToString.Trim
                sSSSoils.SSUSER_DEPTH = row("USER_DEPTH").ToString.Trim
                putLogFunctions.WriteToLogFile("D> putILPHRFiles CreateILPHRFiles sSSSoils nSoilsCount=" + nCnt.ToString + " COMP_NAME=" + row("COMP_NAME").ToString.Trim, 2)
                ArrSSSoils(nCnt) = sSSSoils
                nCnt += 1
                ' Each soil needs a new structure. Assigning a structure copies its fields, but
                ' the SSPests array is shared by reference, so reusing one structure would leave
                ' every soil pointing at the same pesticide array.
                sSSSoils = New SoilStruct(nPestRows)
            Next row

            Dim sProduct As String = String.Empty
            Dim sName As String = String.Empty

            Dim nPCnt As Integer = 0
            nCnt = 0
            ' The view has no filter or sort, so it walks the current rows of Interactions.xml in
            ' file order. The soils-first placement below relies on that order.
            Dim oView As DataView = New DataView(dsRInters.Tables(0), "", "", DataViewRowState.CurrentRows)

            '  Process the pesticides info
            For Each oRowView In oView
                sProduct = oRowView.Row.Item("ChemProduct").ToString.Trim
                sName = oRowView.Row.Item("Pesticide").ToString.Trim
                ' A pesticide matches only on both product and name. A row that finds no
                ' pesticide still takes its soil and pesticide position, with blank pesticide
                ' details, so later rows keep their slots.
                row = getPestInfo(sProduct, sName)
                ' The new row is detached from the pesticides table and its columns are DBNull
                ' unless the table defines defaults. RegNum, PC_Pct and PC_CODE therefore read as
                ' empty text for an unmatched interaction.
                If row Is Nothing Then row = dsRPests.Tables(0).NewRow
                ' always an exact match on Product
                If row Is Nothing = False Then
                    Dim sSSPests As New PestStruct
                    ' The product and pesticide name are taken from the interaction row itself, so
                    ' they are filled even when no pesticide row matched.
                    sSSPests.product = oRowView.Row.Item("ChemProduct").ToString.Trim
                    sSSPests.RegNum = row("RegNum").ToString.Trim
                    ' A registration number of 11 or more characters with no hyphen is split into
                    ' its first six and next five characters. Leading zeros are dropped from each
                    ' part, characters past the eleventh are dropped, and the parts are rejoined
                    ' with a hyphen. For example, "00012300045" becomes "123-45". sProduct and
                    ' sName serve as scratch here; the loop reloads them from the next interaction
                    ' row.
                    If sSSPests.RegNum.Length >= 11 Then
                        If sSSPests.RegNum.IndexOf("-"c) < 0 Then
                            sProduct = sSSPests.RegNum.Substring(0, 6).TrimStart("0"c)
                            sName = sSSPests.RegNum.Substring(6, 5).TrimStart("0"c)
                            sSSPests.RegNum = sProduct & "-" & sName
                        End If
                    End If
                    sSSPests.PC_Pct = row("PC_Pct").ToString.Trim
                    ' The CAS number is always stored blank, and createILPHRXML2 clears its column
                    ' again regardless.
                    sSSPests.CAS_NO = ""
                    sSSPests.PC_CODE = row("PC_CODE").ToString.Trim
                    sSSPests.Pesticide = oRowView.Row.Item("Pesticide").ToString.Trim
                    sSSPests.symbolILP = oRowView.Row.Item("symbolILP").ToString.Trim
                    sSSPests.symbolISRP = oRowView.Row.Item("symbolISRP").ToString.Trim
                    sSSPests.symbolIARP = oRowView.Row.Item("symbolIARP").ToString.Trim
                    sSSPests.symbolFishILP = oRowView.Row.Item("symbolFishILP").ToString.Trim
                    sSSPests.symbolFishISRP = oRowView.Row.Item("symbolFishISRP").ToString.Trim
                    sSSPests.symbolFishIARP = oRowView.Row.Item("symbolFishIARP").ToString.Trim
                    sSSPests.symbolHumanILP = oRowView.Row.Item("symbolHumanILP").ToString.Trim
                    sSSPests.symbolHumanISRP = oRowView.Row.Item("symbolHumanISRP").ToString.Trim
                    putLogFunctions.WriteToLogFile("D> putILPHRFiles CreateILPHRFiles SSPests nSoilsCount=" + nCnt.ToString + " nPCnt=" + nPCnt.ToString + " ChemProduct=" + oRowView.Row.Item("ChemProduct").ToString.Trim + " Pesticide=" + oRowView.Row.Item("Pesticide").ToString.Trim, 2)

                    ' Interaction rows must come soils first, then pesticides: for each pesticide,
                    ' one row per soil, in Soils.xml order. With 3 soils, rows 0, 1, 2 go
                    ' to SSPests(0) of soils 0, 1, 2, and row 3 goes to SSPests(1) of soil 0. More
                    ' rows than soils times (nPestRows + 1) runs past SSPests, and the
                    ' exception ends the run through the Catch.
                    ArrSSSoils(nCnt).SSPests(nPCnt) = sSSPests
                    ' The soil index nCnt wraps to 0 after the last soil and moves the pesticide
                    ' index nPCnt on. With 3 soils, nPCnt is 1 for rows 3 to 5, and after row 5
                    ' nCnt is 0 and nPCnt is 2.
                    nCnt += 1
                    If nCnt = nSoilsRows Then
                        nCnt = 0
                        nPCnt += 1
                    End If
                End If
            Next oRowView

            ' The header file is written first. The detail file is written only when the header
            ' file succeeded, and the first text other than "OK" is returned unchanged.
            sReturnValue = createILPHRXML1()
            If sReturnValue = "OK" Then
                sReturnValue = createILPHRXML2()
                Return sReturnValue
            End If
            Return sReturnValue
        Catch ex As Exception
            ' A failure after the input checks, including placement past the end of SSPests, is
            ' logged with the method name and its full text returned. Neither report file has been
            ' written at that point, because the writers run only after the placement loop.
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString + "+CreateILPHRFiles")
            Return ex.ToString
        End Try

    End Function


    ''' <summary>
    ''' Finds the first Pesticides.xml row, in table order, whose trimmed product and Name columns
    ''' equal the given values; both must match. With no match it logs the two values and returns
    ''' Nothing. An exception, such as a missing column, is logged and also gives Nothing, so either
    ''' way the caller falls back to a blank row.
    ''' </summary>
    Private Function getPestInfo(ByVal sProduct As String, ByVal sName As String) As DataRow

        Dim row As DataRow
        Try
            For Each row In dsRPests.Tables(0).Rows
                If row("product").ToString.Trim = sProduct And row("Name").ToString.Trim = sName Then
                    Return row
                End If
            Next row
            ' No exception exists here, so the error log call is given Nothing for it.
            Dim ex As Exception = Nothing
            putLogFunctions.WriteToErrorLogFile("Did not find pesticide information. sProduct=" & sProduct.ToString.Trim & " sName=" & sName.ToString.Trim, ex, Me.ToString + "+getPestInfo")
            Return Nothing
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString + "+getPestInfo")
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Writes ILPHR1.xml with one pgPages row per report page, holding the header fields of the
    ''' three soils across that page. Soils are taken three at a time, and each group's row is
    ''' repeated once for every page of pesticides. That repetition gives each detail page of
    ''' ILPHR2.xml a header row with the same ReportPageName.
    ''' </summary>
    Private Function createILPHRXML1() As String

        Dim sReturnInfo As String = "OK"
        Dim newRow As DataRow = Nothing
        Dim i As Integer
        Dim m As Integer = 1
        Dim nPCnt As Integer
        Dim nRowMax As Integer
        Dim nRowTot As Integer
        Dim nSPMax As Integer
        Dim pgSRecno As Integer = 1

        ' Captions placed beside a real soil's organic matter, depth and hydro values. Padded soil
        ' columns leave them blank.
        Dim i1ILP_OM As String = "OM%"
        Dim i1ILP_H1 As String = "H1 Depth:"
        Dim i1ILP_Hydro As String = "Hydro:"

        Try

            Dim dataSetpgSoils As New DataSet

            'Create SCA Data set
            dataSetpgSoils.DataSetName = "PageOfpgPages"
            ' Each row holds the report and page names, then the same twelve columns for soil
            ' slots 01, 02 and 03 across the page.
            Dim dtSCA As New DataTable("pgPages")

            Dim dcrcReportName As New DataColumn("ReportName", GetType(System.String))
            Dim dcrcReportPageName As New DataColumn("ReportPageName", GetType(System.String))

            Dim dc01COMP_NAME As New DataColumn("COMP_NAME01", GetType(System.String))
            Dim dc01SSAID As New DataColumn("SSAID01", GetType(System.String))
            Dim dc01MUSYM As New DataColumn("MUSYM01", GetType(System.String))
            Dim dc01SEQNUM As New DataColumn("SEQNUM01", GetType(System.String))
            Dim dc01TEXTURE As New DataColumn("TEXTURE01", GetType(System.String))
            Dim dc01PERCENT As New DataColumn("PERCENT01", GetType(System.String))
            Dim dc01HYDRO As New DataColumn("HYDRO01", GetType(System.String))
            Dim dc01USER_OM As New DataColumn("USER_OM01", GetType(System.String))
            Dim dc01USER_DEPTH As New DataColumn("USER_DEPTH01", GetType(System.String))
            Dim dc01TextOM As New DataColumn("TextOM01", GetType(System.String))
            Dim dc01TextDepth As New DataColumn("TextDepth01", GetType(System.String))
            Dim dc01TextHydro As New DataColumn("TextHydro01", GetType(System.String))

            Dim dc02COMP_NAME As New DataColumn("COMP_NAME02", GetType(System.String))
            Dim dc02SSAID As New DataColumn("SSAID02", GetType(System.String))
            Dim dc02MUSYM As New DataColumn("MUSYM02", GetType(System.String))
            Dim dc02SEQNUM As New DataColumn("SEQNUM02", GetType(System.String))
            Dim dc02TEXTURE As New DataColumn("TEXTURE02", GetType(System.String))
            Dim dc02PERCENT As New DataColumn("PERCENT02", GetType(System.String))
            Dim dc02HYDRO As New DataColumn("HYDRO02", GetType(System.String))
            Dim dc02USER_OM As New DataColumn("USER_OM02", GetType(System.String))
            Dim dc02USER_DEPTH As New DataColumn("USER_DEPTH02", GetType(System.String))
            Dim dc02TextOM As New DataColumn("TextOM02", GetType(System.String))
            Dim dc02TextDepth As New DataColumn("TextDepth02", GetType(System.String))
            Dim dc02TextHydro As New DataColumn("TextHydro02", GetType(System.String))

            Dim dc03COMP_NAME As New DataColumn("COMP_NAME03", GetType(System.String))
            Dim dc03SSAID As New DataColumn("SSAID03", GetType(System.String))
            Dim dc03MUSYM As New DataColumn("MUSYM03", GetType(System.String))
            Dim dc03SEQNUM As New DataColumn("SEQNUM03", GetType(System.String))
            Dim dc03TEXTURE As New DataColumn("TEXTURE03", GetType(System.String))
            Dim dc03PERCENT As New DataColumn("PERCENT03", GetType(System.String))
            Dim dc03HYDRO As New DataColumn("HYDRO03", GetType(System.String))
            Dim dc03USER_OM As New DataColumn("USER_OM03", GetType(System.String))
            Dim dc03USER_DEPTH As New DataColumn("USER_DEPTH03", GetType(System.String))
            Dim dc03TextOM As New DataColumn("TextOM03", GetType(System.String))
            Dim dc03TextDepth As New DataColumn("TextDepth03", GetType(System.String))
            Dim dc03TextHydro As New DataColumn("TextHydro03", GetType(System.String))

            'add data columns to datatable
            dtSCA.Columns.Add(dcrcReportName)
            dtSCA.Columns.Add(dcrcReportPageName)
            dtSCA.Columns.Add(dc01COMP_NAME)
            dtSCA.Columns.Add(dc01SSAID)
            dtSCA.Columns.Add(dc01MUSYM)
            dtSCA.Columns.Add(dc01SEQNUM)
            dtSCA.Columns.Add(dc01TEXTURE)
            dtSCA.Columns.Add(dc01PERCENT)
            dtSCA.Columns.Add(dc01HYDRO)
            dtSCA.Columns.Add(dc01USER_OM)
            dtSCA.Columns.Add(dc01USER_DEPTH)
            dtSCA.Columns.Add(dc01TextOM)
            dtSCA.Columns.Add(dc01TextDepth)
            dtSCA.Columns.Add(dc01TextHydro)

            dtSCA.Columns.Add(dc02COMP_NAME)
            dtSCA.Columns.Add(dc02SSAID)
            dtSCA.Columns.Add(dc02MUSYM)
            dtSCA.Columns.Add(dc02SEQNUM)
            dtSCA.Columns.Add(dc02TEXTURE)
            dtSCA.Columns.Add(dc02PERCENT)
            dtSCA.Columns.Add(dc02HYDRO)
            dtSCA.Columns.Add(dc02USER_OM)
            dtSCA.Columns.Add(dc02USER_DEPTH)
            dtSCA.Columns.Add(dc02TextOM)
            dtSCA.Columns.Add(dc02TextDepth)
            dtSCA.Columns.Add(dc02TextHydro)

            dtSCA.Columns.Add(dc03COMP_NAME)
            dtSCA.Columns.Add(dc03SSAID)
            dtSCA.Columns.Add(dc03MUSYM)
            dtSCA.Columns.Add(dc03SEQNUM)
            dtSCA.Columns.Add(dc03TEXTURE)
            dtSCA.Columns.Add(dc03PERCENT)
            dtSCA.Columns.Add(dc03HYDRO)
            dtSCA.Columns.Add(dc03USER_OM)
            dtSCA.Columns.Add(dc03USER_DEPTH)
            dtSCA.Columns.Add(dc03TextOM)
            dtSCA.Columns.Add(dc03TextDepth)
            dtSCA.Columns.Add(dc03TextHydro)

            'add table to dataset
            dataSetpgSoils.Tables.Add(dtSCA)

            ' find number of soils
            nRowMax = UBound(ArrSSSoils) - 1

            ' UBound is nSoilsRows because of the extra slot, so nRowMax is the index of the last
            ' real soil. nRowTot sets the group count below. When the soil count is a multiple of
            ' three, nRowTot stays one short of the count; otherwise it is the count padded to the
            ' next multiple of three. With 3 soils, nRowMax and nRowTot are both 2. With 4 soils,
            ' nRowMax is 3 and nRowTot is 4 + (3 - 1) = 6.
            If CInt(nRowMax + 1) Mod SoilsPerPage = 0 Then
                nRowTot = nRowMax
            Else
                nRowTot = nRowMax + 1 + (SoilsPerPage - CInt(nRowMax + 1) Mod SoilsPerPage)
            End If

            ' find number of soil pests
            nSPMax = UBound(ArrSSSoils(i).SSPests) - 1

            ' i has not been set yet, so its value 0 selects soil 0, and every real soil's SSPests
            ' has UBound nPestRows. nSPMax starts as the last real pesticide index, then is padded
            ' the same way to a multiple of four. An exact multiple keeps count minus one;
            ' otherwise nSPMax becomes the padded count. With 5 pesticides it becomes 5 + (4 - 1)
            ' = 8.
            If CInt(nSPMax + 1) Mod PesticidesPerPage = 0 Then
                nSPMax = nSPMax
            Else
                nSPMax = nSPMax + 1 + (PesticidesPerPage - CInt(nSPMax + 1) Mod PesticidesPerPage)
            End If

            ' CInt rounds to the nearest whole number, halves to even, so both forms give whole
            ' counts. For pesticide pages, 4 pesticides give CInt(3 / 4) = 1 and 5 give 8 / 4 = 2.
            ' For soil groups, 3 soils give CInt(2 / 3) = 1 and 4 give 6 / 3 = 2.
            Dim npgTot As Integer = CInt(nSPMax / PesticidesPerPage)
            Dim npgSoils As Integer = CInt(nRowTot / SoilsPerPage)
            Dim n As Integer = 1
            Dim nCnt As Integer = 0
            ' define the size of array in pages
            Do
                ' The Do loop runs once per group of three soils, starting at soil nCnt, and
                ' writes that group's header row npgTot times, once per pesticide page. With 4
                ' soils and 5 pesticides, Page001 and Page002 hold soils 0 to 2. Page003 and
                ' Page004 hold soil 3 and two blank columns.
                For k As Integer = 1 To npgTot
                    ' loop for number of cols per page
                    For i = nCnt To nCnt + SoilsPerPage - 1
                        ' Is this the start of a page?
                        If m = 1 Then
                            newRow = dtSCA.NewRow
                        End If
                        ' m is the soil slot across the page, 1 to 3. A new row is created at slot
                        ' 1, and slot 3 resets m. Because the inner loop always runs three times,
                        ' every pass of k creates and adds exactly one row.
                        Select Case m
                            Case 1
                                ' Any index past the last real soil, whether the extra array slot
                                ' or padding, gets empty columns. Slot 1 still carries the report
                                ' and page names, so the row stays tied to its page.
                                If i > nRowMax Then
                                    newRow(dcrcReportName) = "Interactions".ToString
                                    newRow(dcrcReportPageName) = String.Format("Page{0:000}", pgSRecno)
                                    newRow(dc01COMP_NAME) = ""
                                    newRow(dc01SSAID) = ""
                                    newRow(dc01MUSYM) = ""
                                    newRow(dc01SEQNUM) = ""
                                    newRow(dc01TEXTURE) = ""
                                    newRow(dc01PERCENT) = ""
                                    newRow(dc01HYDRO) = ""
                                    newRow(dc01USER_OM) = ""
                                    newRow(dc01USER_DEPTH) = ""
                                    newRow(dc01TextOM) = ""
                                    newRow(dc01TextDepth) = ""
                                    newRow(dc01TextHydro) = ""
                                Else
                                    newRow(dcrcReportName) = "Interactions".ToString
                                    newRow(dcrcReportPageName) = String.Format("Page{0:000}", pgSRecno)
                                    newRow(dc01COMP_NAME) = ArrSSSoils(i).SSCOMP_NAME.ToString
                                    newRow(dc01SSAID) = ArrSSSoils(i).SSSSAID.ToString
                                    newRow(dc01MUSYM) = ArrSSSoils(i).SSMUSYM.ToString
                                    ' The printed sequence number is always "1", whatever SEQNUM
                                    ' Soils.xml held.
                                    newRow(dc01SEQNUM) = "1"
                                    newRow(dc01TEXTURE) = ArrSSSoils(i).SSTEXTURE.ToString
                                    newRow(dc01PERCENT) = ArrSSSoils(i).SSPERCENT.ToString
                                    newRow(dc01HYDRO) = ArrSSSoils(i).SSHYDRO.ToString
                                    newRow(dc01USER_OM) = ArrSSSoils(i).SSUSER_OM.ToString
                                    newRow(dc01USER_DEPTH) = ArrSSSoils(i).SSUSER_DEPTH.ToString
                                    newRow(dc01TextOM) = i1ILP_OM
                                    newRow(dc01TextDepth) = i1ILP_H1
                                    newRow(dc01TextHydro) = i1ILP_Hydro
                                End If
                            Case 2
                                If i > nRowMax Then
                                    newRow(dc02COMP_NAME) = ""
                                    newRow(dc02SSAID) = ""
                                    newRow(dc02MUSYM) = ""
                                    newRow(dc02SEQNUM) = ""
                                    newRow(dc02TEXTURE) = ""
                                    newRow(dc02PERCENT) = ""
                                    newRow(dc02HYDRO) = ""
                                    newRow(dc02USER_OM) = ""
                                    newRow(dc02USER_DEPTH) = ""
                                    newRow(dc02TextOM) = ""
                                    newRow(dc02TextDepth) = ""
                                    newRow(dc02TextHydro) = ""
                                Else
                                    newRow(dc02COMP_NAME) = ArrSSSoils(i).SSCOMP_NAME.ToString
                                    newRow(dc02SSAID) = ArrSSSoils(i).SSSSAID.ToString
                                    newRow(dc02MUSYM) = ArrSSSoils(i).SSMUSYM.ToString
                                    newRow(dc02SEQNUM) = "1"
                                    newRow(dc02TEXTURE) = ArrSSSoils(i).SSTEXTURE.ToString
                                    newRow(dc02PERCENT) = ArrSSSoils(i).SSPERCENT.ToString
                                    newRow(dc02HYDRO) = ArrSSSoils(i).SSHYDRO.ToString
                                    newRow(dc02USER_OM) = ArrSSSoils(i).SSUSER_OM.ToString
                                    newRow(dc02USER_DEPTH) = ArrSSSoils(i).SSUSER_DEPTH.ToString
                                    newRow(dc02TextOM) = i1ILP_OM
                                    newRow(dc02TextDepth) = i1ILP_H1
                                    newRow(dc02TextHydro) = i1ILP_Hydro
                                End If
                            Case 3
                                If i > nRowMax Then
                                    newRow(dc03COMP_NAME) = ""
                                    newRow(dc03SSAID) = ""
                                    newRow(dc03MUSYM) = ""
                                    newRow(dc03SEQNUM) = ""
                                    newRow(dc03TEXTURE) = ""
                                    newRow(dc03PERCENT) = ""
                                    newRow(dc03HYDRO) = ""
                                    newRow(dc03USER_OM) = ""
                                    newRow(dc03USER_DEPTH) = ""
                                    newRow(dc03TextOM) = ""
                                    newRow(dc03TextDepth) = ""
                                    newRow(dc03TextHydro) = ""
                                Else
                                    newRow(dc03COMP_NAME) = ArrSSSoils(i).SSCOMP_NAME.ToString
                                    newRow(dc03SSAID) = ArrSSSoils(i).SSSSAID.ToString
                                    newRow(dc03MUSYM) = ArrSSSoils(i).SSMUSYM.ToString
                                    newRow(dc03SEQNUM) = "1"
                                    newRow(dc03TEXTURE) = ArrSSSoils(i).SSTEXTURE.ToString
                                    newRow(dc03PERCENT) = ArrSSSoils(i).SSPERCENT.ToString
                                    newRow(dc03HYDRO) = ArrSSSoils(i).SSHYDRO.ToString
                                    newRow(dc03USER_OM) = ArrSSSoils(i).SSUSER_OM.ToString
                                    newRow(dc03USER_DEPTH) = ArrSSSoils(i).SSUSER_DEPTH.ToString
                                    newRow(dc03TextOM) = i1ILP_OM
                                    newRow(dc03TextDepth) = i1ILP_H1
                                    newRow(dc03TextHydro) = i1ILP_Hydro
                                End If
                                ' The row is added only once slot 3 is filled. Each added row
                                ' takes the next page number, so pages are numbered without gaps
                                ' across all soil groups.
                                dtSCA.Rows.Add(newRow)
                                ' Reset last Recno
                                pgSRecno += 1
                                m = 0
                        End Select
                        m = m + 1
                    Next i
                Next k
                n += 1
                nCnt = nCnt + SoilsPerPage
                ' The loop stops after npgSoils groups. With 4 soils that is after the second
                ' group, indexes 3 to 5.
                If n > npgSoils Then
                    Exit Do
                End If
            Loop

            dataSetpgSoils.AcceptChanges()
            ' Written to the startup folder without an inline schema, replacing any earlier
            ' ILPHR1.xml.
            dataSetpgSoils.WriteXml(WinPstCommon.SafeBSlashPathEndString(Application.StartupPath.ToString) + "ILPHR1.xml", XmlWriteMode.IgnoreSchema)

            dataSetpgSoils.Dispose()
            dataSetpgSoils = Nothing
            Return sReturnInfo
        Catch ex As Exception
            ' The exception text becomes the return value, and CreateILPHRFiles then skips
            ' createILPHRXML2.
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString + "+createILPHR1XML")
            Return ex.ToString
        End Try

    End Function


    ''' <summary>
    ''' Writes ILPHR2.xml with one pgDetail row per pesticide per group of three soils, four rows to
    ''' a page. Section 1 of a row carries the pesticide's shared details from the group's first
    ''' soil (product, registration number, percent, PC code, name), plus its symbols and the
    ''' captions. Sections 2 and 3 carry only symbols and captions for the second and third soils.
    ''' Pages are numbered in the same order as createILPHRXML1, so each detail page matches a
    ''' header row.
    ''' </summary>
    Private Function createILPHRXML2() As String

        Dim sReturnInfo As String = "OK"
        Dim newRow As DataRow = Nothing
        Dim n As Integer
        Dim j As Integer
        Dim nRowMax As Integer
        Dim nRowTot As Integer
        Dim nSPMax As Integer
        Dim nSPTot As Integer
        Dim pgSRecno As Integer = 1

        Dim nPctPest As Double

        Dim nSection As Integer = 1
        Dim cQuote As Char = CChar(Chr(34))
        Dim sTempPest As String = String.Empty
        Dim sTempRegNo As String = String.Empty
        Dim sRegNum As String = String.Empty
        Dim sRegNo As String = String.Empty

        ' Captions for the detail columns. The fish and human captions are blanked when those
        ' sections are hidden, and setMissingData goes into a MissingData column when a soil's
        ' rating is absent.
        Dim cLP As String = "Loss Potential"
        Dim cMH2 As String = "Human Hazard"
        Dim cFHH As String = "Fish Hazard"
        Dim cAP As String = "Adsorbed:"
        Dim cP As String = "Leaching:"
        Dim cR As String = "Solution:"
        Dim cPC As String = "PCCode"
        Dim cCN As String = "CasNo"
        Dim setMissingData As String = "*** MISSING DATA ***"


        Try

            Dim dataSetpgPests As New DataSet

            'Create Detail Data set
            dataSetpgPests.DataSetName = "DetailOfpgDetail"
            ' Each row holds the page keys, then ReportDetSeq (the row's position 1 to 4 on its
            ' page) and the pesticide's shared fields. A symbol set follows for each of the three
            ' soils. Only set 01 has the Adsorbed, Leaching, Solution, PC code and CAS caption
            ' columns.
            Dim dtDetail As New DataTable("pgDetail")

            Dim dcrcReportName As New DataColumn("ReportName", GetType(System.String))
            Dim dcrcReportPageName As New DataColumn("ReportPageName", GetType(System.String))
            Dim dcReportDetSeq As New DataColumn("ReportDetSeq", GetType(System.String))
            Dim dcProduct As New DataColumn("product", GetType(System.String))
            Dim dcRegNum As New DataColumn("RegNum", GetType(System.String))
            Dim dcPCPct As New DataColumn("PC_Pct", GetType(System.String))
            Dim dcCAS_NO As New DataColumn("CAS_NO", GetType(System.String))
            Dim dcPC_CODE As New DataColumn("PC_CODE", GetType(System.String))
            Dim dcPesticide As New DataColumn("Pesticide", GetType(System.String))
            Dim dc1symbolILP As New DataColumn("symbolILP01", GetType(System.String))
            Dim dc1symbolISRP As New DataColumn("symbolISRP01", GetType(System.String))
            Dim dc1symbolIARP As New DataColumn("symbolIARP01", GetType(System.String))
            Dim dc1symbolFishILP As New DataColumn("symbolFishILP01", GetType(System.String))
            Dim dc1symbolFishISRP As New DataColumn("symbolFishISRP01", GetType(System.String))
            Dim dc1symbolFishIARP As New DataColumn("symbolFishIARP01", GetType(System.String))
            Dim dc1symbolHumanILP As New DataColumn("symbolHumanILP01", GetType(System.String))
            Dim dc1symbolHumanISRP As New DataColumn("symbolHumanISRP01", GetType(System.String))
            Dim dc1TextLP As New DataColumn("TextLP01", GetType(System.String))
            Dim dc1TextHH As New DataColumn("TextHH01", GetType(System.String))
            Dim dc1TextFH As New DataColumn("TextFH01", GetType(System.String))
            Dim dc1TextILPAR As New DataColumn("TextIARP01", GetType(System.String))
            Dim dc1TextILP As New DataColumn("TextILP01", GetType(System.String))
            Dim dc1TextISRP As New DataColumn("TextISRP01", GetType(System.String))
            Dim dc1TextPC As New DataColumn("TextPC01", GetType(System.String))
            Dim dc1TextCN As New DataColumn("TextCN01", GetType(System.String))
            Dim dc1MISD As New DataColumn("MissingData01", GetType(System.String))

            Dim dc2symbolILP As New DataColumn("symbolILP02", GetType(System.String))
            Dim dc2symbolISRP As New DataColumn("symbolISRP02", GetType(System.String))
            Dim dc2symbolIARP As New DataColumn("symbolIARP02", GetType(System.String))
            Dim dc2symbolFishILP As New DataColumn("symbolFishILP02", GetType(System.String))
            Dim dc2symbolFishISRP As New DataColumn("symbolFishISRP02", GetType(System.String))
            Dim dc2symbolFishIARP As New DataColumn("symbolFishIARP02", GetType(System.String))
            Dim dc2symbolHumanILP As New DataColumn("symbolHumanILP02", GetType(System.String))
            Dim dc2symbolHumanISRP As New DataColumn("symbolHumanISRP02", GetType(System.String))
            Dim dc2TextLP As New DataColumn("TextLP02", GetType(System.String))
            Dim dc2TextHH As New DataColumn("TextHH02", GetType(System.String))
            Dim dc2TextFH As New DataColumn("TextFH02", GetType(System.String))
            Dim dc2MISD As New DataColumn("MissingData02", GetType(System.String))

            Dim dc3symbolILP As New DataColumn("symbolILP03", GetType(System.String))
            Dim dc3symbolISRP As New DataColumn("symbolISRP03", GetType(System.String))
            Dim dc3symbolIARP As New DataColumn("symbolIARP03", GetType(System.String))
            Dim dc3symbolFishILP As New DataColumn("symbolFishILP03", GetType(System.String))
            Dim dc3symbolFishISRP As New DataColumn("symbolFishISRP03", GetType(System.String))
            Dim dc3symbolFishIARP As New DataColumn("symbolFishIARP03", GetType(System.String))
            Dim dc3symbolHumanILP As New DataColumn("symbolHumanILP03", GetType(System.String))
            Dim dc3symbolHumanISRP As New DataColumn("symbolHumanISRP03", GetType(System.String))
            Dim dc3TextLP As New DataColumn("TextLP03", GetType(System.String))
            Dim dc3TextHH As New DataColumn("TextHH03", GetType(System.String))
            Dim dc3TextFH As New DataColumn("TextFH03", GetType(System.String))
            Dim dc3MISD As New DataColumn("MissingData03", GetType(System.String))


            'add data columns to datatable
            dtDetail.Columns.Add(dcrcReportName)
            dtDetail.Columns.Add(dcrcReportPageName)
            dtDetail.Columns.Add(dcReportDetSeq)
            dtDetail.Columns.Add(dcProduct)
            dtDetail.Columns.Add(dcRegNum)
            dtDetail.Columns.Add(dcPCPct)
            dtDetail.Columns.Add(dcCAS_NO)
            dtDetail.Columns.Add(dcPC_CODE)
            dtDetail.Columns.Add(dcPesticide)
            ' 1
            dtDetail.Columns.Add(dc1symbolILP)
            dtDetail.Columns.Add(dc1symbolISRP)
            dtDetail.Columns.Add(dc1symbolIARP)
            dtDetail.Columns.Add(dc1symbolFishILP)
            dtDetail.Columns.Add(dc1symbolFishISRP)
            dtDetail.Columns.Add(dc1symbolFishIARP)
            dtDetail.Columns.Add(dc1symbolHumanILP)
            dtDetail.Columns.Add(dc1symbolHumanISRP)
            dtDetail.Columns.Add(dc1TextLP)
            dtDetail.Columns.Add(dc1TextHH)
            dtDetail.Columns.Add(dc1TextFH)
            dtDetail.Columns.Add(dc1TextILPAR)
            dtDetail.Columns.Add(dc1TextILP)
            dtDetail.Columns.Add(dc1TextISRP)
            dtDetail.Columns.Add(dc1TextPC)
            dtDetail.Columns.Add(dc1TextCN)
            dtDetail.Columns.Add(dc1MISD)
            ' 2
            dtDetail.Columns.Add(dc2symbolILP)
            dtDetail.Columns.Add(dc2symbolISRP)
            dtDetail.Columns.Add(dc2symbolIARP)
            dtDetail.Columns.Add(dc2symbolFishILP)
            dtDetail.Columns.Add(dc2symbolFishISRP)
            dtDetail.Columns.Add(dc2symbolFishIARP)
            dtDetail.Columns.Add(dc2symbolHumanILP)
            dtDetail.Columns.Add(dc2symbolHumanISRP)
            dtDetail.Columns.Add(dc2TextLP)
            dtDetail.Columns.Add(dc2TextHH)
            dtDetail.Columns.Add(dc2TextFH)
            dtDetail.Columns.Add(dc2MISD)
            ' 3
            dtDetail.Columns.Add(dc3symbolILP)
            dtDetail.Columns.Add(dc3symbolISRP)
            dtDetail.Columns.Add(dc3symbolIARP)
            dtDetail.Columns.Add(dc3symbolFishILP)
            dtDetail.Columns.Add(dc3symbolFishISRP)
            dtDetail.Columns.Add(dc3symbolFishIARP)
            dtDetail.Columns.Add(dc3symbolHumanILP)
            dtDetail.Columns.Add(dc3symbolHumanISRP)
            dtDetail.Columns.Add(dc3TextLP)
            dtDetail.Columns.Add(dc3TextHH)
            dtDetail.Columns.Add(dc3TextFH)
            dtDetail.Columns.Add(dc3MISD)

            dataSetpgPests.Tables.Add(dtDetail)

            ' find number of soils
            nRowMax = UBound(ArrSSSoils) - 1
            ' Same soil padding as in createILPHRXML1: with 4 soils, nRowMax is 3 and nRowTot is
            ' 6.
            If CInt(nRowMax + 1) Mod SoilsPerPage = 0 Then
                nRowTot = nRowMax
            Else
                nRowTot = nRowMax + 1 + (SoilsPerPage - CInt(nRowMax + 1) Mod SoilsPerPage)
            End If

            ' find number of soil pests
            nSPMax = UBound(ArrSSSoils(n).SSPests) - 1
            ' n is still 0, so soil 0's SSPests gives the size, and nSPMax is the last real
            ' pesticide index. Unlike createILPHRXML1, nSPTot is always the padded count, equal to
            ' the real count when that is already a multiple of four. With 5 pesticides, nSPMax is
            ' 4 and nSPTot is 8. With 4 pesticides, nSPMax is 3 and nSPTot is 4.
            If CInt(nSPMax + 1) Mod PesticidesPerPage = 0 Then
                nSPTot = nSPMax + 1
            Else
                nSPTot = nSPMax + 1 + (PesticidesPerPage - CInt(nSPMax + 1) Mod PesticidesPerPage)
            End If
            ' Number of three-soil groups, as in createILPHRXML1: CInt(2 / 3) = 1 for 3 soils and
            ' 6 / 3 = 2 for 4 soils.
            Dim npgSoils As Integer = CInt(nRowTot / SoilsPerPage)
            Dim ncol As Integer = 1
            Dim nCnt As Integer = 0
            ' nPestCnt is the row's position on the current page. It is written to ReportDetSeq
            ' and reset to 1 at each new page.
            Dim nPestCnt As Integer = 1
            Dim nSPTemp As Integer
            putLogFunctions.WriteToLogFile("D> putILPHRFiles createILPHRXML2 start nMax=" + nRowTot.ToString + " nSPMax=" + nSPTot.ToString + " nSls=" + npgSoils.ToString, 2)

            ' One pass per soil group starting at soil nCnt. Inside it, one row is written per
            ' pesticide index n over the padded count, and the group's three soils j fill sections
            ' 1 to 3 of that row. With 4 soils and 5 pesticides, the first group fills Page001
            ' (pesticides 0 to 3) and Page002 (pesticide 4 and three blank rows). The second group
            ' fills Page003 and Page004.
            Do
                For n = 0 To nSPTot - 1
                    ' Every fourth pesticide starts a new page. The first page of a group needs no
                    ' increment here, because the end of the previous group already advanced
                    ' pgSRecno.
                    If n > 0 Then
                        If n Mod PesticidesPerPage = 0 Then
                            pgSRecno = pgSRecno + 1
                            nPestCnt = 1
                        End If
                    End If
                    For j = nCnt To nCnt + (SoilsPerPage - 1)
                        ' 01 - SI / PCT RE / Cas
                        If nSection = 1 Then
                            ' nSection tracks the soil slot, like m in createILPHRXML1: a row is
                            ' created at section 1 and added at section 3, after which the counter
                            ' returns to 1.
                            newRow = dtDetail.NewRow
                        End If
                        putLogFunctions.WriteToLogFile("D> putILPHRFiles createILPHRXML2 nRows=" + nSection.ToString + " nCnt=" + n.ToString + " nCnt1=" + j.ToString, 2)

                        Select Case nSection
                            Case 1
                                ' A padded pesticide index or soil index gives an empty section.
                                ' Section 1 still writes the page name and sequence, so blank rows
                                ' stay on their page and keep their position.
                                If n > nSPMax Or j > nRowMax Then
                                    newRow(dcrcReportName) = "Interactions".ToString
                                    newRow(dcrcReportPageName) = String.Format("Page{0:000}", pgSRecno)
                                    newRow(dcReportDetSeq) = nPestCnt.ToString
                                    newRow(dcProduct) = ""
                                    newRow(dcRegNum) = ""
                                    newRow(dcPCPct) = ""
                                    newRow(dcCAS_NO) = ""
                                    sRegNo = ""
                                    newRow(dcPC_CODE) = ""
                                    newRow(dcPesticide) = ""
                                    newRow(dc1symbolILP) = ""
                                    newRow(dc1symbolISRP) = ""
                                    newRow(dc1symbolIARP) = ""
                                    newRow(dc1symbolFishILP) = ""
                                    newRow(dc1symbolFishISRP) = ""
                                    newRow(dc1symbolFishIARP) = ""
                                    newRow(dc1symbolHumanILP) = ""
                                    newRow(dc1symbolHumanISRP) = ""
                                    newRow(dc1TextLP) = ""
                                    newRow(dc1TextHH) = ""
                                    newRow(dc1TextFH) = ""
                                    newRow(dc1TextILPAR) = ""
                                    newRow(dc1TextILP) = ""
                                    newRow(dc1TextISRP) = ""
                                    newRow(dc1TextPC) = ""
                                    newRow(dc1TextCN) = ""
                                    newRow(dc1MISD) = ""
                                Else
                                    newRow(dcrcReportName) = "Interactions".ToString
                                    newRow(dcrcReportPageName) = String.Format("Page{0:000}", pgSRecno)
                                    newRow(dcReportDetSeq) = nPestCnt.ToString
                                    ' Product and registration number are printed only where they
                                    ' change down a page. The first row of a page remembers the
                                    ' pair, and a later row with the same pair has both blanked.
                                    ' The blanking is written into ArrSSSoils itself, the
                                    ' remembered pair is not replaced by a blanked one, and blank
                                    ' padding rows leave it unchanged.
                                    If nPestCnt = 1 Then
                                        sTempPest = ArrSSSoils(j).SSPests(n).product.ToString.Trim
                                        sTempRegNo = ArrSSSoils(j).SSPests(n).RegNum.ToString.Trim
                                    End If
                                    If nPestCnt > 1 Then
                                        If sTempPest = ArrSSSoils(j).SSPests(n).product.ToString.Trim And sTempRegNo = ArrSSSoils(j).SSPests(n).RegNum.ToString.Trim Then
                                            ' Product and RegNo match so blank out the report fileds
                                            ArrSSSoils(j).SSPests(n).product = ""
                                            ArrSSSoils(j).SSPests(n).RegNum = ""
                                        Else
                                            sTempPest = ArrSSSoils(j).SSPests(n).product.ToString.Trim
                                            sTempRegNo = ArrSSSoils(j).SSPests(n).RegNum.ToString.Trim
                                        End If
                                    End If
                                    newRow(dcProduct) = ArrSSSoils(j).SSPests(n).product.ToString.Trim
                                    ' A value of exactly 11 characters with no hyphen is split
                                    ' after six characters with its zeros kept, so "12345678901"
                                    ' prints "Reg No: 123456-78901". Any other non-empty value,
                                    ' such as "123-45" from CreateILPHRFiles, is printed unchanged
                                    ' after the prefix.
                                    If ArrSSSoils(j).SSPests(n).RegNum.ToString.Trim = "" Then
                                        newRow(dcRegNum) = ""
                                    Else
                                        sRegNum = ArrSSSoils(j).SSPests(n).RegNum.ToString.Trim
                                        If sRegNum.Length = 11 AndAlso sRegNum.IndexOf("-"c) < 0 Then
                                            newRow(dcRegNum) = "Reg No: " + sRegNum.Substring(0, 6) + "-" + sRegNum.Substring(6)
                                        Else
                                            newRow(dcRegNum) = "Reg No: " + sRegNum
                                        End If
                                    End If
                                    ' A percent that WinPstCommon.IsNumericDecimal accepts and
                                    ' that is below 100 prints with a % sign, so "25.5" gives
                                    ' "25.5%". A value of 100 or more, or text it does not accept,
                                    ' prints "AI: " instead.
                                    If WinPstCommon.IsNumericDecimal(ArrSSSoils(j).SSPests(n).PC_Pct.ToString.Trim) = True Then
                                        nPctPest = CDbl(ArrSSSoils(j).SSPests(n).PC_Pct.ToString.Trim)
                                        If nPctPest < 100 Then
                                            newRow(dcPCPct) = ArrSSSoils(j).SSPests(n).PC_Pct.ToString.Trim + "%"
                                        Else
                                            newRow(dcPCPct) = "AI: "
                                        End If
                                    Else
                                        newRow(dcPCPct) = "AI: "
                                    End If
                                    newRow(dcCAS_NO) = ArrSSSoils(j).SSPests(n).CAS_NO.ToString.Trim
                                    sRegNo = ArrSSSoils(j).SSPests(n).CAS_NO.ToString.Trim
                                    newRow(dcPC_CODE) = ArrSSSoils(j).SSPests(n).PC_CODE.ToString.Trim
                                    newRow(dcPesticide) = ArrSSSoils(j).SSPests(n).Pesticide.ToString.Trim
                                    ' With ratings shown, each symbol is copied whole. With
                                    ' ratings hidden, the first character is dropped, so "AB"
                                    ' prints "B". A symbol of one character or none leaves the
                                    ' column unset (DBNull), which reads as empty in the
                                    ' missing-data check below.
                                    If bShowRatings = True Then
                                        newRow(dc1symbolILP) = ArrSSSoils(j).SSPests(n).symbolILP.ToString.Trim
                                        newRow(dc1symbolISRP) = ArrSSSoils(j).SSPests(n).symbolISRP.ToString.Trim
                                        newRow(dc1symbolIARP) = ArrSSSoils(j).SSPests(n).symbolIARP.ToString.Trim
                                    Else
                                        If ArrSSSoils(j).SSPests(n).symbolILP.ToString.Trim.Length > 1 Then newRow(dc1symbolILP) = ArrSSSoils(j).SSPests(n).symbolILP.ToString.Trim.Substring(1)
                                        If ArrSSSoils(j).SSPests(n).symbolISRP.ToString.Trim.Length > 1 Then newRow(dc1symbolISRP) = ArrSSSoils(j).SSPests(n).symbolISRP.ToString.Trim.Substring(1)
                                        If ArrSSSoils(j).SSPests(n).symbolIARP.ToString.Trim.Length > 1 Then newRow(dc1symbolIARP) = ArrSSSoils(j).SSPests(n).symbolIARP.ToString.Trim.Substring(1)
                                    End If
                                    ' When the fish or human section is hidden, its symbols and
                                    ' caption are forced empty. A "?" there then cannot trigger
                                    ' the missing-data note below.
                                    If bShowFish = True Then
                                        newRow(dc1symbolFishILP) = ArrSSSoils(j).SSPests(n).symbolFishILP.ToString.Trim
                                        newRow(dc1symbolFishISRP) = ArrSSSoils(j).SSPests(n).symbolFishISRP.ToString.Trim
                                        newRow(dc1symbolFishIARP) = ArrSSSoils(j).SSPests(n).symbolFishIARP.ToString.Trim
                                        newRow(dc1TextFH) = cFHH
                                    Else
                                        newRow(dc1symbolFishILP) = String.Empty
                                        newRow(dc1symbolFishISRP) = String.Empty
                                        newRow(dc1symbolFishIARP) = String.Empty
                                        newRow(dc1TextFH) = String.Empty
                                    End If
                                    If bShowHuman = True Then
                                        newRow(dc1symbolHumanILP) = ArrSSSoils(j).SSPests(n).symbolHumanILP.ToString.Trim
                                        newRow(dc1symbolHumanISRP) = ArrSSSoils(j).SSPests(n).symbolHumanISRP.ToString.Trim
                                        newRow(dc1TextHH) = cMH2
                                    Else
                                        newRow(dc1symbolHumanILP) = String.Empty
                                        newRow(dc1symbolHumanISRP) = String.Empty
                                        newRow(dc1TextHH) = String.Empty
                                    End If
                                    newRow(dc1TextLP) = cLP
                                    newRow(dc1TextILPAR) = cAP
                                    newRow(dc1TextILP) = cP
                                    newRow(dc1TextISRP) = cR
                                    newRow(dc1TextPC) = cPC
                                    newRow(dc1TextCN) = cCN
                                    newRow(dc1MISD) = String.Empty
                                    ' The note is considered only when the solution symbol came
                                    ' out empty. With ratings shown, that alone sets it. With
                                    ' ratings hidden, it is set only when the human or fish ILP
                                    ' symbol is "?" after the hide rules above.
                                    If newRow(dc1symbolISRP).ToString.Length < 1 Then
                                        If bShowRatings = True Then
                                            newRow(dc1MISD) = setMissingData.ToString
                                        Else
                                            If newRow(dc1symbolHumanILP).ToString = "?" Or newRow(dc1symbolFishILP).ToString = "?" Then
                                                newRow(dc1MISD) = setMissingData.ToString
                                            Else
                                                newRow(dc1MISD) = String.Empty
                                            End If

                                        End If
                                    End If
                                End If
                                ' These run after either branch. The registration number is
                                ' cleared when hidden, the CAS number and its caption are always
                                ' cleared, and the PC code and its caption are cleared when
                                ' hidden.
                                If bShowRegNo = False Then newRow(dcRegNum) = String.Empty
                                newRow(dcCAS_NO) = String.Empty
                                newRow(dc1TextCN) = String.Empty
                                If Not bShowPCCode Then
                                    newRow(dcPC_CODE) = String.Empty
                                    newRow(dc1TextPC) = String.Empty
                                End If
                            ' Section 2 applies section 1's symbol, fish, human and missing-data
                            ' rules to the group's second soil, j = nCnt + 1, without the shared
                            ' pesticide fields.
                            Case 2
                                If n > nSPMax Or j > nRowMax Then
                                    newRow(dc2symbolILP) = ""
                                    newRow(dc2symbolISRP) = ""
                                    newRow(dc2symbolIARP) = ""
                                    newRow(dc2symbolFishILP) = ""
                                    newRow(dc2symbolFishISRP) = ""
                                    newRow(dc2symbolFishIARP) = ""
                                    newRow(dc2symbolHumanILP) = ""
                                    newRow(dc2symbolHumanISRP) = ""
                                    newRow(dc2TextLP) = ""
                                    newRow(dc2TextHH) = ""
                                    newRow(dc2TextFH) = ""
                                    newRow(dc2MISD) = ""
                                Else

                                    If bShowRatings = True Then
                                        newRow(dc2symbolILP) = ArrSSSoils(j).SSPests(n).symbolILP.ToString.Trim
                                        newRow(dc2symbolISRP) = ArrSSSoils(j).SSPests(n).symbolISRP.ToString.Trim
                                        newRow(dc2symbolIARP) = ArrSSSoils(j).SSPests(n).symbolIARP.ToString.Trim
                                    Else
                                        If ArrSSSoils(j).SSPests(n).symbolILP.ToString.Trim.Length > 1 Then newRow(dc2symbolILP) = ArrSSSoils(j).SSPests(n).symbolILP.ToString.Trim.Substring(1)
                                        If ArrSSSoils(j).SSPests(n).symbolISRP.ToString.Trim.Length > 1 Then newRow(dc2symbolISRP) = ArrSSSoils(j).SSPests(n).symbolISRP.ToString.Trim.Substring(1)
                                        If ArrSSSoils(j).SSPests(n).symbolIARP.ToString.Trim.Length > 1 Then newRow(dc2symbolIARP) = ArrSSSoils(j).SSPests(n).symbolIARP.ToString.Trim.Substring(1)
                                    End If
                                    If bShowFish = True Then
                                        newRow(dc2symbolFishILP) = ArrSSSoils(j).SSPests(n).symbolFishILP.ToString.Trim
                                        newRow(dc2symbolFishISRP) = ArrSSSoils(j).SSPests(n).symbolFishISRP.ToString.Trim
                                        newRow(dc2symbolFishIARP) = ArrSSSoils(j).SSPests(n).symbolFishIARP.ToString.Trim
                                        newRow(dc2TextFH) = cFHH
                                    Else
                                        newRow(dc2symbolFishILP) = String.Empty
                                        newRow(dc2symbolFishISRP) = String.Empty
                                        newRow(dc2symbolFishIARP) = String.Empty
                                        newRow(dc2TextFH) = String.Empty
                                    End If
                                    If bShowHuman = True Then
                                        newRow(dc2symbolHumanILP) = ArrSSSoils(j).SSPests(n).symbolHumanILP.ToString.Trim
                                        newRow(dc2symbolHumanISRP) = ArrSSSoils(j).SSPests(n).symbolHumanISRP.ToString.Trim
                                        newRow(dc2TextHH) = cMH2
                                    Else
                                        newRow(dc2symbolHumanILP) = String.Empty
                                        newRow(dc2symbolHumanISRP) = String.Empty
                                        newRow(dc2TextHH) = String.Empty
                                    End If
                                    newRow(dc2TextLP) = cLP
                                    newRow(dc2MISD) = String.Empty
                                    If newRow(dc2symbolISRP).ToString.Length < 1 Then
                                        If bShowRatings = True Then
                                            newRow(dc2MISD) = setMissingData.ToString
                                        Else
                                            If newRow(dc2symbolHumanILP).ToString = "?" Or newRow(dc2symbolFishILP).ToString = "?" Then
                                                newRow(dc2MISD) = setMissingData.ToString
                                            Else
                                                newRow(dc2MISD) = String.Empty
                                            End If
                                        End If
                                    End If
                                End If
                            ' Section 3 applies the same rules to the group's third soil, j = nCnt
                            ' + 2, and then completes the row.
                            Case 3
                                If n > nSPMax Or j > nRowMax Then
                                    newRow(dc3symbolILP) = ""
                                    newRow(dc3symbolISRP) = ""
                                    newRow(dc3symbolIARP) = ""
                                    newRow(dc3symbolFishILP) = ""
                                    newRow(dc3symbolFishISRP) = ""
                                    newRow(dc3symbolFishIARP) = ""
                                    newRow(dc3symbolHumanILP) = ""
                                    newRow(dc3symbolHumanISRP) = ""
                                    newRow(dc3TextLP) = ""
                                    newRow(dc3TextHH) = ""
                                    newRow(dc3TextFH) = ""
                                    newRow(dc3MISD) = ""
                                Else

                                    If bShowRatings = True Then
                                        newRow(dc3symbolILP) = ArrSSSoils(j).SSPests(n).symbolILP.ToString.Trim
                                        newRow(dc3symbolISRP) = ArrSSSoils(j).SSPests(n).symbolISRP.ToString.Trim
                                        newRow(dc3symbolIARP) = ArrSSSoils(j).SSPests(n).symbolIARP.ToString.Trim
                                    Else
                                        If ArrSSSoils(j).SSPests(n).symbolILP.ToString.Trim.Length > 1 Then newRow(dc3symbolILP) = ArrSSSoils(j).SSPests(n).symbolILP.ToString.Trim.Substring(1)
                                        If ArrSSSoils(j).SSPests(n).symbolISRP.ToString.Trim.Length > 1 Then newRow(dc3symbolISRP) = ArrSSSoils(j).SSPests(n).symbolISRP.ToString.Trim.Substring(1)
                                        If ArrSSSoils(j).SSPests(n).symbolIARP.ToString.Trim.Length > 1 Then newRow(dc3symbolIARP) = ArrSSSoils(j).SSPests(n).symbolIARP.ToString.Trim.Substring(1)
                                    End If
                                    If bShowFish = True Then
                                        newRow(dc3symbolFishILP) = ArrSSSoils(j).SSPests(n).symbolFishILP.ToString.Trim
                                        newRow(dc3symbolFishISRP) = ArrSSSoils(j).SSPests(n).symbolFishISRP.ToString.Trim
                                        newRow(dc3symbolFishIARP) = ArrSSSoils(j).SSPests(n).symbolFishIARP.ToString.Trim
                                        newRow(dc3TextFH) = cFHH
                                    Else
                                        newRow(dc3symbolFishILP) = String.Empty
                                        newRow(dc3symbolFishISRP) = String.Empty
                                        newRow(dc3symbolFishIARP) = String.Empty
                                        newRow(dc3TextFH) = String.Empty
                                    End If
                                    If bShowHuman = True Then
                                        newRow(dc3symbolHumanILP) = ArrSSSoils(j).SSPests(n).symbolHumanILP.ToString.Trim
                                        newRow(dc3symbolHumanISRP) = ArrSSSoils(j).SSPests(n).symbolHumanISRP.ToString.Trim
                                        newRow(dc3TextHH) = cMH2
                                    Else
                                        newRow(dc3symbolHumanILP) = String.Empty
                                        newRow(dc3symbolHumanISRP) = String.Empty
                                        newRow(dc3TextHH) = String.Empty
                                    End If
                                    newRow(dc3TextLP) = cLP
                                    newRow(dc3MISD) = String.Empty
                                    If newRow(dc3symbolISRP).ToString.Length < 1 Then
                                        If bShowRatings = True Then
                                            newRow(dc3MISD) = setMissingData.ToString
                                        Else
                                            If newRow(dc3symbolHumanILP).ToString = "?" Or newRow(dc3symbolFishILP).ToString = "?" Then
                                                newRow(dc3MISD) = setMissingData.ToString
                                            Else
                                                newRow(dc3MISD) = String.Empty
                                            End If
                                        End If
                                    End If
                                End If
                                ' The row is added once the third soil is done. nPestCnt moves to
                                ' the next position on the page, and the increment below returns
                                ' nSection to 1.
                                dtDetail.Rows.Add(newRow)
                                nPestCnt = nPestCnt + 1
                                nSection = 0
                        End Select
                        nSection = nSection + 1
                    Next j
                Next n
                ' Finishing a soil group moves to the next three soils and always starts a new
                ' page, so two groups never share a page. The loop stops after npgSoils groups.
                ncol = ncol + 1
                nCnt = nCnt + SoilsPerPage
                pgSRecno = pgSRecno + 1
                nPestCnt = 1
                If ncol > npgSoils Then
                    Exit Do
                End If
            Loop

            dataSetpgPests.AcceptChanges()
            ' Written to the startup folder without an inline schema, replacing any earlier
            ' ILPHR2.xml.
            dataSetpgPests.WriteXml(WinPstCommon.SafeBSlashPathEndString(Application.StartupPath.ToString) + "ILPHR2.xml", XmlWriteMode.IgnoreSchema)

            dataSetpgPests.Dispose()
            dataSetpgPests = Nothing
            Return sReturnInfo
        Catch ex As Exception
            ' The exception text becomes the return value of CreateILPHRFiles, after ILPHR1.xml
            ' has already been written.
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString + "+createILPHR2XML")
            Return ex.ToString
        End Try

    End Function


End Class
