' Reads soil survey data from a read-only Jet database and builds one summary row for each
' map-unit component. Each row holds surface horizon depth, texture, erodibility, organic matter,
' pH, shrink-swell class, bedrock depth and the longest seasonal wet period. The rows are stored
' in the SoilLoaded table of a second, writable database. chkForSoilLoaded drives the work: it
' collects the requested survey areas and has chk4SameDBFile delete stored areas whose source
' changed. It then runs WinPst_Create_Data for areas still missing, which ends in putSoilLoaded,
' and finally fills the caller's DataSet from SoilLoaded. The DBPath and WINPSTDBPath setters are
' the only code that gives OleDbConnection1, OleDbConnection2 and cnnStssaid a connection string,
' so both must run before any query.
Option Strict Off

Imports System.Diagnostics
Imports System.Data.Odbc
Imports System.Data.Oledb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Derives from Component so a designer container can host it. Its state (connection strings,
''' progress list, area symbols and catalog table) lives in instance fields that several public
''' methods share. Calls on one instance should not overlap.
''' </summary>
Public Class WinPstSoil
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Lets a container own the instance: after the normal constructor runs, adding it to the
    ''' container means disposing the container also disposes this component.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' Creates the designer connections and records the application's startup folder as the
    ''' database location. Any exception is logged and swallowed, so the object is still returned
    ''' even when this setup fails.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Try
            'This call is required by the Component Designer.
            InitializeComponent()
            'Add any initialization after the InitializeComponent() call
            sDBPath = Application.StartupPath
            ' Builds a read-only Jet 4.0 connection string to the .mdb file in the startup folder
            ' and keeps it in sConnect. The connections themselves get their strings from the
            ' designer resource in InitializeComponent and from the DBPath setter, which also
            ' overwrites sConnect.
            sConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Password="";" & "User ID=Admin;Data Source=" & sDBPath & "\SSURGO.mdb;" & "Mode=Read;Extended Properties="";" & _
                    "Jet OLEDB:System database="";" & "Jet OLEDB:Registry Path="";" & _
                    "Jet OLEDB:Database Password="";" & "Jet OLEDB:Engine Type=4;" & _
                    "Jet OLEDB:Database Locking Mode=0;" & "Jet OLEDB:Global Partial Bulk Ops=2;" & _
                    "Jet OLEDB:Global Bulk Transactions=1;" & "Jet OLEDB:New Database Password="";" & "Jet OLEDB:Create System Database=False;" & _
                    "Jet OLEDB:Encrypt Database=False;" & _
                    "Jet OLEDB:Don't Copy Locale on Compact=False;" & _
                    "Jet OLEDB:Compact Without Replica Repair=False;" & _
                    "Jet OLEDB:SFP=False"
        Catch emsg As Exception
            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "getSurveyAreas")
        End Try
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer-owned components are released only when Dispose is called explicitly; on the
        ' finalizer path (disposing False) only the base class cleans up.
        If disposing Then
            If Not (components Is Nothing) Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Connection for the main component list read by GetDataReader, which uses it by default, and
    ''' for getSoilsSSACount. Its string comes from the designer resource until DBPath replaces it.
    ''' </summary>
    Friend WithEvents cnnOleDbSoil As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Connection used by cmd1 for the per-component horizon, restriction and month queries, and by
    ''' getSurveyAreas and getSACatalog.
    ''' </summary>
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Connection used by cmd2 for lookups that run while a cmd1 reader is still open on
    ''' OleDbConnection1.
    ''' </summary>
    Friend WithEvents OleDbConnection2 As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Writable connection to the database that holds SoilLoaded and SoilLoadedDB. Only the
    ''' WINPSTDBPath setter gives it a connection string.
    ''' </summary>
    Friend WithEvents cnnStssaid As System.Data.OleDb.OleDbConnection
    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WinPstSoil))
        Me.cnnOleDbSoil = New System.Data.OleDb.OleDbConnection
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.OleDbConnection2 = New System.Data.OleDb.OleDbConnection
        Me.cnnStssaid = New System.Data.OleDb.OleDbConnection
        '
        'cnnOleDbSoil
        '
        Me.cnnOleDbSoil.ConnectionString = resources.GetString("cnnOleDbSoil.ConnectionString")

    End Sub

    Public Shared Sub Main()
    End Sub

    ''' <summary>
    ''' Returns one column, SSANAME, formed as "areaname: areasymbol" for each distinct legend row,
    ''' e.g. "Sample County: XY123". chkForSoilLoaded, chk4SameDBFile and loadAreasForProgress split
    ''' it at the last colon, so that format must be kept. Fill opens and closes OleDbConnection1
    ''' itself when it is closed. On failure the error is logged and shown, and the table is
    ''' returned anyway, possibly empty.
    ''' </summary>
    Public Function getSurveyAreas() As DataTable

        Dim oledbSoilcmd As New OleDbCommand("SELECT DISTINCT " & _
            "    legend.areaname + ': ' + legend.areasymbol as SSANAME   " & _
            "FROM legend ", OleDbConnection1)
        Dim oledbSoiladapter As New OleDbDataAdapter(oledbSoilcmd)
        Dim soiltable As New DataTable("SoilTable")

        Try
            oledbSoiladapter.Fill(soiltable)
        Catch emsg As Exception
            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+getSurveyAreas")
            MsgBox(emsg.Message)
        End Try
        Return soiltable

    End Function
    ''' <summary>
    ''' Location of the soil database. The constructor stores the startup folder; DBPath replaces it
    ''' with whatever path is assigned. putSoilLoaded and chk4SameDBFile pass it to
    ''' WinPstCommon.GetFileInfo to describe the source file.
    ''' </summary>
    Private sDBPath As String
    ''' <summary>
    ''' Soil connection string most recently built, by the constructor or by the DBPath setter.
    ''' </summary>
    Private sConnect As String
    ''' <summary>
    ''' Value last assigned to WINPSTDBPath, returned by its getter.
    ''' </summary>
    Private sWINPSTDBPath As String
    ''' <summary>
    ''' Connection string built by the WINPSTDBPath setter and given to cnnStssaid.
    ''' </summary>
    Private sWINPSTConnect As String
    ''' <summary>
    ''' Highest component position kept within one map unit by WinPst_Create_Data; components
    ''' numbered past it produce no row. 32767 is the largest Int16 value.
    ''' </summary>
    Private Const MAX_COMPS As Integer = 32767
    ''' <summary>
    ''' Lower-case area symbols, e.g. "xy123", that chkForSoilLoaded found missing from SoilLoaded.
    ''' It is Nothing when none are missing. WinPst_Create_Data is run for these areas, and
    ''' putSoilLoaded writes one SoilLoadedDB row for each entry.
    ''' </summary>
    Private aSymbol() As String
    ''' <summary>
    ''' Rows of the sacatalog table, loaded by chkForSoilLoaded. It is Nothing when that load
    ''' failed. chk4SameDBFile and putSoilLoaded look up an area's saversion and saverest here.
    ''' </summary>
    Private dtSacatalog As System.Data.DataTable

    Public Property DBPath() As String
        Get
            Return sDBPath
        End Get
        Set(ByVal Value As String)
            sDBPath = Value
            ' Assigning a path rebuilds the read-only connection string with that exact value as
            ' Data Source and gives it to all three soil connections, so the value must be the
            ' full .mdb file path rather than a folder. Setting ConnectionString on an open
            ' OleDbConnection throws, so this setter should run while the connections are closed.
            sConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";" & "User ID=Admin;Data Source=" & sDBPath & ";" & "Mode=Read;Extended Properties="""";" & _
                    "Jet OLEDB:System database="""";" & "Jet OLEDB:Registry Path="""";" & _
                    "Jet OLEDB:Database Password="""";" & "Jet OLEDB:Engine Type=4;" & _
                    "Jet OLEDB:Database Locking Mode=0;" & "Jet OLEDB:Global Partial Bulk Ops=2;" & _
                    "Jet OLEDB:Global Bulk Transactions=1;" & "Jet OLEDB:New Database Password="""";" & "Jet OLEDB:Create System Database=False;" & _
                    "Jet OLEDB:Encrypt Database=False;" & _
                    "Jet OLEDB:Don't Copy Locale on Compact=False;" & _
                    "Jet OLEDB:Compact Without Replica Repair=False;" & _
                    "Jet OLEDB:SFP=False"
            OleDbConnection1.ConnectionString = sConnect
            OleDbConnection2.ConnectionString = sConnect
            cnnOleDbSoil.ConnectionString = sConnect
        End Set
    End Property
    Public Property WINPSTDBPath() As String
        Get
            Return sWINPSTDBPath
        End Get
        Set(ByVal Value As String)
            sWINPSTDBPath = Value
            ' The Data Source comes from modScreenFunctions.sgblMainDBPath, not from the assigned
            ' value, which is only kept for the getter; that global must already hold the target
            ' file path. Mode=Share Deny None lets other processes keep the file open at the same
            ' time.
            sWINPSTConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";" & "User ID=Admin;Data Source=" & modScreenFunctions.sgblMainDBPath & ";" & "Mode=Share Deny None;Extended Properties="""";" & _
                    "Jet OLEDB:System database="""";" & "Jet OLEDB:Registry Path="""";" & _
                    "Jet OLEDB:Database Password="""";" & "Jet OLEDB:Engine Type=4;" & _
                    "Jet OLEDB:Database Locking Mode=0;" & "Jet OLEDB:Global Partial Bulk Ops=2;" & _
                    "Jet OLEDB:Global Bulk Transactions=1;" & "Jet OLEDB:New Database Password="""";" & "Jet OLEDB:Create System Database=False;" & _
                    "Jet OLEDB:Encrypt Database=False;" & _
                    "Jet OLEDB:Don't Copy Locale on Compact=False;" & _
                    "Jet OLEDB:Compact Without Replica Repair=False;" & _
                    "Jet OLEDB:SFP=False"
            cnnStssaid.ConnectionString = sWINPSTConnect
        End Set
    End Property
    ''' <summary>
    ''' Runs strSQL and returns a reader already moved to its first row. Callers must use the
    ''' current row before calling Read again, as WinPst_Create_Data does with Do ... Loop While
    ''' Read. Passing Nothing selects cnnOleDbSoil, and because the parameter is ByRef the caller's
    ''' variable then points at that connection.
    ''' </summary>
    Public Function GetDataReader(ByVal strSQL As String, Optional ByRef cnnConnect As OleDbConnection = Nothing) As OleDbDataReader
        Dim rstAll As OleDbDataReader
        Dim cmdSoil As OleDbCommand
        rstAll = Nothing
        'Create new OleDbCommand object
        If cnnConnect Is Nothing Then
            cnnConnect = cnnOleDbSoil
        End If
        cmdSoil = New OleDbCommand(strSQL, cnnConnect)

        Try
            'Open database.
            If cmdSoil.Connection.State = 0 Then cmdSoil.Connection.Open()
            ' CloseConnection ties the connection to the reader, so closing the reader also closes
            ' the connection and the next call reopens it.
            rstAll = cmdSoil.ExecuteReader(CommandBehavior.CloseConnection)
            ' The result of this Read is not checked. With no rows, the returned reader has no
            ' current row, and reading any field from it throws.
            rstAll.Read()
        Catch emsg As OleDb.OleDbException
            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+GetDataReader")
            MsgBox(emsg.Message)
        Catch emsg As Exception
            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+GetDataReader")
        End Try
        Return rstAll

    End Function
    ''' <summary>
    ''' Sum of the component counts of all areas listed by loadAreasForProgress. When it is 0,
    ''' WinPst_Create_Data shows no progress and makes no progress updates.
    ''' </summary>
    Private nPrgTotal As Integer
    ''' <summary>
    ''' One entry per area that has components, in the form "area name~component count".
    ''' loadAreasForProgress grows it in steps of 50 and trims it to the used length when at least
    ''' one area was found.
    ''' </summary>
    Private aPrgAreas(50) As String
    ''' <summary>
    ''' Command rebuilt for each component query on OleDbConnection1. Its reader stays open while
    ''' cmd2 lookups run.
    ''' </summary>
    Private cmd1 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Command rebuilt for each nested lookup on OleDbConnection2, so it can run while the cmd1
    ''' horizon reader is still open.
    ''' </summary>
    Private cmd2 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Adds one row per component of the requested areas to rstWinPst.Tables(0), or of all areas
    ''' when aIN is Nothing, then saves the rows through putSoilLoaded. The table must already
    ''' define every column assigned below. A missing or mistyped column only loses that value,
    ''' because each assignment is logged separately and the row is still added. Returns "OK", or
    ''' the message of an exception that escaped the per-row handler.
    ''' </summary>
    Public Function WinPst_Create_Data(ByRef rstWinPst As System.Data.DataSet, Optional ByVal aIN As System.Array = Nothing) As String
        Dim strCoComp_ID As String
        Dim rstKffactLookup As OleDbDataReader
        Dim rstSoiljlist As OleDbDataReader
        Dim rstHorz As OleDbDataReader
        Dim rstst_cothc As OleDbDataReader
        Dim rstWTM As OleDbDataReader
        Dim rstmoistmos As OleDbDataReader
        Dim strClname As String
        Dim strSSA As String
        Dim BO300RVIND As Boolean
        Dim bJanWet, bDecWet, bInWetRun As Boolean
        Dim bWetMonth, bWtKy As Boolean
        Dim strsoil As String
        Dim trngstarttottime As Date = Date.Now
        Dim trngstoptottime As Date = Nothing
        Dim aIsWet(13) As Boolean
        Dim sMonDispValue(13) As String
        Dim aAbvMoists(13) As Object
        Dim aBelowMoists(13) As Object
        Dim abvmoist() As Integer = New Integer(7) {}
        Dim belmoist() As Integer = New Integer(7) {}
        Dim mult() As Integer = New Integer(7) {}
        Dim vntrng() As Object = New Object(7) {}
        Dim vntrng20() As Object = New Object(7) {}
        Dim monthnam() As String = New String(13) {}
        Dim frmP As New frmShowCalcSoilData
        Dim sClauseArea As String = String.Empty
        Dim nprgCount As Integer = 0
        Dim nStartRec As Integer = 1
        Dim nResultCntr As Integer = 1
        Dim nCntrstSoilModelCount As Integer = 0
        Dim trngDeltaTime As TimeSpan = Nothing
        Dim trngStartTime As Date = Nothing
        Dim trngStopTime As Date = Nothing
        Dim nCntrstCRestrict As Integer = 0
        Dim nCntrstWaterTableMonth As Integer = 0
        Dim nCntrstWaterTableKind As Integer = 0
        Dim nCntrstHorz As Integer = 0
        Dim nCntrstHTexGrp As Integer = 0
        Dim nCntrstHTexGrpCount As Integer = 0
        Dim cnt1, nSoilModelCount As Integer
        Dim montarget, nMostcontig, watertarget, sotarget As Integer
        Dim iidx, mutarget, nWetMonth As Integer
        Dim rckarget, nUser_depth As Integer
        Dim newSym As Int16
        Dim nMostwetstart As Long
        Dim sClauseAreaSsaname() As String
        Dim sClauseAreas As String
        Dim sPrevMukey As String
        Dim sChkkey As String
        Dim sChtextureDescriptor As String
        Dim sLegend_ssaid, sLegend_ssaname, sMapUnit_musym, sMapUnit_mukey As String
        Dim sWaterTables, sWTBEG, sWTEND As String
        Dim strKwfact As String
        Dim sComponent_compname As Object
        Dim sComponent_hydgrp, sslope2 As Object
        Dim iComponent_comppct_r As Int16
        Dim iRec As Object
        Dim strO10DIST As Object
        Dim vntComponent_slope_l, vntComponent_slope_h As Object
        Dim vntdepthtowatertab, vntdepthtowatertabhigh As Object
        Dim vntO10DEPB As Object
        Dim vntO10DISL, vntO10DISR, vntO10DISH As Object
        Dim vntRockdepl, vntRockdeph As Object
        Dim vntO10RVPHL, vntO10RVPHH As Object
        Dim strO10RVCEC7 As Object
        Dim vntO10RVCEC7 As Object
        Dim vntSlopegr15 As Object
        Dim nUser_hwt_lt_24 As Object
        Dim rstWinPstNewRow As DataRow
        Dim rstWinPstDatatableRows As DataRowCollection

        ' Fills aPrgAreas and nPrgTotal before the main query runs, so the progress bars know each
        ' area's size.
        loadAreasForProgress(aIN)

        If aPrgAreas Is Nothing Then
            nPrgTotal = 0
        End If
        ' The first area entry sizes the per-area bar. The overall bar runs from 1 to the total
        ' component count of all areas.
        If nPrgTotal > 0 Then
            Try
                ' An entry such as "Sample County~12" splits into the display name and 12, the
                ' maximum of the per-area bar. Assigning the text "12" to an Integer depends on
                ' Option Strict Off.
                sClauseAreaSsaname = aPrgAreas(nprgCount).Split("~")
                If UBound(sClauseAreaSsaname) = 1 Then
                    sClauseArea = sClauseAreaSsaname(0)
                    nSoilModelCount = sClauseAreaSsaname(1)
                End If
                frmP.WcShowProgressbars1.WCSSAProgressMin = 1
                frmP.WcShowProgressbars1.WCSSAProgressMax = nSoilModelCount
                frmP.WcShowProgressbars1.WCSSAProgress = nStartRec
                frmP.WcShowProgressbars1.WCSSAProgressStep = 1
                frmP.WcShowProgressbars1.WCSSAName = sClauseArea
                frmP.WcShowProgressbars1.WCSSARows = nStartRec.ToString()
                frmP.WcShowProgressbars1.WCAllProgressMin = 1
                frmP.WcShowProgressbars1.WCAllProgressMax = nPrgTotal
                frmP.WcShowProgressbars1.WCAllProgress = nResultCntr
                frmP.WcShowProgressbars1.WCAllProgressStep = 1
                ' Shows the area position, e.g. "( 1 of 3 )" when three areas have components.
                frmP.WcShowProgressbars1.WCNbrOf = String.Format("( {0} of {1} )", nprgCount + 1, UBound(aPrgAreas) + 1)
                frmP.Show()
                ' DoEvents lets the form paint before the long read starts.
                Application.DoEvents()
            Catch emsg As Exception
                putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+WinPst_Create_Data")
                ' Any failure while preparing the form turns progress updates off for the rest of
                ' the run.
                nPrgTotal = 0
            End Try
        End If
        ' Month abbreviations indexed by month number 1 to 12; index 0 is unused, so monthseq
        ' values can index the array directly.
        monthnam(1) = "JAN"
        monthnam(2) = "FEB"
        monthnam(3) = "MAR"
        monthnam(4) = "APR"
        monthnam(5) = "MAY"
        monthnam(6) = "JUN"
        monthnam(7) = "JUL"
        monthnam(8) = "AUG"
        monthnam(9) = "SEP"
        monthnam(10) = "OCT"
        monthnam(11) = "NOV"
        monthnam(12) = "DEC"
        sPrevMukey = ""
        ' Builds the area filter with single quotes doubled inside each symbol. For example, XY1
        ' and XY2 give " WHERE ( legend.areasymbol = 'XY1'  or legend.areasymbol = 'XY2' ) ". No
        ' array means no filter.
        If aIN Is Nothing Then
            sClauseAreas = ""
        Else
            sClauseAreas = " WHERE ( legend.areasymbol = '" + Replace(CStr(aIN.GetValue(0)), "'", "''") + "' "
            If aIN.Length > 1 Then
                For nArea As Short = 1 To aIN.Length - 1
                    sClauseAreas = sClauseAreas + " or legend.areasymbol = '" + Replace(CStr(aIN.GetValue(nArea)), "'", "''") + "'"
                Next
            End If
            sClauseAreas = sClauseAreas + " ) "
        End If
        ' Returns one row per component, joined to its map unit, legend and sort-specification
        ' row. Ordering by lseq and museq keeps each map unit's components together, which the
        ' mukey change test relies on to number them. Within a map unit the largest comppct_r
        ' comes first, and ties are ordered by name.
        strsoil = "SELECT [SYSTEM - Mapunit Sort Specifications].lseq, " & _
            "   [SYSTEM - Mapunit Sort Specifications].museq,  legend.areatypename, legend.areasymbol, legend.areaname,  " & _
            " mapunit.mukey, mapunit.musym, component.cokey,  " & _
            " component.comppct_r, component.compname, component.slope_l,  " & _
            " component.slope_h, component.hydgrp, component.taxorder " & _
            "   FROM (mapunit INNER JOIN (legend INNER JOIN [SYSTEM - Mapunit Sort Specifications] " & _
            "   ON legend.lkey = [SYSTEM - Mapunit Sort Specifications].lkey) " & _
            "   ON (legend.lkey = mapunit.lkey) " & _
            "   AND (mapunit.mukey = [SYSTEM - Mapunit Sort Specifications].mukey))  " & _
            " INNER JOIN component ON mapunit.mukey = component.mukey  " & _
            " " & sClauseAreas & _
            " ORDER BY [SYSTEM - Mapunit Sort Specifications].lseq , " & _
            "  [SYSTEM - Mapunit Sort Specifications].museq, component.comppct_r DESC , component.compname"
        rstSoiljlist = Nothing
        rstWTM = Nothing
        rstmoistmos = Nothing
        Try
            ' The reader runs on cnnOleDbSoil and is already on its first row.
            rstSoiljlist = GetDataReader(strsoil, cnnOleDbSoil)
        Catch emsg As Exception
            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+WinPst_Create_Data")
        End Try
        Try
            ' Each pass handles the reader's current row; the Read at the bottom moves to the next
            ' row and ends the loop when none are left.
            Do
                ' Per-row handler: a failure on one component is logged and the loop moves on to
                ' the next row.
                Try
                    ' Every per-component value is reset so nothing carries over from the previous
                    ' component. Values reset to DBNull are written as NULL when no data replaces
                    ' them.
                    trngStartTime = Date.Now()
                    nCntrstCRestrict = 0
                    nCntrstWaterTableMonth = 0
                    nCntrstWaterTableKind = 0
                    nCntrstHorz = 0
                    nCntrstHTexGrp = 0
                    nCntrstHTexGrpCount = 0
                    strClname = ""
                    sLegend_ssaid = ""
                    sLegend_ssaname = ""
                    strSSA = ""
                    sMapUnit_musym = ""
                    sMapUnit_mukey = ""
                    iRec = 0
                    sComponent_compname = ""
                    strO10DIST = ""
                    iComponent_comppct_r = 0
                    vntComponent_slope_l = Convert.DBNull
                    vntComponent_slope_h = Convert.DBNull
                    vntdepthtowatertab = Convert.DBNull
                    vntdepthtowatertabhigh = Convert.DBNull
                    sWaterTables = ""
                    sWTBEG = ""
                    sWTEND = ""
                    sComponent_hydgrp = ""
                    sslope2 = ""
                    vntO10DEPB = Convert.DBNull
                    strKwfact = ""
                    vntO10DISL = Convert.DBNull
                    vntO10DISR = Convert.DBNull
                    vntO10DISH = Convert.DBNull
                    vntRockdepl = Convert.DBNull
                    vntRockdeph = Convert.DBNull
                    vntO10RVPHL = Convert.DBNull
                    vntO10RVPHH = Convert.DBNull
                    strO10RVCEC7 = ""
                    vntSlopegr15 = 0
                    nUser_hwt_lt_24 = 0
                    strCoComp_ID = ""
                    rstKffactLookup = Nothing

                    ' cnt1 numbers components within a map unit and restarts at 1 whenever mukey
                    ' differs from the previous row's. Rows for map units M1, M1, M2 give 1, 2, 1,
                    ' and the number is stored as seqnum.
                    If sPrevMukey <> rstSoiljlist("mukey") Then
                        sPrevMukey = rstSoiljlist("mukey")
                        cnt1 = 1
                    Else
                        cnt1 = cnt1 + 1
                    End If
                    ' Components numbered above MAX_COMPS in one map unit are skipped without a
                    ' row.
                    If cnt1 <= MAX_COMPS Then

                        'Legend table fields
                        If Not IsDBNull(rstSoiljlist("cokey")) Then strCoComp_ID = rstSoiljlist("cokey")
                        ' The first two characters of areasymbol become the state and the rest the
                        ' area id, so "XY123" gives "XY" and "123". A symbol shorter than two
                        ' characters throws here, and that component is skipped by the per-row
                        ' handler.
                        sLegend_ssaid = rstSoiljlist("areasymbol").ToString.Substring(0, 2)
                        sLegend_ssaname = rstSoiljlist("areasymbol").ToString.Substring(2)
                        ' Rebuilds the same "name: symbol" form that getSurveyAreas returns, e.g.
                        ' "Sample County: XY123".
                        strSSA = rstSoiljlist("areaname") & ": " & sLegend_ssaid & sLegend_ssaname

                        'MapUnit table fields
                        If Not IsDBNull(rstSoiljlist("musym")) Then sMapUnit_musym = rstSoiljlist("musym")
                        If Not IsDBNull(rstSoiljlist("mukey")) Then sMapUnit_mukey = rstSoiljlist("mukey")
                        iRec = cnt1

                        'Component table fields
                        If Not IsDBNull(rstSoiljlist("compname")) Then sComponent_compname = rstSoiljlist("compname")
                        If Not IsDBNull(rstSoiljlist("comppct_r")) Then iComponent_comppct_r = rstSoiljlist("comppct_r")
                        If Not IsDBNull(rstSoiljlist("slope_l")) Then vntComponent_slope_l = rstSoiljlist("slope_l")
                        If Not IsDBNull(rstSoiljlist("slope_h")) Then vntComponent_slope_h = rstSoiljlist("slope_h")

                        ' The flag is set when the low or the high slope is above 15; a slope of
                        ' exactly 15 does not set it.
                        If Not IsDBNull(rstSoiljlist("slope_l")) Then If rstSoiljlist("slope_l") > 15 Then vntSlopegr15 = 1
                        If Not IsDBNull(rstSoiljlist("slope_h")) Then If rstSoiljlist("slope_h") > 15 Then vntSlopegr15 = 1
                        ' A dual group such as "A/D" keeps "A" here and puts "D" in sslope2, which
                        ' later adds a second row for the same component. A single letter leaves
                        ' sslope2 empty.
                        If Not IsDBNull(rstSoiljlist("hydgrp")) Then
                            sComponent_hydgrp = Left(rstSoiljlist("hydgrp"), 1)
                            If Len(rstSoiljlist("hydgrp")) = 3 Then sslope2 = Right(rstSoiljlist("hydgrp"), 1)
                        End If
                        If Not IsDBNull(rstSoiljlist("taxorder")) Then strClname = rstSoiljlist("taxorder")
                        rckarget = 0
                        newSym = 0
                        ' Selects the component's surface horizon, the one whose top depth is 0.
                        ' OLE DB parameters are positional, so the ? is filled by the first
                        ' parameter added, whatever its name.
                        strsoil = "SELECT hzdepb_r, kwfact, om_l, om_r, om_h, ph1to1h2o_l, ph1to1h2o_h, ph01mcacl2_l, ph01mcacl2_h, lep_l, lep_r, lep_h, chkey FROM chorizon " + _
                        "WHERE cokey = ? AND hzdept_r = 0"
                        cmd1 = New OleDbCommand(strsoil, OleDbConnection1)
                        cmd1.Parameters.AddWithValue("@cokey", strCoComp_ID)
                        If cmd1.Connection.State = 0 Then cmd1.Connection.Open()
                        ' CloseConnection means closing rstHorz also closes OleDbConnection1, and
                        ' the next state check reopens it.
                        rstHorz = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        putLogFunctions.WriteToLogFile("D> SSURGO WinPST_Create_Data rstHorz-HasRows: " & rstHorz.HasRows.ToString, 4)
                        ' If a component has more than one surface horizon, each one overwrites
                        ' the values, so the last row read wins.
                        Do While rstHorz.Read

                            nCntrstHorz = nCntrstHorz + 1
                            sChkkey = rstHorz("chkey")
                            ' Converts the bottom depth from centimetres to inches, e.g. 20 / 2.54
                            ' = 7.87, which is rounded to 8 further down.
                            vntO10DEPB = rstHorz("hzdepb_r") / 2.54
                            ' Histosols always get .02. Other orders use the surface kwfact when
                            ' present, or else the first kwfact or kffact found in the component's
                            ' horizons.
                            If strClname = "Histosols" Then
                                strKwfact = ".02"
                            Else
                                If Not IsDBNull(rstHorz("kwfact")) Then
                                    strKwfact = rstHorz("kwfact")
                                Else
                                    If strCoComp_ID = "" Then
                                        strKwfact = "0"
                                    Else
                                        Try
                                            ' Horizons are read from the top down. The first row
                                            ' with a kwfact, or failing that a kffact, ends the
                                            ' search, and kwfact wins within a row. If no horizon
                                            ' has either, strKwfact stays empty and kfact is
                                            ' written as NULL.
                                            strsoil = "SELECT kffact, kwfact FROM chorizon WHERE  cokey = ? ORDER BY hzdept_r,hzdept_l,hzdept_h ;"
                                            cmd2 = New OleDbCommand(strsoil, OleDbConnection2)
                                            cmd2.Parameters.AddWithValue("@cokey", strCoComp_ID)
                                            If cmd2.Connection.State = 0 Then cmd2.Connection.Open()
                                            rstKffactLookup = cmd2.ExecuteReader(CommandBehavior.CloseConnection)
                                            Do While rstKffactLookup.Read
                                                If Not IsDBNull(rstKffactLookup.Item("kwfact")) Then
                                                    strKwfact = rstKffactLookup.Item("kwfact")
                                                    putLogFunctions.WriteToLogFile("D> SSURGO WinPST_Create_Data kwfact=" & strKwfact.ToString, 4)
                                                    Exit Do
                                                End If
                                                If Not IsDBNull(rstKffactLookup.Item("kffact")) Then
                                                    strKwfact = rstKffactLookup.Item("kffact")
                                                    putLogFunctions.WriteToLogFile("D> SSURGO WinPST_Create_Data kffact=" & strKwfact.ToString, 4)
                                                    Exit Do
                                                End If
                                            Loop
                                        Catch emsg As Exception
                                            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+WinPst_Create_Data")
                                        Finally
                                            ' Closing the lookup reader also closes
                                            ' OleDbConnection2 through CloseConnection, ready for
                                            ' the texture lookups.
                                            If Not rstKffactLookup.IsClosed Then rstKffactLookup.Close()
                                        End Try
                                    End If
                                End If
                            End If
                            vntO10DISL = rstHorz("om_l")
                            vntO10DISR = rstHorz("om_r")
                            vntO10DISH = rstHorz("om_h")
                            ' And binds tighter than Or here. The CaCl2 pH is used when the water
                            ' pH is missing, or when both exist and the order is Histosols.
                            ' Otherwise the water pH is used, even when it is null.
                            If Not IsDBNull(rstHorz("ph01mcacl2_l")) And IsDBNull(rstHorz("ph1to1h2o_l")) Or (Not IsDBNull(rstHorz("ph01mcacl2_l")) And Not IsDBNull(rstHorz("ph1to1h2o_l")) And Convert.ToString(rstSoiljlist("taxorder")) = "Histosols") Then
                                vntO10RVPHL = rstHorz("ph01mcacl2_l")
                                vntO10RVPHH = rstHorz("ph01mcacl2_h")
                            Else
                                vntO10RVPHL = rstHorz("ph1to1h2o_l")
                                vntO10RVPHH = rstHorz("ph1to1h2o_h")
                            End If
                            ' Maps lep_r to a shrink-swell class: 0 to 2.9 is LOW, up to 5.9
                            ' MODERATE, up to 8.9 HIGH, and above that VERY HIGH. For example 4.5
                            ' gives MODERATE. A null or negative value leaves the class empty.
                            vntO10RVCEC7 = rstHorz("lep_r")
                            If Not IsDBNull(vntO10RVCEC7) Then
                                If vntO10RVCEC7 >= 0 And vntO10RVCEC7 <= 2.9 Then
                                    strO10RVCEC7 = "LOW"
                                ElseIf vntO10RVCEC7 > 2.9 And vntO10RVCEC7 <= 5.9 Then
                                    strO10RVCEC7 = "MODERATE"
                                ElseIf vntO10RVCEC7 > 5.9 And vntO10RVCEC7 <= 8.9 Then
                                    strO10RVCEC7 = "HIGH"
                                ElseIf vntO10RVCEC7 > 8.9 Then
                                    strO10RVCEC7 = "VERY HIGH"
                                End If
                            End If
                            ' The texture comes from the first representative texture group of the
                            ' horizon, by chtgkey. Only the first row is read, which the Exit Do
                            ' enforces.
                            sChtextureDescriptor = ""
                            nUser_depth = 0
                            Try
                                strsoil = "SELECT texture FROM chtexturegrp WHERE texture IS NOT NULL AND rvindicator = ""Yes"" AND chkey = ? ORDER BY chtgkey"
                                cmd2 = New OleDbCommand(strsoil, OleDbConnection2)
                                cmd2.Parameters.AddWithValue("@chkey", sChkkey)
                                If cmd2.Connection.State = 0 Then cmd2.Connection.Open()
                                rstst_cothc = cmd2.ExecuteReader(CommandBehavior.CloseConnection)
                                Do While rstst_cothc.Read()

                                    sChtextureDescriptor = rstst_cothc("texture")
                                    nCntrstHTexGrp = nCntrstHTexGrp + 1
                                    Exit Do
                                Loop
                                If Not rstst_cothc.IsClosed Then rstst_cothc.Close()
                            Catch emsg As Exception
                                putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            ' When no representative group has a texture, the first texture group
                            ' of any kind is used instead.
                            If (sChtextureDescriptor = "") Then
                                Try
                                    strsoil = "SELECT texture FROM chtexturegrp WHERE texture IS NOT NULL AND chkey = ? ORDER BY chtgkey"
                                    cmd2 = New OleDbCommand(strsoil, OleDbConnection2)
                                    cmd2.Parameters.AddWithValue("@chkey", sChkkey)
                                    If cmd2.Connection.State = 0 Then cmd2.Connection.Open()
                                    rstst_cothc = cmd2.ExecuteReader(CommandBehavior.CloseConnection)
                                    Do While rstst_cothc.Read()
                                        sChtextureDescriptor = rstst_cothc("texture")
                                        nCntrstHTexGrp = nCntrstHTexGrp + 1
                                        Exit Do
                                    Loop
                                    If Not rstst_cothc.IsClosed Then rstst_cothc.Close()
                                Catch emsg As Exception
                                    putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+WinPst_Create_Data")
                                End Try
                            End If
                            ' If the text starts with "SR-" and is longer than four characters,
                            ' the first four characters are dropped. Only the text before the
                            ' first space is kept, e.g. "ABC DEF" becomes "ABC".
                            If sChtextureDescriptor.Length <> 0 Then
                                If Left(sChtextureDescriptor, 3) = "SR-" And sChtextureDescriptor.Length > 4 Then
                                    sChtextureDescriptor = Mid(sChtextureDescriptor, 5)
                                End If
                                If Not InStr(sChtextureDescriptor, " ") = 0 Then
                                    sChtextureDescriptor = Left(sChtextureDescriptor, InStr(sChtextureDescriptor, " ") - 1)
                                End If
                                strO10DIST = sChtextureDescriptor
                            End If
                        Loop
                        ' Closing rstHorz, and with it OleDbConnection1, lets cmd1 be reused for
                        ' the restriction query.
                        If Not rstHorz.IsClosed Then rstHorz.Close()

                        Try
                            putLogFunctions.WriteToLogFile("D> SSURGO WCD rrd", 4)
                            ' Only the first restriction row is examined, because the loop always
                            ' exits after one pass, and the query has no ORDER BY. A lithic or
                            ' paralithic bedrock row gives its depths in inches, e.g. 100 cm
                            ' becomes 39.37. Any other kind leaves the rock depths NULL.
                            strsoil = "SELECT reskind, resdept_l, resdept_h " & _
                                        "FROM corestrictions " & _
                                        "WHERE cokey = ?"
                            cmd1 = New OleDbCommand(strsoil, OleDbConnection1)
                            cmd1.Parameters.AddWithValue("@cokey", strCoComp_ID)
                            If cmd1.Connection.State = 0 Then cmd1.Connection.Open()
                            Dim rstRockdep As OleDbDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                            Do While rstRockdep.Read
                                Dim strrockDepth As String = String.Empty
                                If Not IsDBNull(rstRockdep("reskind")) Then
                                    strrockDepth = rstRockdep("reskind")
                                End If
                                If strrockDepth = "Bedrock (lithic)" Or strrockDepth = "Bedrock (paralithic)" Then
                                    vntRockdepl = rstRockdep("resdept_l") / 2.54
                                    vntRockdeph = rstRockdep("resdept_h") / 2.54
                                    putLogFunctions.WriteToLogFile("D> SSURGO WCD vntRockdepl=" & CStr(vntRockdepl), 4)
                                    putLogFunctions.WriteToLogFile("D> SSURGO WCD vntRockdeph=" & CStr(vntRockdeph), 4)
                                Else
                                    putLogFunctions.WriteToLogFile("D> SSURGO WCD reskind=" & strrockDepth.ToString, 4)
                                End If
                                Exit Do
                            Loop
                            If Not rstRockdep.IsClosed Then rstRockdep.Close()
                        Catch emsg As Exception
                            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        'adjust to months
                        strsoil = "SELECT monthseq, soimoistdept_l, soimoistdept_r, soimoistdept_h, comonth.comonthkey" & _
                                " FROM comonth, cosoilmoist WHERE (soimoiststat = ""Wet"" OR soimoiststat = ""Saturation from capillary fringe"") AND " & _
                                " soimoistdept_r IS NOT NULL AND cokey = ?" & _
                                " AND comonth.comonthkey = cosoilmoist.comonthkey" & _
                                " ORDER BY monthseq, comonth.comonthkey"
                        ' The month query selects wet or capillary-fringe layers that have a
                        ' representative depth. nMostwetstart stays 0 until the first such row
                        ' arrives, so a component with no wet months skips the whole water-table
                        ' section and keeps empty water-table values.
                        nMostwetstart = 0
                        Try
                            cmd1 = New OleDbCommand(strsoil, OleDbConnection1)
                            cmd1.Parameters.AddWithValue("@cokey", strCoComp_ID)
                            If cmd1.Connection.State = 0 Then cmd1.Connection.Open()
                            rstWTM = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                            Do While rstWTM.Read

                                ' The first qualifying row clears the month and run arrays left
                                ' from the previous component, once per component.
                                If nMostwetstart = 0 Then
                                    For iidx = 1 To 12
                                        aIsWet(iidx) = False
                                        sMonDispValue(iidx) = ""
                                        aAbvMoists(iidx) = Convert.DBNull
                                        aBelowMoists(iidx) = Convert.DBNull
                                    Next
                                    sotarget = 0
                                    For iidx = 1 To 6
                                        abvmoist(iidx) = 0
                                        belmoist(iidx) = 0
                                        mult(iidx) = 0
                                        vntrng(iidx) = Nothing
                                        vntrng20(iidx) = Nothing
                                    Next
                                    bJanWet = False
                                    bDecWet = False
                                    nMostcontig = 0
                                    bInWetRun = False
                                    watertarget = 1
                                    mutarget = 0
                                    montarget = 0
                                    BO300RVIND = False
                                    bWetMonth = False
                                    bWtKy = False
                                    nMostwetstart = 1
                                End If
                                ' Only the first row of each month is kept, because sotarget
                                ' remembers the last month seen. aIsWet marks the month,
                                ' sMonDispValue keeps its comonthkey for the perched check, and
                                ' the top and bottom depths use the low and high values, falling
                                ' back to the representative depth.
                                If rstWTM("monthseq") <> sotarget Then
                                    iidx = rstWTM("monthseq")
                                    sotarget = iidx
                                    aIsWet(iidx) = True
                                    sMonDispValue(iidx) = rstWTM("comonthkey")
                                    aAbvMoists(iidx) = IIf(IsDBNull(rstWTM("soimoistdept_l")), rstWTM("soimoistdept_r"), rstWTM("soimoistdept_l"))
                                    aBelowMoists(iidx) = IIf(IsDBNull(rstWTM("soimoistdept_h")), rstWTM("soimoistdept_r"), rstWTM("soimoistdept_h"))

                                End If
                                nCntrstWaterTableMonth = nCntrstWaterTableMonth + 1
                            Loop
                            If Not rstWTM.IsClosed Then rstWTM.Close()

                            ' Scans January to December and numbers each run of consecutive wet
                            ' months from 1. abvmoist holds a run's start month, belmoist its end
                            ' month, mult its length, vntrng its shallowest top depth and vntrng20
                            ' its deepest bottom. montarget tracks the longest length. For
                            ' example, wet Jan, Feb, Jul, Nov and Dec give runs 1-2, 7 and 11-12,
                            ' with lengths 2, 1 and 2.
                            If nMostwetstart = 1 Then
                                For iidx = 1 To 12
                                    If aIsWet(iidx) Then

                                        If iidx = 1 Then
                                            bJanWet = True
                                        End If
                                        If Not bInWetRun Then
                                            nMostcontig = nMostcontig + 1
                                            abvmoist(nMostcontig) = iidx
                                            mult(nMostcontig) = 1
                                            vntrng(nMostcontig) = aAbvMoists(iidx)
                                            vntrng20(nMostcontig) = aBelowMoists(iidx)
                                            bInWetRun = True
                                        Else
                                            mult(nMostcontig) = mult(nMostcontig) + 1
                                            If IsDBNull(vntrng(nMostcontig)) Or aAbvMoists(iidx) < vntrng(nMostcontig) Then
                                                vntrng(nMostcontig) = aAbvMoists(iidx)
                                            End If
                                            If IsDBNull(vntrng20(nMostcontig)) Or aBelowMoists(iidx) > vntrng20(nMostcontig) Then
                                                vntrng20(nMostcontig) = aBelowMoists(iidx)
                                            End If
                                        End If
                                        ' A run that reaches December is closed here, because no
                                        ' later month exists to close it.
                                        If iidx = 12 Then
                                            bDecWet = True
                                            belmoist(nMostcontig) = 12
                                            If mult(nMostcontig) > montarget Then
                                                montarget = mult(nMostcontig)
                                            End If
                                        End If
                                    Else
                                        ' A dry month closes any open run at the month before it.
                                        If bInWetRun Then
                                            belmoist(nMostcontig) = iidx - 1
                                            If mult(nMostcontig) > montarget Then
                                                montarget = mult(nMostcontig)
                                            End If
                                        End If
                                        bInWetRun = False
                                    End If
                                Next
                                ' When all twelve months are wet, the period is JAN to DEC. Depths
                                ' are converted from centimetres to feet with one decimal, e.g. 61
                                ' / 30.48 gives "2.0".
                                If bJanWet And bDecWet And montarget = 12 Then
                                    sWTBEG = monthnam(1)
                                    sWTEND = monthnam(12)
                                    vntdepthtowatertab = IIf(IsDBNull(vntrng(1)), _
                                                   DBNull.Value, _
                                                   Format((vntrng(1) / 30.48), "0.0"))
                                    vntdepthtowatertabhigh = IIf(IsDBNull(vntrng20(1)), _
                                                   DBNull.Value, _
                                                   Format((vntrng20(1) / 30.48), "0.0"))
                                    mutarget = 1
                                Else
                                    ' When both December and January are wet, the last run and the
                                    ' first run form one season, so the first run is appended to
                                    ' the last. In the example the last run becomes Nov to Feb
                                    ' with length 4, montarget becomes 4, and watertarget 2 keeps
                                    ' the merged first run out of the search.
                                    If bJanWet And bDecWet Then
                                        belmoist(nMostcontig) = belmoist(1)
                                        mult(nMostcontig) = mult(nMostcontig) + mult(1)
                                        If IsDBNull(vntrng(nMostcontig)) Or vntrng(1) < vntrng(nMostcontig) Then
                                            vntrng(nMostcontig) = vntrng(1)
                                        End If
                                        If IsDBNull(vntrng20(nMostcontig)) Or vntrng20(1) > vntrng20(nMostcontig) Then
                                            vntrng20(nMostcontig) = vntrng20(1)
                                        End If
                                        If mult(nMostcontig) > montarget Then
                                            montarget = mult(nMostcontig)
                                        End If
                                        watertarget = 2
                                    End If
                                    ' Picks the first run, starting at watertarget, whose length
                                    ' equals montarget, so ties go to the earlier run. In the
                                    ' example run 2 (length 1) is passed over and run 3 is chosen,
                                    ' giving NOV to FEB.
                                    iidx = watertarget
                                    Do While mult(iidx) < montarget
                                        iidx = iidx + 1
                                    Loop
                                    sWTBEG = monthnam(abvmoist(iidx))
                                    sWTEND = monthnam(belmoist(iidx))
                                    vntdepthtowatertab = IIf(IsDBNull(vntrng(iidx)), _
                                               Nothing, _
                                               Format((vntrng(iidx) / 30.48), "0.0"))
                                    vntdepthtowatertabhigh = IIf(IsDBNull(vntrng20(iidx)), _
                                                   Nothing, _
                                                   Format((vntrng20(iidx) / 30.48), "0.0"))
                                    mutarget = iidx
                                End If
                                ' Perched test: each month of the chosen run is checked, starting
                                ' at its first month and wrapping past December. A month counts
                                ' only if a wet layer has a non-wet layer below it. One month that
                                ' fails makes the table APPAR; if every month passes it is PERCH.
                                BO300RVIND = True
                                For iidx = 0 To (montarget - 1)
                                    nWetMonth = abvmoist(mutarget) + iidx
                                    ' Wraps past December, e.g. start month 11 plus offset 2 gives
                                    ' 13, which becomes month 1.
                                    If nWetMonth > 12 Then
                                        nWetMonth = nWetMonth - 12
                                    End If

                                    bWetMonth = False
                                    strsoil = "SELECT soimoiststat, soimoistdept_r " &
                                            "FROM comonth, cosoilmoist " &
                                            "WHERE soimoistdept_r IS NOT NULL " &
                                            "AND comonth.comonthkey = ?" &
                                            " AND comonth.comonthkey = cosoilmoist.comonthkey " &
                                            "ORDER BY soimoistdept_r"
                                    Try
                                        cmd2 = New OleDbCommand(strsoil, OleDbConnection2)
                                        cmd2.Parameters.AddWithValue("@comonthkey", sMonDispValue(nWetMonth))
                                        If cmd2.Connection.State = 0 Then cmd2.Connection.Open()
                                        rstmoistmos = cmd2.ExecuteReader(CommandBehavior.CloseConnection)

                                        bWtKy = False
                                        Do While rstmoistmos.Read()
                                            ' Layers arrive shallowest first. bWtKy records that a
                                            ' wet layer was seen, and the first non-wet layer
                                            ' after it marks the month.
                                            If Convert.ToString(rstmoistmos("soimoiststat")) = "Wet" Or Convert.ToString(rstmoistmos("soimoiststat")) = "Saturation from capillary fringe" Then
                                                bWtKy = True
                                            Else
                                                If bWtKy Then
                                                    bWetMonth = True
                                                    Exit Do
                                                End If
                                            End If
                                            nCntrstWaterTableKind = nCntrstWaterTableKind + 1
                                        Loop

                                        If Not rstWTM.IsClosed Then rstWTM.Close()
                                        If Not rstmoistmos.IsClosed Then rstmoistmos.Close()
                                    Catch emsg As Exception
                                        putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+WinPst_Create_Data")
                                    End Try

                                    If Not bWetMonth Then
                                        BO300RVIND = False
                                        Exit For
                                    End If

                                Next
                                If BO300RVIND Then
                                    sWaterTables = "PERCH"
                                Else
                                    sWaterTables = "APPAR"
                                End If
                                ' hwt_lt_24 is 1 only for an apparent water table whose top is at
                                ' most 2 (the depth here is in feet). The formatted text is
                                ' compared as a number under Option Strict Off.
                                If vntdepthtowatertab <= 2 And sWaterTables = "APPAR" Then
                                    nUser_hwt_lt_24 = 1
                                Else
                                    nUser_hwt_lt_24 = 0
                                End If
                            End If
                        Catch emsg As Exception
                            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+WinPst_Create_Data")
                        End Try

                        ' Only non-null values are rounded: the depth to whole inches, pH to one
                        ' decimal and organic matter to two.
                        If Not IsDBNull(vntO10DEPB) Then vntO10DEPB = Math.Round(vntO10DEPB)
                        If Not IsDBNull(vntO10RVPHL) Then vntO10RVPHL = Math.Round(vntO10RVPHL, 1)
                        If Not IsDBNull(vntO10RVPHH) Then vntO10RVPHH = Math.Round(vntO10RVPHH, 1)
                        If Not IsDBNull(vntO10DISL) Then vntO10DISL = Math.Round(vntO10DISL, 2)
                        If Not IsDBNull(vntO10DISH) Then vntO10DISH = Math.Round(vntO10DISH, 2)
                        If Not IsDBNull(vntO10DISR) Then vntO10DISR = Math.Round(vntO10DISR, 2)
                        ' Each column is set in its own Try, so a column that is missing or
                        ' rejects the value loses only that value, not the row.
                        rstWinPstDatatableRows = rstWinPst.Tables(0).Rows
                        rstWinPstNewRow = rstWinPst.Tables(0).NewRow
                        Try
                            rstWinPstNewRow("state") = sLegend_ssaid
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("ssaid") = sLegend_ssaname
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("ssaname") = strSSA
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("musym") = sMapUnit_musym
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("mukey") = sMapUnit_mukey
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("seqnum") = iRec
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("comp_name") = sComponent_compname
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("texture") = strO10DIST
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("pct_comp") = iComponent_comppct_r
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("slope_l") = vntComponent_slope_l
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("slope_h") = vntComponent_slope_h
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("wtdepl") = vntdepthtowatertab
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("wtdeph") = vntdepthtowatertabhigh
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("wtkind") = sWaterTables
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("wtbeg") = sWTBEG
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("wtend") = sWTEND
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("hydro") = sComponent_hydgrp
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("h1_depth") = vntO10DEPB
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("user_depth") = vntO10DEPB
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            ' kfact rules: an empty string or "0" gives NULL, numeric text is
                            ' stored as a Double (e.g. ".37" gives 0.37), and any other text gives
                            ' NULL.
                            If (strKwfact = "" Or strKwfact = "0") Then
                                rstWinPstNewRow("kfact") = Convert.DBNull
                                putLogFunctions.WriteToLogFile("D> SSURGO WinPST_Create_Data setting vntKfact=null", 2)
                            Else
                                If IsNumeric(strKwfact) Then
                                    rstWinPstNewRow("kfact") = CDbl(strKwfact)
                                    putLogFunctions.WriteToLogFile("D> SSURGO WinPST_Create_Data vntKfact=" & strKwfact, 2)
                                Else
                                    rstWinPstNewRow("kfact") = Convert.DBNull
                                    putLogFunctions.WriteToLogFile("D> SSURGO WinPST_Create_Data setting vntKfact=null", 2)
                                End If
                            End If
                        Catch emsg As Exception
                            rstWinPstNewRow("kfact") = Convert.DBNull
                            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("om_l") = vntO10DISL
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            ' user_om is om_r when present, or else the midpoint of om_l and om_h,
                            ' e.g. 1 and 3 give 2. Otherwise it keeps the new row's default value.
                            If Not IsDBNull(vntO10DISR) Then
                                rstWinPstNewRow("user_om") = vntO10DISR
                            Else
                                If Not IsDBNull(vntO10DISL) And Not IsDBNull(vntO10DISH) And IsDBNull(vntO10DISR) Then
                                    rstWinPstNewRow("user_om") = Math.Round((vntO10DISL + vntO10DISH) / 2, 2)
                                End If
                            End If
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("om_h") = vntO10DISH
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("rockdepl") = vntRockdepl
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("rockdeph") = vntRockdeph
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("phl") = vntO10RVPHL
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("phh") = vntO10RVPHH
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("shrinksw") = strO10RVCEC7
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            ' Cracks deeper than 24 are never derived here; the flag is always
                            ' written as False.
                            rstWinPstNewRow("CRACKSGR24") = False
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            rstWinPstNewRow("slopegr15") = vntSlopegr15
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        Try
                            ' For a dual hydrologic group, the first row's hwt_lt_24 is False and
                            ' only the second row gets the water-table result.
                            If sslope2 = "" Then
                                rstWinPstNewRow("hwt_lt_24") = nUser_hwt_lt_24
                            Else
                                rstWinPstNewRow("hwt_lt_24") = False
                            End If
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        ' AcceptChanges marks every row of the DataSet unchanged after each add.
                        ' putSoilLoaded later reads all rows regardless of state.
                        Try
                            rstWinPstDatatableRows.Add(rstWinPstNewRow)
                            rstWinPst.AcceptChanges()
                        Catch e As Exception
                            putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                        End Try
                        ' A dual group adds a second row with the same values except hydro, which
                        ' takes the second letter, and hwt_lt_24, which takes the water-table
                        ' result.
                        If sslope2 <> "" Then
                            rstWinPstNewRow = rstWinPst.Tables(0).NewRow
                            Try
                                rstWinPstNewRow("state") = sLegend_ssaid
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("ssaid") = sLegend_ssaname
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("ssaname") = strSSA
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("musym") = sMapUnit_musym
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("mukey") = sMapUnit_mukey
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("seqnum") = iRec
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("comp_name") = sComponent_compname
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("texture") = strO10DIST
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("pct_comp") = iComponent_comppct_r
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("slope_l") = vntComponent_slope_l
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("slope_h") = vntComponent_slope_h
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("wtdepl") = vntdepthtowatertab
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("wtdeph") = vntdepthtowatertabhigh
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("wtkind") = sWaterTables
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("wtbeg") = sWTBEG
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("wtend") = sWTEND
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("hydro") = sslope2
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try

                            Try
                                rstWinPstNewRow("h1_depth") = vntO10DEPB
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("user_depth") = vntO10DEPB
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                If (strKwfact = "" Or strKwfact = "0") Then
                                    rstWinPstNewRow("kfact") = Convert.DBNull
                                    putLogFunctions.WriteToLogFile("D> SSURGO WinPST_Create_Data setting vntKfact=null", 2)
                                Else
                                    If IsNumeric(strKwfact) Then
                                        rstWinPstNewRow("kfact") = CDbl(strKwfact)
                                        putLogFunctions.WriteToLogFile("D> SSURGO WinPST_Create_Data vntKfact=" & strKwfact, 2)
                                    Else
                                        rstWinPstNewRow("kfact") = Convert.DBNull
                                        putLogFunctions.WriteToLogFile("D> SSURGO WinPST_Create_Data setting vntKfact=null", 2)
                                    End If
                                End If
                            Catch emsg As Exception
                                rstWinPstNewRow("kfact") = Convert.DBNull
                                putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("om_l") = vntO10DISL
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                If Not IsDBNull(vntO10DISR) Then
                                    rstWinPstNewRow("user_om") = vntO10DISR
                                Else
                                    If Not IsDBNull(vntO10DISL) And Not IsDBNull(vntO10DISH) And IsDBNull(vntO10DISR) Then
                                        rstWinPstNewRow("user_om") = Math.Round((vntO10DISL + vntO10DISH) / 2, 2)
                                    End If
                                End If
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("om_h") = vntO10DISH
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("rockdepl") = vntRockdepl
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("rockdeph") = vntRockdeph
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("phl") = vntO10RVPHL
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("phh") = vntO10RVPHH
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("shrinksw") = strO10RVCEC7
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("CRACKSGR24") = False
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstNewRow("slopegr15") = vntSlopegr15
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try

                                rstWinPstNewRow("hwt_lt_24") = nUser_hwt_lt_24

                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                            Try
                                rstWinPstDatatableRows.Add(rstWinPstNewRow)
                                rstWinPst.AcceptChanges()
                            Catch e As Exception
                                putLogFunctions.WriteToErrorLogFile(e.Message, e, Me.ToString & "+WinPst_Create_Data")
                            End Try
                        End If
                    End If
                Catch emsg As Exception
                    ' A failure anywhere in the component's processing is logged, no row is added
                    ' for it, and the loop continues with the next component.
                    putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+WinPst_Create_Data")
                    Dim sDetail() As String = New String(6) {}
                    sDetail(0) = emsg.Message
                    sDetail(1) = vbCr & vbCr
                    sDetail(2) = emsg.StackTrace
                    sDetail(3) = vbCr & vbCr
                    sDetail(4) = emsg.TargetSite.ToString
                    sDetail(5) = vbCr
                    sDetail(6) = emsg.GetType().ToString
                    Dim myErrorDetail As String = String.Concat(sDetail)
                End Try
                ' Progress bookkeeping: nStartRec counts rows within the current area and
                ' nResultCntr counts rows overall. When nStartRec reaches the area's count and
                ' another entry exists, the next entry sets the bar's maximum and name, and
                ' nStartRec returns to 1. Bar values are only set while they are within their
                ' maximum.
                If nPrgTotal > 0 Then
                    nStartRec = nStartRec + 1
                    nResultCntr = nResultCntr + 1
                    If nStartRec >= nSoilModelCount Then
                        If nprgCount < UBound(aPrgAreas) Then
                            nprgCount = nprgCount + 1
                            sClauseAreaSsaname = aPrgAreas(nprgCount).Split("~")
                            If UBound(sClauseAreaSsaname) = 1 Then
                                sClauseArea = sClauseAreaSsaname(0)
                                nSoilModelCount = sClauseAreaSsaname(1)
                            End If
                            nStartRec = 1
                            frmP.WcShowProgressbars1.WCSSAProgressMax = nSoilModelCount
                            frmP.WcShowProgressbars1.WCSSAName = sClauseArea
                            frmP.WcShowProgressbars1.WCNbrOf = String.Format("( {0} of {1} )", nprgCount + 1, UBound(aPrgAreas) + 1)
                        End If
                    End If
                    If nStartRec <= nSoilModelCount Then
                        frmP.WcShowProgressbars1.WCSSAProgress = nStartRec
                        frmP.WcShowProgressbars1.WCSSARows = nStartRec.ToString()
                    End If
                    If nResultCntr <= nPrgTotal Then frmP.WcShowProgressbars1.WCAllProgress = nResultCntr
                    ' DoEvents keeps the form painting during the long loop.
                    System.Windows.Forms.Application.DoEvents()
                End If
                ' Logs the time each component took and the lookup counters, at log level 2.
                nCntrstSoilModelCount = nCntrstSoilModelCount + 1
                trngStopTime = Date.Now()
                trngDeltaTime = trngStopTime.Subtract(trngStartTime)
                putLogFunctions.WriteToLogFile("D> SSURGO WinPST_Create_Data Rowtime: " & nCntrstSoilModelCount.ToString & "-" & Convert.ToString(trngDeltaTime.TotalMilliseconds), 2)
                putLogFunctions.WriteToLogFile("D> SSURGO WinPST_Create_Data Readers nCntrstCRestrict:" & nCntrstCRestrict.ToString & _
                                 " nCntrstWaterTableMonth:" & nCntrstWaterTableMonth.ToString & _
                                 " nCntrstWaterTableKind:" & nCntrstWaterTableKind.ToString & _
                                 " nCntrstHorz:" & nCntrstHorz.ToString & _
                                 " nCntrstHTexGrp:" & nCntrstHTexGrp.ToString & _
                                 " nCntrstHTexGrpCount:" & nCntrstHTexGrpCount.ToString, 2)
            Loop While rstSoiljlist.Read()
            ' After the last row, the reader and both lookup connections are closed and the form
            ' is disposed before the rows are saved.
            If Not rstSoiljlist.IsClosed Then rstSoiljlist.Close()
            If cmd1.Connection.State = ConnectionState.Open Then cmd1.Connection.Close()
            If cmd2 IsNot Nothing AndAlso cmd2.Connection.State = ConnectionState.Open Then cmd2.Connection.Close()
            If Not frmP Is Nothing Then frmP.Dispose()
            ' Writes every row now in Tables(0) to SoilLoaded and records the source file details
            ' for the areas in aSymbol.
            putSoilLoaded(rstWinPst)
            trngstoptottime = Date.Now()
            trngDeltaTime = trngstoptottime.Subtract(trngstarttottime)
            putLogFunctions.WriteToLogFile("D> SSURGO WinPST_Create_Data Tottime: " & sClauseArea.ToString & "-" & Convert.ToString(trngDeltaTime.TotalMilliseconds), 2)
            Return "OK"

        Catch emsg As Exception
            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+WinPst_Create_Data")
            MsgBox(emsg.Message, vbCritical, emsg.StackTrace)
            Return emsg.Message
        Finally
            If Not frmP Is Nothing Then frmP.Dispose()
        End Try
        Return "OK"
    End Function
    ''' <summary>
    ''' Representative value: value_r when present, or else the midpoint of value_l and value_h
    ''' (e.g. 4 and 8 give 6), or else DBNull. The arithmetic on Object values depends on late
    ''' binding under Option Strict Off. Any failure is logged and returns DBNull.
    ''' </summary>
    Public Function RV(ByVal value_l As Object, ByVal value_r As Object, ByVal value_h As Object) As Object
        Try
            If Not IsDBNull(value_r) Then
                Return value_r
            Else
                If Not IsDBNull(value_l) And Not IsDBNull(value_h) Then
                    Return (value_l + value_h) / 2
                Else
                    Return DBNull.Value
                End If
            End If
        Catch emsg As Exception
            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+RV")
            Return DBNull.Value
        End Try
    End Function
    ''' <summary>
    ''' Inserts every row of rstWinPst.Tables(0) into SoilLoaded with consecutive SoilLoadedID
    ''' values. Then, when sDBPath names an existing file, it adds one SoilLoadedDB row per area in
    ''' aSymbol. That row holds the source file's name, size, date and path and the catalog version,
    ''' which chk4SameDBFile compares on later runs.
    ''' </summary>
    Public Sub putSoilLoaded(ByVal rstWinPst As DataSet)
        Dim rwinpst As DataRow
        Dim cmd As New OleDbCommand
        Dim nRecCount As Integer
        Dim errcnt As Integer
        Dim sbString As New System.Text.StringBuilder
        Dim sQuote As String = """"
        errcnt = 0

        Dim getFile As String
        Dim sSAName As String = String.Empty
        Dim sSADate As String = String.Empty
        Dim sSASize As String = String.Empty
        Dim sSAPath As String = String.Empty

        Dim sSAUseCatalog As String = String.Empty
        Dim sSAVersion As String = String.Empty
        Dim sSAVerest As String = String.Empty

        Try
            If cnnStssaid.State = ConnectionState.Closed Then cnnStssaid.Open()
            cmd.Connection = cnnStssaid
            cmd.CommandText = "SELECT MAX(SoilLoadedID) from SoilLoaded"
            ' The next id is the SafeIntegerValue result for the current maximum plus one.
            ' nRecCount only grows after a successful insert, so a failed row leaves no gap in the
            ' ids.
            nRecCount = SafeIntegerValue(cmd.ExecuteScalar)
            nRecCount = nRecCount + 1

            putLogFunctions.WriteToLogFile("D> SSURGO putSoilLoaded nRecCount=" & nRecCount.ToString(), 2)
            For Each rwinpst In rstWinPst.Tables(0).Rows
                Try
                    ' The INSERT text is built by hand. Strings are wrapped in double quotes after
                    ' formatDblQuoteStrings, numbers go through formatDoulbes, and flags are
                    ' written as CBool text. The value order must match the column list one for
                    ' one; formatDoulbes appends its own trailing comma.
                    With sbString
                        .Length = 0
                        .Append("Insert into SoilLoaded(SoilLoadedID, STATE, SSAID, SSANAME, ")
                        .Append("MUSYM, SEQNUM, COMP_NAME, TEXTURE, PCT_COMP, SLOPE_L, SLOPE_H, ")
                        .Append("WTDEPL, WTDEPH, WTKIND, WTBEG, WTEND, HYDRO, H1_DEPTH, USER_DEPTH, ")
                        .Append("KFACT, OM_L, OM_H, USER_OM, ROCKDEPL, ROCKDEPH, PHL, PHH, SHRINKSW, ")
                        .Append("SLOPEGR15, CRACKSGR24, HWT_LT_24, TAGGED, MUKEY)")
                        .Append(" Values(")
                        .Append(nRecCount & ", ")
                        .Append(sQuote & formatDblQuoteStrings(rwinpst("STATE").ToString) & sQuote & ", ")
                        .Append(sQuote & formatDblQuoteStrings(rwinpst("SSAID").ToString) & sQuote & ", ")
                        .Append(sQuote & formatDblQuoteStrings(rwinpst("SSANAME").ToString) & sQuote & ", ")
                        .Append(sQuote & formatDblQuoteStrings(rwinpst("MUSYM").ToString) & sQuote & ", ")
                        formatDoulbes(sbString, rwinpst("SEQNUM"))
                        .Append(sQuote & formatDblQuoteStrings(rwinpst("COMP_NAME").ToString) & sQuote & ", ")
                        .Append(sQuote & formatDblQuoteStrings(rwinpst("TEXTURE").ToString) & sQuote & ", ")
                        formatDoulbes(sbString, rwinpst("PCT_COMP"))
                        formatDoulbes(sbString, rwinpst("SLOPE_L"))
                        formatDoulbes(sbString, rwinpst("SLOPE_H"))

                        formatDoulbes(sbString, rwinpst("WTDEPL"))
                        formatDoulbes(sbString, rwinpst("WTDEPH"))
                        .Append(sQuote & formatDblQuoteStrings(rwinpst("WTKIND").ToString) & sQuote & ", ")
                        .Append(sQuote & formatDblQuoteStrings(rwinpst("WTBEG").ToString) & sQuote & ", ")
                        .Append(sQuote & formatDblQuoteStrings(rwinpst("WTEND").ToString) & sQuote & ", ")
                        .Append(sQuote & formatDblQuoteStrings(rwinpst("HYDRO").ToString) & sQuote & ", ")
                        formatDoulbes(sbString, rwinpst("H1_DEPTH"))
                        formatDoulbes(sbString, rwinpst("USER_DEPTH"))
                        formatDoulbes(sbString, rwinpst("KFACT"))
                        formatDoulbes(sbString, rwinpst("OM_L"))
                        formatDoulbes(sbString, rwinpst("OM_H"))
                        formatDoulbes(sbString, rwinpst("USER_OM"))
                        formatDoulbes(sbString, rwinpst("ROCKDEPL"))
                        formatDoulbes(sbString, rwinpst("ROCKDEPH"))
                        formatDoulbes(sbString, rwinpst("PHL"))
                        formatDoulbes(sbString, rwinpst("PHH"))
                        .Append(sQuote & formatDblQuoteStrings(rwinpst("SHRINKSW").ToString) & sQuote & ", ")
                        ' CBool turns 0/1 flags and Boolean values into True or False, which Jet
                        ' SQL accepts as literals.
                        .Append(CBool(rwinpst("SLOPEGR15")) & ", ")
                        .Append(CBool(rwinpst("CRACKSGR24")) & ", ")
                        .Append(CBool(rwinpst("HWT_LT_24")) & ", ")
                        ' Every new row is written with TAGGED set to 0.
                        .Append("0, ")
                        .Append(sQuote & formatDblQuoteStrings(rwinpst("MUKEY").ToString) & sQuote & " )")
                    End With
                    cmd.CommandText = sbString.ToString
                    putLogFunctions.WriteToLogFile("D> SSURGO putSoilLoaded CommandText=" & sbString.ToString, 4)
                    cmd.ExecuteNonQuery()
                    nRecCount = nRecCount + 1
                Catch emsg As Exception
                    putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+putSoilLoaded")
                    ' Each failed insert is logged, but only the first five are shown in message
                    ' boxes, so a bad batch does not open a dialog for every row.
                    If errcnt < 5 Then
                        System.Windows.Forms.MessageBox.Show(emsg.ToString & emsg.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        errcnt = errcnt + 1
                    End If
                End Try
            Next rwinpst
            ' File.Exists is False for a folder, so this part runs only after DBPath has been
            ' given a file path.
            If IO.File.Exists(sDBPath) Then
                ' The result is split on "~" into name, size, date and path. Any other shape
                ' leaves all four empty.
                getFile = WinPstCommon.GetFileInfo(sDBPath, "C", "")
                If Not getFile = String.Empty Then
                    Dim justFile() As String = getFile.Split("~")
                    If (UBound(justFile) = 3) Then
                        sSAName = justFile(0).ToString
                        sSASize = justFile(1).ToString
                        sSADate = justFile(2).ToString
                        sSAPath = justFile(3).ToString
                    End If
                End If
                cmd.CommandText = "SELECT MAX(SoilLoadedDBID) from SoilLoadedDB"
                nRecCount = SafeIntegerValue(cmd.ExecuteScalar())
                nRecCount = nRecCount + 1
                ' Adds one SoilLoadedDB row per generated area, with state and id split as in
                ' WinPst_Create_Data. A case-insensitive match in the catalog gives "Y" and its
                ' version values; with no match or no catalog the row gets "N" and empty versions.
                For i As Integer = 0 To (UBound(aSymbol))
                    sSAUseCatalog = "N"
                    sSAVersion = ""
                    sSAVerest = ""
                    If Not dtSacatalog Is Nothing Then
                        For Each rwinpstSACount As DataRow In dtSacatalog.Rows
                            If rwinpstSACount("areasymbol").ToString.ToLower = aSymbol(i).ToString.ToLower Then
                                sSAVersion = Trim(rwinpstSACount("saversion").ToString)
                                sSAVerest = Trim(rwinpstSACount("saverest").ToString)
                                sSAUseCatalog = "Y"
                                Exit For
                            End If
                        Next
                    End If
                    With sbString
                        .Length = 0
                        .Append("Insert into SoilLoadedDB(SoilLoadedDBID, State, Ssaid, SAUseCatalog, SAVersion, SAVersionEstablished, SourceName, SourceDate, SourceSize, SourcePath, AddDate)")
                        .Append(" Values(")
                        .Append(nRecCount & ", ")
                        .Append(sQuote & formatDblQuoteStrings(aSymbol(i).ToString.Substring(0, 2)) & sQuote & ", ")
                        .Append(sQuote & formatDblQuoteStrings(aSymbol(i).ToString.Substring(2)) & sQuote & ", ")
                        .Append(sQuote & sSAUseCatalog.Trim.ToString & sQuote & ", ")
                        .Append(sQuote & formatDblQuoteStrings(sSAVersion.Trim.ToString) & sQuote & ", ")
                        .Append(sQuote & formatDblQuoteStrings(sSAVerest.Trim.ToString) & sQuote & ", ")
                        .Append(sQuote & formatDblQuoteStrings(sSAName.Trim.ToString) & sQuote & ", ")
                        .Append(sQuote & formatDblQuoteStrings(sSADate.Trim.ToString) & sQuote & ", ")
                        .Append(sQuote & formatDblQuoteStrings(sSASize.Trim.ToString) & sQuote & ", ")
                        .Append(sQuote & formatDblQuoteStrings(sSAPath.Trim.ToString) & sQuote & ", ")
                        ' AddDate is the current local time, written as text in the current
                        ' culture's format.
                        .Append(sQuote & System.DateTime.Now.ToString & sQuote & ")")
                    End With
                    cmd.CommandText = sbString.ToString
                    cmd.ExecuteNonQuery()
                    nRecCount = nRecCount + 1
                    putLogFunctions.WriteToLogFile("D> SSURGO putSoilLoaded File name=" & sSAName.ToString & " size=" & sSASize.ToString & " date=" & sSADate.ToString & " SAUseCatalog=" & sSAUseCatalog.ToString & " sSAVersion=" & sSAVersion.ToString & " sSAVerest=" & sSAVerest.ToString, 4)
                Next
            End If
            ' The connection is closed on success here and again in Finally, which also covers the
            ' error path.
            If cnnStssaid.State = ConnectionState.Open Then cnnStssaid.Close()
        Catch emsg As Exception
            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+putSoilLoaded")
        Finally
            If cnnStssaid.State = ConnectionState.Open Then cnnStssaid.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes one numeric value of the INSERT that putSoilLoaded builds. The CDec conversion before
    ''' formatting gives plain decimal text, e.g. 7.87 is written as 7.87.
    ''' </summary>
    Private Sub formatDoulbes(ByRef sbString As System.Text.StringBuilder, ByVal oObj As Object)
        Try
            ' Only a value whose runtime type is Double is written; DBNull and every other type,
            ' Integer included, become NULL. Each call appends one value and a comma, which keeps
            ' the value list aligned with the columns. The number is turned to text with a
            ' period as the decimal separator, whatever the current culture.
            If oObj.GetType.Name = "Double" Then
                sbString.Append(CDec(oObj).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", ")
            Else
                sbString.Append("NULL, ")
            End If
        Catch emsg As Exception
            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+formatDoulbes")
        End Try
    End Sub
    ''' <summary>
    ''' Returns rWinPst with a "Soil_ma" table filled from SoilLoaded for the selected areas, after
    ''' generating any selected area not yet stored. With no aSSAIN every survey area is selected;
    ''' otherwise the selection comes from the global sgblstssaid. Returns Nothing when any step
    ''' throws.
    ''' </summary>
    Public Function chkForSoilLoaded(ByRef rWinPst As DataSet, Optional ByVal aSSAIN As System.Array = Nothing) As DataSet
        Dim dsSSAInfo, rWinPstTmp As DataSet
        Dim rSSAInfo As DataRow
        Dim cmdSSAInfo As New OleDbCommand
        Dim bResult As Boolean = True
        Dim ilast, iresult As Integer
        Dim sbWherein As New System.Text.StringBuilder
        Dim sdSSASymbolSelected As New System.Collections.Specialized.StringDictionary
        Dim sSAID As String
        Dim sWhereState As String = String.Empty
        Dim sWheresql As String = String.Empty
        Dim sResult As String = String.Empty

        Try
            ' Clears the previous call's list, so putSoilLoaded only records areas generated in
            ' this call.
            aSymbol = Nothing
            sbWherein.Remove(0, sbWherein.Length)
            putLogFunctions.WriteToLogFile("D> SSURGO chkForSoilLoaded Start", 2)
            Dim dtStssaid As DataTable = getSurveyAreas()
            ' The catalog must be loaded before chk4SameDBFile and putSoilLoaded run, because both
            ' read dtSacatalog.
            dtSacatalog = getSACatalog()
            If aSSAIN Is Nothing Then
                For Each rSSAInfo In dtStssaid.Rows
                    ' Splits SSANAME at its last colon: "Sample County: XY123" gives key "xy123"
                    ' and value "sample county". StringDictionary stores keys in lower case and
                    ' throws on a duplicate key, which sends the whole call to the outer handler.
                    ilast = rSSAInfo("SSANAME").ToString.LastIndexOf(":")
                    If ilast > 0 Then
                        sdSSASymbolSelected.Add(Trim(rSSAInfo("SSANAME").ToString.ToLower.Substring(ilast + 1)), _
                                                Trim(rSSAInfo("SSANAME").ToString.ToLower.Substring(0, ilast)))
                        sSAID = Trim(rSSAInfo("SSANAME").ToString.ToLower.Substring(ilast + 1))
                        If sbWherein.Length = 0 Then
                            ' Builds the SoilLoaded filter on the state and id parts of each
                            ' symbol, e.g. ' WHERE (STATE = "xy" AND SSAID = "123") OR (...)'.
                            sbWherein.AppendFormat(" WHERE (STATE = ""{0}"" AND SSAID = ""{1}"")", formatDblQuoteStrings(sSAID.Substring(0, 2)), _
                                        formatDblQuoteStrings(sSAID.Substring(2)))
                        Else
                            sbWherein.AppendFormat(" OR (STATE = ""{0}"" AND SSAID = ""{1}"")", formatDblQuoteStrings(sSAID.Substring(0, 2)), _
                                        formatDblQuoteStrings(sSAID.Substring(2)))
                        End If
                    End If
                Next
            Else
                ' Entries in sgblstssaid are separated by "|" and use the same "name: symbol"
                ' form. A value of two characters or fewer selects nothing.
                If sgblstssaid.Trim.Length > 2 Then
                    Dim sPSSA As String() = Split(sgblstssaid, "|")
                    For i As Integer = 0 To sPSSA.Length - 1
                        ilast = sPSSA.GetValue(i).ToString.LastIndexOf(":")
                        If ilast > 0 Then
                            sdSSASymbolSelected.Add(Trim(sPSSA.GetValue(i).ToString.ToLower.Substring(ilast + 1)), _
                                                    Trim(sPSSA.GetValue(i).ToString.ToLower.Substring(0, ilast)))
                            sSAID = Trim(sPSSA.GetValue(i).ToString.ToLower.Substring(ilast + 1))
                            If sbWherein.Length = 0 Then
                                sbWherein.AppendFormat(" WHERE (STATE = ""{0}"" AND SSAID = ""{1}"")", formatDblQuoteStrings(sSAID.Substring(0, 2)), _
                                            formatDblQuoteStrings(sSAID.Substring(2)))
                            Else
                                sbWherein.AppendFormat(" OR (STATE = ""{0}"" AND SSAID = ""{1}"")", formatDblQuoteStrings(sSAID.Substring(0, 2)), _
                                            formatDblQuoteStrings(sSAID.Substring(2)))
                            End If
                        End If
                    Next
                End If
            End If
            putLogFunctions.WriteToLogFile("D> SSURGO chkForSoilLoaded sbWherein=" & sbWherein.ToString, 2)
            putLogFunctions.WriteToLogFile("D> SSURGO chkForSoilLoaded sWherestate=" & sWhereState.ToString, 2)
            If sbWherein.Length > 0 Then
                sWheresql = sbWherein.ToString & " order by COMP_NAME, MUSYM"
            End If
            putLogFunctions.WriteToLogFile("D> SSURGO chkForSoilLoaded sWheresql=" & sWheresql.ToString, 2)
            ' Stale areas are deleted before the stored list is read below, so an area whose
            ' source changed counts as missing and is rebuilt.
            bResult = chk4SameDBFile(dtStssaid, sdSSASymbolSelected)
            putLogFunctions.WriteToLogFile("D> SSURGO chkForSoilLoaded bResult=" & bResult.ToString, 2)
            ' Closed first so the explicit Open below starts from a known state.
            If cnnStssaid.State = ConnectionState.Open Then cnnStssaid.Close()
            cmdSSAInfo.Connection = cnnStssaid
            cmdSSAInfo.CommandText = "SELECT DISTINCT STATE, SSAID, SSANAME from SoilLoaded ORDER BY STATE, SSAID"
            Dim dapSSAInfo As New OleDbDataAdapter(cmdSSAInfo)
            dsSSAInfo = New DataSet
            cnnStssaid.Open()
            dapSSAInfo.Fill(dsSSAInfo, "SSAInfo")
            cnnStssaid.Close()
            ' Removes areas already in SoilLoaded from the selection. The key is STATE plus SSAID,
            ' e.g. "XY" and "123" give "XY123", which matches the lower-case key because
            ' StringDictionary lookups ignore case.
            For Each rSSAInfo In dsSSAInfo.Tables.Item("SSAInfo").Rows
                sWhereState = rSSAInfo("STATE").ToString.Trim + rSSAInfo("SSAID").ToString.Trim
                If sdSSASymbolSelected.ContainsKey(sWhereState) Then
                    sdSSASymbolSelected.Remove(sWhereState)
                End If
            Next
            If sdSSASymbolSelected.Count > 0 Then
                ' Copies the remaining symbols into aSymbol; these are the areas to generate.
                ReDim aSymbol(sdSSASymbolSelected.Count - 1)
                iresult = 0
                Dim SSAObj As System.Collections.DictionaryEntry
                For Each SSAObj In sdSSASymbolSelected
                    aSymbol.SetValue(SSAObj.Key.ToString, iresult)
                    iresult = iresult + 1
                Next
            End If
            If Not aSymbol Is Nothing Then
                ' Clone copies the schema but no rows, so the generated rows go to a scratch
                ' DataSet and reach the caller only through SoilLoaded.
                rWinPstTmp = rWinPst.Clone
                sResult = WinPst_Create_Data(rWinPstTmp, aSymbol)
            End If
            If cnnStssaid.State = ConnectionState.Open Then cnnStssaid.Close()
            cmdSSAInfo.Connection = cnnStssaid
            ' Selects the stored rows for the selection, adding blank SLP, SSRP and SARP columns.
            ' An empty sWheresql returns every stored row.
            cmdSSAInfo.CommandText = "SELECT STATE, SSAID, MUSYM, PCT_COMP, COMP_NAME, TEXTURE, HYDRO, KFACT, USER_OM, USER_DEPTH, SLOPEGR15, CRACKSGR24, HWT_LT_24, '' AS SLP, '' AS SSRP, '' AS SARP, H1_DEPTH, OM_H, OM_L, PHH, PHL, ROCKDEPH, ROCKDEPL, SEQNUM, SHRINKSW, SLOPE_H, SLOPE_L, SSANAME, WTBEG, WTDEPH, WTDEPL, WTEND, WTKIND, MUKEY FROM SoilLoaded " & sWheresql.ToString()
            Dim dapSSAInfo1 As New OleDbDataAdapter(cmdSSAInfo)
            cnnStssaid.Open()
            ' dapSSAInfo wraps the same cmdSSAInfo object, so this Fill runs the SoilLoaded query
            ' just assigned and writes the result to the "Soil_ma" table.
            dapSSAInfo.Fill(rWinPst, "Soil_ma")
            cnnStssaid.Close()
            chkForSoilLoaded = rWinPst
        Catch emsg As Exception
            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+chkForSoilLoaded")
            chkForSoilLoaded = Nothing
        End Try
    End Function
    ''' <summary>
    ''' For each selected area that already has SoilLoaded rows, it decides whether those rows came
    ''' from the current source. If not, it deletes the area's rows from SoilLoaded and
    ''' SoilLoadedDB. Returns False at once when GetFileInfo gives nothing, True when the loop
    ''' completes, and False when an exception is caught.
    ''' </summary>
    Public Function chk4SameDBFile(ByVal dtStssaid As DataTable, ByVal sdSSASymbolSelected As System.Collections.Specialized.StringDictionary) As Boolean
        Dim rSSA As DataRow
        Dim rSACatalog As DataRow
        Dim cmdSSAInfo As New OleDbCommand
        Dim bResult As Boolean = True
        Dim ilast, iCnt As Integer
        Dim sSSASymbol As String
        Dim sleft, sright As String
        Dim sPriorSAUseCatalog, sPriorSAVersion, sPriorSAVerest As String
        Dim sPriorSourceName, sPriorSourceDate, sPriorSourceSize, sPriorSourcePath As String
        sPriorSourceName = String.Empty
        sPriorSourceDate = String.Empty
        sPriorSourceSize = String.Empty
        sPriorSourcePath = String.Empty
        sPriorSAUseCatalog = String.Empty
        sPriorSAVersion = String.Empty
        sPriorSAVerest = String.Empty
        Dim rstSSAFromSoilLoadedDB As OleDbDataReader
        Dim sSACatalogSAVERSION, sSACatalogSAVEREST As String
        sSACatalogSAVERSION = String.Empty
        sSACatalogSAVEREST = String.Empty
        Dim sLocalSourceName As String = String.Empty
        Dim sLocalSourceDate As String = String.Empty
        Dim sLocalSourceSize As String = String.Empty
        Dim sLocalSourcePath As String = String.Empty
        Dim sError As String
        Try
            ' The local source file is described as "name~size~date~path", the same form
            ' putSoilLoaded stores.
            sError = WinPstCommon.GetFileInfo(sDBPath, "C", "")
            If Not sError = String.Empty Then
                Dim justFile() As String = sError.Split("~")
                If (UBound(justFile) = 3) Then
                    sLocalSourceName = justFile(0).ToString
                    sLocalSourceSize = justFile(1).ToString
                    sLocalSourceDate = justFile(2).ToString
                    sLocalSourcePath = justFile(3).ToString
                End If
                putLogFunctions.WriteToLogFile("D> SSURGO chk4SameDBFile File name=" & sLocalSourceName.ToString & " size=" & sLocalSourceSize.ToString & " date=" & sLocalSourceDate.ToString, 2)
            Else
                Return False
            End If

            For Each rSSA In dtStssaid.Rows
                ilast = rSSA("SSANAME").ToString.LastIndexOf(":")
                If ilast > 0 Then
                    sSSASymbol = Trim(rSSA("SSANAME").ToString.ToLower.Substring(ilast + 1))
                    sright = sSSASymbol.Substring(2)
                    sleft = sSSASymbol.Substring(0, 2)
                    putLogFunctions.WriteToLogFile("D> SSURGO chk4SameDBFile chkSoilLoaded sSSASymbol=" & sSSASymbol.ToString, 2)

                    ' Only areas in the current selection are checked; other stored areas are left
                    ' as they are.
                    If sdSSASymbolSelected.ContainsKey(sSSASymbol) Then
                        putLogFunctions.WriteToLogFile("D> SSURGO chk4SameDBFile chkSoilLoaded was selected sSSASymbol=" & sSSASymbol.ToString, 2)
                        If cnnStssaid.State = ConnectionState.Closed Then cnnStssaid.Open()
                        cmdSSAInfo.Connection = cnnStssaid

                        ' The STATE and SSAID parameters stay on the command. The SoilLoadedDB
                        ' query and both DELETE statements reuse them in the same order.
                        cmdSSAInfo.CommandText = "SELECT COUNT(*) FROM SoilLoaded WHERE STATE = ? And SSAID = ?"
                        cmdSSAInfo.Parameters.Clear()
                        cmdSSAInfo.Parameters.AddWithValue("@STATE", sleft.ToString)
                        cmdSSAInfo.Parameters.AddWithValue("@SSAID", sright.ToString)

                        iCnt = SafeIntegerValue(cmdSSAInfo.ExecuteScalar)
                        putLogFunctions.WriteToLogFile("D> SSURGO chk4SameDBFile chkSoilLoaded nRecCount=" & iCnt.ToString, 2)
                        ' Stored rows are treated as stale until one of the checks below shows
                        ' they came from the same source.
                        If iCnt > 0 Then
                            bResult = False
                            sPriorSourceName = String.Empty
                            sPriorSourceDate = String.Empty
                            sPriorSourceSize = String.Empty

                            cmdSSAInfo.CommandText = "SELECT SoilLoadedDBID, SAUseCatalog, SAVersion, SAVersionEstablished, SourceName, SourceDate, SourceSize, SourcePath, AddDate" & _
                                                    " FROM SoilLoadedDB WHERE State = ? AND Ssaid = ?"
                            ' When an area has more than one SoilLoadedDB row, the last row read
                            ' supplies the prior values.
                            rstSSAFromSoilLoadedDB = cmdSSAInfo.ExecuteReader
                            Do While rstSSAFromSoilLoadedDB.Read
                                sPriorSAUseCatalog = SafeNullString(rstSSAFromSoilLoadedDB.GetValue(1))
                                sPriorSAVersion = SafeNullString(rstSSAFromSoilLoadedDB.GetValue(2))
                                sPriorSAVerest = SafeNullString(rstSSAFromSoilLoadedDB.GetValue(3))
                                sPriorSourceName = SafeNullString(rstSSAFromSoilLoadedDB.GetValue(4))
                                sPriorSourceDate = SafeNullString(rstSSAFromSoilLoadedDB.GetValue(5))
                                sPriorSourceSize = SafeNullString(rstSSAFromSoilLoadedDB.GetValue(6))
                                sPriorSourcePath = SafeNullString(rstSSAFromSoilLoadedDB.GetValue(7))
                                putLogFunctions.WriteToLogFile("D> SSURGO chk4SameDBFile chkSoilLoaded sPriorSAUseCatalog=" & sPriorSAUseCatalog.ToString & _
                                        " sPriorSAVersion=" & sPriorSAVersion.ToString & " sPriorSAVerest=" & sPriorSAVerest.ToString & _
                                        " sPriorSourceName=" & sPriorSourceName.ToString & _
                                        " sPriorSourceDate=" & sPriorSourceDate.ToString & " sPriorSourceSize=" & sPriorSourceSize.ToString, 2)
                            Loop
                            ' The reader must be closed before the same connection runs the DELETE
                            ' commands.
                            If Not rstSSAFromSoilLoadedDB Is Nothing Then rstSSAFromSoilLoadedDB.Close()

                            ' With no catalog, the file name, date and size texts must all match
                            ' the prior load; the path is not compared.
                            If dtSacatalog Is Nothing Then
                                If sLocalSourceDate = sPriorSourceDate And sLocalSourceName = sPriorSourceName And sLocalSourceSize = sPriorSourceSize Then
                                    bResult = True
                                    putLogFunctions.WriteToLogFile("D> SSURGO chk4SameDBFile chkSoilLoaded using external bSameDB=" & bResult.ToString, 2)
                                End If
                            Else
                                ' With a catalog, the rows are kept only when the area is found,
                                ' the prior load used the catalog ("Y"), and both version values
                                ' match. A prior "N", different versions, or an area missing from
                                ' the catalog all lead to deletion.
                                For Each rSACatalog In dtSacatalog.Rows
                                    If rSACatalog("areasymbol").ToString.ToLower = sSSASymbol.ToString.ToLower Then
                                        putLogFunctions.WriteToLogFile("D> SSURGO chk4SameDBFile chkSoilLoaded found sacatalog saversion=" & Trim(rSACatalog("saversion").ToString) & " saverest=" & Trim(rSACatalog("saverest").ToString), 2)
                                        If sPriorSAUseCatalog.ToString = "Y" Then
                                            sSACatalogSAVERSION = Trim(rSACatalog("saversion").ToString)
                                            sSACatalogSAVEREST = Trim(rSACatalog("saverest").ToString)

                                            If sSACatalogSAVERSION = sPriorSAVersion And sSACatalogSAVEREST = sPriorSAVerest Then
                                                bResult = True
                                                putLogFunctions.WriteToLogFile("D> SSURGO chk4SameDBFile chkSoilLoaded using sacatalog bSameDB=" & bResult.ToString, 2)
                                            Else
                                                putLogFunctions.WriteToLogFile("D> SSURGO chk4SameDBFile chkSoilLoaded using sacatalog Not the same version bSameDB=" & bResult.ToString, 2)
                                            End If

                                        Else
                                            putLogFunctions.WriteToLogFile("D> SSURGO chk4SameDBFile chkSoilLoaded using sacatalog Not a Y bSameDB=" & bResult.ToString, 2)
                                        End If
                                        Exit For
                                    End If
                                Next
                            End If
                            ' Removes the area from both tables, so chkForSoilLoaded regenerates
                            ' it in the same call.
                            If bResult = False Then
                                cmdSSAInfo.CommandText = "DELETE FROM SoilLoaded WHERE STATE = ? And SSAID = ?"
                                iCnt = cmdSSAInfo.ExecuteNonQuery
                                putLogFunctions.WriteToLogFile("D> SSURGO chk4SameDBFile DELETE SoilLoaded CommandText=" & cmdSSAInfo.CommandText.ToString, 2)
                                putLogFunctions.WriteToLogFile("D> SSURGO chk4SameDBFile DELETE SoilLoaded nDelCount=" & iCnt.ToString, 2)
                                cmdSSAInfo.CommandText = "DELETE FROM SoilLoadedDB WHERE STATE = ? And SSAID = ?"
                                iCnt = cmdSSAInfo.ExecuteNonQuery
                                putLogFunctions.WriteToLogFile("D> SSURGO chk4SameDBFile DELETE SoilLoaded CommandText=" & cmdSSAInfo.CommandText.ToString, 2)
                                putLogFunctions.WriteToLogFile("D> SSURGO chk4SameDBFile DELETE SoilLoadedDB nDelCount=" & iCnt.ToString, 2)
                            End If
                        End If
                    End If
                End If

            Next
            If cnnStssaid.State = ConnectionState.Open Then cnnStssaid.Close()
            chk4SameDBFile = True
        Catch emsg As Exception
            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+chk4SameDBFile")
        End Try
    End Function
    ''' <summary>
    ''' Unlike getSurveyAreas, it returns Nothing on failure. Callers then act as if there is no
    ''' catalog: chk4SameDBFile compares file details instead, and putSoilLoaded writes "N".
    ''' </summary>
    Public Function getSACatalog() As DataTable

        Dim oledbSoilcmd As New OleDbCommand("SELECT   areasymbol, saversion, saverest   FROM sacatalog ", OleDbConnection1)
        Dim oledbSoiladapter As New OleDbDataAdapter(oledbSoilcmd)
        Dim soiltable As New DataTable("saCatalogTable")

        Try
            oledbSoiladapter.Fill(soiltable)

        Catch emsg As Exception
            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+getSACatalog")
            soiltable = Nothing
        End Try
        Return soiltable

    End Function
    ''' <summary>
    ''' Counts the rows the main component query would return for one area, using the same joins, so
    ''' the progress maximum matches the rows actually read. Returns 0 on any error, and
    ''' loadAreasForProgress skips areas with 0.
    ''' </summary>
    Public Function getSoilsSSACount(ByVal sSSA As String) As Integer

        Dim oledbSoilcmd As New OleDbCommand
        Dim nCnt As Integer = 0
        Try

            If cnnOleDbSoil.State = ConnectionState.Closed Then cnnOleDbSoil.Open()
            oledbSoilcmd.Connection = cnnOleDbSoil
            oledbSoilcmd.CommandText = "SELECT count(*) FROM (mapunit INNER JOIN (legend INNER JOIN [SYSTEM - Mapunit Sort Specifications] " & _
            "ON legend.lkey = [SYSTEM - Mapunit Sort Specifications].lkey) ON (legend.lkey = mapunit.lkey) AND (mapunit.mukey = [SYSTEM - Mapunit Sort Specifications].mukey)) INNER JOIN component ON mapunit.mukey = component.mukey WHERE legend.areasymbol = ?"
            oledbSoilcmd.Parameters.AddWithValue("@areasymbol", sSSA)
            nCnt = SafeIntegerValue(oledbSoilcmd.ExecuteScalar)
            If cnnOleDbSoil.State = ConnectionState.Open Then cnnOleDbSoil.Close()
            Return nCnt
        Catch emsg As Exception
            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+getSoilsSSACount")
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Fills aPrgAreas with "area name~count" entries and sums the counts into nPrgTotal for the
    ''' progress window. Areas with no components are left out. Errors are logged, leaving whatever
    ''' was gathered so far.
    ''' </summary>
    Private Sub loadAreasForProgress(ByVal aSSAIN As System.Array)
        Dim rS As DataRow
        Dim nListCount As Integer = 0
        Dim nloopCount As Integer = 0
        Dim iloc As Integer
        Dim sdSSASymbolSelected As New System.Collections.Specialized.StringDictionary
        Dim sSAID, sSSA As String
        Dim ncount As Integer
        Try
            nPrgTotal = 0
            Dim dtStssaid As DataTable = getSurveyAreas()
            ' With no input every survey area is counted, taking the display name and the
            ' lower-case symbol from SSANAME.
            If aSSAIN Is Nothing Then
                For Each rS In dtStssaid.Rows
                    iloc = rS("SSANAME").ToString.LastIndexOf(":")
                    If iloc > 0 Then
                        sSSA = Trim(rS("SSANAME").ToString.Substring(0, iloc))
                        sSAID = Trim(rS("SSANAME").ToString.ToLower.Substring(iloc + 1))
                        ncount = getSoilsSSACount(sSAID)
                        If Not ncount = 0 Then
                            ' The array grows by 50 entries whenever the next index would pass its
                            ' end.
                            If nListCount > UBound(aPrgAreas) Then ReDim Preserve aPrgAreas(nListCount + 50)
                            aPrgAreas(nListCount) = sSSA.Trim.ToString & "~" & ncount
                            nListCount = nListCount + 1
                            nPrgTotal = nPrgTotal + ncount
                        End If
                    End If
                Next
            Else
                ' For the given symbols each one is counted first, and then its display name is
                ' looked up in the survey areas. A symbol not found there gets an empty name but
                ' is still counted.
                For nloopCount = 0 To UBound(aSSAIN)
                    sSAID = aSSAIN(nloopCount)
                    ncount = getSoilsSSACount(sSAID)
                    sSSA = String.Empty
                    If Not ncount = 0 Then
                        For Each rS In dtStssaid.Rows
                            iloc = rS("SSANAME").ToString.LastIndexOf(":")
                            If iloc > 0 Then
                                If sSAID.ToLower = Trim(rS("SSANAME").ToString.ToLower.Substring(iloc + 1)) Then
                                    sSSA = Trim(rS("SSANAME").ToString.Substring(0, iloc))
                                    Exit For
                                End If
                            End If
                        Next

                        If nListCount > UBound(aPrgAreas) Then ReDim Preserve aPrgAreas(nListCount + 50)
                        aPrgAreas(nListCount) = sSSA.Trim.ToString & "~" & ncount
                        nListCount = nListCount + 1
                        nPrgTotal = nPrgTotal + ncount
                    End If
                Next
            End If
            ' Trims the array to the entries used. When no area has components the array keeps its
            ' old size, but nPrgTotal is 0, so progress stays off.
            If nListCount > 0 Then ReDim Preserve aPrgAreas(nListCount - 1)
        Catch emsg As Exception
            putLogFunctions.WriteToErrorLogFile(emsg.Message, emsg, Me.ToString & "+loadAreasForProgress")
        End Try
    End Sub
End Class
