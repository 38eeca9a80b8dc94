Imports Syncfusion.XlsIO
Imports WINPST.WinPstCommon

''' <summary>
''' Joins Soils.xml, Pesticides.xml and Interactions.xml into one table, then writes it to an
''' Excel workbook and a tab-delimited text file.
''' </summary>
Public Class putExportInteractionFiles

'===========================================================================
' putExportInteractionFiles
' This procedure "Exports" the stored interactions
' this consists of generating cross product of the 
' 1) Soils.xml, 
' 2) Pesticides.xml and 
' 3) Interactions.xml 
' the output is 1 excel spreadsheet and a tab delimited text file of the records. 
' returns "OK" if no errors else the error text
Private Const SoilsPerPage As Integer = 3
Private Const PesticidesPerPage As Integer = 4
Private dsRSoils As DataSet
Private dsRPests As DataSet
Private dsRInters As DataSet
Private nSoilsRows As Integer = 0
Private nPestRows As Integer = 0
Private bFileHeaderOnly As Boolean = False
Private sFileExcel As String = ""
Private sFileText As String = ""
Private myExportTable As New DataTable("ExportData")
Private ArrSSSoils() As SoilStruct
Private ArrPSPests() As PestStruct

   ''' <summary>
   ''' Returns "OK", a validation message, or the exception text. Either path may be empty to skip
   ''' that output.
   ''' </summary>
   Public Function PutInteractionExports(ByVal sFileExcel As String, ByVal sFileText As String) As String
		' sTemp only carries the debug text for each row-count log line. Each count is logged with
		' the "D>" prefix as soon as it is read.
		Dim sTemp As String
		' sReturn is never changed inside the method, so reaching the final Return always yields
		' "OK". Any other result comes from the validation return or from the outer Catch.
		Dim sReturn As String = "OK"
		Dim sReturnExcel As String = "OK"
		Dim sReturnText As String = "OK"
		' The three row counts control everything that follows: validation, header-only mode and
		' whether the build loop runs. Each count stays zero unless its file's first table is
		' read.
		Dim nInteractRows As Integer = 0
		Dim nInteractRowsExpected As Integer = 0
		Dim nInteractRowsSoils As Integer = 0
		Dim nInteractRowsPest As Integer = 0
           ' Starts False and becomes True only when one of the three accepted count patterns
           ' below matches.
           Dim bValidArrays As Boolean = False
		Dim bExportSuccess As Boolean = False
           ' The time is captured once so every exported row carries the same timestamp. CStr
           ' formats it in the current culture.
           Dim sdate1 As String = CStr(Now)
           ' nSoilNbr and nPestNbr are used twice. First they are the next free slot while the
           ' arrays are filled. Then they are the zero-based positions parsed from each
           ' interaction row. The soilnbr and pestnbr values written to the table come from the
           ' second use.
           Dim nSoilNbr As Integer = 0
		Dim nPestNbr As Integer = 0

           ' Everything from loading the files to calling the writers runs inside this Try. A
           ' failure in loading, validation or the build loop returns the exception text instead
           ' of throwing to the caller. The two writers catch their own errors.
           Try
				' Me is required because the parameters have the same names as the fields. Without
				' it, each assignment would write the parameter to itself, and the writers would
				' read the field values left from before the call.
				Me.sFileExcel = sFileExcel
				Me.sFileText = sFileText
                   ' Cleared before the counts are read. Only the two single-source cases further
                   ' down set it to True.
                   bFileHeaderOnly = False

                   ' The three source files are read from the application startup folder, not
                   ' from the export paths.
                   dsRSoils = WinPstCommon.GetXMLData(SafeBSlashPathEndString(Application.StartupPath.ToString) + "Soils.xml", "")
                   ' The pesticide and interaction files are loaded the same way, each as the
                   ' startup folder joined with a fixed file name. All three loads happen before
                   ' any count is checked, so an exception raised by a load reaches the outer
                   ' Catch, not the validation message.
                   dsRPests = WinPstCommon.GetXMLData(SafeBSlashPathEndString(Application.StartupPath.ToString) + "Pesticides.xml", "")
                   dsRInters = WinPstCommon.GetXMLData(SafeBSlashPathEndString(Application.StartupPath.ToString) + "Interactions.xml", "")

				' Each count starts at zero and changes only when its dataset and first table
				' are read. A Nothing dataset, or one with no tables, leaves the count at
				' zero, and the validation below treats that file as empty.
				If (dsRSoils Is Nothing) = False Then
					' The inner Try covers the Tables(0) access, and its empty Catch swallows a
					' failure there. The log line is written only after a count has actually been
					' read.
					Try
						If (dsRSoils.Tables(0) Is Nothing) = False Then
							nInteractRowsSoils = dsRSoils.Tables(0).Rows.Count
							sTemp = "D> putExportInteractionFiles PutInteractionExports " _
							  & "dsRSoils rows count=" & nInteractRowsSoils.ToString
                               putLogFunctions.WriteToLogFile(sTemp, 2)
                           End If
					Catch ex As Exception
					End Try
				End If
				If (dsRPests Is Nothing) = False Then
					Try
						If (dsRPests.Tables(0) Is Nothing) = False Then
							nInteractRowsPest = dsRPests.Tables(0).Rows.Count
							sTemp = "D> putExportInteractionFiles PutInteractionExports " _
							  & "dsRPests rows count=" & nInteractRowsPest.ToString
                               putLogFunctions.WriteToLogFile(sTemp, 2)
                           End If
					Catch ex As Exception
					End Try
				End If
				' The interaction count decides both the product check and whether the build loop
				' runs at all.
				If (dsRInters Is Nothing) = False Then
					Try
						If (dsRInters.Tables(0) Is Nothing) = False Then
							nInteractRows = dsRInters.Tables(0).Rows.Count
							sTemp = "D> putExportInteractionFiles PutInteractionExports " _
							  & "dsRInters rows count=" & nInteractRows.ToString
                               putLogFunctions.WriteToLogFile(sTemp, 2)
                           End If
					Catch ex As Exception
					End Try
				End If

				'Validation logic
				If nInteractRowsSoils > 0 And nInteractRowsPest = 0 And nInteractRows = 0 Then bValidArrays = True
				' Pesticides alone are accepted in the same way. The two single-source tests
				' exclude each other because each one requires the other count to be zero.
				If nInteractRowsPest > 0 And nInteractRowsSoils = 0 And nInteractRows = 0 Then bValidArrays = True
				' The three If statements test patterns that cannot all hold at once, so at most
				' one of them can set the flag for a given set of counts.
				If nInteractRowsSoils > 0 And nInteractRowsPest > 0 And nInteractRows > 0 Then
					' A full export needs exactly one interaction per soil and pesticide pair.
					' For example, 4 soils and 3 pesticides expect 4 * 3 = 12 interaction
					' rows, and 11 or 13 rows fail validation.
					nInteractRowsExpected = (nInteractRowsSoils * nInteractRowsPest)
					' Only the total is compared here, not which pairs the interaction rows name.
					' Positions are first tested when the build loop indexes the arrays.
					If nInteractRowsExpected = nInteractRows Then bValidArrays = True
				End If
				' Every other mix of counts is rejected. That includes all three files empty,
				' soils and pesticides with no interactions, and interactions present without
				' both soils and pesticides.
				If bValidArrays = False Then
                       ' This return happens before any column is added or any output file is
                       ' opened, so an invalid source leaves existing export files as they were.
                       Return "Export data source files are invalid."
				End If
				' When only soils or only pesticides exist, both writers emit the header row
				' and stop. The build loop below is skipped, so the export table stays empty.
				If nInteractRowsSoils > 0 And nInteractRowsPest = 0 And nInteractRows = 0 Then bFileHeaderOnly = True
				If nInteractRowsPest > 0 And nInteractRowsSoils = 0 And nInteractRows = 0 Then bFileHeaderOnly = True

				'setup export data table
				Dim iSoilNbr As New DataColumn("soilnbr", GetType(String))
				Dim iPestNbr As New DataColumn("pestnbr", GetType(String))

				' The data columns are declared in alphabetical order. Neither writer follows this
				' order; each spells out its own column sequence by name.
				Dim iapparea As New DataColumn("apparea", GetType(String))
				Dim iappmeth As New DataColumn("appmeth", GetType(String))
				Dim iapprate As New DataColumn("apprate", GetType(String))
				Dim icategory1 As New DataColumn("category1", GetType(String))
				Dim icategory2 As New DataColumn("category2", GetType(String))
				Dim icategory3 As New DataColumn("category3", GetType(String))
				Dim icomp_name As New DataColumn("comp_name", GetType(String))
				Dim icracksgr24 As New DataColumn("cracksgr24", GetType(String))
				Dim ieathuman As New DataColumn("eathuman", GetType(String))
				Dim ieatmatc As New DataColumn("eatmatc", GetType(String))
				Dim ieatstv As New DataColumn("eatstv", GetType(String))
				Dim ifishiarp As New DataColumn("fishiarp", GetType(String))
				Dim ifishilp As New DataColumn("fishilp", GetType(String))
				Dim ifishisrp As New DataColumn("fishisrp", GetType(String))
				Dim ihl As New DataColumn("hl", GetType(String))
				Dim ihumanilp As New DataColumn("humanilp", GetType(String))
				Dim ihumanisrp As New DataColumn("humanisrp", GetType(String))
				Dim ihumantox As New DataColumn("humantox", GetType(String))
				Dim ihumantoxtype As New DataColumn("humantoxtype", GetType(String))
				Dim ihwtlt24 As New DataColumn("hwtlt24", GetType(String))
				Dim ihydro As New DataColumn("hydro", GetType(String))
				Dim iiarp As New DataColumn("iarp", GetType(String))
				Dim iilp As New DataColumn("ilp", GetType(String))
				Dim iisrp As New DataColumn("isrp", GetType(String))
				Dim ijobname As New DataColumn("jobname", GetType(String))
				Dim ikfact As New DataColumn("kfact", GetType(String))
				Dim ikoc As New DataColumn("koc", GetType(String))
				Dim imatc As New DataColumn("matc", GetType(String))
				Dim imukey As New DataColumn("mukey", GetType(String))
				Dim imusym As New DataColumn("musym", GetType(String))
				Dim iname As New DataColumn("name", GetType(String))
				Dim iname1 As New DataColumn("name1", GetType(String))
				Dim iparp As New DataColumn("parp", GetType(System.String))
				Dim ipc_code As New DataColumn("pc_code", GetType(System.String))
				Dim ipc_pct As New DataColumn("pc_pct", GetType(System.String))
				Dim ipercent As New DataColumn("percent", GetType(System.String))
				Dim ipesticide As New DataColumn("pesticide", GetType(System.String))
				Dim iph As New DataColumn("ph", GetType(System.String))
				Dim iplp As New DataColumn("plp", GetType(System.String))
				Dim iproduct As New DataColumn("product", GetType(System.String))
				Dim ipsrp As New DataColumn("psrp", GetType(System.String))
				Dim iregnum As New DataColumn("regnum", GetType(System.String))
				Dim isarp As New DataColumn("sarp", GetType(System.String))
				Dim iseqnum As New DataColumn("seqnum", GetType(System.String))
				Dim islopegr15 As New DataColumn("slopegr15", GetType(System.String))
				Dim islp As New DataColumn("slp", GetType(System.String))
				Dim isoil As New DataColumn("soil", GetType(System.String))
				Dim isol As New DataColumn("sol", GetType(System.String))
				Dim issaid As New DataColumn("ssaid", GetType(System.String))
				Dim issaname As New DataColumn("ssaname", GetType(System.String))
				Dim issrp As New DataColumn("ssrp", GetType(System.String))
				Dim istv As New DataColumn("stv", GetType(System.String))
				Dim isymbolfishiarp As New DataColumn("symbolfishiarp", GetType(System.String))
				Dim isymbolfishilp As New DataColumn("symbolfishilp", GetType(System.String))
				Dim isymbolfishisrp As New DataColumn("symbolfishisrp", GetType(System.String))
				Dim isymbolhumanilp As New DataColumn("symbolhumanilp", GetType(System.String))
				Dim isymbolhumanisrp As New DataColumn("symbolhumanisrp", GetType(System.String))
				Dim isymboliarp As New DataColumn("symboliarp", GetType(System.String))
				Dim isymbolilp As New DataColumn("symbolilp", GetType(System.String))
				Dim isymbolisrp As New DataColumn("symbolisrp", GetType(System.String))
				Dim itexture As New DataColumn("texture", GetType(System.String))
				Dim itimestamp As New DataColumn("timestamp", GetType(System.String))
				Dim iuser_depth As New DataColumn("user_depth", GetType(System.String))
				Dim iuser_om As New DataColumn("user_om", GetType(System.String))

				' Columns go into the class-level table, so each instance supports a single
				' export. Adding a column name that already exists throws
				' DuplicateNameException.
				myExportTable.Columns.Add(iSoilNbr)
				myExportTable.Columns.Add(iPestNbr)

				' The DataColumn objects themselves are added, not names, so the build loop can
				' index rows by these same objects. A column left out here would make that
				' assignment throw.
				myExportTable.Columns.Add(iapparea)
				myExportTable.Columns.Add(iappmeth)
				myExportTable.Columns.Add(iapprate)
				myExportTable.Columns.Add(icategory1)
				myExportTable.Columns.Add(icategory2)
				myExportTable.Columns.Add(icategory3)
				myExportTable.Columns.Add(icomp_name)
				myExportTable.Columns.Add(icracksgr24)
				myExportTable.Columns.Add(ieathuman)
				myExportTable.Columns.Add(ieatmatc)
				myExportTable.Columns.Add(ieatstv)
				myExportTable.Columns.Add(ifishiarp)
				myExportTable.Columns.Add(ifishilp)
				myExportTable.Columns.Add(ifishisrp)
				myExportTable.Columns.Add(ihl)
				myExportTable.Columns.Add(ihumanilp)
				myExportTable.Columns.Add(ihumanisrp)
				myExportTable.Columns.Add(ihumantox)
				myExportTable.Columns.Add(ihumantoxtype)
				myExportTable.Columns.Add(ihwtlt24)
				myExportTable.Columns.Add(ihydro)
				myExportTable.Columns.Add(iiarp)
				myExportTable.Columns.Add(iilp)
				myExportTable.Columns.Add(iisrp)
				myExportTable.Columns.Add(ijobname)
				myExportTable.Columns.Add(ikfact)
				myExportTable.Columns.Add(ikoc)
				myExportTable.Columns.Add(imatc)
				myExportTable.Columns.Add(imukey)
				myExportTable.Columns.Add(imusym)
				myExportTable.Columns.Add(iname)
				myExportTable.Columns.Add(iname1)
				myExportTable.Columns.Add(iparp)
				myExportTable.Columns.Add(ipc_code)
				myExportTable.Columns.Add(ipc_pct)
				myExportTable.Columns.Add(ipercent)
				myExportTable.Columns.Add(ipesticide)
				myExportTable.Columns.Add(iph)
				myExportTable.Columns.Add(iplp)
				myExportTable.Columns.Add(iproduct)
				myExportTable.Columns.Add(ipsrp)
				myExportTable.Columns.Add(iregnum)
				myExportTable.Columns.Add(isarp)
				myExportTable.Columns.Add(iseqnum)
				myExportTable.Columns.Add(islopegr15)
				myExportTable.Columns.Add(islp)
				myExportTable.Columns.Add(isoil)
				myExportTable.Columns.Add(isol)
				myExportTable.Columns.Add(issaid)
				myExportTable.Columns.Add(issaname)
				myExportTable.Columns.Add(issrp)
				myExportTable.Columns.Add(istv)
				myExportTable.Columns.Add(isymbolfishiarp)
				myExportTable.Columns.Add(isymbolfishilp)
				myExportTable.Columns.Add(isymbolfishisrp)
				myExportTable.Columns.Add(isymbolhumanilp)
				myExportTable.Columns.Add(isymbolhumanisrp)
				myExportTable.Columns.Add(isymboliarp)
				myExportTable.Columns.Add(isymbolilp)
				myExportTable.Columns.Add(isymbolisrp)
				myExportTable.Columns.Add(itexture)
				myExportTable.Columns.Add(itimestamp)
				myExportTable.Columns.Add(iuser_depth)
				myExportTable.Columns.Add(iuser_om)

				'reading dataset into structure arrays
				'then cross loop and build new datatable
				'-------------------------------------------------------
				If nInteractRowsSoils > 0 And nInteractRowsPest > 0 And nInteractRows > 0 Then

					' Both counters are reset because they serve as the write positions into the
					' freshly sized arrays.
					nSoilNbr = 0
					nPestNbr = 0
                       ' The arrays are sized from the counts taken above. Each copy loop below
                       ' fills exactly one slot per row, starting at index 0.
                       ReDim ArrSSSoils(nInteractRowsSoils - 1)
                       ReDim ArrPSPests(nInteractRowsPest - 1)

                       ' Only the first table of the Pesticides dataset is read; any further
                       ' tables are ignored.
                       Dim dtPests As DataTable
                       dtPests = dsRPests.Tables(0)
                       Dim dvPests As DataView
                       Dim colNameP As String = "KeyString"
                       ' Pesticides are copied into ArrPSPests in KeyString order, not in file
                       ' row order, so ChemCOUNT refers to a position in that sorted order. Soils
                       ' are copied in plain row order. The Pesticides table must have a
                       ' KeyString column, or the DataView throws.
                       dvPests = New DataView(dtPests, "", colNameP, DataViewRowState.CurrentRows)
                       Dim rowResultViewP As DataRowView
                       For Each rowResultViewP In dvPests
                           ' Assigning Nothing to a structure variable resets every field to its
                           ' default. No value from the previous iteration survives, even though
                           ' the variable is declared inside the loop.
                           Dim myPS As PestStruct = Nothing
                           ' Each field is read by column name, and a column absent from
                           ' Pesticides.xml makes the lookup throw, which ends the whole export
                           ' through the outer Catch. A DBNull value becomes an empty string
                           ' through ToString, and Trim removes surrounding white space.
                           myPS.PSapparea = rowResultViewP("APPAREA").ToString.Trim
                           myPS.PSappmeth = rowResultViewP("APPMETH").ToString.Trim
                           myPS.PSapprate = rowResultViewP("APPRATE").ToString.Trim
                           myPS.PScategory1 = rowResultViewP("Category1").ToString.Trim
                           myPS.PScategory2 = rowResultViewP("Category2").ToString.Trim
                           myPS.PScategory3 = rowResultViewP("Category3").ToString.Trim
                           myPS.PSeathuman = rowResultViewP("EATHuman").ToString.Trim
                           myPS.PSeatmatc = rowResultViewP("EATMATC").ToString.Trim
                           myPS.PSeatstv = rowResultViewP("EATSTV").ToString.Trim
                           myPS.PShl = rowResultViewP("HL").ToString.Trim
                           myPS.PShumantox = rowResultViewP("HUMANTOX").ToString.Trim
                           myPS.PShumantoxtype = rowResultViewP("HUMANTOXTYPE").ToString.Trim
                           myPS.PSjobname = rowResultViewP("jobname").ToString.Trim
                           myPS.PSkoc = rowResultViewP("KOC").ToString.Trim
                           myPS.PSmatc = rowResultViewP("MATC").ToString.Trim
                           myPS.PSname = rowResultViewP("Name").ToString.Trim
                           myPS.PSparp = rowResultViewP("PARP").ToString.Trim
                           myPS.PSpc_code = rowResultViewP("PC_CODE").ToString.Trim
                           myPS.PSpc_pct = rowResultViewP("PC_Pct").ToString.Trim
                           myPS.PSph = rowResultViewP("PH").ToString.Trim
                           myPS.PSplp = rowResultViewP("PLP").ToString.Trim
                           myPS.PSproduct = rowResultViewP("product").ToString.Trim
                           myPS.PSpsrp = rowResultViewP("PSRP").ToString.Trim
                           myPS.PSregnum = rowResultViewP("RegNum").ToString.Trim
                           myPS.PSsol = rowResultViewP("SOL").ToString.Trim
                           myPS.PSstv = rowResultViewP("STV").ToString.Trim
                           ' PSNbr is one-based and is kept only in the struct. Lookups below use
                           ' the zero-based array position instead.
                           myPS.PSNbr = nPestNbr + 1
                           ' PestStruct is a value type, so this assignment stores a copy in the
                           ' array slot.
                           ArrPSPests(nPestNbr) = myPS
                           nPestNbr = nPestNbr + 1

                       Next

                       ' Soil values are copied in table row order, so SoilCOUNT counts rows as
                       ' they appear in Soils.xml.
                       For Each SoilRow As DataRow In dsRSoils.Tables(0).Rows
                           Dim mySS As SoilStruct = Nothing
                           ' Soil columns follow the same rules as the pesticide reads: missing
                           ' names throw, null values become empty strings, and values are
                           ' trimmed.
                           mySS.SScracksgr24 = SoilRow("CRACKSGR24").ToString.Trim
                           mySS.SShwtlt24 = SoilRow("HWTLT24").ToString.Trim
                           mySS.SSkfact = SoilRow("KFACT").ToString.Trim
                           mySS.SSsarp = SoilRow("SARP").ToString.Trim
                           mySS.SSslopegr15 = SoilRow("SLOPEGR15").ToString.Trim
                           mySS.SSslp = SoilRow("SLP").ToString.Trim
                           mySS.SSssrp = SoilRow("SSRP").ToString.Trim
                           mySS.SStexture = SoilRow("TEXTURE").ToString.Trim
                           mySS.SSuser_depth = SoilRow("USER_DEPTH").ToString.Trim
                           mySS.SSuser_om = SoilRow("USER_OM").ToString.Trim
                           ' SSNbr is one-based like PSNbr; the interaction lookup does not use
                           ' it.
                           mySS.SSNbr = nSoilNbr + 1
                           ' Storing into slot nSoilNbr before incrementing keeps slot i for the
                           ' row at index i of the table. For example, the third soil row lands in
                           ' ArrSSSoils(2) with SSNbr 3.
                           ArrSSSoils(nSoilNbr) = mySS
                           nSoilNbr = nSoilNbr + 1

                       Next

                       ' Interaction rows are processed in file order, and each yields exactly one
                       ' export row. The export row count therefore equals the interaction count,
                       ' which validation has already tied to soils times pesticides. Because only
                       ' totals are checked, two interaction rows naming the same pair both
                       ' appear.
                       For Each IntersRow As DataRow In dsRInters.Tables(0).Rows
                           ' SoilCOUNT and ChemCOUNT are used directly as zero-based positions in
                           ' ArrSSSoils and ArrPSPests. Each must lie between 0 and the row count
                           ' minus one. Otherwise the array access throws, the outer Catch
                           ' returns the exception text, and neither output file is written
                           ' because the writers run after this loop. An empty or non-numeric
                           ' value makes Convert.ToInt32 throw, with the same result.
                           nSoilNbr = Convert.ToInt32(IntersRow("SoilCOUNT").ToString)
                           nPestNbr = Convert.ToInt32(IntersRow("ChemCOUNT").ToString)
                           ' NewRow gives a detached row that has the table's columns. It joins
                           ' the table only at Rows.Add below, and all 66 columns are assigned
                           ' before then.
                           Dim drDT As DataRow = myExportTable.NewRow

                           ' The pesticide block fills 26 columns from ArrPSPests(nPestNbr). Every
                           ' interaction naming that pesticide position gets the same values.
                           drDT(iapparea) = ArrPSPests(nPestNbr).PSapparea
                           drDT(iappmeth) = ArrPSPests(nPestNbr).PSappmeth
                           drDT(iapprate) = ArrPSPests(nPestNbr).PSapprate
                           drDT(icategory1) = ArrPSPests(nPestNbr).PScategory1
                           drDT(icategory2) = ArrPSPests(nPestNbr).PScategory2
                           drDT(icategory3) = ArrPSPests(nPestNbr).PScategory3
                           drDT(ieathuman) = ArrPSPests(nPestNbr).PSeathuman
                           drDT(ieatmatc) = ArrPSPests(nPestNbr).PSeatmatc
                           drDT(ieatstv) = ArrPSPests(nPestNbr).PSeatstv
                           drDT(ihl) = ArrPSPests(nPestNbr).PShl
                           drDT(ihumantox) = ArrPSPests(nPestNbr).PShumantox
                           drDT(ihumantoxtype) = ArrPSPests(nPestNbr).PShumantoxtype
                           drDT(ijobname) = ArrPSPests(nPestNbr).PSjobname
                           drDT(ikoc) = ArrPSPests(nPestNbr).PSkoc
                           drDT(imatc) = ArrPSPests(nPestNbr).PSmatc
                           drDT(iname) = ArrPSPests(nPestNbr).PSname
                           drDT(iparp) = ArrPSPests(nPestNbr).PSparp
                           drDT(ipc_code) = ArrPSPests(nPestNbr).PSpc_code
                           drDT(ipc_pct) = ArrPSPests(nPestNbr).PSpc_pct
                           drDT(iph) = ArrPSPests(nPestNbr).PSph
                           drDT(iplp) = ArrPSPests(nPestNbr).PSplp
                           drDT(iproduct) = ArrPSPests(nPestNbr).PSproduct
                           drDT(ipsrp) = ArrPSPests(nPestNbr).PSpsrp
                           drDT(iregnum) = ArrPSPests(nPestNbr).PSregnum
                           drDT(isol) = ArrPSPests(nPestNbr).PSsol
                           drDT(istv) = ArrPSPests(nPestNbr).PSstv

                           ' The soil block adds 10 columns from the soil struct. The other soil
                           ' identity fields, such as SSAID, MUSYM and MUKEY, come from the
                           ' interaction row's Soil-prefixed columns, not from Soils.xml.
                           drDT(icracksgr24) = ArrSSSoils(nSoilNbr).SScracksgr24
                           drDT(ihwtlt24) = ArrSSSoils(nSoilNbr).SShwtlt24
                           drDT(ikfact) = ArrSSSoils(nSoilNbr).SSkfact
                           drDT(isarp) = ArrSSSoils(nSoilNbr).SSsarp
                           drDT(islopegr15) = ArrSSSoils(nSoilNbr).SSslopegr15
                           drDT(islp) = ArrSSSoils(nSoilNbr).SSslp
                           drDT(issrp) = ArrSSSoils(nSoilNbr).SSssrp
                           drDT(itexture) = ArrSSSoils(nSoilNbr).SStexture
                           drDT(iuser_depth) = ArrSSSoils(nSoilNbr).SSuser_depth
                           drDT(iuser_om) = ArrSSSoils(nSoilNbr).SSuser_om

                           'next is interactions
                           drDT(icomp_name) = IntersRow("SoilCOMP_NAME").ToString.Trim
                           ' These values are read straight from the current interaction row under
                           ' the same name and trim rules. Source names such as SoilHYDRO map to
                           ' unprefixed export columns such as hydro.
                           drDT(ifishiarp) = IntersRow("FishIARP").ToString.Trim
                           drDT(ifishilp) = IntersRow("FishILP").ToString.Trim
                           drDT(ifishisrp) = IntersRow("FishISRP").ToString.Trim
                           drDT(ihumanilp) = IntersRow("HumanILP").ToString.Trim
                           drDT(ihumanisrp) = IntersRow("HumanISRP").ToString.Trim
                           drDT(ihydro) = IntersRow("SoilHYDRO").ToString.Trim
                           drDT(iiarp) = IntersRow("IARP").ToString.Trim
                           drDT(iilp) = IntersRow("ILP").ToString.Trim
                           drDT(iisrp) = IntersRow("ISRP").ToString.Trim
                           drDT(imukey) = IntersRow("SoilMUKEY").ToString.Trim
                           drDT(imusym) = IntersRow("SoilMUSYM").ToString.Trim
                           ' The interaction Name goes to name1, while the pesticide Name goes to
                           ' name. Both appear as "Name" headers in the workbook, at columns U
                           ' and AS.
                           drDT(iname1) = IntersRow("Name").ToString.Trim
                           drDT(ipercent) = IntersRow("SoilPERCENT").ToString.Trim
                           drDT(ipesticide) = IntersRow("Pesticide").ToString.Trim
                           drDT(iseqnum) = IntersRow("SoilSEQNUM").ToString.Trim
                           drDT(isoil) = IntersRow("Soil").ToString.Trim
                           drDT(issaid) = IntersRow("SoilSSAID").ToString.Trim
                           drDT(issaname) = IntersRow("SoilSSANAME").ToString.Trim

                           drDT(isymbolfishiarp) = IntersRow("symbolFishIARP").ToString.Trim
                           drDT(isymbolfishilp) = IntersRow("symbolFishILP").ToString.Trim
                           drDT(isymbolfishisrp) = IntersRow("symbolFishISRP").ToString.Trim
                           drDT(isymbolhumanilp) = IntersRow("symbolHumanILP").ToString.Trim
                           drDT(isymbolhumanisrp) = IntersRow("symbolHumanISRP").ToString.Trim
                           drDT(isymboliarp) = IntersRow("symbolIARP").ToString.Trim
                           drDT(isymbolilp) = IntersRow("symbolILP").ToString.Trim
                           drDT(isymbolisrp) = IntersRow("symbolISRP").ToString.Trim
                           'add index numbers to table
                           drDT(iSoilNbr) = nSoilNbr.ToString("000")
                           drDT(iPestNbr) = nPestNbr.ToString("000")
                           drDT(itimestamp) = sdate1
                           ' Rows.Add leaves each row in the Added state, which the writers'
                           ' DataViews include through DataViewRowState.CurrentRows.
                           myExportTable.Rows.Add(drDT)
                       Next 'IntersRows

                   End If
                   ' An empty path skips that output. The two writers run independently, so a
                   ' failed workbook does not stop the text file.
                   If Me.sFileExcel.Length > 0 Then sReturnExcel = createExcelExport()
                   If Me.sFileText.Length > 0 Then sReturnText = createTextExport()

                   ' The writers report their own failures through the error log and a message
                   ' box.
                   Return sReturn
			Catch ex As Exception
				' ToString here is the instance's own, which by default gives the type name.
				' It tags the log entry with its source.
				putLogFunctions.WriteToErrorLogFile(ex.Message, ex, ToString & "+PutInteractionExports")
				' ex.ToString carries the exception type, message and stack trace, not just the
				' message.
				Return ex.ToString
			End Try
       End Function

	''' <summary>
	''' Writes the export table to a single-sheet workbook at sFileExcel, with a bold header in
	''' row 1 and data from row 2. Returns "OK" or the exception text after logging it and
	''' showing a message box.
	''' </summary>
	Private Function createExcelExport() As String
           ' Reads the shared myExportTable, bFileHeaderOnly and sFileExcel set by
           ' PutInteractionExports, so it must be called only after that method has built the
           ' table.
           Dim sReturn As String = "OK"
           ' iRow holds the row number as text for building addresses such as "A1", while iRowNbr
           ' holds the same number as an integer for counting. The data loop keeps the two equal.
           Dim iRow As String = "1"
           Dim iRowNbr As Integer = 0
           ' Declared outside the Try so the Finally block can close and dispose whatever was
           ' created before a failure.
           Dim myExcelApp As ExcelEngine = Nothing
           Dim myXLEngine As IApplication = Nothing
           Dim myWorkBook As IWorkbook = Nothing
           Dim myWorkSheet As IWorksheet = Nothing

           Try
               ' The workbook is built in memory by the Syncfusion XlsIO engine; nothing is
               ' written to disk until SaveAs.
               myExcelApp = New ExcelEngine
               myXLEngine = myExcelApp.Excel
               'create new for write output to tab 0
               myWorkBook = myXLEngine.Workbooks.Create(1)
               myWorkSheet = myWorkBook.Worksheets(0)

               'Header Row
               myWorkSheet.Range("A" & iRow.ToString).Text = "SSAID"
               myWorkSheet.Range("B" & iRow.ToString).Text = "SSANAME"
               myWorkSheet.Range("C" & iRow.ToString).Text = "MUSYM"
               myWorkSheet.Range("D" & iRow.ToString).Text = "SEQNUM"
               myWorkSheet.Range("E" & iRow.ToString).Text = "COMP_NAME"
               myWorkSheet.Range("F" & iRow.ToString).Text = "TEXTURE"
               myWorkSheet.Range("G" & iRow.ToString).Text = "PERCENT"
               myWorkSheet.Range("H" & iRow.ToString).Text = "HYDRO"
               myWorkSheet.Range("I" & iRow.ToString).Text = "KFACT"
               myWorkSheet.Range("J" & iRow.ToString).Text = "USER_DEPTH"
               myWorkSheet.Range("K" & iRow.ToString).Text = "USER_OM"
               myWorkSheet.Range("L" & iRow.ToString).Text = "SLOPEGR15"
               myWorkSheet.Range("M" & iRow.ToString).Text = "CRACKSGR24"
               myWorkSheet.Range("N" & iRow.ToString).Text = "HWTLT24"
               myWorkSheet.Range("O" & iRow.ToString).Text = "SLP"
               myWorkSheet.Range("P" & iRow.ToString).Text = "SSRP"
               myWorkSheet.Range("Q" & iRow.ToString).Text = "SARP"
               myWorkSheet.Range("R" & iRow.ToString).Text = "Product"
               myWorkSheet.Range("S" & iRow.ToString).Text = "RegNum"
               myWorkSheet.Range("T" & iRow.ToString).Text = "PC_Pct"
               myWorkSheet.Range("U" & iRow.ToString).Text = "Name"
               myWorkSheet.Range("V" & iRow.ToString).Text = "PC_CODE"
               myWorkSheet.Range("W" & iRow.ToString).Text = "PH"
               myWorkSheet.Range("X" & iRow.ToString).Text = "SOL"
               myWorkSheet.Range("Y" & iRow.ToString).Text = "KOC"
               myWorkSheet.Range("Z" & iRow.ToString).Text = "HL"
               myWorkSheet.Range("AA" & iRow.ToString).Text = "HUMANTOX"
               myWorkSheet.Range("AB" & iRow.ToString).Text = "HUMANTOXTYPE"
               myWorkSheet.Range("AC" & iRow.ToString).Text = "MATC"
               myWorkSheet.Range("AD" & iRow.ToString).Text = "STV"
               myWorkSheet.Range("AE" & iRow.ToString).Text = "APPAREA"
               myWorkSheet.Range("AF" & iRow.ToString).Text = "APPMETH"
               myWorkSheet.Range("AG" & iRow.ToString).Text = "APPRATE"
               myWorkSheet.Range("AH" & iRow.ToString).Text = "PLP"
               myWorkSheet.Range("AI" & iRow.ToString).Text = "PSRP"
               myWorkSheet.Range("AJ" & iRow.ToString).Text = "PARP"
               myWorkSheet.Range("AK" & iRow.ToString).Text = "EATHuman"
               myWorkSheet.Range("AL" & iRow.ToString).Text = "EATMATC"
               myWorkSheet.Range("AM" & iRow.ToString).Text = "EATSTV"
               myWorkSheet.Range("AN" & iRow.ToString).Text = "Timestamp"
               myWorkSheet.Range("AO" & iRow.ToString).Text = "jobname"
               myWorkSheet.Range("AP" & iRow.ToString).Text = "Category1"
               myWorkSheet.Range("AQ" & iRow.ToString).Text = "Category2"
               myWorkSheet.Range("AR" & iRow.ToString).Text = "Category3"
               myWorkSheet.Range("AS" & iRow.ToString).Text = "Name"
               myWorkSheet.Range("AT" & iRow.ToString).Text = "Pesticide"
               myWorkSheet.Range("AU" & iRow.ToString).Text = "Soil"
               myWorkSheet.Range("AV" & iRow.ToString).Text = "IARP"
               myWorkSheet.Range("AW" & iRow.ToString).Text = "ILP"
               myWorkSheet.Range("AX" & iRow.ToString).Text = "ISRP"
               myWorkSheet.Range("AY" & iRow.ToString).Text = "FishIARP"
               myWorkSheet.Range("AZ" & iRow.ToString).Text = "FishILP"
               myWorkSheet.Range("BA" & iRow.ToString).Text = "FishISRP"
               myWorkSheet.Range("BB" & iRow.ToString).Text = "HumanILP"
               myWorkSheet.Range("BC" & iRow.ToString).Text = "HumanISRP"
               myWorkSheet.Range("BD" & iRow.ToString).Text = "symbolFishIARP"
               myWorkSheet.Range("BE" & iRow.ToString).Text = "symbolFishILP"
               myWorkSheet.Range("BF" & iRow.ToString).Text = "symbolFishISRP"
               myWorkSheet.Range("BG" & iRow.ToString).Text = "symbolHumanILP"
               myWorkSheet.Range("BH" & iRow.ToString).Text = "symbolHumanISRP"
               myWorkSheet.Range("BI" & iRow.ToString).Text = "symbolIARP"
               myWorkSheet.Range("BJ" & iRow.ToString).Text = "symbolILP"
               myWorkSheet.Range("BK" & iRow.ToString).Text = "symbolISRP"
               myWorkSheet.Range("BL" & iRow.ToString).Text = "MUKEY"

               'Bold cells
               myWorkSheet.Range("A1:BL1").CellStyle.Font.Bold = True

               ' In header-only mode the workbook is saved with just row 1. The Finally block
               ' still closes it.
               If bFileHeaderOnly = True Then
                   ' SaveAs writes to the path stored in the sFileExcel field, because this method
                   ' takes no parameters.
                   myWorkBook.SaveAs(sFileExcel)
                   Return sReturn
               End If
               'set up data rows
               iRow = "2"
               iRowNbr = 2
               Dim dv As DataView
               ' Both keys are three-digit strings, so rows group by soil position and, within a
               ' soil, run in pesticide position order. For 2 soils and 3 pesticides the order is
               ' 000/000, 000/001, 000/002, 001/000, 001/001, 001/002.
               Dim colName As String = "soilnbr, pestnbr"
               ' This is the same sort key used in createTextExport, so the workbook and the text
               ' file list rows in the same soil-then-pesticide order.
               dv = New DataView(myExportTable, "", colName, DataViewRowState.CurrentRows)
               Dim rowResultView As DataRowView
               'creates a cross product table of the Soils and the Pesticides and their interactions
               For Each rowResultView In dv
                   ' Only column A gets a leading apostrophe before its value; every other cell
                   ' receives the plain string.
                   myWorkSheet.Range("A" & iRow.ToString).Text = "'" & rowResultView.Row("ssaid").ToString
                   myWorkSheet.Range("B" & iRow.ToString).Text = rowResultView.Row("ssaname").ToString
                   myWorkSheet.Range("C" & iRow.ToString).Text = rowResultView.Row("musym").ToString
                   myWorkSheet.Range("D" & iRow.ToString).Text = rowResultView.Row("seqnum").ToString
                   myWorkSheet.Range("E" & iRow.ToString).Text = rowResultView.Row("comp_name").ToString
                   myWorkSheet.Range("F" & iRow.ToString).Text = rowResultView.Row("texture").ToString
                   myWorkSheet.Range("G" & iRow.ToString).Text = rowResultView.Row("percent").ToString
                   myWorkSheet.Range("H" & iRow.ToString).Text = rowResultView.Row("hydro").ToString
                   myWorkSheet.Range("I" & iRow.ToString).Text = rowResultView.Row("kfact").ToString
                   myWorkSheet.Range("J" & iRow.ToString).Text = rowResultView.Row("user_depth").ToString
                   myWorkSheet.Range("K" & iRow.ToString).Text = rowResultView.Row("user_om").ToString
                   myWorkSheet.Range("L" & iRow.ToString).Text = rowResultView.Row("slopegr15").ToString
                   myWorkSheet.Range("M" & iRow.ToString).Text = rowResultView.Row("cracksgr24").ToString
                   myWorkSheet.Range("N" & iRow.ToString).Text = rowResultView.Row("hwtlt24").ToString
                   myWorkSheet.Range("O" & iRow.ToString).Text = rowResultView.Row("slp").ToString
                   myWorkSheet.Range("P" & iRow.ToString).Text = rowResultView.Row("ssrp").ToString
                   myWorkSheet.Range("Q" & iRow.ToString).Text = rowResultView.Row("sarp").ToString
                   myWorkSheet.Range("R" & iRow.ToString).Text = rowResultView.Row("product").ToString
                   myWorkSheet.Range("S" & iRow.ToString).Text = rowResultView.Row("regnum").ToString
                   myWorkSheet.Range("T" & iRow.ToString).Text = rowResultView.Row("pc_pct").ToString
                   myWorkSheet.Range("U" & iRow.ToString).Text = rowResultView.Row("name").ToString
                   myWorkSheet.Range("V" & iRow.ToString).Text = rowResultView.Row("pc_code").ToString
                   myWorkSheet.Range("W" & iRow.ToString).Text = rowResultView.Row("ph").ToString
                   myWorkSheet.Range("X" & iRow.ToString).Text = rowResultView.Row("sol").ToString
                   myWorkSheet.Range("Y" & iRow.ToString).Text = rowResultView.Row("koc").ToString
                   myWorkSheet.Range("Z" & iRow.ToString).Text = rowResultView.Row("hl").ToString
                   myWorkSheet.Range("AA" & iRow.ToString).Text = rowResultView.Row("humantox").ToString
                   myWorkSheet.Range("AB" & iRow.ToString).Text = rowResultView.Row("humantoxtype").ToString
                   myWorkSheet.Range("AC" & iRow.ToString).Text = rowResultView.Row("matc").ToString
                   myWorkSheet.Range("AD" & iRow.ToString).Text = rowResultView.Row("stv").ToString
                   myWorkSheet.Range("AE" & iRow.ToString).Text = rowResultView.Row("apparea").ToString
                   myWorkSheet.Range("AF" & iRow.ToString).Text = rowResultView.Row("appmeth").ToString
                   myWorkSheet.Range("AG" & iRow.ToString).Text = rowResultView.Row("apprate").ToString
                   myWorkSheet.Range("AH" & iRow.ToString).Text = rowResultView.Row("plp").ToString
                   myWorkSheet.Range("AI" & iRow.ToString).Text = rowResultView.Row("psrp").ToString
                   myWorkSheet.Range("AJ" & iRow.ToString).Text = rowResultView.Row("parp").ToString
                   myWorkSheet.Range("AK" & iRow.ToString).Text = rowResultView.Row("eathuman").ToString
                   myWorkSheet.Range("AL" & iRow.ToString).Text = rowResultView.Row("eatmatc").ToString
                   myWorkSheet.Range("AM" & iRow.ToString).Text = rowResultView.Row("eatstv").ToString
                   ' The same timestamp string appears in every row, because it was captured once
                   ' before the build loop.
                   myWorkSheet.Range("AN" & iRow.ToString).Text = rowResultView.Row("timestamp").ToString
                   myWorkSheet.Range("AO" & iRow.ToString).Text = rowResultView.Row("jobname").ToString
                   myWorkSheet.Range("AP" & iRow.ToString).Text = rowResultView.Row("category1").ToString
                   myWorkSheet.Range("AQ" & iRow.ToString).Text = rowResultView.Row("category2").ToString
                   myWorkSheet.Range("AR" & iRow.ToString).Text = rowResultView.Row("category3").ToString
                   myWorkSheet.Range("AS" & iRow.ToString).Text = rowResultView.Row("name1").ToString
                   myWorkSheet.Range("AT" & iRow.ToString).Text = rowResultView.Row("pesticide").ToString
                   myWorkSheet.Range("AU" & iRow.ToString).Text = rowResultView.Row("soil").ToString
                   myWorkSheet.Range("AV" & iRow.ToString).Text = rowResultView.Row("iarp").ToString
                   myWorkSheet.Range("AW" & iRow.ToString).Text = rowResultView.Row("ilp").ToString
                   myWorkSheet.Range("AX" & iRow.ToString).Text = rowResultView.Row("isrp").ToString
                   myWorkSheet.Range("AY" & iRow.ToString).Text = rowResultView.Row("fishiarp").ToString
                   myWorkSheet.Range("AZ" & iRow.ToString).Text = rowResultView.Row("fishilp").ToString
                   myWorkSheet.Range("BA" & iRow.ToString).Text = rowResultView.Row("fishisrp").ToString
                   myWorkSheet.Range("BB" & iRow.ToString).Text = rowResultView.Row("humanilp").ToString
                   myWorkSheet.Range("BC" & iRow.ToString).Text = rowResultView.Row("humanisrp").ToString
                   myWorkSheet.Range("BD" & iRow.ToString).Text = rowResultView.Row("symbolfishiarp").ToString
                   myWorkSheet.Range("BE" & iRow.ToString).Text = rowResultView.Row("symbolfishilp").ToString
                   myWorkSheet.Range("BF" & iRow.ToString).Text = rowResultView.Row("symbolfishisrp").ToString
                   myWorkSheet.Range("BG" & iRow.ToString).Text = rowResultView.Row("symbolhumanilp").ToString
                   myWorkSheet.Range("BH" & iRow.ToString).Text = rowResultView.Row("symbolhumanisrp").ToString
                   myWorkSheet.Range("BI" & iRow.ToString).Text = rowResultView.Row("symboliarp").ToString
                   myWorkSheet.Range("BJ" & iRow.ToString).Text = rowResultView.Row("symbolilp").ToString
                   myWorkSheet.Range("BK" & iRow.ToString).Text = rowResultView.Row("symbolisrp").ToString
                   ' MUKEY comes last in the workbook at column BL, while the text file places it
                   ' right after the soil category fields.
                   myWorkSheet.Range("BL" & iRow.ToString).Text = rowResultView.Row("mukey").ToString
                   ' For example, after the first data row iRowNbr becomes 3 and iRow "3", so the
                   ' next row writes to A3 through BL3.
                   iRowNbr = iRowNbr + 1
                   iRow = CStr(iRowNbr)
               Next
               ' The file is saved only after every row is placed. A failure inside the loop skips
               ' SaveAs and goes straight to the Catch.
               myWorkBook.SaveAs(sFileExcel)
               Return sReturn
           Catch ex As Exception
               ' The source tag added to ToString names this class and method in the error log.
               putLogFunctions.WriteToErrorLogFile(ex.Message, ex, ToString & "putExportInteractionFiles+createExcelExport")
               ' The user sees this message, but the text writer still runs afterward, because
               ' PutInteractionExports calls it as a separate step.
               MDMsgBox(ex.Message.ToString, "Export Interactions Failed", MDMsgBoxStyleEnum.Msg, "", "", False)

               Return ex.ToString
           Finally
               ' This runs after SaveAs, after the header-only return and after a failure, so the
               ' workbook is closed and the engine disposed on every path once created.
               If (myWorkBook Is Nothing) = False Then myWorkBook.Close()
               If (myExcelApp Is Nothing) = False Then myExcelApp.Dispose()
           End Try
       End Function

       ''' <summary>
       ''' Writes a tab-delimited file at sFileText, one header line and then one line per export
       ''' row. Returns "OK" or the exception message.
       ''' </summary>
       Private Function createTextExport() As String
           ' Reads the same shared table, flag and path field as the workbook writer. It uses
           ' Visual Basic file-number I/O, where FileOpen, PrintLine and FileClose all refer to
           ' file number 1.
           Dim sReturn As String = "OK"
           Dim sline As String = ""
           ' Chr(9) is the tab character that separates every field in both the header line and
           ' the data lines.
           Dim chr9 As Char = Chr(9)
           Try
               ' File number 1 is fixed. If any other code holds number 1 open at the same time,
               ' FileOpen fails. Output mode replaces an existing file.
               FileOpen(1, sFileText, OpenMode.Output)
               ' The header is built as one string and written once, giving 58 tab-separated
               ' fields. Each data line below also has 58 fields.
               sline = ""
               sline = "SSAID"
               sline = sline & chr9 & "SSANAME"
               sline = sline & chr9 & "MUSYM"
               sline = sline & chr9 & "SEQNUM"
               ' Text headers use hyphens, as in COMP-NAME and USER-DEPTH, where the workbook
               ' header uses underscores.
               sline = sline & chr9 & "COMP-NAME"
               sline = sline & chr9 & "TEXTURE"
               sline = sline & chr9 & "PERCENT"
               sline = sline & chr9 & "HYDRO"
               sline = sline & chr9 & "KFACT"
               sline = sline & chr9 & "USER-DEPTH"
               sline = sline & chr9 & "USER-OM"
               sline = sline & chr9 & "SLOPEGR15"
               sline = sline & chr9 & "CRACKSGR24"
               sline = sline & chr9 & "HWTLT24"
               sline = sline & chr9 & "SLP"
               sline = sline & chr9 & "SSRP"
               sline = sline & chr9 & "SARP"
               ' The Soil and Chem timestamp, jobname and category headers are both filled from
               ' the same timestamp, jobname and category1 to category3 fields. The export table
               ' keeps only one set, so both groups show identical values.
               sline = sline & chr9 & "SoilTimeStamp"
               sline = sline & chr9 & "SoilJobName"
               sline = sline & chr9 & "SoilCategory1"
               sline = sline & chr9 & "SoilCategory2"
               sline = sline & chr9 & "SoilCategory3"
               sline = sline & chr9 & "MUKEY"
               sline = sline & chr9 & "product"
               sline = sline & chr9 & "RegNum"
               sline = sline & chr9 & "PC-Pct"
               ' This Name header pairs with the pesticide Name column. The text file does not
               ' carry the interaction-row Name held in name1, nor Pesticide, Soil, or the eight
               ' IARP to HumanISRP values that the workbook writes.
               sline = sline & chr9 & "Name"
               sline = sline & chr9 & "PC-CODE"
               sline = sline & chr9 & "PH"
               sline = sline & chr9 & "SOL"
               sline = sline & chr9 & "KOC"
               sline = sline & chr9 & "HL"
               sline = sline & chr9 & "HUMANTOX"
               sline = sline & chr9 & "HUMANTOXTYPE"
               sline = sline & chr9 & "MATC"
               sline = sline & chr9 & "STV"
               sline = sline & chr9 & "APPAREA"
               sline = sline & chr9 & "APPMETH"
               sline = sline & chr9 & "APPRATE"
               sline = sline & chr9 & "PLP"
               sline = sline & chr9 & "PSRP"
               sline = sline & chr9 & "PARP"
               sline = sline & chr9 & "EATHuman"
               sline = sline & chr9 & "EATMATC"
               sline = sline & chr9 & "EATSTV"
               sline = sline & chr9 & "ChemTimeStamp"
               sline = sline & chr9 & "ChemJobName"
               sline = sline & chr9 & "ChemCategory1"
               sline = sline & chr9 & "ChemCategory2"
               sline = sline & chr9 & "ChemCategory3"
               ' The text file lists the symbol columns in a different order than the workbook.
               ' Header and data lines must keep the same order as each other.
               sline = sline & chr9 & "symbolIARP"
               sline = sline & chr9 & "symbolILP"
               sline = sline & chr9 & "symbolISRP"
               sline = sline & chr9 & "symbolFishIARP"
               sline = sline & chr9 & "symbolFishILP"
               sline = sline & chr9 & "symbolFishISRP"
               sline = sline & chr9 & "symbolHumanILP"
               sline = sline & chr9 & "symbolHumanISRP"
               'write file header line
               PrintLine(1, sline)

               ' The header-only return leaves the file with this single line.
               If bFileHeaderOnly = True Then
                   Return sReturn
               End If

               Dim dv As DataView
               Dim colName As String = "soilnbr, pestnbr"
               dv = New DataView(myExportTable, "", colName, DataViewRowState.CurrentRows)
               Dim rowResultView As DataRowView
               'creates a table of the combined Soils and the Pesticides and their interactions
               For Each rowResultView In dv
                   ' Field order here must match the header line exactly, one value per
                   ' tab-separated header.
                   sline = ""
                   ' SSAID is written as it is, without the apostrophe prefix used in the
                   ' workbook's column A.
                   sline = rowResultView.Row("ssaid").ToString
                   sline = sline & chr9 & rowResultView.Row("ssaname").ToString
                   sline = sline & chr9 & rowResultView.Row("musym").ToString
                   sline = sline & chr9 & rowResultView.Row("seqnum").ToString
                   sline = sline & chr9 & rowResultView.Row("comp_name").ToString
                   sline = sline & chr9 & rowResultView.Row("texture").ToString
                   sline = sline & chr9 & rowResultView.Row("percent").ToString
                   sline = sline & chr9 & rowResultView.Row("hydro").ToString
                   sline = sline & chr9 & rowResultView.Row("kfact").ToString
                   sline = sline & chr9 & rowResultView.Row("user_depth").ToString
                   sline = sline & chr9 & rowResultView.Row("user_om").ToString
                   sline = sline & chr9 & rowResultView.Row("slopegr15").ToString
                   sline = sline & chr9 & rowResultView.Row("cracksgr24").ToString
                   sline = sline & chr9 & rowResultView.Row("hwtlt24").ToString
                   sline = sline & chr9 & rowResultView.Row("slp").ToString
                   sline = sline & chr9 & rowResultView.Row("ssrp").ToString
                   sline = sline & chr9 & rowResultView.Row("sarp").ToString
                   ' The five Soil-labelled fields take jobname and the three categories from the
                   ' pesticide struct, not from Soils.xml. Only the timestamp is set by this
                   ' export.
                   sline = sline & chr9 & rowResultView.Row("timestamp").ToString
                   sline = sline & chr9 & rowResultView.Row("jobname").ToString
                   sline = sline & chr9 & rowResultView.Row("category1").ToString
                   sline = sline & chr9 & rowResultView.Row("category2").ToString
                   sline = sline & chr9 & rowResultView.Row("category3").ToString
                   sline = sline & chr9 & rowResultView.Row("mukey").ToString
                   sline = sline & chr9 & rowResultView.Row("product").ToString
                   sline = sline & chr9 & rowResultView.Row("regnum").ToString
                   sline = sline & chr9 & rowResultView.Row("pc_pct").ToString
                   sline = sline & chr9 & rowResultView.Row("name").ToString
                   sline = sline & chr9 & rowResultView.Row("pc_code").ToString
                   sline = sline & chr9 & rowResultView.Row("ph").ToString
                   sline = sline & chr9 & rowResultView.Row("sol").ToString
                   sline = sline & chr9 & rowResultView.Row("koc").ToString
                   sline = sline & chr9 & rowResultView.Row("hl").ToString
                   sline = sline & chr9 & rowResultView.Row("humantox").ToString
                   sline = sline & chr9 & rowResultView.Row("humantoxtype").ToString
                   sline = sline & chr9 & rowResultView.Row("matc").ToString
                   sline = sline & chr9 & rowResultView.Row("stv").ToString
                   sline = sline & chr9 & rowResultView.Row("apparea").ToString
                   sline = sline & chr9 & rowResultView.Row("appmeth").ToString
                   sline = sline & chr9 & rowResultView.Row("apprate").ToString
                   sline = sline & chr9 & rowResultView.Row("plp").ToString
                   sline = sline & chr9 & rowResultView.Row("psrp").ToString
                   sline = sline & chr9 & rowResultView.Row("parp").ToString
                   sline = sline & chr9 & rowResultView.Row("eathuman").ToString
                   sline = sline & chr9 & rowResultView.Row("eatmatc").ToString
                   sline = sline & chr9 & rowResultView.Row("eatstv").ToString
                   ' These repeat the timestamp, jobname and category values already written
                   ' after SARP, filling the Chem group of headers.
                   sline = sline & chr9 & rowResultView.Row("timestamp").ToString
                   sline = sline & chr9 & rowResultView.Row("jobname").ToString
                   sline = sline & chr9 & rowResultView.Row("category1").ToString
                   sline = sline & chr9 & rowResultView.Row("category2").ToString
                   sline = sline & chr9 & rowResultView.Row("category3").ToString
                   ' Symbol fields follow the header's IARP, ILP, ISRP, Fish, Human order, whereas
                   ' the workbook puts the Fish and Human symbols first.
                   sline = sline & chr9 & rowResultView.Row("symboliarp").ToString
                   sline = sline & chr9 & rowResultView.Row("symbolilp").ToString
                   sline = sline & chr9 & rowResultView.Row("symbolisrp").ToString
                   sline = sline & chr9 & rowResultView.Row("symbolfishiarp").ToString
				sline = sline & chr9 & rowResultView.Row("symbolfishilp").ToString
                   sline = sline & chr9 & rowResultView.Row("symbolfishisrp").ToString
                   sline = sline & chr9 & rowResultView.Row("symbolhumanilp").ToString
                   sline = sline & chr9 & rowResultView.Row("symbolhumanisrp").ToString

                   ' Each record is written as soon as it is built, so a failure partway through
                   ' leaves the lines already printed in the file when FileClose runs.
                   PrintLine(1, sline)
               Next
               Return sReturn
           Catch ex As Exception
               ' The log tag names this method, which tells text-file failures apart from workbook
               ' failures.
               putLogFunctions.WriteToErrorLogFile(ex.Message, ex, ToString & "putExportInteractionFiles+createTextExport")
               MDMsgBox(ex.Message.ToString, "Export Interactions Failed", MDMsgBoxStyleEnum.Msg, "", "", False)
               ' This returns only the message, while createExcelExport returns the full
               ' exception text.
               Return ex.Message.ToString
           Finally
			' FileClose runs on every path, including the header-only return.
			FileClose(1)
		End Try
       End Function
        ''' <summary>
        ''' Holds one Soils.xml row as trimmed strings, addressed by its zero-based array position.
        ''' </summary>
        Structure SoilStruct
               ''' <summary>
               ''' SSNbr is the one-based soil number set during the copy loop. The ten string
               ''' fields hold the Soils.xml columns that reach the export.
               ''' </summary>
               Public SSNbr As Integer
               Public SScracksgr24, SShwtlt24, SSkfact, SSsarp As String
               Public SSslopegr15, SSslp, SSssrp, SStexture As String
               Public SSuser_depth, SSuser_om As String
       End Structure 'SoilStruct

       ''' <summary>
       ''' Holds one Pesticides.xml row as trimmed strings, addressed by its position in KeyString
       ''' order.
       ''' </summary>
       Structure PestStruct
           ''' <summary>
           ''' PSNbr is the one-based position in KeyString order. The 26 string fields map one to
           ''' one onto pesticide columns of the export table.
           ''' </summary>
           Public PSNbr As Integer
           Public PSapparea, PSappmeth, PSapprate, PScategory1, PScategory2, PScategory3 As String
           Public PSeathuman, PSeatmatc, PSeatstv As String
           Public PShl, PShumantox, PShumantoxtype As String
           Public PSjobname, PSkoc, PSmatc As String
           Public PSname, PSparp As String
           Public PSpc_code, PSpc_pct As String
           Public PSph, PSplp, PSproduct, PSpsrp, PSregnum As String
           Public PSsol, PSstv As String
       End Structure 'PestStruct

   End Class
