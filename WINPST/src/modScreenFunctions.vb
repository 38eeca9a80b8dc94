' Holds the shared settings, flags and helpers behind the WinForms screens. These cover DataGrid
' table styles, cell reads through a grid's first style, the UserOptions.xml settings, the path
' text files, and Jet OLE DB queries on the main and SSURGO .mdb files. Every helper that takes a
' database file name first stores it in MSFDatabaseSourceName, and both connection-string
' properties read that field, so the latest such call decides which file the next connection
' names. LoadOptionSettings must run before the colour, tooltip and location properties return
' file values. TestDBMain4Valid fills the MSFPDV dates that GetUpdPestWebPageInfo compares with
' web dates, and Upd30Scenarios expects the Info tables that Get30Scenarios builds.
Imports System.IO
Imports System.Text
Imports System.Configuration
Imports System.Collections.Specialized
Imports System.Data.OleDb

Module modScreenFunctions

    ''' <summary>
    ''' Read from the application configuration when the module is first used. AddProductsTableStyle
    ''' copies this reference into a local variable.
    ''' </summary>
    Public configurationAppSettings As NameValueCollection = ConfigurationManager.AppSettings
    ''' <summary>
    ''' Site rainfall class. It starts as LOW and is replaced from SiteOptions by
    ''' SetGlobalUserOptions, and by UpdRainfall once its database update has succeeded.
    ''' </summary>
    Public sgblRain As String = "LOW"
    ''' <summary>
    ''' Set from ordinal column 3 of SiteOptions by SetGlobalUserOptions.
    ''' </summary>
    Public bgblShowInteractions As Boolean
    ''' <summary>
    ''' Survey area ID read from ordinal column 11 of SiteOptions by SetGlobalUserOptions. It is set
    ''' to an empty string when that column is null.
    ''' </summary>
    Public sgblstssaid As String
    Public sgblSiteName As String
    Public sgblMainDBPath As String
    Public sgblSSURGODBPath As String
    ''' <summary>
    ''' SetGlobalUserOptions sets this back to True after reading SiteOptions, whatever the site row
    ''' holds.
    ''' </summary>
    Public bgblUseSSURGODB As Boolean = True
    Public _sconnect As String
    Public bReportsOk As Boolean = False
    ''' <summary>
    ''' Set by TestDBMain4Valid from the row count of jobsafe. When rows exist, it becomes True and
    ''' the count goes to MSFCntScenariosAfter30; otherwise it becomes False and the count becomes
    ''' 0.
    ''' </summary>
    Public MSFFoundScenariosAfter30 As Boolean = False
    Public MSFCntScenariosAfter30 As Integer = 0
    Public MSFProductlocation As String
    Public MSFProductfound As Boolean = False
    Public MSFwinpstmainlocation As String
    Public MSFwinpstmainfound As Boolean = False
    Public MSFSSURGOlocation As String
    Public MSFSSURGOfound As Boolean = False
    ''' <summary>
    ''' Filled by TestDBMain4Valid in just30DB mode from SiteOptions.SiteUseSSURGODB. When the table
    ''' has several rows, the last row read decides the value.
    ''' </summary>
    Public MSFSSURGOUsedin30 As Boolean = False
    ''' <summary>
    ''' Version text and four dates read from the PesticideDataVersion table by TestDBMain4Valid.
    ''' The Date fields start as Nothing, which in VB equals Date.MinValue. GetUpdPestWebPageInfo
    ''' treats MinValue as "not loaded" and then skips the newness comparison.
    ''' </summary>
    Public MSFPDVDataVersion As String = String.Empty
    Public MSFPDVPestPropDate As Date = Nothing
    Public MSFPDVHumanToxDate As Date = Nothing
    Public MSFPDVFishToxDate As Date = Nothing
    Public MSFPDVEPARegDate As Date = Nothing
    ''' <summary>
    ''' Filled by GetUpdPestWebPageInfo. MSFPUFound becomes True once all seven key lines of the web
    ''' block parse. MSFPUNewer becomes True when any of the four web dates is later than the
    ''' matching MSFPDV date read from the main database.
    ''' </summary>
    Public MSFPUFound As Boolean = False
    Public MSFPUNewer As Boolean = False
    Public MSFPUSoilsTabCnt As Integer = 0
    Public MSFPUURL As String = String.Empty
    Public MSFPUErrorLevel As String = String.Empty
    Public MSFPUDebugLevel As String = String.Empty
    Public MSFPUReleaseDate As Date = Nothing
    Public MSFPUDataVersion As String = String.Empty
    Public MSFPUPestPropDate As Date = Nothing
    Public MSFPUHumanToxDate As Date = Nothing
    Public MSFPUFishToxDate As Date = Nothing
    Public MSFPUEPARegDate As Date = Nothing
    Public MSFPUMessage As String = String.Empty

    Public Const MSFMeNameShort As String = "WIN-PST 3.1"
    Public Const MSFMeNameLong As String = "Windows Pesticide Screening Tool"
    Public Const MSFSavePrefix As String = "save31-"
    Public Const MSFSaveRegSoftware As String = "SOFTWARE"
    Public Const MSFSaveRegKeyname As String = "WINPST31"
    Public Const MSFFirstStartname As String = "WINPST31.firststart"
    Public Const MSFDefault30SSURGOlocation As String = "C:\Program Files\pelrolia\WIN-PST 3\SSURGO.mdb"
    ''' <summary>
    ''' Folder under the startup path and zip base name that CreateNewDBMain uses to find the empty
    ''' main-database template. The zip must contain EmptyWinpst31.mdb, which is renamed to the
    ''' requested name after extraction.
    ''' </summary>
    Public Const MSFMtyDBLocation As String = "EmptyDB"
    Public Const MSFMtyDBZipName As String = "EmptyWinpst31"
    Public Const MSFPstUpdMsg As String = "Updated Pesticide data is available from the FENNERIO WIN-PST web site."

    ''' <summary>
    ''' XML files read from the startup folder through GetXMLData. The options file is created with
    ''' defaults when it is missing. The update and bee toxicity datasets stay Nothing when their
    ''' files are missing.
    ''' </summary>
    Public Const MSFTTFileName As String = "SiteToolTips.xml"
    Public Const MSFUOFileName As String = "UserOptions.xml"
    Public dsOptionSettings As DataSet
    Public Const MSFPUFileName As String = "PstUpdTables.xml"
    Public dsPstUpdTables As DataSet = Nothing
    Public Const MSFBTFileName As String = "BeeTox.xml"
    Public dsBeeToxData As DataSet = Nothing

    ''' <summary>
    ''' Text files that hold the main and SSURGO database paths. LoadTextFile recognises them by
    ''' these lowercase name endings and writes a default path into them when they are missing.
    ''' </summary>
    Public Const MSFMainDBTxtfile As String = "setmaindbpath.txt"
    Public Const MSFSSURGODBTxtfile As String = "setssurgodbpath.txt"
    ''' <summary>
    ''' Default reports and exports folders written into a new options file by createOptionSettings.
    ''' </summary>
    Public Const MSFdefaultLocation As String = "C:\WIN-PST 3.1"
    Public Const MSFdefaultReports As String = "C:\WIN-PST 3.1\Reports"
    Public Const MSFdefaultExports As String = "C:\WIN-PST 3.1\Exports"
    Public Const MSFdefaultSample As String = "Sample"
    Public Const MSFdefaultChemDataFile As String = "PesticideData"
    Public Const MSFdefaultSoilDataFile As String = "SoilData"
    Public Const MSFdefaultInterDataFile As String = "InteractionData"
    Public Const MSFdefaultChemDataNameXLS As String = "PesticideData.xls"
    Public Const MSFdefaultSoilDataNameXLS As String = "SoilData.xls"
    Public Const MSFdefaultInterDataNameXLS As String = "InteractionData.xls"
    Public Const MSFdefaultChemDataNamePDF As String = "PesticideData.pdf"
    Public Const MSFdefaultSoilDataNamePDF As String = "SoilData.pdf"
    Public Const MSFdefaultInterDataNamePDF As String = "InteractionData.pdf"
    Public Const MSFdefaultDBMainFile As String = "WinPst31"
    Public Const MSFdefaultDBSSURGOFile As String = "SSURGO"
    Public Const MSFdefaultDBMainName As String = "WinPst31.mdb"
    Public Const MSFdefaultDBSSURGOName As String = "SSURGO.mdb"
    Public Const MSFbaseDBFolder As String = "BaseDatabase"
    Public Const MSFbaseDBFile As String = "WinPstBase"
    Public Const MSFdefaultMDB As String = ".mdb"
    Public Const MSFdefaultZIP As String = ".zip"
    Public Const MSFdefaultXLS As String = ".xls"
    Public Const MSFdefaultPDF As String = ".pdf"
    Public Const sHelpFileName As String = "WinPstHelp.chm"
    Public Const MSFdefaultXML As String = ".xml"
    Public Const MSFdefaultROptionsRPTFile As String = "RptOptions"
    Public Const MSFdefaultRSoilsRPTFile As String = "Soils"
    Public Const MSFdefaultRPestsRPTFile As String = "Pesticides"
    Public Const MSFdefaultRIntersRPTFile As String = "Interactions"
    Public Const MSFdefaultRILPHR1RPTFile As String = "ILPHR1"
    Public Const MSFdefaultRILPHR2RPTFile As String = "ILPHR2"
    Public Const MSFdefaultROptionsRPTName As String = "RptOptions.xml"
    Public Const MSFdefaultRSoilsRPTName As String = "Soils.xml"
    Public Const MSFdefaultRPestsRPTName As String = "Pesticides.xml"
    Public Const MSFdefaultRIntersRPTName As String = "Interactions.xml"
    Public Const MSFdefaultRILPHR1RPTName As String = "ILPHR1.xml"
    Public Const MSFdefaultRILPHR2RPTName As String = "ILPHR2.xml"

    ''' <summary>
    ''' Path of the .mdb that both connection-string properties point at. Every helper here that
    ''' takes a database file name overwrites it before connecting, so its value after a call is
    ''' that call's file.
    ''' </summary>
    Private sDatabaseSrcName As String
    ''' <summary>
    ''' Private copies of the option-file values. setOptionSettings overwrites them and the
    ''' read-only properties below expose them. The initial values apply only until options are
    ''' loaded.
    ''' </summary>
    Private bDBUseMainDefault As Boolean = True
    Private bDBUseSSURGODefault As Boolean = True
    Private bLocUseDefaultReports As Boolean = True
    Private sLocReportsPath As String
    Private bLocUseDefaultExports As Boolean = True
    Private sLocExportsPath As String
    Private bLocUseDefaultWebpage As Boolean = True
    Private sLocWebpagePath As String
    Private bShowTTOnGridHeaders As Boolean = True
    ''' <summary>
    ''' Tooltip delays are kept in seconds, as stored in the options file. The public properties
    ''' return them multiplied by 1000, as milliseconds.
    ''' </summary>
    Private nGridColHeadersPopup As Integer = 1
    Private nGridColHeadersRVisible As Integer = 5
    Private bShowTTOnOtherControls As Boolean = True
    Private nOthControlsPopup As Integer = 1
    Private nOthControlsRVisible As Integer = 5
    ''' <summary>
    ''' Colours are kept as strings that hold either a known colour name or a decimal ARGB integer.
    ''' The style builders try Color.FromName first and fall back to Color.FromArgb with the string
    ''' converted to an integer. The trailing comments give the names these numbers stand for.
    ''' </summary>
    Private sSoilsColor1 As String = CStr(-2302756)          'Gainsboro
    Private sSoilsColor2 As String = CStr(-657931)           'WhiteSmoke
    Private sSoilsTxtColor As String = CStr(-16777088)       'Navy
    Private sDMColor1 As String = CStr(-984833)              'AliceBlue
    Private sDMColor2 As String = CStr(-1)                   'White
    Private sDMTxtColor As String = CStr(-16777216)          'Black
    ''' <summary>
    ''' Exclusion percentage as text. setOptionSettings keeps it only when it is a number from 1 to
    ''' 99 and sets it to an empty string otherwise.
    ''' </summary>
    Private sExclPCTComp As String = ""
    ''' <summary>
    ''' Comma-separated list of main databases, each entry written as filename~directory, for
    ''' example WinPst31.mdb~C:\WIN-PST 3.1. It is loaded from, and saved to, the MainDBLocations
    ''' column of the options file.
    ''' </summary>
    Private sMainDBLocations As String = ""
    ''' <summary>
    ''' Rebuilt from sMainDBLocations on every read of the dtMainDBLocations property.
    ''' </summary>
    Private dtMDBLocations As DataTable = Nothing
    ''' <summary>
    ''' Y/N flags exposed by the sPDF properties. setOptionSettings does not read them from the
    ''' options file, so they keep these starting values.
    ''' </summary>
    Private sPDFOvrwrite As String = "N"
    Private sPDFOutSequential As String = "N"
    Private sPDFOutDate As String = "N"

    Public ReadOnly Property sHelpFile() As String
        Get
            ' The help file is expected directly in the startup folder.
            Return SafeBSlashPathEndString(Application.StartupPath) + sHelpFileName
        End Get
    End Property

    Public Property MSFDatabaseSourceName() As String
        Get
            Return sDatabaseSrcName
        End Get
        Set(ByVal value As String)
            ' Assigning Nothing throws here, because ToString is called on the value.
            sDatabaseSrcName = value.ToString
        End Set
    End Property

    Public ReadOnly Property MSFMainDBConnectstring() As String
        Get
            ' Jet 4.0 OLE DB string that opens the file read/write with sharing allowed (Share
            ' Deny None). Data Source is whatever MSFDatabaseSourceName last held, so set that
            ' property right before reading this one.
            Return "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";User ID=Admin;Data Source=" + sDatabaseSrcName + ";Mode=Share Deny None;Extended Properties="""";Jet OLEDB:System database="""";Jet OLEDB:Registry Path="""";Jet OLEDB:Database Password="""";Jet OLEDB:Engine Type=4;Jet OLEDB:Database Locking Mode=0;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"
        End Get
    End Property

    Public ReadOnly Property MSFSSRUGODBConnectstring() As String
        Get
            ' Same as the main string except Mode=Read, so SSURGO files are opened read-only. It
            ' shares sDatabaseSrcName with the main string, so each use depends on the most recent
            ' assignment.
            Return "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";User ID=Admin;Data Source=" + sDatabaseSrcName + ";Mode=Read;Extended Properties="""";Jet OLEDB:System database="""";Jet OLEDB:Registry Path="""";Jet OLEDB:Database Password="""";Jet OLEDB:Engine Type=4;Jet OLEDB:Database Locking Mode=0;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"
        End Get
    End Property

    Public ReadOnly Property sDatabaseMain() As String
        Get
            ' Default main database: WinPst31.mdb in the startup folder. SetDBUseMain compares
            ' against this same path, and LoadTextFile writes it into a missing main path file.
            Return SafeBSlashPathEndString(Application.StartupPath) + MSFdefaultDBMainName
        End Get
    End Property

    Public ReadOnly Property sDatabaseSSURGO() As String
        Get
            ' Default SSURGO database in the Sample subfolder of the startup folder.
            ' SetDBUseSSURGO compares against this same path, and LoadTextFile writes it into a
            ' missing SSURGO path file.
            Return SafeBSlashPathEndString(Application.StartupPath) + SafeBSlashPathEndString(MSFdefaultSample) + MSFdefaultDBSSURGOName
        End Get
    End Property

    Public ReadOnly Property bDatabaseUseMainDefault() As Boolean
        Get
            Return bDBUseMainDefault
        End Get
    End Property

    Public ReadOnly Property bDatabaseUseSSURGODefault() As Boolean
        Get
            Return bDBUseSSURGODefault
        End Get
    End Property

    Public ReadOnly Property bLocationUseDefaultReports() As Boolean
        Get
            Return bLocUseDefaultReports
        End Get
    End Property

    Public ReadOnly Property sLocationReportsPath() As String
        Get
            Return sLocReportsPath
        End Get
    End Property

    Public ReadOnly Property bLocationUseDefaultExports() As Boolean
        Get
            Return bLocUseDefaultExports
        End Get
    End Property

    Public ReadOnly Property sLocationExportsPath() As String
        Get
            Return sLocExportsPath
        End Get
    End Property

    Public ReadOnly Property bShowTTipsOnGridHeaders() As Boolean
        Get
            Return bShowTTOnGridHeaders
        End Get
    End Property

    Public ReadOnly Property nGridColumnHeadersPopup() As Integer
        Get
            ' Seconds to milliseconds: the default stored value 1 becomes 1000.
            Return nGridColHeadersPopup * 1000
        End Get
    End Property

    Public ReadOnly Property nGridColumnHeadersRVisible() As Integer
        Get
            ' The default stored value 5 becomes 5000 milliseconds.
            Return nGridColHeadersRVisible * 1000
        End Get
    End Property

    Public ReadOnly Property bShowTTipsOnOtherControls() As Boolean
        Get
            Return bShowTTOnOtherControls
        End Get
    End Property

    Public ReadOnly Property nOtherControlsPopup() As Integer
        Get
            Return nOthControlsPopup * 1000
        End Get
    End Property

    Public ReadOnly Property nOtherControlsRVisible() As Integer
        Get
            Return nOthControlsRVisible * 1000
        End Get
    End Property

    Public ReadOnly Property sAltSoilsColor1() As String
        Get
            Return sSoilsColor1
        End Get
    End Property

    Public ReadOnly Property sAltSoilsColor2() As String
        Get
            Return sSoilsColor2
        End Get
    End Property

    Public ReadOnly Property sSoilsTextColor() As String
        Get
            Return sSoilsTxtColor
        End Get
    End Property

    Public ReadOnly Property sAltDMColor1() As String
        Get
            Return sDMColor1
        End Get
    End Property

    Public ReadOnly Property sAltDMColor2() As String
        Get
            Return sDMColor2
        End Get
    End Property

    Public ReadOnly Property sDMTextColor() As String
        Get
            Return sDMTxtColor
        End Get
    End Property

    Public ReadOnly Property sExcludePCTComp() As String
        Get
            Return sExclPCTComp
        End Get
    End Property

    Public ReadOnly Property dtMainDBLocations() As DataTable
        Get
            Dim dcFile As DataColumn
            Dim dcPath As DataColumn
            Dim iCnt As Integer = 0
            Dim dr As DataRow
            Dim sLocations() As String
            Dim sParts() As String

            ' The previous table is cleared and replaced on every read, so each caller gets a
            ' fresh DataTable. Changes made to an earlier copy are not kept in the module.
            If Not dtMDBLocations Is Nothing Then dtMDBLocations.Clear()
            dtMDBLocations = New DataTable
            dtMDBLocations.TableName = "MDBLocations"
            dcFile = New DataColumn("File", GetType(String))
            dcPath = New DataColumn("Path", GetType(String))
            dtMDBLocations.Columns.Add(dcFile)
            dtMDBLocations.Columns.Add(dcPath)

            ' With no saved list, the list is seeded with the current main database, so it is
            ' never empty after this property has been read.
            If sMainDBLocations.Length = 0 Then sMainDBLocations = Path.GetFileName(sgblMainDBPath) + "~" + Path.GetDirectoryName(sgblMainDBPath)

            'The current main database is always the first row
            dr = dtMDBLocations.NewRow
            dr(dcFile) = Path.GetFileName(sgblMainDBPath).Trim.ToString
            dr(dcPath) = Path.GetDirectoryName(sgblMainDBPath).Trim.ToString
            dtMDBLocations.Rows.Add(dr)

            If sMainDBLocations.Length > 0 Then
                ' Trailing commas are dropped so that Split does not produce an empty last entry.
                sMainDBLocations = sMainDBLocations.TrimEnd(","c)
                ' IndexOf must be above zero, so a list or entry that starts with ~ has no file
                ' name and is ignored, both here and in the per-entry check below.
                If sMainDBLocations.IndexOf("~") > 0 Then
                    sLocations = sMainDBLocations.Split(","c)
                    If UBound(sLocations) > -1 Then
                        For iCnt = 0 To UBound(sLocations)
                            If sLocations(iCnt).IndexOf("~") > 0 Then
                                sParts = sLocations(iCnt).Split("~"c)
                                ' Only entries with exactly one ~ are used. Example: current path
                                ' C:\A\x.mdb and list x.mdb~C:\A,y.mdb~D:\B. Row one is x.mdb /
                                ' C:\A from the current path, the first entry matches it and is
                                ' skipped, and y.mdb / D:\B becomes row two.
                                If UBound(sParts) = 1 Then
                                    ' Empty branch: the entry equal to the current database is not
                                    ' added a second time, because it is already the first row.
                                    If Path.GetFileName(sgblMainDBPath) = sParts(0).Trim.ToString And Path.GetDirectoryName(sgblMainDBPath) = sParts(1).Trim.ToString Then
                                    Else
                                        dr = dtMDBLocations.NewRow
                                        dr(dcFile) = sParts(0).Trim.ToString
                                        dr(dcPath) = sParts(1).Trim.ToString
                                        dtMDBLocations.Rows.Add(dr)
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
            End If

            Return dtMDBLocations
        End Get
    End Property

    Public ReadOnly Property sPDFOverwrite() As String
        Get
            Return sPDFOvrwrite
        End Get
    End Property

    Public ReadOnly Property sPDFOutputSequential() As String
        Get
            Return sPDFOutSequential
        End Get
    End Property

    Public ReadOnly Property sPDFOutputDate() As String
        Get
            Return sPDFOutDate
        End Get
    End Property

    ''' <summary>
    ''' Lowercases the whole input, then uppercases each letter that follows a character outside
    ''' a–z. Trace of "hello WORLD-x": it is lowercased to "hello world-x"; h follows the starting
    ''' space, w follows a space and x follows a hyphen, so the result is "Hello World-X". A Nothing
    ''' input throws before the Try block is entered, so callers must pass a string.
    ''' </summary>
    Function sProperCase(ByVal stringIn As String) As String
        Dim index As Integer
        ' Starting with a space makes the first letter count as following a non-letter, so it is
        ' uppercased.
        Dim prevLetter As String = " "
        Dim curLetter As String
        Dim stringOut As StringBuilder = New StringBuilder(stringIn.ToLower())
        Try
            'Change a letter to uppercase when the previous letter is not a lowercase letter...
            'loop through each letter in the string
            For index = 0 To stringOut.Length - 1
                'hold the current letter
                curLetter = stringOut(index)
                'if previous letter was not a lowercase letter
                If (prevLetter < "a" Or prevLetter > "z" And prevLetter < "à") Then
                    If (curLetter >= "a" And curLetter <= "z" Or (prevLetter >= "à" Or prevLetter <= "þ")) Then
                        'change the current letter to uppercase
                        stringOut.Replace(stringOut(index), curLetter.ToUpper(), index, 1)
                    End If
                End If
                prevLetter = curLetter
            Next

            ' The result is also assigned in the error handler, so on failure the partly converted
            ' text is returned instead of an exception.
            sProperCase = stringOut.ToString()
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+sProperCase"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            sProperCase = stringOut.ToString()
        End Try

    End Function

    ''' <summary>
    ''' Each click flips the ListView between ascending and descending, then installs a new
    ''' clsColSortOrder built for the clicked column index. Assigning ListViewItemSorter makes the
    ''' ListView sort its items again. Errors are passed to WriteToErrorLogFile and not rethrown.
    ''' </summary>
    Public Sub SortListViewOnClick(ByRef ListView As ListView,
                    ByVal objColumn As System.Windows.Forms.ColumnClickEventArgs)
        Try

            If ListView.Sorting = SortOrder.Ascending Then
                ListView.Sorting = SortOrder.Descending
            Else
                ListView.Sorting = SortOrder.Ascending
            End If
            Dim colSortOrd As New clsColSortOrder(objColumn.Column)
            ListView.ListViewItemSorter = colSortOrd

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+SortListViewOnClick"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub

    ''' <summary>
    ''' The name becomes the first column's text, and each colarray element becomes a subitem in
    ''' array order. The array must therefore follow the ListView's column order from the second
    ''' column on. If anything fails, the error is logged and the row is not added.
    ''' </summary>
    Public Sub addListViewRow(ByRef listView1 As ListView, ByVal name As String, ByRef colarray() As String)
        Dim item1 As ListViewItem
        Dim cntr As Short

        item1 = New ListViewItem(name)

        Try
            For cntr = 0 To colarray.Length - 1
                item1.SubItems.Add(colarray(cntr))
            Next
            listView1.Items.Add(item1)
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+addListViewRow"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try


    End Sub

    ''' <summary>
    ''' Builds the style for the AITable table: read-only text columns, three drop-down combo
    ''' columns offering fixed choices, then further read-only columns, with fixed Navy, Gainsboro
    ''' and WhiteSmoke colours. When this is the grid's first style, the column order set here is
    ''' also the index order used by GetROWCellValue and GetSELECTEDGridRowCellValue.
    ''' </summary>
    Public Sub AddAITableStyle(ByRef mygrid As DataGrid)
        Dim cbo1 As DataGridTextBoxCombo.DataGridComboBoxColumn

        Try
            Dim ts1 As New DataGridTableStyle
            ts1.MappingName = "AITable"

            AddTableStyleColumn(ts1, "Name", "Name", 200)
            AddTableStyleColumn(ts1, "PCCode", "PCCode")
            AddTableStyleColumn(ts1, "PH", "PH")
            AddTableStyleColumn(ts1, "HL", "HL")
            AddTableStyleColumn(ts1, "KOC", "KOC")
            AddTableStyleColumn(ts1, "SOL", "SOL")

            cbo1 = New DataGridTextBoxCombo.DataGridComboBoxColumn()
            ' Rows are made three pixels taller than the combo box so the drop-down fits inside a
            ' cell. The height applies to every row of this style.
            ts1.PreferredRowHeight = cbo1.ColumnComboBox.Height + 3
            cbo1.MappingName = "APP_AREA"
            cbo1.HeaderText = "APP_AREA"
            cbo1.Width = 100
            ' DropDownList lets the user pick only from the listed items, so a cell cannot be
            ' given free text through the combo.
            cbo1.ColumnComboBox.DropDownStyle = ComboBoxStyle.DropDownList
            cbo1.ColumnComboBox.Items.Clear()
            cbo1.ColumnComboBox.Items.Add("Broadcast")
            cbo1.ColumnComboBox.Items.Add("Banded")
            cbo1.ColumnComboBox.Items.Add("Spot")
            ts1.GridColumnStyles.Add(cbo1)

            cbo1 = New DataGridTextBoxCombo.DataGridComboBoxColumn()
            cbo1.MappingName = "APP_METH"
            cbo1.HeaderText = "APP_METH"
            cbo1.Width = 100
            cbo1.ColumnComboBox.DropDownStyle = ComboBoxStyle.DropDownList
            cbo1.ColumnComboBox.Items.Clear()
            cbo1.ColumnComboBox.Items.Add("Surface Applied")
            cbo1.ColumnComboBox.Items.Add("Soil Incorporated")
            cbo1.ColumnComboBox.Items.Add("Foliar")
            ts1.GridColumnStyles.Add(cbo1)

            cbo1 = New DataGridTextBoxCombo.DataGridComboBoxColumn()
            cbo1.MappingName = "APP_RATE"
            cbo1.HeaderText = "APP_RATE"
            cbo1.Width = 100
            cbo1.ColumnComboBox.DropDownStyle = ComboBoxStyle.DropDownList
            cbo1.ColumnComboBox.Items.Clear()
            cbo1.ColumnComboBox.Items.Add("Standard")
            cbo1.ColumnComboBox.Items.Add("Low")
            cbo1.ColumnComboBox.Items.Add("Ultra Low")
            ts1.GridColumnStyles.Add(cbo1)

            AddTableStyleColumn(ts1, "PLP", "PLP")
            AddTableStyleColumn(ts1, "PSRP", "PSRP")
            AddTableStyleColumn(ts1, "PARP", "PARP")

            AddTableStyleColumn(ts1, "HumanTox", "HumanTox")

            AddTableStyleColumn(ts1, "HumanToxType", "HumanToxType")

            AddTableStyleColumn(ts1, "MATC", "MATC")
            AddTableStyleColumn(ts1, "STV", "STV")
            AddTableStyleColumn(ts1, "EATHuman", "EATHuman")
            AddTableStyleColumn(ts1, "EATMATC", "EATMATC")
            AddTableStyleColumn(ts1, "EATSTV", "EATSTV")

            ts1.ForeColor = Color.Navy
            ts1.BackColor = Color.Gainsboro
            ts1.AlternatingBackColor = Color.WhiteSmoke

            ' If the grid already holds a style mapped to AITable, Add throws; the exception is
            ' only logged, and the existing style stays in place.
            mygrid.TableStyles.Add(ts1)
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+AddAITableStyle"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the Soil_ma style. All text columns are read-only except USER_OM and USER_DEPTH,
    ''' which pass False so users can type values. Three yes/no fields are shown as check boxes. The
    ''' colours come from the option properties, so they follow UserOptions.xml rather than fixed
    ''' values.
    ''' </summary>
    Friend Sub AddSoilTableStyle(ByRef mygrid As DataGrid)
        Dim ds1 As DataGridTableStyle
        Dim textcolor As System.Drawing.Color

        Try
            ds1 = New DataGridTableStyle
            ds1.MappingName = "Soil_ma"

            AddTableStyleColumn(ds1, "STATE", "STATE")
            AddTableStyleColumn(ds1, "SSAID", "SSAID")
            AddTableStyleColumn(ds1, "MUSYM", "MUSYM")
            AddTableStyleColumn(ds1, "PCT_COMP", "PCT_COMP")
            AddTableStyleColumn(ds1, "COMP_NAME", "COMP_NAME")
            AddTableStyleColumn(ds1, "TEXTURE", "TEXTURE")
            AddTableStyleColumn(ds1, "HYDRO", "HYDRO")
            AddTableStyleColumn(ds1, "USER_OM", "USER_OM", 70, False)
            AddTableStyleColumn(ds1, "USER_DEPTH", "USER_DEPTH", 70, False)
            AddTableStyleColumn(ds1, "KFACT", "KFACT")
            AddTableStyleCheckBoxColumn(ds1, "SLOPEGR15", "SLOPEGR15")
            AddTableStyleCheckBoxColumn(ds1, "CRACKSGR24", "CRACKSGR24")
            AddTableStyleCheckBoxColumn(ds1, "HWT_LT_24", "HWT_LT_24")
            AddTableStyleColumn(ds1, "SLP", "SLP")
            AddTableStyleColumn(ds1, "SSRP", "SSRP")
            AddTableStyleColumn(ds1, "SARP", "SARP")
            AddTableStyleColumn(ds1, "H1_DEPTH", "H1_DEPTH")
            AddTableStyleColumn(ds1, "OM_H", "OM_H")
            AddTableStyleColumn(ds1, "OM_L", "OM_L")
            AddTableStyleColumn(ds1, "PHH", "PHH")
            AddTableStyleColumn(ds1, "PHL", "PHL")
            AddTableStyleColumn(ds1, "ROCKDEPH", "ROCKDEPH")
            AddTableStyleColumn(ds1, "ROCKDEPL", "ROCKDEPL")
            AddTableStyleColumn(ds1, "SEQNUM", "SEQNUM")
            AddTableStyleColumn(ds1, "SHRINKSW", "SHRINKSW")
            AddTableStyleColumn(ds1, "SLOPE_H", "SLOPE_H")
            AddTableStyleColumn(ds1, "SLOPE_L", "SLOPE_L")
            AddTableStyleColumn(ds1, "SSANAME", "SSANAME")
            AddTableStyleColumn(ds1, "WTBEG", "WTBEG")
            AddTableStyleColumn(ds1, "WTDEPH", "WTDEPH")
            AddTableStyleColumn(ds1, "WTDEPL", "WTDEPL")
            AddTableStyleColumn(ds1, "WTEND", "WTEND")
            AddTableStyleColumn(ds1, "WTKIND", "WTKIND")

            AddTableStyleColumn(ds1, "MUKEY", "MUKEY")

            ' ToKnownColor returns 0 when FromName did not recognise the name; the string is then
            ' converted to an integer for FromArgb. A name such as Navy resolves directly, while
            ' the initial numeric default goes through FromArgb. A string that is neither throws,
            ' and the whole style is then not added to the grid.
            textcolor = System.Drawing.Color.FromName(sSoilsTextColor.ToString)
            If textcolor.ToKnownColor <> 0 Then
                ds1.ForeColor = System.Drawing.Color.FromName(sSoilsTextColor.ToString)
            Else
                ds1.ForeColor = System.Drawing.Color.FromArgb(sSoilsTextColor)
            End If
            textcolor = System.Drawing.Color.FromName(sAltSoilsColor1.ToString)
            If textcolor.ToKnownColor <> 0 Then
                ds1.BackColor = System.Drawing.Color.FromName(sAltSoilsColor1.ToString)
            Else
                ds1.BackColor = System.Drawing.Color.FromArgb(sAltSoilsColor1)
            End If
            textcolor = System.Drawing.Color.FromName(sAltSoilsColor2.ToString)
            If textcolor.ToKnownColor <> 0 Then
                ds1.AlternatingBackColor = System.Drawing.Color.FromName(sAltSoilsColor2.ToString)
            Else
                ds1.AlternatingBackColor = System.Drawing.Color.FromArgb(sAltSoilsColor2)
            End If

            mygrid.TableStyles.Add(ds1)

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+AddSoilTableStyle"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try


    End Sub

    ''' <summary>
    ''' Style for saved pesticide rows. The combo columns of the AI style are plain text here, and
    ''' JobName stays in the style at width 0 so it can still be found by name.
    ''' </summary>
    Public Sub AddSavedChemTableStyle(ByRef mygrid As DataGrid)
        Try
            Dim ts1 As New DataGridTableStyle
            ts1.MappingName = "SavedChem"

            AddTableStyleColumn(ts1, "JobName", "JobName", 0)       'Key value not seen
            AddTableStyleColumn(ts1, "Name", "Name")
            AddTableStyleColumn(ts1, "PCCode", "PCCode")
            AddTableStyleColumn(ts1, "PC_Pct", "PC_Pct")
            AddTableStyleColumn(ts1, "Product", "Product")
            AddTableStyleColumn(ts1, "HL", "HL")
            AddTableStyleColumn(ts1, "KOC", "KOC")
            AddTableStyleColumn(ts1, "SOL", "SOL")
            AddTableStyleColumn(ts1, "HumanTox", "HumanTox")
            AddTableStyleColumn(ts1, "MATC", "MATC")
            AddTableStyleColumn(ts1, "STV", "STV")
            AddTableStyleColumn(ts1, "PH", "PH")
            AddTableStyleColumn(ts1, "APP_AREA", "APP_AREA")
            AddTableStyleColumn(ts1, "APP_METH", "APP_METH")
            AddTableStyleColumn(ts1, "APP_RATE", "APP_RATE")
            AddTableStyleColumn(ts1, "HumanToxType", "HumanToxType")
            AddTableStyleColumn(ts1, "RegNum", "RegNum")

            mygrid.TableStyles.Add(ts1)
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+AddSavedChemTableStyle"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub

    ''' <summary>
    ''' Each column of the dataset's first table becomes a read-only text column of width 70, in the
    ''' table's own order. The style therefore matches whatever columns the saved data holds.
    ''' </summary>
    Public Sub AddSavedSoilsTableStyle(ByRef mygrid As DataGrid, ByVal myDataSet As DataSet)
        Dim ds1 As DataGridTableStyle
        Dim myColumn As DataColumn
        Dim sColName As String
        Try
            ds1 = New DataGridTableStyle
            ds1.MappingName = "SavedSoils"

            'Columns are loaded dynamically so that 3.0 saved scenarios load properly.
            sColName = String.Empty
            For Each myColumn In myDataSet.Tables(0).Columns
                sColName = myColumn.ColumnName.ToString.Trim
                AddTableStyleColumn(ds1, sColName, sColName)
            Next

            mygrid.TableStyles.Add(ds1)

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+AddSavedChemTableStyle"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub

    ''' <summary>
    ''' Column widths are scaled to the grid: 20% for names, 8% for codes and percents, and 10% for
    ''' the registration label. Example: an 800-pixel grid gives wName 160, which is under 200, so
    ''' the fixed widths 200, 75 and default 70 are used. A 1200-pixel grid gives 240, 96 and 120.
    ''' </summary>
    Public Sub AddProductsTableStyle(ByRef mygrid As DataGrid)
        Dim cbo1 As DataGridTextBoxCombo.DataGridComboBoxColumn

        Try
            Dim ts1 As New DataGridTableStyle
            ts1.MappingName = "Table"
            ' Header clicks do not re-sort the products list.
            ts1.AllowSorting() = False

            ' The width products are Double and are rounded into Long, then narrowed to Short when
            ' passed to AddTableStyleColumn.
            Dim wName As Long = mygrid.Width * 0.2
            Dim wCode As Long = mygrid.Width * 0.08
            Dim wRegNo As Long = mygrid.Width * 0.1
            '08/20/2008 Change sizes to screen size dependent.
            If wName < 200 Then
                AddTableStyleColumn(ts1, "Prod_Name", "Name", 200)  '200 = wName(1920/0.2)
                AddTableStyleColumn(ts1, "Reg_No", "Reg_No", 0)     '0 Key value not seen
                AddTableStyleColumn(ts1, "Label", "EPA Reg No", 75) '75 = wRegNo(1920/0.1)
                AddTableStyleColumn(ts1, "PC_Name", "PC_Name", 200)
                AddTableStyleColumn(ts1, "PC_Code", "PC_Code")
                AddTableStyleColumn(ts1, "PC_Pct", "PC_Pct")
            Else
                AddTableStyleColumn(ts1, "Prod_Name", "Name", wName)        '200 = wName(1920/0.1)
                AddTableStyleColumn(ts1, "Reg_No", "Reg_No", 0)             '0 Key value not seen
                AddTableStyleColumn(ts1, "Label", "EPA Reg No", wRegNo)     '75 = wRegNo(1920/0.1)
                AddTableStyleColumn(ts1, "PC_Name", "PC_Name", wName)
                AddTableStyleColumn(ts1, "PC_Code", "PC_Code", wCode)
                AddTableStyleColumn(ts1, "PC_Pct", "PC_Pct", wCode)
            End If

            cbo1 = New DataGridTextBoxCombo.DataGridComboBoxColumn()
            ts1.PreferredRowHeight = cbo1.ColumnComboBox.Height + 3
            Dim appSet As NameValueCollection = configurationAppSettings
            cbo1.MappingName = "App_Area"
            cbo1.HeaderText = "APP_AREA"
            cbo1.Width = 100
            cbo1.ColumnComboBox.DropDownStyle = ComboBoxStyle.DropDownList
            cbo1.ColumnComboBox.Items.Clear()
            cbo1.ColumnComboBox.Items.Add("Broadcast")
            cbo1.ColumnComboBox.Items.Add("Banded")
            cbo1.ColumnComboBox.Items.Add("Spot")
            ts1.GridColumnStyles.Add(cbo1)

            cbo1 = New DataGridTextBoxCombo.DataGridComboBoxColumn()
            cbo1.MappingName = "APP_METH"
            cbo1.HeaderText = "APP_METH"
            cbo1.Width = 100
            cbo1.ColumnComboBox.DropDownStyle = ComboBoxStyle.DropDownList
            cbo1.ColumnComboBox.Items.Clear()
            cbo1.ColumnComboBox.Items.Add("Surface Applied")
            cbo1.ColumnComboBox.Items.Add("Soil Incorporated")
            cbo1.ColumnComboBox.Items.Add("Foliar")
            ts1.GridColumnStyles.Add(cbo1)

            cbo1 = New DataGridTextBoxCombo.DataGridComboBoxColumn()
            cbo1.MappingName = "APP_RATE"
            cbo1.HeaderText = "APP_RATE"
            cbo1.Width = 100
            cbo1.ColumnComboBox.DropDownStyle = ComboBoxStyle.DropDownList
            cbo1.ColumnComboBox.Items.Clear()
            cbo1.ColumnComboBox.Items.Add("Standard")
            cbo1.ColumnComboBox.Items.Add("Low")
            cbo1.ColumnComboBox.Items.Add("Ultra Low")
            ts1.GridColumnStyles.Add(cbo1)

            AddTableStyleColumn(ts1, "Type_Code", "Type_Code")

            ts1.ForeColor = Color.Navy
            ts1.BackColor = Color.Gainsboro
            ts1.AlternatingBackColor = Color.WhiteSmoke

            mygrid.TableStyles.Add(ts1)

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+sProperCase"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try
    End Sub

    ''' <summary>
    ''' Every text column of the styles in this module is added through this method. The defaults
    ''' are 70 pixels and read-only. Width 0 hides a column while keeping it addressable by name for
    ''' the cell readers.
    ''' </summary>
    Public Sub AddTableStyleColumn(ByRef ts1 As DataGridTableStyle, ByVal sMapName As String, ByVal sHeader As String, _
                                   Optional ByVal iWidth As Short = 70, Optional ByVal bReadOnly As Boolean = True)
        'Adds a TextBoxColumn (MappingName = sMapName...) to the table style
        'USE: AddTableStyleColumn(tablestyle, mapname, header, width, readonly)

        Try
            Dim tc1 As New DataGridTextBoxColumn
            tc1.MappingName = sMapName
            tc1.HeaderText = sHeader
            tc1.Width = iWidth
            tc1.ReadOnly = bReadOnly
            ts1.GridColumnStyles.Add(tc1)
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+AddTableStyleColumn"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try


    End Sub

    ''' <summary>
    ''' Same as AddTableStyleColumn but adds a check-box column, used for Boolean fields.
    ''' </summary>
    Public Sub AddTableStyleCheckBoxColumn(ByRef ts1 As DataGridTableStyle, ByVal sMapName As String, ByVal sHeader As String, _
                                   Optional ByVal iWidth As Short = 70, Optional ByVal bReadOnly As Boolean = True)
        'Adds a BoolColumn (MappingName = sMapName...) to the table style
        'USE: AddTableStyleCheckBoxColumn(tablestyle, mapname, header, width, readonly)

        Try
            Dim tc1 As New DataGridBoolColumn
            tc1.MappingName = sMapName
            tc1.HeaderText = sHeader
            tc1.Width = iWidth
            tc1.ReadOnly = bReadOnly
            ts1.GridColumnStyles.Add(tc1)

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+AddTableStyleCheckBoxColumn"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try


    End Sub

    ''' <summary>
    ''' Resolves the three data-management colours the same way as the soils style, name first and
    ''' ARGB number second. It then applies two alternating row back colours through
    ''' ListViewAlternatingBackColor and sets the text colour as ForeColor. If any of the three
    ''' strings fails to convert, none of the colours is applied.
    ''' </summary>
    Public Sub AddDataManagementTableStyle(ByRef mylv As ListView)
        Dim tcolor1 As Color
        Dim tcolor2 As Color
        Dim tcolor3 As Color

        Try
            tcolor1 = System.Drawing.Color.FromName(sAltDMColor1.ToString)
            If tcolor1.ToKnownColor <> 0 Then
            Else                                                'ToKnownColor = 0 when the name is not a known color
                tcolor1 = System.Drawing.Color.FromArgb(sAltDMColor1)
            End If
            tcolor2 = System.Drawing.Color.FromName(sAltDMColor2.ToString)
            If tcolor2.ToKnownColor <> 0 Then
            Else
                tcolor2 = System.Drawing.Color.FromArgb(sAltDMColor2)
            End If
            tcolor3 = System.Drawing.Color.FromName(sDMTextColor.ToString)
            If tcolor3.ToKnownColor <> 0 Then
            Else
                tcolor3 = System.Drawing.Color.FromArgb(sDMTextColor)
            End If

            ListViewAlternatingBackColor(mylv, tcolor1, tcolor2)

            mylv.ForeColor = tcolor3

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+AddDataManagementTableStyle"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub

    ''' <summary>
    ''' Adds one empty style per table of the dataset, mapped by table name. Adding a style whose
    ''' mapping name already exists on the grid throws, and the remaining tables are then skipped.
    ''' </summary>
    Friend Sub AddDataGridTableStyles(ByRef myDataGrid As DataGrid, ByVal myDataSet As DataSet)
        Dim dt As DataTable
        Dim ds1 As DataGridTableStyle

        Try
            For Each dt In myDataSet.Tables
                ds1 = New DataGridTableStyle
                ds1.MappingName = dt.TableName
                myDataGrid.TableStyles.Add(ds1)
            Next
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+AddDataGridTableStyles"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try


    End Sub

    ''' <summary>
    ''' Works only on the grid's first table style. The TableStyles(0) lookup is outside the Try
    ''' block, so a grid with no styles throws to the caller. A column named Name widens to 200
    ''' pixels and any other existing column to 40; names not in the style are ignored.
    ''' </summary>
    Friend Sub ExpandGridCol(ByVal colname As String, ByVal grdDataGrid As DataGrid)
        Dim iColNum As Integer
        Dim ts As DataGridTableStyle
        Dim cs As GridColumnStylesCollection
        Dim col As DataGridColumnStyle

        ts = grdDataGrid.TableStyles(0)
        cs = ts.GridColumnStyles
        Try
            If cs.Contains(colname) Then
                col = cs.Item(colname)
                iColNum = cs.IndexOf(col)

                If colname = "Name" Then
                    cs.Item(iColNum).Width = 200
                Else
                    cs.Item(iColNum).Width = 40
                End If

            End If
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+ExpandGridCol"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the width of an existing column. The first-style rule and the handling of unknown names
    ''' are the same as in ExpandGridCol.
    ''' </summary>
    Friend Sub SetGridColWidth(ByVal colname As String, ByRef grdDataGrid As DataGrid, ByVal iWidth As Short)
        Dim iColNum As Integer
        Dim ts As DataGridTableStyle
        Dim cs As GridColumnStylesCollection
        Dim col As DataGridColumnStyle

        ts = grdDataGrid.TableStyles(0)
        cs = ts.GridColumnStyles

        Try
            If cs.Contains(colname) Then
                col = cs.Item(colname)
                iColNum = cs.IndexOf(col)

                cs.Item(iColNum).Width = iWidth

            End If
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+SetGridColWidth"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub

    ''' <summary>
    ''' Width 0 hides the column but keeps it in the style, so GridColIndex and the cell readers
    ''' still find its index.
    ''' </summary>
    Friend Sub ShrinkGridCol(ByVal colname As String, ByVal grdDataGrid As DataGrid)
        Dim iColNum As Integer
        Dim ts As DataGridTableStyle
        Dim cs As GridColumnStylesCollection
        Dim col As DataGridColumnStyle

        ts = grdDataGrid.TableStyles(0)
        cs = ts.GridColumnStyles

        Try
            If cs.Contains(colname) Then
                col = cs.Item(colname)
                iColNum = cs.IndexOf(col)

                cs.Item(iColNum).Width = 0

            End If
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+ShrinkGridCol"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub

    ''' <summary>
    ''' Finds the column's position in the first table style and reads the same position from drow.
    ''' This relies on the style's column order matching the DataRow's column order. Returns the
    ''' value as a String, or an empty string for a null, a missing column or an error; an error is
    ''' also shown in a message box.
    ''' </summary>
    Friend Function GetROWCellValue(ByVal colname As String, ByRef grdDataGrid As DataGrid,
                                             ByRef drow As DataRow) As String
        Dim iColNum As Short
        Dim ts As DataGridTableStyle
        Dim cs As GridColumnStylesCollection
        Dim col As DataGridColumnStyle
        Dim colstring As String = ""

        Try
            ts = grdDataGrid.TableStyles(0)
            cs = ts.GridColumnStyles
            col = cs.Item(colname)

            If IsNumeric(cs.IndexOf(col)) Then
                iColNum = cs.IndexOf(col)
                ' IndexOf returns -1 when the column is not in the style; the result then stays
                ' empty.
                If iColNum = -1 Then
                Else                                                    'iColNum = 0 can be valid column...
                    If IsDBNull(drow.Item(iColNum)) Then
                    Else
                        ' Implicit VB conversion to String, so numbers and dates come back in
                        ' their default text form.
                        colstring = drow.Item(iColNum)
                    End If
                End If
            Else
            End If

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+GetROWCellValue"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            MsgBox(ex.Message + ex.StackTrace)
            colstring = ""                          'Return empty string when error is caught...
        End Try

        Return colstring

    End Function

    ''' <summary>
    ''' Same lookup as GetROWCellValue, applied to the grid's current row from GetTableCurRow. If
    ''' that row is Nothing, the Item call throws and an empty string is returned.
    ''' </summary>
    Friend Function GetSELECTEDGridRowCellValue(ByVal colname As String, ByVal grdDataGrid As DataGrid) As String
        Dim iColNum As Short
        Dim ts As DataGridTableStyle
        Dim cs As GridColumnStylesCollection
        Dim col As DataGridColumnStyle
        Dim dr1 As DataRow
        Dim colstring As String = ""

        Try
            ts = grdDataGrid.TableStyles(0)
            cs = ts.GridColumnStyles
            col = cs.Item(colname)

            dr1 = GetTableCurRow(grdDataGrid)


            iColNum = cs.IndexOf(col)               'Note: DataGridColumnStyle Objects have no IndexOf method.
            If iColNum = -1 Then

            Else
                If IsDBNull(dr1.Item(iColNum)) Then
                Else
                    colstring = dr1.Item(iColNum)
                End If
            End If

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+GetSELECTEDGridRowCellValue"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            colstring = ""                          'Return empty string when error is caught...
        End Try

        Return colstring

    End Function

    ''' <summary>
    ''' Takes the row at the binding manager's current position. The DirectCast needs the grid to be
    ''' bound to a DataTable or DataView, whose items are DataRowView. Returns Nothing when the
    ''' lookup or the cast fails.
    ''' </summary>
    Friend Function GetTableCurRow(ByVal DataGrid1 As DataGrid) As DataRow
        Dim myBindingManagerBase As BindingManagerBase

        Try
            myBindingManagerBase = DataGrid1.BindingContext(DataGrid1.DataSource, DataGrid1.DataMember)
            GetTableCurRow = DirectCast(myBindingManagerBase.Current, DataRowView).Row

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+GetTableCurRow"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            GetTableCurRow = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Position of the current row in the grid's binding manager. When an exception is logged,
    ''' nothing is assigned, so the function returns 0.
    ''' </summary>
    Friend Function GetTableCurRowIndex(ByVal DataGrid1 As DataGrid) As Long
        Dim myBindingManagerBase As BindingManagerBase

        Try
            myBindingManagerBase = DataGrid1.BindingContext(DataGrid1.DataSource, DataGrid1.DataMember)
            GetTableCurRowIndex = myBindingManagerBase.Position

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+GetTableCurRowIndex"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Function
    Friend Function GridColIndex(ByVal colname As String, ByVal grdDataGrid As DataGrid) As Short
        Dim ts As DataGridTableStyle
        Dim cs As GridColumnStylesCollection
        Dim col As DataGridColumnStyle

        Try
            ts = grdDataGrid.TableStyles(0)
            cs = ts.GridColumnStyles
            ' Set before the lookup so that a column absent from the first style returns -1.
            GridColIndex = -1
            If cs.Contains(colname) Then
                col = cs.Item(colname)
                GridColIndex = cs.IndexOf(col)

            End If
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+GridColIndex"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Function

    Public Function GetSelectedGridRows(ByVal datagrid1 As DataGrid) As ArrayList

        Dim i As Integer
        Dim arr1 As New ArrayList

        Try
            ' The indexes are grid row numbers in ascending order.
            While i < datagrid1.BindingContext(datagrid1.DataSource, datagrid1.DataMember).Count
                ' IsSelected tests the grid row index, so the list holds Integer row numbers and
                ' not DataRows. On an error, whatever was collected so far is returned.
                If datagrid1.IsSelected(i) Then
                    arr1.Add(i)
                End If
                i = i + 1
            End While
            Return arr1
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+GetSelectedGridRows"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return arr1
        End Try

    End Function

    ''' <summary>
    ''' Reads a text file that holds a database path. With chkFilename set, a missing file is
    ''' created holding a default path chosen from the file name: the default main database for
    ''' setmaindbpath.txt, Sample\SSURGO.mdb for setssurgodbpath.txt, or just the startup folder
    ''' otherwise. Returns the file text, "Error: Not found." when the file is missing and
    ''' chkFilename is False, or "Error: Exception." on failure. Callers must test for these
    ''' strings.
    ''' </summary>
    Public Function LoadTextFile(ByVal FilePath As String, Optional ByVal chkFilename As Boolean = True) As String
        Dim oText As StreamReader = Nothing
        Dim sPath As String = Application.StartupPath
        Dim sContents As String
        Dim sw As StreamWriter 'To write the default file, if missing...

        Dim sTemp As String
        Dim sTemp1 As String
        Dim sTemp2 As String
        Dim sTemp3 As String
        Dim bFExists As Boolean
        Dim bDExists As Boolean
        Dim sDMsg As String

        Try

            sDMsg = "D> modScreenFunctions LoadTextFile Filepath: " + FilePath.ToString + " chkFilename: " + chkFilename.ToString
            WriteToLogFile(sDMsg, 2)

            sContents = String.Empty
            If chkFilename Then
                ' FilePath is lowercased and the constants are lowercase, so the name match
                ' ignores case.
                If FilePath.ToLower.EndsWith(MSFMainDBTxtfile) Then
                    sPath = SafeBSlashPathEndString(Application.StartupPath.ToString) + MSFdefaultDBMainName.ToString
                ElseIf FilePath.ToLower.EndsWith(MSFSSURGODBTxtfile) Then
                    sPath = SafeBSlashPathEndString(Application.StartupPath.ToString) + SafeBSlashPathEndString(MSFdefaultSample) + MSFdefaultDBSSURGOName.ToString
                End If
            End If
            sDMsg = "D> modScreenFunctions LoadTextFile sPath: " + sPath.ToString
            WriteToLogFile(sDMsg, 2)

            ' The directory, file-name and extension parts and the existence checks below only
            ' feed level-2 log lines. They do not affect the returned text.
            sTemp = FilePath.ToString.Trim
            sTemp1 = Path.GetDirectoryName(sTemp)
            sTemp2 = Path.GetFileName(sTemp)
            sTemp3 = Path.GetExtension(sTemp)

            sDMsg = "D> modScreenFunctions LoadTextFile sTemp: " + sTemp.ToString
            WriteToLogFile(sDMsg, 2)
            sDMsg = "D> modScreenFunctions LoadTextFile sTemp1: " + sTemp1.ToString
            WriteToLogFile(sDMsg, 2)
            sDMsg = "D> modScreenFunctions LoadTextFile sTemp2: " + sTemp2.ToString
            WriteToLogFile(sDMsg, 2)
            sDMsg = "D> modScreenFunctions LoadTextFile sTemp3: " + sTemp3.ToString
            WriteToLogFile(sDMsg, 2)

            bDExists = Directory.Exists(sTemp1)
            If bDExists Then
                sDMsg = "D> modScreenFunctions LoadTextFile Directory OK"
                WriteToLogFile(sDMsg, 2)
            End If

            bFExists = File.Exists(sTemp)
            If bFExists Then
                sDMsg = "D> modScreenFunctions LoadTextFile File OK"
                WriteToLogFile(sDMsg, 2)
            End If

            If File.Exists(FilePath) Then
                sDMsg = "D> modScreenFunctions FileExists OK"
                WriteToLogFile(sDMsg, 2)
                oText = New StreamReader(FilePath)
                sDMsg = "D> modScreenFunctions StreamReader OK"
                WriteToLogFile(sDMsg, 2)
                sContents = oText.ReadToEnd()
                sDMsg = "D> modScreenFunctions ReadToEnd OK"
                WriteToLogFile(sDMsg, 2)
            Else                'No file so create a new one...
                sDMsg = "D> modScreenFunctions FileExists NO"
                WriteToLogFile(sDMsg, 2)
                If chkFilename Then
                    'Write a default record to the data file and read it back in...
                    sw = New StreamWriter(FilePath)
                    sw.Write(sPath)
                    sw.Close()
                    If File.Exists(FilePath) Then
                        oText = New StreamReader(FilePath)
                        sContents = oText.ReadToEnd()
                        If FilePath.ToLower.EndsWith(MSFSSURGODBTxtfile) Then                       'Set cached SSURGO path in WinPst31.mdb
                            ' Runs only when the SSURGO path file is newly created. UpdCachedPath
                            ' then points the cached SoilLoadedDB rows of the default main
                            ' database at the default SSURGO folder.
                            UpdCachedPath(SafeBSlashPathEndString(Application.StartupPath.ToString) + MSFdefaultDBMainName.ToString, sPath)  'Update cache records with new data
                        End If

                    End If
                Else
                    sContents = "Error: Not found."
                End If
            End If
            sDMsg = "D> modScreenFunctions BeforeReturn OK"
            WriteToLogFile(sDMsg, 2)
            Return sContents
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+LoadTextFile"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return "Error: Exception."
        Finally
            sDMsg = "D> modScreenFunctions BeforeClose OK"
            WriteToLogFile(sDMsg, 2)
            ' The reader is closed on every path, including the returns inside Try and Catch. The
            ' StreamWriter has already been closed before the file is read back.
            If Not oText Is Nothing Then oText.Close()
            sDMsg = "D> modScreenFunctions AfterClose OK"
            WriteToLogFile(sDMsg, 2)
        End Try

    End Function

    ''' <summary>
    ''' Writes, or appends when Append is True, and returns True. The writer is closed in Finally
    ''' even after a failure, and any error is logged and returns False.
    ''' </summary>
    Public Function SaveTextFile(ByVal FilePath As String, ByVal FileContent As String, Optional ByVal Append As Boolean = False) As Boolean
        Dim myFile As StreamWriter = Nothing

        Try
            myFile = New StreamWriter(FilePath, Append)
            myFile.Write(FileContent)
            Return True
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+SaveTextFile"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return False
        Finally
            If Not myFile Is Nothing Then myFile.Close()
        End Try

    End Function

    'The following Find functions follow the pattern of using recursive calls
    'to search the entire initial treeview through all of the children...
    Public Function FindNode(ByVal Treeview As TreeView, ByVal strTag As String) As TreeNode
        ' Searches each root node in turn with FindRecursive and stops at the first hit. Despite
        ' the parameter name, matching uses node Text, compared as a whole string. Returns Nothing
        ' when no node matches or when an error occurs.
        Dim cNode As TreeNode
        Dim fNode As TreeNode

        Try
            fNode = Nothing
            For Each cNode In Treeview.Nodes
                fNode = FindRecursive(cNode, strTag)
                If fNode IsNot Nothing Then Exit For
            Next
            FindNode = fNode
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+FindNode"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            FindNode = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Depth-first, checking a parent before its children, so the first match on the leftmost path
    ''' wins. Example: with root A holding B, which has child X, and C, which also has child X, the
    ''' X under B is returned.
    ''' </summary>
    Public Function FindRecursive(ByVal nod As TreeNode, ByVal strTag As String) As TreeNode
        Dim cNode As TreeNode
        Dim fNode As TreeNode

        Try
            fNode = Nothing

            If nod.Text = strTag Then               'Is nod what we are looking for?
                FindRecursive = nod
                Exit Function
            End If

            For Each cNode In nod.Nodes             'Look at each child node and search for more children
                fNode = FindRecursive(cNode, strTag)
                If fNode Is Nothing Then
                Else                                'Found a node (fNode) so get out.
                    FindRecursive = fNode
                    Exit Function
                End If
            Next
            FindRecursive = fNode
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+FindRecursive"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            FindRecursive = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Loads UserOptions.xml from the startup folder, first creating it with default values when it
    ''' is missing. setOptionSettings then copies the first row into the private option fields. Call
    ''' this before the colour, tooltip or location properties are used, and before
    ''' SaveDBMainOptionSettings.
    ''' </summary>
    Friend Sub LoadOptionSettings()
        Dim bExists As Boolean

        Try
            Dim sPath As String = SafeBSlashPathEndString(Application.StartupPath.ToString) + MSFUOFileName.Trim.ToString

            If File.Exists(sPath) Then
                dsOptionSettings = GetXMLData(Application.StartupPath.ToString, MSFUOFileName)
                setOptionSettings()
            Else
                bExists = createOptionSettings(sPath)
                dsOptionSettings = GetXMLData(Application.StartupPath.ToString, MSFUOFileName)
                setOptionSettings()
            End If


        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+LoadOptionSettings"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub
    ''' <summary>
    ''' Loads the pesticide update tables only when their file exists. Otherwise dsPstUpdTables
    ''' keeps its previous value, which is Nothing at start.
    ''' </summary>
    Friend Sub LoadPstUpdTables()

        Try
            Dim sPath As String = SafeBSlashPathEndString(Application.StartupPath.ToString) + MSFPUFileName.Trim.ToString

            If File.Exists(sPath) Then
                dsPstUpdTables = GetXMLData(Application.StartupPath.ToString, MSFPUFileName)
            End If

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+LoadPstUpdTables"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub

    ''' <summary>
    ''' Loads bee toxicity data only when the file exists. Otherwise dsBeeToxData keeps its previous
    ''' value, which is Nothing at start.
    ''' </summary>
    Friend Sub LoadBeeToxTable()

        Try
            Dim sPath As String = SafeBSlashPathEndString(Application.StartupPath.ToString) + MSFBTFileName.Trim.ToString

            If File.Exists(sPath) Then
                dsBeeToxData = GetXMLData(Application.StartupPath.ToString, MSFBTFileName)
            End If

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+LoadBeeToxTable"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the in-memory sMainDBLocations into the first options row and rewrites
    ''' UserOptions.xml. It needs dsOptionSettings loaded by LoadOptionSettings; otherwise the row
    ''' access throws and the error is only logged.
    ''' </summary>
    Friend Sub SaveDBMainOptionSettings()

        Try
            dsOptionSettings.Tables(0).Rows(0).Item("MainDBLocations") = sMainDBLocations.Trim.ToString
            Dim sPath As String = SafeBSlashPathEndString(Application.StartupPath.ToString) + MSFUOFileName.Trim.ToString
            Dim blnReturn As String = PutXMLData(sPath, dsOptionSettings, "")

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+SaveDBMainOptionSettings"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub

    ''' <summary>
    ''' Adds filename~directory for the given path to the in-memory list unless that exact entry
    ''' already exists. It then drops the cached table reference so the next read of
    ''' dtMainDBLocations reflects the list.
    ''' </summary>
    Friend Sub SaveDBMainNewLocation(ByVal sDBLocation As String)
        Dim sNewDBLocation As String = String.Empty
        Dim iPos As Integer = 0

        Try
            sNewDBLocation = Path.GetFileName(sDBLocation) + "~" + Path.GetDirectoryName(sDBLocation)
            If sMainDBLocations.Length = 0 Then
                sMainDBLocations = sNewDBLocation.ToString
                dtMDBLocations = Nothing
            Else
                ' The new entry is added only when it is not already a whole entry of the
                ' list. This changes the list in memory only; SaveDBMainOptionSettings writes it
                ' to UserOptions.xml.
                iPos = ("," + sMainDBLocations.ToString + ",").LastIndexOf("," + sNewDBLocation + ",")
                ' Example of the comma wrapping: for the list a.mdb~C:\X,b.mdb~C:\Y, the search
                ' text ,a.mdb~C:\X, is found, so nothing is added. A new entry such as a.mdb~C:\Z
                ' is not found and gets appended with a comma.
                If iPos < 0 Then
                    sMainDBLocations += "," + sNewDBLocation
                    dtMDBLocations = Nothing
                End If
            End If

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+SaveDBMainNewLocation"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub

    ''' <summary>
    ''' Writes a new options file with one OptionSetting row of defaults and returns True, or False
    ''' after logging a failure. The column names must match those read by setOptionSettings and
    ''' written by SaveDBMainOptionSettings. Colours are stored as names here, while the private
    ''' field defaults are ARGB integer strings; the colour lookups accept both forms.
    ''' </summary>
    Private Function createOptionSettings(ByVal sFile As String) As Boolean
        Dim bOK As Boolean = False
        Dim dt As DataTable
        Dim dcID As DataColumn
        Dim ds As DataSet
        Dim dcDMColor1 As DataColumn
        Dim dcDMColor2 As DataColumn
        Dim dcDMColorText As DataColumn
        Dim dcSoilsColor1 As DataColumn
        Dim dcSoilsColor2 As DataColumn
        Dim dcSoilsColorText As DataColumn
        Dim dcDBUseMainDef As DataColumn
        Dim dcDBUseSSURGODef As DataColumn
        Dim dcExcludePCTComp As DataColumn
        Dim dcLocDefExportsPath As DataColumn
        Dim dcLocDefReportsPath As DataColumn
        Dim dcLocUseDefExports As DataColumn
        Dim dcLocUseDefReports As DataColumn
        Dim dcMainDBLocations As DataColumn
        Dim dcGridHeadersPopup As DataColumn
        Dim dcGridHeadersRVisible As DataColumn
        Dim dcGridHeadersShow As DataColumn
        Dim dcOtherControlsPopup As DataColumn
        Dim dcOtherControlsRVisible As DataColumn
        Dim dcOtherControlsShow As DataColumn
        Dim dcKeys() As DataColumn
        Dim dr As DataRow

        Try
            ds = New DataSet
            ds.DataSetName = "OptionSettings"
            dt = New DataTable("OptionSetting")

            dcDBUseMainDef = New DataColumn("DBUseMainDef", GetType(String))
            dcDBUseSSURGODef = New DataColumn("DBUseSSURGODef", GetType(String))
            dcLocUseDefReports = New DataColumn("LocUseDefReports", GetType(String))
            dcLocDefReportsPath = New DataColumn("LocDefReportsPath", GetType(String))
            dcLocUseDefExports = New DataColumn("LocUseDefExports", GetType(String))
            dcLocDefExportsPath = New DataColumn("LocDefExportsPath", GetType(String))
            dcGridHeadersShow = New DataColumn("TTGridColumnHeadersShow", GetType(String))
            dcGridHeadersPopup = New DataColumn("TTGridColumnHeadersPopup", GetType(Integer))
            dcGridHeadersRVisible = New DataColumn("TTGridColumnHeadersRVisible", GetType(Integer))
            dcOtherControlsShow = New DataColumn("TTOtherControlsShow", GetType(String))
            dcOtherControlsPopup = New DataColumn("TTOtherControlsPopup", GetType(Integer))
            dcOtherControlsRVisible = New DataColumn("TTOtherControlsRVisible", GetType(Integer))
            dcSoilsColor1 = New DataColumn("ColorsSoilsColor1", GetType(String))
            dcSoilsColor2 = New DataColumn("ColorsSoilsColor2", GetType(String))
            dcSoilsColorText = New DataColumn("ColorsSoilsColorText", GetType(String))
            dcDMColor1 = New DataColumn("ColorsDMColor1", GetType(String))
            dcDMColor2 = New DataColumn("ColorsDMColor2", GetType(String))
            dcDMColorText = New DataColumn("ColorsDMColorText", GetType(String))
            dcExcludePCTComp = New DataColumn("ExcludePCTComp", GetType(String))
            dcMainDBLocations = New DataColumn("MainDBLocations", GetType(String))

            dcID = dt.Columns.Add("ID", GetType(Integer))
            ' ID is an auto-increment primary key, so the single default row receives the first
            ' generated value.
            dcID.AutoIncrement = True
            dcKeys = New DataColumn() {dcID}
            dt.PrimaryKey = dcKeys

            dt.Columns.Add(dcDBUseMainDef)
            dt.Columns.Add(dcDBUseSSURGODef)
            dt.Columns.Add(dcLocUseDefReports)
            dt.Columns.Add(dcLocDefReportsPath)
            dt.Columns.Add(dcLocUseDefExports)
            dt.Columns.Add(dcLocDefExportsPath)
            dt.Columns.Add(dcGridHeadersShow)
            dt.Columns.Add(dcGridHeadersPopup)
            dt.Columns.Add(dcGridHeadersRVisible)
            dt.Columns.Add(dcOtherControlsShow)
            dt.Columns.Add(dcOtherControlsPopup)
            dt.Columns.Add(dcOtherControlsRVisible)
            dt.Columns.Add(dcSoilsColor1)
            dt.Columns.Add(dcSoilsColor2)
            dt.Columns.Add(dcSoilsColorText)
            dt.Columns.Add(dcDMColor1)
            dt.Columns.Add(dcDMColor2)
            dt.Columns.Add(dcDMColorText)
            dt.Columns.Add(dcExcludePCTComp)
            dt.Columns.Add(dcMainDBLocations)
            ds.Tables.Add(dt)

            'Default settings record
            dr = dt.NewRow
            dr(dcDBUseMainDef) = "Y"
            dr(dcDBUseSSURGODef) = "Y"
            dr(dcLocUseDefReports) = "Y"
            dr(dcLocDefReportsPath) = MSFdefaultReports.ToString
            dr(dcLocUseDefExports) = "Y"
            dr(dcLocDefExportsPath) = MSFdefaultExports.ToString
            dr(dcGridHeadersShow) = "Y"
            dr(dcGridHeadersPopup) = 1
            dr(dcGridHeadersRVisible) = 5
            dr(dcOtherControlsShow) = "Y"
            dr(dcOtherControlsPopup) = 1
            dr(dcOtherControlsRVisible) = 5
            dr(dcSoilsColor1) = "Gainsboro"
            dr(dcSoilsColor2) = "WhiteSmoke"
            dr(dcSoilsColorText) = "Navy"
            dr(dcDMColor1) = "AliceBlue"
            dr(dcDMColor2) = "White"
            dr(dcDMColorText) = "Black"
            dr(dcExcludePCTComp) = ""
            dr(dcMainDBLocations) = ""
            dt.Rows.Add(dr)

            ds.AcceptChanges()
            ' IgnoreSchema writes only the data, so the column types are not kept in the file.
            ' setOptionSettings therefore converts the delay values with CInt when reading.
            ds.WriteXml(sFile, XmlWriteMode.IgnoreSchema)
            ds.Dispose()
            ds = Nothing
            bOK = True
            Return bOK

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+createOptionSettings"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

        Return bOK

    End Function

    ''' <summary>
    ''' Copies the first row of dsOptionSettings into the private fields. It does nothing when the
    ''' dataset is Nothing or has no table or no row. Yes/no columns are compared to y without
    ''' regard to case, and any other text counts as no. A missing column or a non-numeric delay
    ''' throws and is logged, leaving the fields set before that point unchanged.
    ''' </summary>
    Public Sub setOptionSettings()
        Dim clr As Color = Color.FromArgb(0)
        Dim iPct As Integer

        Try
            If Not dsOptionSettings Is Nothing AndAlso dsOptionSettings.Tables.Count > 0 Then
                If dsOptionSettings.Tables(0).Rows.Count > 0 Then
                    If dsOptionSettings.Tables(0).Rows(0).Item("DBUseMainDef").ToString.ToLower = "y" Then
                        bDBUseMainDefault = True
                    Else
                        bDBUseMainDefault = False
                    End If
                    If dsOptionSettings.Tables(0).Rows(0).Item("DBUseSSURGODef").ToString.ToLower = "y" Then
                        bDBUseSSURGODefault = True
                    Else
                        bDBUseSSURGODefault = False
                    End If
                    If dsOptionSettings.Tables(0).Rows(0).Item("LocUseDefReports").ToString.ToLower = "y" Then
                        bLocUseDefaultReports = True
                    Else
                        bLocUseDefaultReports = False
                    End If
                    sLocReportsPath = dsOptionSettings.Tables(0).Rows(0).Item("LocDefReportsPath").ToString
                    If dsOptionSettings.Tables(0).Rows(0).Item("LocUseDefExports").ToString.ToLower = "y" Then
                        bLocUseDefaultExports = True
                    Else
                        bLocUseDefaultExports = False
                    End If
                    sLocExportsPath = dsOptionSettings.Tables(0).Rows(0).Item("LocDefExportsPath").ToString
                    If dsOptionSettings.Tables(0).Rows(0).Item("TTGridColumnHeadersShow").ToString.ToLower = "y" Then
                        bShowTTOnGridHeaders = True
                    Else
                        bShowTTOnGridHeaders = False
                    End If
                    nGridColHeadersPopup = CInt(dsOptionSettings.Tables(0).Rows(0).Item("TTGridColumnHeadersPopup"))
                    nGridColHeadersRVisible = CInt(dsOptionSettings.Tables(0).Rows(0).Item("TTGridColumnHeadersRVisible"))
                    If dsOptionSettings.Tables(0).Rows(0).Item("TTOtherControlsShow").ToString.ToLower = "y" Then
                        bShowTTOnOtherControls = True
                    Else
                        bShowTTOnOtherControls = False
                    End If
                    nOthControlsPopup = CInt(dsOptionSettings.Tables(0).Rows(0).Item("TTOtherControlsPopup"))
                    nOthControlsRVisible = CInt(dsOptionSettings.Tables(0).Rows(0).Item("TTOtherControlsRVisible"))
                    sSoilsColor1 = dsOptionSettings.Tables(0).Rows(0).Item("ColorsSoilsColor1").ToString
                    sSoilsColor2 = dsOptionSettings.Tables(0).Rows(0).Item("ColorsSoilsColor2").ToString
                    sSoilsTxtColor = dsOptionSettings.Tables(0).Rows(0).Item("ColorsSoilsColorText").ToString
                    sDMColor1 = dsOptionSettings.Tables(0).Rows(0).Item("ColorsDMColor1").ToString
                    sDMColor2 = dsOptionSettings.Tables(0).Rows(0).Item("ColorsDMColor2").ToString
                    sDMTxtColor = dsOptionSettings.Tables(0).Rows(0).Item("ColorsDMColorText").ToString
                    sExclPCTComp = dsOptionSettings.Tables(0).Rows(0).Item("ExcludePCTComp").ToString
                    'Only a percentage between 1 and 99 is kept
                    If sExclPCTComp.Length > 0 Then
                        ' The original text is kept, not the converted number. Example: 15 stays
                        ' 15, while 0, 100 or abc becomes an empty string.
                        If IsNumeric(sExclPCTComp) Then
                            iPct = CInt(sExclPCTComp)
                            If iPct > 0 And iPct < 100 Then
                            Else
                                sExclPCTComp = ""
                            End If
                        Else
                            sExclPCTComp = ""
                        End If
                    End If
                    sMainDBLocations = dsOptionSettings.Tables(0).Rows(0).Item("MainDBLocations").ToString
                End If
            End If

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+setOptionSettings"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub

    ''' <summary>
    ''' Opens a connection, runs the query and advances to the first row before returning the
    ''' reader, so callers read values directly without calling Read.
    ''' CommandBehavior.CloseConnection ties the connection to the reader, so closing the reader
    ''' closes the connection. Only OleDbException is caught: it is logged and shown, and the result
    ''' may be Nothing.
    ''' </summary>
    Public Function GetDataReaderRow(ByVal strSQL As String, ByVal SQLConnect As String) As OleDbDataReader
        Dim cmd As OleDbCommand
        Dim conn As OleDbConnection
        Dim dr As OleDbDataReader = Nothing

        conn = New OleDbConnection(SQLConnect)
        cmd = New OleDbCommand(strSQL, conn)
        Try
            If cmd.Connection.State = ConnectionState.Closed Then cmd.Connection.Open()
            ' Check HasRows on the returned reader to know whether the row read here exists.
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            dr.Read()
        Catch ex As OleDbException
            Dim sMsg As String = ex.Message
            Dim ex3 As OleDbException = ex
            Dim sSource As String = "modScreenFunctions+GetDataReaderRow"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            If conn.State = ConnectionState.Open Then conn.Close()
            MsgBox(ex.Message + ex.StackTrace)
        End Try

        Return dr

    End Function

    ''' <summary>
    ''' Validates a main database and returns OK or a message. Both modes require the file and a
    ''' jobsafe table, whose row count sets the scenario flags. Normal mode also rejects read-only
    ''' files and requires SiteOptions, SoilLoadedDB and a PesticideDataVersion row, whose values
    ''' fill the MSFPDV fields. just30DB mode instead reads SiteUseSSURGODB. It repoints
    ''' MSFDatabaseSourceName at DBName.
    ''' </summary>
    Public Function TestDBMain4Valid(ByVal DBName As String, Optional ByVal just30DB As Boolean = False) As String
        Dim bFound As Boolean
        Dim cmd As OleDbCommand
        Dim conn As OleDbConnection
        Dim iCount As Integer
        Dim sReturn As String = "OK"
        cmd = New OleDbCommand
        conn = New OleDbConnection
        iCount = 0
        bFound = False
        Dim fAttr As FileAttributes
        Dim drOptions As OleDbDataReader
        Dim drVersion As OleDbDataReader

        Try
            If Not File.Exists(DBName) Then
                Return "File not found."
            End If
            If Not just30DB Then
                fAttr = File.GetAttributes(DBName)
                If (fAttr And FileAttributes.ReadOnly) <> 0 Then
                    Return "File is set to 'ReadOnly'."
                End If
            End If

            Try
                MSFDatabaseSourceName = DBName
                conn.ConnectionString = MSFMainDBConnectstring
                If conn.State = ConnectionState.Closed Then conn.Open()
                cmd.Connection = conn
                If just30DB Then
                    cmd.CommandText = "SELECT SiteUseSSURGODB from SiteOptions"
                    drOptions = cmd.ExecuteReader
                    While drOptions.Read
                        MSFSSURGOUsedin30 = drOptions.GetBoolean(0)
                    End While
                    If Not drOptions Is Nothing Then drOptions.Close()
                Else
                    ' The count only probes for the table: a missing SiteOptions throws, and the
                    ' inner handler reports a file that is not a main database.
                    cmd.CommandText = "SELECT count(*) from SiteOptions"
                    iCount = SafeIntegerValue(cmd.ExecuteScalar)
                End If
                ' Runs in both modes. iCount is reused, so the SiteOptions count above is replaced
                ' by the jobsafe count.
                cmd.CommandText = "SELECT count(*) from jobsafe"
                iCount = SafeIntegerValue(cmd.ExecuteScalar)
                If iCount > 0 Then
                    MSFFoundScenariosAfter30 = True
                    MSFCntScenariosAfter30 = iCount
                Else
                    MSFFoundScenariosAfter30 = False
                    MSFCntScenariosAfter30 = 0
                End If
            Catch ex As Exception
                ' Any failure in this block, including a missing table, is reported as not a main
                ' database. The SQL text is added to the logged message.
                Dim sMsg As String = "SQL: " + cmd.CommandText.ToString + vbCrLf + ex.Message
                Dim ex3 As Exception = ex
                Dim sSource As String = "modScreenFunctions+testDBMain4Valid"
                WriteToErrorLogFile(sMsg, ex3, sSource)
                Return "This is not a WIN-PST Main database."
            End Try

            If Not just30DB Then
                Try
                    ' Existence probe for SoilLoadedDB; if the table is absent, the file is
                    ' reported as not a 3.1 main database.
                    cmd.CommandText = "SELECT count(*) from SoilLoadedDB"
                    iCount = SafeIntegerValue(cmd.ExecuteScalar)
                Catch ex As Exception
                    Dim sMsg As String = "SQL: " + cmd.CommandText.ToString + vbCrLf + ex.Message
                    Dim ex3 As Exception = ex
                    Dim sSource As String = "modScreenFunctions+testDBMain4Valid"
                    WriteToErrorLogFile(sMsg, ex3, sSource)
                    Return "Not a WIN-PST 3.1 Main database."
                End Try
            End If

            If Not just30DB Then
                Try
                    cmd.CommandText = "SELECT PDVersionDataVersion, PDVersionPestPropDate, PDVersionHumanToxDate, PDVersionFishToxDate, PDVersionEPARegDate from PesticideDataVersion"
                    drVersion = cmd.ExecuteReader
                    ' With several rows, the last row's values remain. A null column makes
                    ' GetString or GetDateTime throw, which the handler turns into the same
                    ' not-3.1 message.
                    While drVersion.Read
                        MSFPDVDataVersion = drVersion.GetString(0)
                        MSFPDVPestPropDate = drVersion.GetDateTime(1)
                        MSFPDVHumanToxDate = drVersion.GetDateTime(2)
                        MSFPDVFishToxDate = drVersion.GetDateTime(3)
                        MSFPDVEPARegDate = drVersion.GetDateTime(4)
                        bFound = True
                    End While
                    If Not drVersion Is Nothing Then drVersion.Close()
                    ' No row means no version data, and the file is rejected as not a 3.1 main
                    ' database.
                    If Not just30DB Then
                        If Not bFound Then
                            Return "Not a WIN-PST 3.1 Main database."
                        End If
                    End If
                Catch ex As Exception
                    Dim sMsg As String = "SQL: " + cmd.CommandText.ToString + vbCrLf + ex.Message
                    Dim ex3 As Exception = ex
                    Dim sSource As String = "modScreenFunctions+testDBMain4Valid"
                    WriteToErrorLogFile(sMsg, ex3, sSource)
                    Return "Not a WIN-PST 3.1 Main database."
                End Try
            End If

            ' Sets column PC_PCT of the Formula table to Text(13) on each successful validation,
            ' in both modes. A failure here goes to the outer handler, which returns the exception
            ' text instead of OK.
            If sReturn = "OK" Then
                cmd.CommandText = "ALTER TABLE Formula ALTER COLUMN PC_PCT Text(13)"
                iCount = SafeIntegerValue(cmd.ExecuteNonQuery)
            End If

            Return sReturn

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+testDBMain4Valid"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return ex.ToString
        Finally
            ' The connection is closed on every return path, including the early returns inside
            ' the nested handlers.
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Validates a SSURGO database opened read-only. It returns "File not found." first if the file
    ''' is missing, OK when legend has rows, an empty-template message when legend has none, and
    ''' "Not a SSURGO database." when the query fails. It also repoints MSFDatabaseSourceName.
    ''' </summary>
    Public Function TestDBSSURGO4Valid(ByVal DBName As String) As String
        Dim cmd As OleDbCommand
        Dim conn As OleDbConnection
        Dim iCount As Integer
        Dim sReturn As String = "OK"
        cmd = New OleDbCommand
        conn = New OleDbConnection
        iCount = 0

        Try
            If Not File.Exists(DBName) Then
                Return "File not found."
            End If

            Try
                MSFDatabaseSourceName = DBName
                conn.ConnectionString = MSFSSRUGODBConnectstring
                If conn.State = ConnectionState.Closed Then conn.Open()
                cmd.Connection = conn
                cmd.CommandText = "SELECT count(*) from legend"
                iCount = SafeIntegerValue(cmd.ExecuteScalar)
                If iCount > 0 Then
                    Return sReturn
                End If
                Return "The Template SSURGO database is empty."
            Catch ex As Exception
                Dim sMsg As String = ex.Message
                Dim ex3 As Exception = ex
                Dim sSource As String = "modScreenFunctions+testDBSSURGO4Valid"
                WriteToErrorLogFile(sMsg, ex3, sSource)
                Return "Not a SSURGO database."
            End Try

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+testDBSSURGO4Valid"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return ex.ToString
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Loads SiteOptions into the global site settings, then deletes JobSafe rows that repeat a job
    ''' name. Returns OK or the exception text. Columns are read by ordinal, so SiteOptions must
    ''' keep the site name at 0, the interactions flag at 3, rainfall at 4 and the SSA ID at 11.
    ''' </summary>
    Public Function SetGlobalUserOptions(ByVal DBName As String) As String
        Dim cmd As OleDbCommand
        Dim conn As OleDbConnection
        Dim sReturn As String = "OK"
        cmd = New OleDbCommand
        conn = New OleDbConnection
        Dim de As DictionaryEntry
        Dim drSite As OleDbDataReader
        Dim drJobs As OleDbDataReader
        Dim iCnt As Integer
        Dim iJobID As Integer
        Dim sbSQL As StringBuilder
        Dim sdJobs As StringDictionary
        Dim sIDs As String
        Dim sJobName As String
        Dim sIDList() As String

        Try
            MSFDatabaseSourceName = DBName
            conn.ConnectionString = MSFMainDBConnectstring
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.Connection = conn

            cmd.CommandText = "SELECT * from SiteOptions"
            drSite = cmd.ExecuteReader
            While drSite.Read
                ' With several SiteOptions rows, the last row read sets the globals.
                sgblSiteName = SafeNullString(drSite.GetString(0))
                bgblShowInteractions = drSite.GetBoolean(3)
                sgblRain = SafeNullString(drSite.GetString(4))
                If Not IsDBNull(drSite(11)) Then
                    sgblstssaid = CStr(drSite.GetValue(11))
                Else
                    sgblstssaid = ""
                End If
            End While
            bgblUseSSURGODB = True
            If Not drSite Is Nothing Then drSite.Close()

            'Collect the IDs of each saved job name
            cmd.CommandText = "SELECT * from JobSafe"
            drJobs = cmd.ExecuteReader
            sJobName = String.Empty
            iJobID = 0
            iCnt = 0
            sIDs = String.Empty
            sdJobs = New StringDictionary
            sbSQL = New StringBuilder
            ' Builds a map from job name to a comma-separated list of IDs, in read order.
            ' StringDictionary stores keys in lower case, so job names that differ only in case
            ' are grouped together.
            While drJobs.Read
                iJobID = drJobs.GetInt32(0)
                sJobName = SafeNullString(drJobs.GetString(1))
                If sdJobs.Count > 0 Then
                    If sdJobs.ContainsKey(sJobName) Then
                        sIDs = sdJobs(sJobName)
                        sdJobs.Remove(sJobName)
                        sdJobs.Add(sJobName.ToString.Trim, sIDs + "," + iJobID.ToString)
                    Else
                        sdJobs.Add(sJobName.ToString.Trim, iJobID.ToString)
                    End If
                Else
                    sdJobs.Add(sJobName.ToString.Trim, iJobID.ToString)
                End If
            End While
            If Not drJobs Is Nothing Then drJobs.Close()

            'Delete the duplicates, keeping the first ID of each job name
            If sdJobs.Count > 0 Then
                For Each de In sdJobs
                    sIDs = CStr(de.Value)
                    sJobName = CStr(de.Key)
                    If InStr(sIDs, ",") > 0 Then
                        sbSQL.Remove(0, sbSQL.Length)
                        sbSQL.Append("DELETE FROM JobSafe WHERE ID IN(")
                        sIDList = sIDs.Split(","c)
                        ' Index 0, the first ID read, is kept. Example: IDs 3,7,9 for one name
                        ' produce DELETE FROM JobSafe WHERE ID IN(7,9). Names with a single ID
                        ' contain no comma and are skipped.
                        For iCnt = 1 To UBound(sIDList)
                            sbSQL.Append(sIDList(iCnt).ToString + ",")
                        Next
                        cmd.CommandText = sbSQL.ToString.TrimEnd(","c) + ")"
                        cmd.ExecuteNonQuery()
                    End If
                Next
            End If

            Return sReturn

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+SetGlobalUserOptions"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return ex.ToString
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Sets bDBUseMainDefault by plain string comparison with the default main path. A differently
    ''' written path to the same file therefore counts as not default.
    ''' </summary>
    Public Sub SetDBUseMain(ByVal sMainDBPath As String)
        Dim sDefPath As String = String.Empty

        Try
            sDefPath = SafeBSlashPathEndString(Application.StartupPath.ToString) + MSFdefaultDBMainName
            If sDefPath = sMainDBPath Then
                bDBUseMainDefault = True
            Else
                bDBUseMainDefault = False
            End If
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+SetDBUseMain"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub

    ''' <summary>
    ''' Same comparison as SetDBUseMain, against the default Sample\SSURGO.mdb path.
    ''' </summary>
    Public Sub SetDBUseSSURGO(ByVal sSSURGODBPath As String)
        Dim sDefPath As String = String.Empty

        Try
            sDefPath = SafeBSlashPathEndString(Application.StartupPath.ToString) + SafeBSlashPathEndString(MSFdefaultSample) + MSFdefaultDBSSURGOName
            If sDefPath = sSSURGODBPath Then
                bDBUseSSURGODefault = True
            Else
                bDBUseSSURGODefault = False
            End If
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+SetDBUseSSURGO"
            WriteToErrorLogFile(sMsg, ex3, sSource)
        End Try

    End Sub

    ''' <summary>
    ''' Returns a DBContent table with one row per distinct SourceName and SourcePath pair in
    ''' SoilLoadedDB. Because the query orders by path, name and date, equal pairs are adjacent and
    ''' only the first row of each run is kept. Example: a.mdb / C:\S on two dates plus b.mdb / C:\S
    ''' give two rows, with a.mdb carrying its first date. On error, the rows added so far are
    ''' returned.
    ''' </summary>
    Public Function GetCachedSSURGODBs(ByVal DBName As String) As DataSet
        Dim dt As DataTable
        Dim cmd As New OleDbCommand
        Dim conn As New OleDbConnection
        Dim ds As DataSet
        Dim iCnt As Integer
        Dim sDate As String
        Dim sLastName As String = String.Empty
        Dim sLastPath As String = String.Empty
        Dim sSName As String = String.Empty
        Dim sSPath As String = String.Empty
        sDate = String.Empty
        iCnt = 0
        ds = New DataSet
        dt = New DataTable("DBContent")
        Dim dcDate As DataColumn
        Dim dcFile As DataColumn
        Dim dcPath As DataColumn
        Dim dr As OleDbDataReader
        Dim drow As DataRow
        Dim sDMsg As String

        Try
            dcFile = New DataColumn("File", GetType(String))
            dcPath = New DataColumn("Path", GetType(String))
            dcDate = New DataColumn("Date", GetType(String))
            dt.Columns.Add(dcFile)
            dt.Columns.Add(dcPath)
            dt.Columns.Add(dcDate)
            ds.Tables.Add(dt)

            MSFDatabaseSourceName = DBName
            conn.ConnectionString = MSFMainDBConnectstring
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.Connection = conn
            cmd.CommandText = "SELECT A.SourceName, A.SourcePath, A.AddDate from SoilLoadedDB as A order by A.SourcePath, A.SourceName, A.AddDate"
            sDMsg = "D> modScreenFunctions GetCachedSSURGODBs CommandText=" + cmd.CommandText.ToString
            WriteToLogFile(sDMsg, 2)
            dr = cmd.ExecuteReader
            While dr.Read
                sSName = SafeNullString(dr.GetValue(0))
                sSPath = SafeNullString(dr.GetValue(1))
                sDate = SafeNullString(dr.GetValue(2))
                sDMsg = "D> modScreenFunctions GetCachedSSURGODBs sSName=" + sSName.ToString + " sSPath=" + sSPath.ToString + " sDate=" + sDate.ToString
                WriteToLogFile(sDMsg, 2)
                'One row for each database file
                If sLastName = sSName And sLastPath = sSPath Then
                Else
                    drow = dt.NewRow
                    drow(dcFile) = sSName.ToString
                    drow(dcPath) = sSPath.ToString
                    drow(dcDate) = sDate.ToString
                    dt.Rows.Add(drow)
                    sLastName = sSName
                    sLastPath = sSPath
                    iCnt += 1
                End If
            End While
            ' AcceptChanges marks the added rows as unchanged, so the returned dataset reports no
            ' pending changes.
            If iCnt > 0 Then ds.AcceptChanges()

            Return ds

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+GetCachedSSURGODBs"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return ds
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Fills CACHEDInfo with every SoilLoadedDB row, sorted by source name, state and SSA ID, plus
    ''' a constant 0 column named Selected. Returns Nothing on error.
    ''' </summary>
    Public Function GetCachedSSURGOInfo(ByVal DBName As String) As DataSet
        Dim cmd As New OleDbCommand
        Dim conn As New OleDbConnection
        Dim da As OleDbDataAdapter
        Dim ds As DataSet

        Try
            MSFDatabaseSourceName = DBName
            conn.ConnectionString = MSFMainDBConnectstring
            If conn.State = ConnectionState.Open Then conn.Close()
            cmd.Connection = conn
            ' In Jet SQL, + between texts yields Null when either part is Null, so Area is Null
            ' for a row missing State or Ssaid.
            cmd.CommandText = "SELECT SoilLoadedDBID, (State + Ssaid) as Area, 0 as Selected, SourceName, AddDate, SourcePath from SoilLoadedDB order by SourceName, State, Ssaid"
            da = New OleDbDataAdapter(cmd)
            ds = New DataSet
            conn.Open()
            da.Fill(ds, "CACHEDInfo")
            conn.Close()
            Return ds

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+GetCachedSSURGOInfo"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return Nothing
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Removes the cached soil rows and the SSURGO source rows for one state and SSA ID over a
    ''' single open connection. Returns OK or the exception text. No transaction is used, so a
    ''' failure in the second DELETE leaves the first one applied.
    ''' </summary>
    Public Function DeleteCachedSSURGOInfo(ByVal DBName As String, ByVal DBState As String, ByVal DBSSAID As String) As String
        Dim cmd As New OleDbCommand
        Dim conn As New OleDbConnection
        Dim nDelCount As Integer
        Dim sReturn As String = "OK"
        Dim sDMsg As String

        Try
            MSFDatabaseSourceName = DBName
            conn.ConnectionString = MSFMainDBConnectstring
            If conn.State = ConnectionState.Open Then conn.Close()
            cmd.Connection = conn
            conn.Open()

            cmd.CommandText = "DELETE FROM SoilLoaded WHERE STATE = ? And SSAID = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@STATE", DBState.ToString)
            cmd.Parameters.AddWithValue("@SSAID", DBSSAID.ToString)
            nDelCount = cmd.ExecuteNonQuery
            sDMsg = "D> modScreenFunctions DeleteCachedSSURGOInfo DELETE SoilLoaded CommandText=" + cmd.CommandText.ToString
            WriteToLogFile(sDMsg, 2)
            sDMsg = "D> modScreenFunctions DeleteCachedSSURGOInfo DELETE SoilLoaded nDelCount=" + nDelCount.ToString
            WriteToLogFile(sDMsg, 2)

            ' The parameters added above stay on the command, so the second DELETE reuses the same
            ' state and SSA ID values in the same positional order.
            cmd.CommandText = "DELETE FROM SoilLoadedDB WHERE STATE = ? And SSAID = ?"
            nDelCount = cmd.ExecuteNonQuery
            sDMsg = "D> modScreenFunctions DeleteCachedSSURGOInfo DELETE SoilLoaded CommandText=" + cmd.CommandText.ToString
            WriteToLogFile(sDMsg, 2)
            sDMsg = "D> modScreenFunctions DeleteCachedSSURGOInfo DELETE SoilLoadedDB nDelCount=" + nDelCount.ToString
            WriteToLogFile(sDMsg, 2)

            conn.Close()
            Return sReturn

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+DeleteCachedSSURGOInfo"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return ex.ToString
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Reads JobSafe, JobChems and JobSoils whole into tables named with an Info suffix, which are
    ''' the names Upd30Scenarios looks up. The connection is opened and closed around each Fill.
    ''' Returns Nothing when the file is missing or any read fails.
    ''' </summary>
    Public Function Get30Scenarios(ByVal DBName As String) As DataSet
        Dim cmd As New OleDbCommand
        Dim conn As New OleDbConnection
        Dim iCnt As Integer
        Dim sTables() As String
        Dim sTableName As String
        Dim ds As DataSet
        Dim da As OleDbDataAdapter
        sTables = New String() {"JobSafe", "JobChems", "JobSoils"}

        Try
            If Not File.Exists(DBName) Then
                Return Nothing
            End If
            MSFDatabaseSourceName = DBName
            conn.ConnectionString = MSFMainDBConnectstring
            If conn.State = ConnectionState.Open Then conn.Close()
            cmd.Connection = conn
            ds = New DataSet
            ' These table names must stay the same as the list in Upd30Scenarios.
            For iCnt = 0 To UBound(sTables)
                cmd.CommandText = "SELECT * from " + sTables(iCnt).ToString
                sTableName = sTables(iCnt).ToString + "Info"
                da = New OleDbDataAdapter(cmd)
                conn.Open()
                da.Fill(ds, sTableName)
                conn.Close()
            Next
            Return ds

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+Get30Scenarios"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return Nothing
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns the product types sorted by description in a ProdTypes table, or Nothing when the
    ''' file is missing or the query fails.
    ''' </summary>
    Public Function GetProdTypes(ByVal DBName As String) As DataSet
        Dim cmd As New OleDbCommand
        Dim conn As New OleDbConnection
        Dim da As OleDbDataAdapter
        Dim ds As DataSet

        Try
            If Not File.Exists(DBName) Then
                Return Nothing
            End If
            MSFDatabaseSourceName = DBName
            conn.ConnectionString = MSFMainDBConnectstring
            If conn.State = ConnectionState.Open Then conn.Close()
            cmd.Connection = conn
            ds = New DataSet
            cmd.CommandText = "SELECT TYPE_CODE, TYPE_DESC FROM Typename ORDER BY TYPE_DESC"
            da = New OleDbDataAdapter(cmd)
            conn.Open()
            da.Fill(ds, "ProdTypes")
            conn.Close()
            Return ds

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+GetProdTypes"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return Nothing
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Copies the three Info tables built by Get30Scenarios into JobSafe, JobChems and JobSoils of
    ''' DBName within one transaction. Either every row is committed and OK is returned, or the
    ''' whole batch is rolled back and Nothing is returned. Before connecting, it returns "File not
    ''' found." or "Incorrect number of tables." when those checks fail.
    ''' </summary>
    Public Function Upd30Scenarios(ByVal DBName As String, ByVal sJobPrefix As String, ByVal dsData As DataSet) As String
        Dim sQuote As String = """"
        Dim cmd As OleDbCommand
        Dim conn As OleDbConnection
        Dim trans As OleDbTransaction
        Dim iTab As Integer
        Dim dValue As Double
        Dim iValue As Integer
        Dim sbCols As StringBuilder
        Dim sbValues As StringBuilder
        Dim sColName As String
        Dim sColType As String
        Dim sTables() As String
        Dim sTableName As String
        Dim sReturn As String = "OK"
        cmd = New OleDbCommand
        trans = Nothing
        conn = New OleDbConnection
        Dim sValue As String
        Dim sValues As String
        Dim sUniqueName As String
        Dim dc As DataColumn
        Dim dr As DataRow
        sTables = New String() {"JobSafe", "JobChems", "JobSoils"}
        sValue = String.Empty
        sValues = String.Empty
        sUniqueName = String.Empty
        sbCols = New StringBuilder
        sbValues = New StringBuilder

        Try
            If Not File.Exists(DBName) Then
                Return "File not found."
            End If
            If Not dsData.Tables.Count = 3 Then
                Return "Incorrect number of tables."
            End If

            MSFDatabaseSourceName = DBName
            conn.ConnectionString = MSFMainDBConnectstring
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.Connection = conn
            ' The transaction is attached to the command, so every INSERT below belongs to it
            ' until Commit or Rollback.
            trans = conn.BeginTransaction
            cmd.Transaction = trans

            For iTab = 0 To UBound(sTables)
                sTableName = sTables(iTab).ToString + "Info"
                For Each dr In dsData.Tables(sTableName).Rows
                    ' Both builders and the parameter list are reset for each row, so each INSERT
                    ' carries only that row's columns and values.
                    sbCols.Remove(0, sbCols.Length)
                    sbValues.Remove(0, sbValues.Length)
                    cmd.Parameters.Clear()
                    sbCols.Append("Insert into ")
                    sbCols.Append(sTables(iTab).ToString)
                    sbCols.Append("(")
                    sbValues.Append(" Values(")
                    For Each dc In dsData.Tables(sTableName).Columns
                        sColName = dc.ColumnName
                        sColType = dc.DataType.Name
                        If Not (sColName = "ID" OrElse sColName = "CAS_NO" OrElse sColName = "PC_NAME" OrElse sColName = "CHEM_ID") Then
                            sbCols.Append("[" + sColName.ToString.Trim + "], ")
                            ' Integers, doubles and booleans are written as literals in the SQL;
                            ' only strings go through ? parameters. OLE DB matches ? by position,
                            ' so each parameter is added in the same loop step that appends its
                            ' placeholder.
                            Select Case sColType
                                Case "Int32"
                                    If IsDBNull(dr(sColName)) Then
                                        sbValues.Append("NULL, ")
                                    Else
                                        iValue = CInt(dr(sColName))
                                        sbValues.Append(CStr(iValue) + ", ")
                                    End If
                                Case "String"
                                    If IsDBNull(dr(sColName)) Then
                                        sbValues.Append("NULL, ")
                                    Else
                                        sValue = CStr(dr(sColName))
                                        ' Only the jobname column gets the prefix. Example: prefix
                                        ' old- and job Corn give old-Corn before the uniqueness
                                        ' check.
                                        If sJobPrefix.Length > 0 Then
                                            If sColName.ToString.ToLower = "jobname" Then sValue = sJobPrefix.ToString.Trim + sValue.ToString
                                        End If
                                        ' An empty string is stored as a single space.
                                        If sValue.Length = 0 Then sValue = " "
                                        If sColName.ToString.ToLower = "jobname" Then
                                            ' Double and single quotes are stripped from job
                                            ' names. getUniqueJobName then appends -1, -2 and so
                                            ' on if the name is already taken in DBName; an empty
                                            ' result keeps the stripped name.
                                            sValue = sValue.Replace(sQuote, "")
                                            sValue = sValue.Replace("'", "")
                                            sUniqueName = getUniqueJobName(DBName, sValue)
                                            If sUniqueName.Length > 0 Then sValue = sUniqueName
                                        End If
                                        sbValues.Append("?, ")
                                        cmd.Parameters.AddWithValue("@" + sColName.ToString.Trim, sValue.ToString)
                                    End If
                                Case "Double"
                                    If IsDBNull(dr(sColName)) Then
                                        sbValues.Append("NULL, ")
                                    Else
                                        dValue = CDbl(dr(sColName))
                                        ' InvariantCulture keeps a dot as the decimal separator,
                                        ' so the literal parses as SQL in any user locale, for
                                        ' example 0.5 rather than 0,5.
                                        sbValues.Append(dValue.ToString(System.Globalization.CultureInfo.InvariantCulture) + ", ")
                                    End If
                                Case "Boolean"
                                    If IsDBNull(dr(sColName)) Then
                                        sbValues.Append("NULL, ")
                                    Else
                                        sValue = CStr(dr(sColName))
                                        ' CStr of a Boolean gives True or False, so True is stored
                                        ' as 1 and anything else as 0.
                                        If sValue = "True" Then
                                            sbValues.Append("1, ")
                                        Else
                                            sbValues.Append("0, ")
                                        End If
                                    End If
                            End Select
                        End If
                    Next
                    sValue = sbCols.ToString.TrimEnd(" "c)
                    sValues = sbValues.ToString.TrimEnd(" "c)
                    ' The trailing separator is trimmed from both halves. Example: "Insert into
                    ' JobSafe([JobName], [Rate], " plus " Values(?, 2.5, " becomes "Insert into
                    ' JobSafe([JobName], [Rate]) Values(?, 2.5)".
                    cmd.CommandText = sValue.ToString.TrimEnd(","c) + ")" + sValues.ToString.TrimEnd(","c) + ")"
                    cmd.ExecuteNonQuery()
                Next
            Next

            trans.Commit()
            Return sReturn

        Catch ex As Exception
            If Not trans Is Nothing Then trans.Rollback()
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+Upd30Scenarios"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return Nothing
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Sets SourcePath of the SoilLoadedDB rows whose State is ma to the directory of Location.
    ''' Returns OK, or Nothing on error. LoadTextFile calls it when it creates the default SSURGO
    ''' path file.
    ''' </summary>
    Public Function UpdCachedPath(ByVal DBName As String, ByVal Location As String) As String
        Dim cmd As OleDbCommand
        Dim conn As OleDbConnection
        Dim sDir As String
        Dim sReturn As String = "OK"
        cmd = New OleDbCommand
        conn = New OleDbConnection
        Dim sDMsg As String

        Try
            sDMsg = "D> modScreenFunctions UpdCachedPath MainDB: " + DBName.ToString
            WriteToLogFile(sDMsg, 2)
            sDMsg = "D> modScreenFunctions UpdCachedPath ConnectionString: " + MSFMainDBConnectstring
            WriteToLogFile(sDMsg, 2)
            MSFDatabaseSourceName = DBName
            conn.ConnectionString = MSFMainDBConnectstring
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.Connection = conn
            sDir = Path.GetDirectoryName(Location)
            sDMsg = "D> modScreenFunctions UpdCachedPath SSURGO Loc: " + sDir.ToString
            WriteToLogFile(sDMsg, 2)
            cmd.CommandText = "Update SoilLoadedDB set SourcePath=? where State = ""ma"""
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@SourcePath", sDir.ToString)
            cmd.ExecuteNonQuery()
            Return sReturn

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+UpdCachedPath"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return Nothing
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Creates a new main database from the empty template zip and returns its full path. The name
    ''' gets .mdb if missing; while a file of that name exists, iCnt is appended to the base name.
    ''' Returns Nothing when the zip is missing. After a caught error it still returns the chosen
    ''' path, so callers should check that the file exists.
    ''' </summary>
    Public Function CreateNewDBMain(ByVal DBName As String) As String
        Dim dlgResult As DialogResult
        Dim iCnt As Integer
        Dim sDir As String = String.Empty
        Dim sFile As String = String.Empty
        Dim sUnzipped As String
        Dim sNewDB As String = String.Empty
        Dim sZipFile As String = String.Empty
        sUnzipped = String.Empty
        iCnt = 1
        Dim oZip As New nsoftware.IPWorksZip.Zip("YOUR_IPWORKSZIP_RUNTIME_LICENSE")
        Dim sDMsg As String

        Try
            ' The .mdb test uses the lowercased name, so DATA.MDB is kept as it is and data
            ' becomes data.mdb.
            If Not DBName.ToString.ToLower.EndsWith(MSFdefaultMDB) Then DBName += MSFdefaultMDB

            sZipFile = SafeBSlashPathEndString(Application.StartupPath.ToString) + MSFMtyDBLocation.ToString + "\" + MSFMtyDBZipName.ToString + MSFdefaultZIP.ToString
            If Not File.Exists(sZipFile) Then
                dlgResult = MDMsgBox("Cannot find file: EmptyWinpst31" + vbCrLf + "at location: " + Path.GetDirectoryName(sZipFile), "Empty Winpst31 Database", MDMsgBoxStyleEnum.Msg, "", "", False)
                Return Nothing
            End If

            sDir = SafeBSlashPathEndString(Path.GetDirectoryName(DBName))
            sFile = Path.GetFileName(DBName)
            sDMsg = "D> modScreenFunctions CreateNewDBMain Dir: " + sDir.ToString
            WriteToLogFile(sDMsg, 2)
            sDMsg = "D> modScreenFunctions CreateNewDBMain File: " + sFile.ToString
            WriteToLogFile(sDMsg, 2)

            'Find a file name that is not used yet
            sNewDB = sDir + sFile
            While File.Exists(sNewDB)
                sFile = Path.GetFileNameWithoutExtension(sFile) + iCnt.ToString + Path.GetExtension(sFile)
                sNewDB = sDir + sFile
                sDMsg = "D> modScreenFunctions CreateNewDBMain Next file: " + sNewDB.ToString
                WriteToLogFile(sDMsg, 2)
            End While

            sDMsg = "D> modScreenFunctions CreateNewDBMain Unzip from: " + sZipFile.ToString
            WriteToLogFile(sDMsg, 2)
            sDMsg = "D> modScreenFunctions CreateNewDBMain Unzip to: " + Path.GetDirectoryName(sNewDB)
            WriteToLogFile(sDMsg, 2)
            oZip.ArchiveFile = sZipFile
            oZip.ExtractToPath = Path.GetDirectoryName(sNewDB)
            oZip.ExtractAll()

            ' The extracted template keeps its own name in the target folder and is then moved to
            ' the chosen unused name.
            sUnzipped = SafeBSlashPathEndString(Path.GetDirectoryName(sNewDB)) + MSFMtyDBZipName.ToString + MSFdefaultMDB.ToString
            sDMsg = "D> modScreenFunctions CreateNewDBMain Rename from: " + sUnzipped.ToString
            WriteToLogFile(sDMsg, 2)
            sDMsg = "D> modScreenFunctions CreateNewDBMain Rename to: " + sNewDB.ToString
            WriteToLogFile(sDMsg, 2)
            File.Move(sUnzipped, sNewDB)
            CreateNewDBMain = sNewDB

        Catch ex As nsoftware.IPWorksZip.IPWorksZipException
            Dim sMsg As String = ex.Message
            Dim ex3 As nsoftware.IPWorksZip.IPWorksZipException = ex
            Dim sSource As String = "modScreenFunctions+CreateNewDBMain"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            CreateNewDBMain = sNewDB
        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+CreateNewDBMain"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            CreateNewDBMain = sNewDB
        End Try

    End Function

    ''' <summary>
    ''' Writes the rainfall value to every SiteOptions row, since there is no WHERE clause, and only
    ''' then updates sgblRain. The global therefore changes only after the database write succeeds.
    ''' Returns OK, or Nothing on error.
    ''' </summary>
    Public Function UpdRainfall(ByVal DBName As String, ByVal sRainfall As String) As String
        Dim cmd As OleDbCommand
        Dim conn As OleDbConnection
        Dim sReturn As String = "OK"
        cmd = New OleDbCommand
        conn = New OleDbConnection
        Dim sDMsg As String

        Try
            sDMsg = "D> modScreenFunctions UpdRainfall MainDB: " + DBName.ToString
            WriteToLogFile(sDMsg, 2)
            sDMsg = "D> modScreenFunctions UpdRainfall ConnectionString: " + MSFMainDBConnectstring
            WriteToLogFile(sDMsg, 2)
            MSFDatabaseSourceName = DBName
            conn.ConnectionString = MSFMainDBConnectstring
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.Connection = conn
            cmd.CommandText = "Update SiteOptions set SiteRainFall=?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@SiteRainFall", sRainfall.ToString)
            cmd.ExecuteNonQuery()
            sgblRain = sRainfall.ToString
            Return sReturn

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+UpdRainfall"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return Nothing
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Parses the pesticide-update block of a downloaded web page into the MSFPU globals and
    ''' compares its dates with the MSFPDV dates from TestDBMain4Valid. Returns OK, or an empty
    ''' string when any step fails. Each failure writes a level-2 log line naming the step that
    ''' failed.
    ''' </summary>
    Public Function GetUpdPestWebPageInfo(ByVal sPage As String) As String
        Dim iStart As Integer
        Dim iEnd As Integer
        Dim iFound As Integer
        Dim sReturn As String = "OK"
        iStart = 0
        iEnd = 0
        Dim sKey As String = String.Empty
        Dim sValue As String = String.Empty
        iFound = 0
        Dim sLines() As String
        Dim sParts() As String
        Dim sDMsg As String

        Try
            iStart = sPage.ToString.ToLower.IndexOf("pstupd file info")
            If iStart > 0 Then
                ' The 0-based IndexOf result is used as the 1-based start for InStr, so the search
                ' for the div tag begins one character before the marker.
                iStart = InStr(iStart, sPage.ToLower, "<div ")
                iEnd = InStr(iStart, sPage.ToLower, "</div>")
                If iStart > 0 And iEnd > iStart Then
                Else
                    sDMsg = "D> modScreenFunctions GetUpdPestWebPageInfo NOTFOUND: BOTH div"
                    WriteToLogFile(sDMsg, 2)
                    Return ""
                End If
                ' iStart and iEnd are 1-based InStr positions, so Substring starts at iStart - 1
                ' and the +6 covers the six characters of the closing div tag. Example: iStart 10
                ' and iEnd 50 take 46 characters, from the opening tag through the end of the
                ' closing tag. Line breaks then become ~ for splitting.
                sKey = sPage.Substring(iStart - 1, iEnd - iStart + 6)
                sKey = Replace(sKey, vbCrLf, "~")
                iStart = InStr(1, sKey, "pinfo-releasedate")
                iEnd = InStr(iStart, sKey.ToLower, "</div>")
                If iStart > 0 And iEnd > iStart Then
                Else
                    sDMsg = "D> modScreenFunctions GetUpdPestWebPageInfo NOTFOUND: </div>"
                    WriteToLogFile(sDMsg, 2)
                    Return ""
                End If
                ' Takes the text from pinfo-releasedate up to the first closing div after it and
                ' splits it at the ~ markers. Exactly eight pieces are required, and only the
                ' first seven are parsed.
                sLines = sKey.Substring(iStart - 1, iEnd - iStart).Split("~"c)
                If Not UBound(sLines) = 7 Then
                    sDMsg = "D> modScreenFunctions GetUpdPestWebPageInfo NOTFOUND: 7 pinfo-"
                    WriteToLogFile(sDMsg, 2)
                    Return ""
                End If

                'Each line is "key: value"
                For iStart = 0 To 6
                    sParts = sLines(iStart).Split(":"c)
                    ' A value that itself contains a colon splits into more than two parts and is
                    ' skipped, so that line does not count toward the seven.
                    If UBound(sParts) = 1 Then
                        sKey = sParts(0).Trim.ToLower
                        sValue = sParts(1).Trim
                        Select Case sKey
                            Case "pinfo-releasedate"
                                If IsDate(sValue) Then
                                    MSFPUReleaseDate = CDate(sValue)
                                    iFound += 1
                                End If
                            Case "pinfo-dataversion"
                                If sValue.Length > 0 Then
                                    MSFPUDataVersion = sValue.ToString
                                    iFound += 1
                                End If
                            Case "pinfo-pestproperties"
                                If IsDate(sValue) Then
                                    MSFPUPestPropDate = CDate(sValue)
                                    iFound += 1
                                End If
                            Case "pinfo-humantox"
                                If IsDate(sValue) Then
                                    MSFPUHumanToxDate = CDate(sValue)
                                    iFound += 1
                                End If
                            Case "pinfo-fishtox"
                                If IsDate(sValue) Then
                                    MSFPUFishToxDate = CDate(sValue)
                                    iFound += 1
                                End If
                            Case "pinfo-eparegistration"
                                If IsDate(sValue) Then
                                    MSFPUEPARegDate = CDate(sValue)
                                    iFound += 1
                                End If
                            ' The message is accepted and counted even when it is empty.
                            Case "pinfo-message"
                                MSFPUMessage = sValue.ToString
                                iFound += 1
                        End Select
                    End If
                Next
                ' iFound counts accepted lines, so all seven lines must parse for the block to be
                ' used.
                If Not iFound = 7 Then
                    sDMsg = "D> modScreenFunctions GetUpdPestWebPageInfo NOTFOUND: 7 parts"
                    WriteToLogFile(sDMsg, 2)
                    Return ""
                End If
            Else
                sDMsg = "D> modScreenFunctions GetUpdPestWebPageInfo NOTFOUND: pstupd file info"
                WriteToLogFile(sDMsg, 2)
                Return ""
            End If

            ' Set before the database dates are checked, so it stays True even when the comparison
            ' below is skipped.
            MSFPUFound = True
            ' A date still at Date.MinValue means the version row has not been loaded, so newness
            ' cannot be judged.
            If MSFPDVPestPropDate = Date.MinValue Or MSFPDVHumanToxDate = Date.MinValue Or MSFPDVFishToxDate = Date.MinValue Or MSFPDVEPARegDate = Date.MinValue Then
                sDMsg = "D> modScreenFunctions GetUpdPestWebPageInfo NOTFOUND: MainDB dates"
                WriteToLogFile(sDMsg, 2)
                Return ""
            End If

            'Compare the web page dates with the main database dates
            iFound = 0
            ' The release date and data version are not compared. A later web date in any of the
            ' four categories makes MSFPUNewer True.
            If Date.Compare(MSFPUPestPropDate, MSFPDVPestPropDate) > 0 Then iFound += 1
            If Date.Compare(MSFPUHumanToxDate, MSFPDVHumanToxDate) > 0 Then iFound += 1
            If Date.Compare(MSFPUFishToxDate, MSFPDVFishToxDate) > 0 Then iFound += 1
            If Date.Compare(MSFPUEPARegDate, MSFPDVEPARegDate) > 0 Then iFound += 1
            If iFound > 0 Then
                MSFPUNewer = True
            Else
                MSFPUNewer = False
            End If
            MSFPUSoilsTabCnt = 0
            Return sReturn

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+GetUpdPestWebPageInfo"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Returns sJobName trimmed, or with -1, -2 and so on appended, until no JobSafe row has that
    ''' name. Example: if Corn and Corn-1 exist, Corn-2 is returned. Each try is a COUNT query on
    ''' this method's own connection to DBName. On error, the untrimmed input is returned.
    ''' </summary>
    Public Function getUniqueJobName(ByVal DBName As String, ByVal sJobName As String) As String
        Dim cmd As OleDbCommand
        Dim conn As OleDbConnection
        Dim iCount As Integer
        Dim iSuffix As Integer
        Dim sUnique As String = ""
        iSuffix = 0
        iCount = 0
        cmd = New OleDbCommand
        conn = New OleDbConnection
        Dim sDMsg As String

        Try
            sDMsg = "D> modScreenFunctions getUniqueJobName MainDB: " + DBName.ToString
            WriteToLogFile(sDMsg, 2)
            sDMsg = "D> modScreenFunctions getUniqueJobName ConnectionString: " + MSFMainDBConnectstring
            WriteToLogFile(sDMsg, 2)
            MSFDatabaseSourceName = DBName
            conn.ConnectionString = MSFMainDBConnectstring
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.Connection = conn

            'Add -1, -2... until the job name is not used yet
            sUnique = sJobName.ToString.Trim
            Do
                cmd.CommandText = "SELECT Count(*) from JobSafe WHERE JobName = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@JobName", sUnique.ToString.Trim)
                iCount = SafeIntegerValue(cmd.ExecuteScalar)
                If iCount = 0 Then Exit Do
                iSuffix += 1
                sUnique = sJobName.ToString.Trim + "-" + iSuffix.ToString
            Loop
            Return sUnique

        Catch ex As Exception
            Dim sMsg As String = ex.Message
            Dim ex3 As Exception = ex
            Dim sSource As String = "modScreenFunctions+getUniqueJobName"
            WriteToErrorLogFile(sMsg, ex3, sSource)
            Return sJobName
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function

