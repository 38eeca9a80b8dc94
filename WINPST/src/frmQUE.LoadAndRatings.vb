' Partial form class that holds the queue form's single instance, sets the form up when it loads
' and computes an active ingredient's risk ratings. GetInstance hands out one shared form, which
' is made again once it has been disposed. frmQUE_Load builds tooltips, list view columns, a
' context menu, the rainfall choice and the Jet connection string for four OleDb connections, then
' fills the soil grid and may open an update web page. UpdateInteractionWindow and
' UpdateInteractionRainfall push shared state (soils, AIs and sgblRain) back into the form.
' CalculateAIRatings fills the rating fields of one clsActiveIngredient, and each failed rating is
' logged and left blank.
Imports VB = Microsoft.VisualBasic
Imports SYS = System
Imports SD = System.Drawing
Imports SW = System.Windows
Imports SWF = System.Windows.Forms
Imports System.IO
Imports SDC = System.Data.OleDb
Imports sds = System.Data.SqlClient

Partial Public Class frmQUE
    Inherits System.Windows.Forms.Form

#Region "Primary Methods"

    ''' <summary>
    ''' A closed form is disposed, so a new one is built when the stored instance is Nothing or
    ''' IsDisposed. On any exception the error is logged and Nothing is returned, so callers must
    ''' test for Nothing.
    ''' </summary>
    Public Shared Function GetInstance() As frmQUE
        'Use this function in order to access the only allowable instance of this form
        Try
            If m_frmQUE Is Nothing Then
                m_frmQUE = New frmQUE
            ElseIf m_frmQUE.IsDisposed Then
                m_frmQUE = New frmQUE
            End If
            GetInstance = m_frmQUE
        Catch excError As System.Exception
            putLogFunctions.WriteToErrorLogFile(excError.Message, excError, "frmQUE+GetInstance")
            GetInstance = Nothing
        End Try
    End Function

    Private Sub frmQUE_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            ' Runs on every activation, not just the first one, so the layout is redone each time
            ' the form regains focus. Errors are logged and not rethrown.
            ResizeControls()
        Catch excError As System.Exception
            putLogFunctions.WriteToErrorLogFile(excError.Message, excError, Me.ToString & "+" & "frmQUE_Activated")
        End Try
    End Sub

    Private Sub frmQUE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim ctxQueClear1 As SWF.ContextMenu
            Dim objMI As SWF.Menu.MenuItemCollection
            Dim NoWEBData As SYS.Exception

            ' The "E>" entry pairs with the "X>" entry at the end of Load. The exit entry is only
            ' written when no exception escapes.
            putLogFunctions.WriteToLogFile("E> frmQUE_Load", 1)
            ' The status message below lets waiting mouse moves through, and a screen rebuilt under
            ' the pointer gets them: the grid's MouseMove handlers need the tooltips and the soil
            ' table style (with the option colours) by then.
            loadToolTips()
            LoadOptionSettings()
            frmQueToolTip = New SWF.ToolTip 'Creates a new tooltip
            frmQueToolTip1 = New SWF.ToolTip 'Creates a new tooltip
            frmQueToolTip.Active = True 'Makes the tooltip window active
            frmQueToolTip.ShowAlways = True
            ' In WinForms, setting AutomaticDelay also resets AutoPopDelay, InitialDelay and
            ' ReshowDelay. AutoPopDelay must therefore be set after it, or the configured visible
            ' time is overwritten.
            frmQueToolTip.AutomaticDelay = nOtherControlsPopup
            frmQueToolTip.AutoPopDelay = nOtherControlsRVisible
            frmQueToolTip1.Active = True 'Makes the tooltip window active
            frmQueToolTip1.ShowAlways = True
            ' The second tooltip takes the grid column header delay pair, kept apart from the
            ' other controls' pair.
            frmQueToolTip1.AutomaticDelay = nGridColumnHeadersPopup
            frmQueToolTip1.AutoPopDelay = nGridColumnHeadersRVisible
            AddSoilTableStyle(grdQUESoil)
            ' The update notice appears only while MSFPUSoilsTabCnt is 0. Incrementing it means
            ' later loads show the "Loading Soils" message instead.
            If MSFPUNewer And MSFPUSoilsTabCnt = 0 Then
                WinPstCommon.StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, "Updated Pesticide data is available from the FENNERIO WIN-PST web site.".ToString)
                MSFPUSoilsTabCnt = MSFPUSoilsTabCnt + 1
            Else
                WinPstCommon.StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, "Loading Soils data, please wait ...") 'Loading Soils data.
            End If
            ' The Jet 4.0 string points at sgblMainDBPath. Mode=Share Deny None lets other
            ' connections open the same file at the same time.
            _sconnect = "Provider=Microsoft.Jet.OLEDB.4.0;Password=""""" _
                                                 & ";User ID=Admin" _
                                                 & ";Data Source=" & sgblMainDBPath _
                                                 & ";Mode=Share Deny None" _
                                                 & ";Extended Properties=""""" _
                                                 & ";Jet OLEDB:System database=""""" _
                                                 & ";Jet OLEDB:Registry Path=""""" _
                                                 & ";Jet OLEDB:Database Password=""""" _
                                                 & ";Jet OLEDB:Engine Type=4" _
                                                 & ";Jet OLEDB:Database Locking Mode=0" _
                                                 & ";Jet OLEDB:Global Partial Bulk Ops=2" _
                                                 & ";Jet OLEDB:Global Bulk Transactions=1" _
                                                 & ";Jet OLEDB:New Database Password=""""" _
                                                 & ";Jet OLEDB:Create System Database=False" _
                                                 & ";Jet OLEDB:Encrypt Database=False" _
                                                 & ";Jet OLEDB:Don't Copy Locale on Compact=False" _
                                                 & ";Jet OLEDB:Compact Without Replica Repair=False" _
                                                 & ";Jet OLEDB:SFP=False"
            ' All four connections get the same string before FillSoilGrid is called.
            OleDbConnection1.ConnectionString = _sconnect
            OleDbConnection2.ConnectionString = _sconnect
            OleDbConnection3.ConnectionString = _sconnect
            OleDbConnection4.ConnectionString = _sconnect
            FillSoilGrid()
            ' This needs the combo to hold at least one item. Otherwise an
            ' ArgumentOutOfRangeException reaches the outer Catch and the rest of Load is skipped.
            cboFindSoils.SelectedIndex = 0

            ' Column order sets the subitem positions: 17 soil columns, MUSYM first and MUKEY
            ' last. Code that adds lvSoils rows must follow this order.
            lvSoils.Columns.Add("MUSYM", 70, SWF.HorizontalAlignment.Center)
            lvSoils.Columns.Add("Percent", 70, SWF.HorizontalAlignment.Center)
            lvSoils.Columns.Add("SOIL", 150, SWF.HorizontalAlignment.Left)
            lvSoils.Columns.Add("Texture", 70, SWF.HorizontalAlignment.Center)
            lvSoils.Columns.Add("User OM", 70, SWF.HorizontalAlignment.Center)
            lvSoils.Columns.Add("User Depth", 70, SWF.HorizontalAlignment.Center)
            lvSoils.Columns.Add("Hydro", 70, SWF.HorizontalAlignment.Center)
            lvSoils.Columns.Add("SLP", 70, SWF.HorizontalAlignment.Left)
            lvSoils.Columns.Add("SSRP", 70, SWF.HorizontalAlignment.Left)
            lvSoils.Columns.Add("SARP", 70, SWF.HorizontalAlignment.Center)
            lvSoils.Columns.Add("Slope", 70, SWF.HorizontalAlignment.Center)
            lvSoils.Columns.Add("Macropores", 70, SWF.HorizontalAlignment.Center)
            lvSoils.Columns.Add("HWT", 70, SWF.HorizontalAlignment.Center)
            lvSoils.Columns.Add("State", 70, SWF.HorizontalAlignment.Center)
            lvSoils.Columns.Add("SSAID", 70, SWF.HorizontalAlignment.Center)
            lvSoils.Columns.Add("SEQNUM", 70, SWF.HorizontalAlignment.Center)
            lvSoils.Columns.Add("MUKEY", 70, SWF.HorizontalAlignment.Center)
            ' Nine pesticide columns, whose order rows added to lvChemicals must match.
            lvChemicals.Columns.Add("PESTICIDE", 170, SWF.HorizontalAlignment.Left)
            lvChemicals.Columns.Add("PC Code", 70, SWF.HorizontalAlignment.Center)
            lvChemicals.Columns.Add("Reg No", 70, SWF.HorizontalAlignment.Center)
            lvChemicals.Columns.Add("PLP", 70, SWF.HorizontalAlignment.Left)
            lvChemicals.Columns.Add("PSRP", 70, SWF.HorizontalAlignment.Left)
            lvChemicals.Columns.Add("PARP", 70, SWF.HorizontalAlignment.Center)
            lvChemicals.Columns.Add("Area", 70, SWF.HorizontalAlignment.Center)
            lvChemicals.Columns.Add("Method", 70, SWF.HorizontalAlignment.Center)
            lvChemicals.Columns.Add("Rate", 70, SWF.HorizontalAlignment.Center)

            ' Only the exact text "HIGH" picks high rainfall; "high", "LOW" or an empty value all
            ' pick low. UpdateInteractionRainfall tests "LOW" instead, so the two methods disagree
            ' on an unknown value.
            If sgblRain = "HIGH" Then
                rdoRainIsHigh.Checked = True
            Else
                rdoRainIsLow.Checked = True
            End If

            ctxQueClear1 = New SWF.ContextMenu
            objMI = ctxQueClear1.MenuItems
            ' All three entries call btnClearQueue_Click, so which queue is cleared depends on how
            ' that handler reads its sender.
            objMI.Add(New SWF.MenuItem("Clear Soils Queue", AddressOf btnClearQueue_Click))
            objMI.Add(New SWF.MenuItem("-"))
            objMI.Add(New SWF.MenuItem("Clear Pesticides Queue", AddressOf btnClearQueue_Click))
            objMI.Add(New SWF.MenuItem("-"))
            objMI.Add(New SWF.MenuItem("Clear Both", AddressOf btnClearQueue_Click))
            ' Only the local reference is dropped; the items stay owned by ctxQueClear1.
            objMI = Nothing
            ' The menu is attached to btnRemove.
            btnRemove.ContextMenu = ctxQueClear1
            frmQueToolTip.SetToolTip(btnClearQueue, "Right-Click to select Clear Queue options.")
            btnClearQueue.Enabled = False
            btnClearQueue.Visible = False
            btnPreview.Enabled = False
            txtExcludePCT_COMP.Text = sExcludePCTComp
            Me.WindowState = SWF.FormWindowState.Maximized
            ' The bee toxicity data is loaded only when dsBeeToxData is still Nothing, so a form
            ' that is made again reuses data already loaded.
            If dsBeeToxData Is Nothing Then
                LoadBeeToxTable()
            End If

            ' When update tables exist, the browser is hidden and a page is loaded only if
            ' PstWebPage has exactly one row. With 0 or 2 rows, x is not 1 and nothing is loaded.
            If Not (dsPstUpdTables Is Nothing) Then
                wbWINPSTPage.Visible = False
                If Not (dsPstUpdTables.Tables Is Nothing) Then
                    Dim x As Integer = 0
                    Try
                        x = 0
                        ' If the PstWebPage table is absent, Tables(...) returns Nothing and .Rows
                        ' throws. The NoWEBData catch logs this at level 2 and Load goes on.
                        x = dsPstUpdTables.Tables("PstWebPage").Rows.Count
                        If x = 1 Then
                            ' ToLower makes "Yes" and "YES" match as well. Any other flag value
                            ' uses PstWebPage's own PWURL.
                            If dsPstUpdTables.Tables("PstWebPageDefault").Rows(0).Item("PWURLDEFAULTUSE").ToString.ToLower = "yes" Then
                                MSFPUURL = dsPstUpdTables.Tables("PstWebPageDefault").Rows(0).Item("PWURLDEFAULT").ToString
                            Else
                                MSFPUURL = dsPstUpdTables.Tables("PstWebPage").Rows(0).Item("PWURL").ToString
                            End If
                            ' Keeps script errors on the remote page from raising dialogs.
                            wbWINPSTPage.ScriptErrorsSuppressed = True
                            wbWINPSTPage.Navigate(MSFPUURL.ToString)
                        End If
                    Catch NoWEBData
                        putLogFunctions.WriteToLogFile("D> frmQUE_Load NOTFOUND: PstWebPage", 2)
                    End Try
                Else
                    putLogFunctions.WriteToLogFile("D> frmQUE_Load NOTFOUND: dsPstUpdTables", 2)
                End If
            End If
            putLogFunctions.WriteToLogFile("X> frmQUE_Load", 1)

        Catch excError As SYS.Exception
            putLogFunctions.WriteToErrorLogFile(excError.Message, excError, Me.ToString & "+" & "frmQUE_Load")
        End Try
    End Sub

    ''' <summary>
    ''' The collection is rebuilt from the current soils and AIs before the list view is filled, so
    ''' the list shows the current queues.
    ''' </summary>
    Public Sub UpdateInteractionWindow()
        Try
            Me.xxInteractions.ReBuildInteractionCollection(Me.xxSoils, Me.xxAIs)
            Me.xxlv = lstvwInteractions
            Me.xxInteractions.FillListViewInteractions(Me.xxlv)
        Catch excError As System.Exception
            putLogFunctions.WriteToErrorLogFile(excError.Message, excError, Me.ToString & "+" & "UpdateInteractionWindow")
        End Try
    End Sub

    Public Sub UpdateInteractionRainfall()
        Try
            ' Any sgblRain other than "LOW", including an empty string, selects high rainfall.
            If sgblRain = "LOW" Then
                Me.rdoRainIsLow.Checked = True
            Else
                Me.rdoRainIsHigh.Checked = True
            End If
        Catch excError As System.Exception
            putLogFunctions.WriteToErrorLogFile(excError.Message, excError, Me.ToString & "+" & "UpdateInteractionRainfall")
        End Try
    End Sub

    ''' <summary>
    ''' HL, KOC and SOL default to 0 when their text is not numeric, so KOC "n/a" rates with koc =
    ''' 0. Each rating sits in its own Try, so one failure blanks only that field. PLP and PARP are
    ''' always computed. PSRP, the human and fish ratings and all symbolic ratings are only set when
    ''' PARP is not "unk"; otherwise they keep their old values. A Nothing AI fails at the first
    ''' property read, and the outer Catch logs it with no field changed.
    ''' </summary>
    Private Sub CalculateAIRatings(ByVal AI As clsActiveIngredient)

        Dim matc As Double
        Dim hl As Double
        Dim koc As Double
        Dim sol As Double
        Try
            hl = 0
            koc = 0
            sol = 0
            If IsNumeric(AI.HL) Then hl = CDbl(AI.HL)
            If IsNumeric(AI.KOC) Then koc = CDbl(AI.KOC)
            If IsNumeric(AI.SOL) Then sol = CDbl(AI.SOL)

            Try
                AI.PLP = Ratings.PLP(hl, koc, sol, AI.APPAREA, AI.APPMETH, AI.APPRATE)
            Catch excError As System.Exception
                putLogFunctions.WriteToErrorLogFile(excError.Message, excError, Me.ToString & "+" & "CalculateAIRatings")
                AI.PLP = ""
            End Try

            Try
                AI.PARP = Ratings.PARP(hl, koc, sol, AI.APPAREA, AI.APPMETH, AI.APPRATE)
            Catch excError As System.Exception
                putLogFunctions.WriteToErrorLogFile(excError.Message, excError, Me.ToString & "+" & "CalculateAIRatings")
                AI.PARP = ""
            End Try

            'PARP rating not really valid for non TC or TG pesticides
            If AI.PARP <> "unk" Then
                Try
                    AI.PSRP = Ratings.PSRP(hl, koc, sol, AI.APPAREA, AI.APPMETH, AI.APPRATE)
                Catch excError As System.Exception
                    putLogFunctions.WriteToErrorLogFile(excError.Message, excError, Me.ToString & "+" & "CalculateAIRatings")
                    AI.PSRP = ""
                End Try

                Try
                    ' The human rating reuses the matc variable for the HUMANTOX value. A
                    ' non-numeric value gives a blank rating rather than an error.
                    If IsNumeric(AI.HUMANTOX) Then
                        matc = CDbl(AI.HUMANTOX)
                        AI.EATHuman = Ratings.human_rating(matc)
                    Else
                        AI.EATHuman = ""
                    End If

                Catch excError As System.Exception
                    putLogFunctions.WriteToErrorLogFile(excError.Message, excError, Me.ToString & "+" & "CalculateAIRatings")
                    AI.EATHuman = ""
                End Try
                Try
                    If IsNumeric(AI.MATC) Then
                        matc = CDbl(AI.MATC)
                        AI.EATMATC = Ratings.matc_fishtox_rating(matc)
                    Else
                        AI.EATMATC = ""
                    End If
                Catch excError As System.Exception
                    putLogFunctions.WriteToErrorLogFile(excError.Message, excError, Me.ToString & "+" & "CalculateAIRatings")
                    AI.EATMATC = ""
                End Try
                Try
                    ' The STV rating needs both MATC and KOC to be numeric. koc is parsed again
                    ' from AI.KOC, which gives the same value as the first parse when it is
                    ' numeric.
                    If IsNumeric(AI.MATC) And IsNumeric(AI.KOC) Then
                        matc = CDbl(AI.MATC)
                        koc = CDbl(AI.KOC)
                        AI.EATSTV = Ratings.stv_fishtox_rating(matc, koc)
                    Else
                        AI.EATSTV = ""
                    End If
                Catch excError As System.Exception
                    putLogFunctions.WriteToErrorLogFile(excError.Message, excError, Me.ToString & "+" & "CalculateAIRatings")
                    AI.EATSTV = ""
                End Try
                If Trim(AI.PLP) = "" Or Trim(AI.PARP) = "" Or Trim(AI.PSRP) = "" Then 'Need to verify these values.
                End If
                ' The symbolic forms are derived last, from the text ratings above, so they follow
                ' any blank set by a failed calculation.
                AI.symbolPLP = Ratings.symbolic_rating(AI.PLP)
                AI.symbolPARP = Ratings.symbolic_rating(AI.PARP)
                AI.symbolPSRP = Ratings.symbolic_rating(AI.PSRP)
                AI.symbolEATHuman = Ratings.symbolic_rating(AI.EATHuman)
                AI.symbolEATMATC = Ratings.symbolic_rating(AI.EATMATC)
                AI.symbolEATSTV = Ratings.symbolic_rating(AI.EATSTV)
            End If
        Catch excError As System.Exception
            ' Only errors outside the inner Try blocks reach here, such as a property read on a
            ' missing AI.
            putLogFunctions.WriteToErrorLogFile(excError.Message, excError, Me.ToString & "+" & "CalculateAIRatings")
        End Try
    End Sub
#End Region

End Class