#Region "resource newreport format"
    ''' <summary>
    ''' Label and value holder for one resource line. The constructor sets the label text from the
    ''' type and leaves the value and contents empty.
    ''' </summary>
    Structure ResourceStruct
        Public rscomponentType As resourceTypes
        Public rscomponentValue As String
        Public rsIdent As String
        Public rsContents As String

        Public Sub New(ByVal componentType As resourceTypes)
            rscomponentType = componentType
            Select Case rscomponentType
                Case resourceTypes.Product
                    rsIdent = "Installation location:"
                Case resourceTypes.Mdb
                    rsIdent = "WinPst Main MDB location:"
                Case resourceTypes.MDBPath
                    rsIdent = "WinPst MDB location:"
                Case resourceTypes.SDBPath
                    rsIdent = "SSURGO MDB location:"
            End Select
            rscomponentValue = String.Empty
            rsContents = String.Empty
        End Sub
    End Structure

    Enum resourceTypes
        Product
        Mdb
        MDBPath
        SDBPath
    End Enum

    ''' <summary>
    ''' One entry per resourceTypes member, in enum order, so an entry can be indexed by its type.
    ''' For example, MSFresources(resourceTypes.SDBPath) has the label "SSURGO MDB location:".
    ''' </summary>
    Public MSFresources() As ResourceStruct = _
        {
            New ResourceStruct(resourceTypes.Product),
            New ResourceStruct(resourceTypes.Mdb),
            New ResourceStruct(resourceTypes.MDBPath),
            New ResourceStruct(resourceTypes.SDBPath)
        }

#End Region

    Structure typOptions
        Public sReportname As String
        Public bShowThis As Boolean
        Public bShowThat As Boolean
        Public bShowTheOther As Boolean
        Public bShowRatings As Boolean
        Public bShowProperties As Boolean
        Public bShowManagement As Boolean
        Public bShowFish As Boolean
        Public bShowHuman As Boolean
        Public sTract As String
        Public sFieldOffice As String
        Public sCooperator As String
        Public bShowUserData As Boolean
    End Structure

End Module
