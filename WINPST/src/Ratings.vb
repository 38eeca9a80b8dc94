' Computes qualitative pesticide-loss ratings: leaching, solution-runoff and adsorbed-runoff
' potentials and toxicity classes for an active ingredient, and leaching and runoff potentials for
' a soil. AIRatings and SoilRatings read one grid row's cells, call the matching rating functions
' and write each result back only into columns the grid has. Each rating is a level word (HIGH,
' INTERMEDIATE, LOW, VERY LOW, plus EXTRA HIGH for toxicity), optionally followed by parenthesized
' adjustment notes, and is usually padded to the shared browse_len width. ILP, ISRP and IARP cross
' two such strings, recover their notes with extract_conditions and shift the level for rain and
' irrigation. IEAT_RATING then crosses a rating with a toxicity class, and symbolic_rating reduces
' any rating text to a short code.
Imports System.Data.SqlClient

Module Ratings
    ''' <summary>
    ''' Width that padded ratings are brought up to. Each rating function sets it just before
    ''' padding (80, or 12 in IEAT_RATING), so between calls it holds whatever the last function
    ''' stored.
    ''' </summary>
    Public browse_len As Integer
    ''' <summary>
    ''' Adjustment notes from the most recent PLP call. PLP clears and refills it, but PLP's early
    ''' exit for unrated input leaves the previous text in place. The other functions keep their
    ''' notes in locals, and apply_adj's parameter of the same name hides this field inside that
    ''' function.
    ''' </summary>
    Public conditions As String

    Public bgblShowManagement As Boolean

' New routines for WIN-PST

    Friend Sub AIRatings(ByRef DataGrid As DataGrid, ByRef dsAI As DataSet, ByRef row As DataRow)

        ' Each input starts at 0.0 and is replaced only when its cell text is numeric. A blank or
        ' text cell therefore reaches the rating functions as zero, which PLP, PSRP, PARP, both
        ' toxicity ratings and the STV rating all turn into a blank result.
        Dim nHL As Double = 0.0
        Dim nKOC As Double = 0.0
        Dim nSOL As Double = 0.0
        Dim nMATC As Double = 0.0
        Dim nHHHP As Double = 0.0
        Dim sValue As String = String.Empty

        Try

            Dim Area As String, Meth As String, Rate As String
            ' Area, method and rate go through as raw text. The rating functions compare them
            ' against exact option strings such as "Banded", "Foliar" or "Ultra Low", and any
            ' other text adds no adjustment.
            Area = GetROWCellValue("App_Area", DataGrid, row)
            Meth = GetROWCellValue("App_Meth", DataGrid, row)
            Rate = GetROWCellValue("App_Rate", DataGrid, row)

            sValue = GetROWCellValue("HL", DataGrid, row)       ' HALFLIFE soil
            If IsNumeric(sValue) Then nHL = CType(sValue, Double)
            sValue = GetROWCellValue("koc", DataGrid, row)      ' KOC
            If IsNumeric(sValue) Then nKOC = CType(sValue, Double)
            sValue = GetROWCellValue("sol", DataGrid, row)      ' SOL
            If IsNumeric(sValue) Then nSOL = CType(sValue, Double)
            sValue = GetROWCellValue("matc", DataGrid, row)      ' MATC
            If IsNumeric(sValue) Then nMATC = CType(sValue, Double)
            sValue = GetROWCellValue("humantox", DataGrid, row)      ' human toxicity
            If IsNumeric(sValue) Then nHHHP = CType(sValue, Double)

            ' The edit opened here is closed by AcceptChanges below, which also makes the computed
            ' values the row's original values.
            row.BeginEdit()
            Dim colnum As Int16

            ' A column index of -1 skips that write, so a grid lacking one of the rating columns
            ' is left untouched for it while the other columns are still filled.
            colnum = GridColIndex("PLP", DataGrid)

            ' All three fate ratings get the same half-life, KOC, solubility and application
            ' settings. PLP also leaves its adjustment notes in the module-level conditions field
            ' as a side effect.
            If Not colnum = -1 Then row.Item(colnum) = PLP(nHL, nKOC, nSOL, Area, Meth, Rate)
            colnum = GridColIndex("PSRP", DataGrid)
            If Not colnum = -1 Then row.Item(colnum) = PSRP(nHL, nKOC, nSOL, Area, Meth, Rate)
            colnum = GridColIndex("PARP", DataGrid)
            If Not colnum = -1 Then row.Item(colnum) = PARP(nHL, nKOC, nSOL, Area, Meth, Rate)

            colnum = GridColIndex("EATHuman", DataGrid)
            If Not colnum = -1 Then row.Item(colnum) = human_rating(nHHHP)
            colnum = GridColIndex("EATMATC", DataGrid)
            If Not colnum = -1 Then row.Item(colnum) = matc_fishtox_rating(nMATC)
            colnum = GridColIndex("EATSTV", DataGrid)
            ' The STV class needs both MATC and KOC because stvrating multiplies them; a zero in
            ' either gives a blank class.
            If Not colnum = -1 Then row.Item(colnum) = stv_fishtox_rating(nMATC, nKOC)
            ' clear changes flag
            row.AcceptChanges()
        Catch ex As Exception
            ' Failures here are only logged, with no message box, and the exception is not passed
            ' on to the caller.
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+AIRatings")
        End Try

    End Sub

    ''' <summary>
    ''' Rates one soil row. It reads the hydrologic group, organic matter, depth, K factor and three
    ''' yes/no flags, then fills whichever of the SLP, SSRP and SARP columns exist.
    ''' </summary>
    Friend Sub SoilRatings(ByRef SoilDataGrid As DataGrid, ByRef row As DataRow)

        Dim HYDRO As String = ""
        Dim OM1 As Double = 0.0
        Dim HORIZON1_DEPTH As Double = 0.0
        Dim KFACT As Double = 0.0
        Dim MACROPORES As Boolean = False
        Dim IHWT_LT_24 As Boolean = False
        Dim SLOPE_GR_15 As Boolean = False
        Dim sValue As String = String.Empty
        Dim colnum As Int16
        Try

            ' Raw cell values are logged at level 4 before any parsing, so the log shows what was
            ' read even when a conversion below throws.
            WriteToLogFile("D> modRatings SoilRatings USER_OM=" & GetROWCellValue("USER_OM", SoilDataGrid, row), 4)
            WriteToLogFile("D> modRatings SoilRatings HYDRO=" & GetROWCellValue("HYDRO", SoilDataGrid, row), 4)
            WriteToLogFile("D> modRatings SoilRatings USER_DEPTH=" & GetROWCellValue("USER_DEPTH", SoilDataGrid, row), 4)
            WriteToLogFile("D> modRatings SoilRatings KFACT=" & GetROWCellValue("KFACT", SoilDataGrid, row), 4)
            WriteToLogFile("D> modRatings SoilRatings CRACKSGR24=" & GetROWCellValue("CRACKSGR24", SoilDataGrid, row), 4)
            WriteToLogFile("D> modRatings SoilRatings HWT_LT_24=" & GetROWCellValue("HWT_LT_24", SoilDataGrid, row), 4)
            WriteToLogFile("D> modRatings SoilRatings SLOPEGR15=" & GetROWCellValue("SLOPEGR15", SoilDataGrid, row), 4)

            ' HYDRO is passed on unparsed. SLP, SSRP and SARP uppercase it and reject it unless it
            ' sorts between "A" and "D".
            HYDRO = GetROWCellValue("HYDRO", SoilDataGrid, row)
            ' Non-numeric organic matter, depth or K factor stays 0.0. SLP and SARP then raise a
            ' zero K to 0.02 for group D, and return an UNKNOWN message for a zero K in any other
            ' group.
            sValue = GetROWCellValue("USER_OM", SoilDataGrid, row)
            If IsNumeric(sValue) Then OM1 = CType(sValue, Double)
            sValue = GetROWCellValue("USER_DEPTH", SoilDataGrid, row)
            If IsNumeric(sValue) Then HORIZON1_DEPTH = CType(sValue, Double)
            sValue = GetROWCellValue("KFACT", SoilDataGrid, row)
            If IsNumeric(sValue) Then KFACT = CType(sValue, Double)
            ' These three flag conversions have no guard. Text that cannot be read as a Boolean
            ' throws here, before BeginEdit, so the catch logs it and none of the three soil
            ' columns is written.
            MACROPORES = CType(GetROWCellValue("CRACKSGR24", SoilDataGrid, row), Boolean)
            IHWT_LT_24 = CType(GetROWCellValue("HWT_LT_24", SoilDataGrid, row), Boolean)
            SLOPE_GR_15 = CType(GetROWCellValue("SLOPEGR15", SoilDataGrid, row), Boolean)

            row.BeginEdit()
            ' Each result is logged right after it is stored, reading it back from the row.
            colnum = GridColIndex("SLP", SoilDataGrid)

            If Not colnum = -1 Then
                row(colnum) = SLP(HYDRO, OM1, HORIZON1_DEPTH, KFACT, MACROPORES, IHWT_LT_24)
                WriteToLogFile("D> modRatings SoilRatings SLP=" & CStr(row(colnum)), 4)
            End If
            colnum = GridColIndex("SSRP", SoilDataGrid)
            If Not colnum = -1 Then
                row(colnum) = SSRP(HYDRO)
                WriteToLogFile("D> modRatings SoilRatings SSRP=" & CStr(row(colnum)), 4)
            End If

            colnum = GridColIndex("SARP", SoilDataGrid)
            If Not colnum = -1 Then
                ' SARP uses only the group, K factor and slope flag. Organic matter, depth,
                ' macropores and the water-table flag affect SLP alone, and SSRP uses the group
                ' alone.
                row(colnum) = SARP(HYDRO, KFACT, SLOPE_GR_15)
                WriteToLogFile("D> modRatings SoilRatings SARP=" & CStr(row(colnum)), 4)
            End If
            ' Commits the new values as the row's originals, as in AIRatings, so the row no longer
            ' reports them as pending changes.
            row.AcceptChanges()
        Catch ex As Exception
            ' As in AIRatings, the error is logged without a message box and not rethrown.
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+SoilRatings")
        End Try

    End Sub

    ''' <summary>
    ''' Rates leaching potential from soil half-life, KOC and solubility, then lowers it for
    ''' application area, method and rate through apply_adj. It returns the level and notes padded
    ''' to 80 characters, or 12 spaces when any of the three inputs is zero or negative.
    ''' </summary>
    Friend Function PLP(ByVal plpSOIL_HL As Double, ByVal plpKOC As Double, ByVal plpSOL As Double, ByVal plp_app_area As String, Optional ByVal plp_app_meth As String = "", Optional ByVal plp_app_rate As String = "") As String
        Dim plpAns As String = ""
        Dim plp_app_area_adj As Integer
        Dim plplog As Double

        Try
            ' If any input is zero or negative don't rate.
            If plpSOIL_HL <= 0 Or plpKOC <= 0 Or plpSOL <= 0 Then
                ' Twelve spaces mark an unrated result. Exit Try skips the adjustment and the
                ' padding, so this value is returned as is and the conditions field is not reset.
                plpAns = Space(12)
                Exit Try
            End If
            ' Score is log10(half-life) × (4 − log10(KOC)). For example, half-life 30 and KOC 100
            ' give 1.477 × 2 = 2.95, which is HIGH.
            plplog = Math.Log10(plpSOIL_HL) * (4 - Math.Log10(plpKOC))
            ' The ElseIf order matters: a score of 2.8 or more is HIGH before the VERY LOW test is
            ' tried. For example, half-life 0.01 and KOC 1000000 give (−2) × (−2) = 4, which is
            ' HIGH whatever the solubility.
            If plplog >= 2.8 Then
                plpAns = "HIGH"
            ElseIf plplog < 0 Or (plpSOL < 1 And plpSOIL_HL <= 1) Then
                plpAns = "VERY LOW"
            ElseIf plplog <= 1.8 Then
                plpAns = "LOW"
            Else
                plpAns = "INTERMEDIATE"
            End If

            ' Area, method and rate penalties are summed here, and each one also adds a note. Only
            ' exact option strings count, and the optional method and rate default to empty text,
            ' which adds nothing.
            plp_app_area_adj = 0
            conditions = ""

            Select Case plp_app_area
                Case "Broadcast"
                Case "Banded"
                    plp_app_area_adj = plp_app_area_adj - 1
                    conditions += " (Banded: -1) "
                Case "Spot"
                    plp_app_area_adj = plp_app_area_adj - 2
                    conditions += " (Spot: -2) "
            End Select

            Select Case plp_app_meth
                Case "Surface Applied"
                Case "Soil Incorporated"
                ' For leaching, surface application and soil incorporation carry no penalty; only
                ' foliar application lowers the rating.
                Case "Foliar"
                    plp_app_area_adj = plp_app_area_adj - 1
                    conditions += " (Foliar Application: -1) "
            End Select

            Select Case plp_app_rate
                Case "Standard"
                Case "Low"
                    plp_app_area_adj = plp_app_area_adj - 1
                    conditions += " (Low Rate of Application: -1) "
                Case "Ultra Low"
                    plp_app_area_adj = plp_app_area_adj - 2
                    conditions += " (Ultra Low Rate of Application: -2) "
            End Select

            ' Clamps the sum to a single step unless Spot or Ultra Low is involved. For example,
            ' Banded plus Foliar sums to −2 but is clamped to −1, while Spot plus Foliar plus
            ' Ultra Low sums to −5 and is clamped to −2. apply_adj therefore receives only 0, −1
            ' or −2 from here.
            If plp_app_area_adj < -1 And (plp_app_rate = "Ultra Low" Or plp_app_area = "Spot") Then
                plp_app_area_adj = -2
            ElseIf plp_app_area_adj < 0 Then
                plp_app_area_adj = -1
            ElseIf plp_app_area_adj > 0 Then
                plp_app_area_adj = 1
            Else
                plp_app_area_adj = 0
            End If

            ' apply_adj shifts the level by the clamped step and appends the notes. For PLP, one
            ' step down from LOW reaches VERY LOW. For example, INTERMEDIATE with Banded and Low
            ' rate (sum −2, clamped to −1) becomes "LOW " followed by both notes.
            plpAns = apply_adj("PLP", plpAns, plp_app_area_adj, conditions)

            ' A string shorter than browse_len is padded with spaces to exactly that width, so
            ' "HIGH" becomes HIGH plus 76 spaces. Longer text is returned whole, not cut.
            plpAns = LTrim(plpAns)
            browse_len = 80
            If Len(plpAns) < browse_len Then
                plpAns = plpAns & Space(browse_len)
                plpAns = plpAns.Substring(0, browse_len)
            End If

        Catch ex As Exception
            ' Errors are logged and shown in a message box, and whatever plpAns held at that point
            ' is returned. The other rating functions below handle errors the same way unless
            ' noted.
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+PLP")
            MessageBox.Show(ex.ToString() + ex.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        Return (plpAns)

    End Function

    ''' <summary>
    ''' Rates solution-runoff potential from half-life, KOC and solubility using fixed thresholds,
    ''' then applies PLP's area, method and rate penalties, except that soil incorporation also
    ''' counts −1. Its base levels are HIGH, INTERMEDIATE or LOW, and apply_adj never lowers a PSRP
    ''' rating below LOW.
    ''' </summary>
    Friend Function PSRP(ByVal PSRPSOIL_HL As Double, ByVal PSRPKOC As Double, ByVal PSRPSOL As Double, ByVal psrp_app_area As String, Optional ByVal psrp_app_meth As String = "", Optional ByVal psrp_app_rate As String = "") As String
        Dim psrpAns As String = ""
        Dim psrp_app_area_adj As Integer
        Dim sCondition As String
        Try

            If Not IsNumeric(PSRPSOIL_HL) Then
                If PSRPSOIL_HL = "unk" Then
                    PSRPSOIL_HL = 0.0
                End If
            End If
            If Not IsNumeric(PSRPKOC) Then
                If PSRPKOC = "unk" Then
                    PSRPKOC = 0.0
                End If
            End If
            If Not IsNumeric(PSRPSOL) Then
                If PSRPSOL = "unk" Then
                    PSRPSOL = 0.0
                End If
            End If
            ' If any input is -99999 or 0 don't rate.
            If PSRPSOIL_HL = -99999 Or PSRPKOC = -99999 Or PSRPSOL = -99999 Or PSRPSOIL_HL = 0 Or PSRPKOC = 0 Or PSRPSOL = 0 Then
                psrpAns = Space(12)
                Exit Try
            End If
            ' Either clause gives HIGH. For example, solubility 20, half-life 10 and KOC 500 fail
            ' the first clause (half-life not over 35) but meet the second.
            If (PSRPSOL >= 1 And PSRPSOIL_HL > 35 And PSRPKOC < 100000) Or (PSRPSOL >= 10 And PSRPSOL < 100 And PSRPKOC <= 700) Then
                psrpAns = "HIGH"
            ElseIf (PSRPKOC >= 100000) Or (PSRPKOC >= 1000 And PSRPSOIL_HL <= 1) Or (PSRPSOL < 1 / 2 And PSRPSOIL_HL < 35) Then
                psrpAns = "LOW"
            Else
                psrpAns = "INTERMEDIATE"
            End If

            psrp_app_area_adj = 0
            sCondition = ""

            Select Case psrp_app_area
                Case "Broadcast"
                Case "Banded"
                    psrp_app_area_adj = psrp_app_area_adj - 1
                    sCondition += " (Banded: -1) "
                Case "Spot"
                    psrp_app_area_adj = psrp_app_area_adj - 2
                    sCondition += " (Spot: -2) "
            End Select

            Select Case psrp_app_meth
                Case "Surface Applied"
                Case "Soil Incorporated"
                    ' Unlike PLP, soil incorporation lowers solution runoff by one step.
                    psrp_app_area_adj = psrp_app_area_adj - 1
                    sCondition += " (Soil Incorporated: -1) "
                Case "Foliar"
                    psrp_app_area_adj = psrp_app_area_adj - 1
                    sCondition += " (Foliar Application: -1) "
            End Select

            Select Case psrp_app_rate
                Case "Standard"
                Case "Low"
                    psrp_app_area_adj = psrp_app_area_adj - 1
                    sCondition += " (Low Rate of Application: -1) "
                Case "Ultra Low"
                    psrp_app_area_adj = psrp_app_area_adj - 2
                    sCondition += " (Ultra Low Rate of Application: -2) "
            End Select

            ' Clamped exactly as in PLP, so apply_adj gets 0, −1 or −2.
            If psrp_app_area_adj < -1 And (psrp_app_rate = "Ultra Low" Or psrp_app_area = "Spot") Then
                psrp_app_area_adj = -2
            ElseIf psrp_app_area_adj < 0 Then
                psrp_app_area_adj = -1
            ElseIf psrp_app_area_adj > 0 Then
                psrp_app_area_adj = 1
            Else
                psrp_app_area_adj = 0
            End If

            ' For PSRP, apply_adj stops at LOW: a one-step drop from LOW stays LOW, and a two-step
            ' drop from INTERMEDIATE also lands on LOW.
            psrpAns = apply_adj("PSRP", psrpAns, psrp_app_area_adj, sCondition)

            psrpAns = LTrim(psrpAns)
            browse_len = 80
            If Len(psrpAns) < browse_len Then
                psrpAns = psrpAns & Space(browse_len)
                psrpAns = psrpAns.Substring(0, browse_len)
            End If

        Catch ex As Exception
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+PSRP")
            MessageBox.Show(ex.ToString() + ex.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        Return (psrpAns)

    End Function

    ''' <summary>
    ''' Rates adsorbed-runoff potential. Unlike PLP and PSRP, all three application arguments are
    ''' required. Thresholds differ, but the penalties (soil incorporation included), the clamp,
    ''' apply_adj and the padding match PSRP.
    ''' </summary>
    Friend Function PARP(ByVal PARPSOIL_HL As Double, ByVal PARPKOC As Double, ByVal PARPSOL As Double, ByVal parp_app_area As String, ByVal parp_app_meth As String, ByVal parp_app_rate As String) As String
        Dim parpAns As String = ""
        Dim parp_app_area_adj As Integer = 0
        Dim sCondition As String = String.Empty
        Dim bNumericInput As Boolean = True

        If Not IsNumeric(PARPSOIL_HL) Then
            If PARPSOIL_HL = "unk" Then
                PARPSOIL_HL = 0.0
            Else
                bNumericInput = False
            End If
        End If
        If Not IsNumeric(PARPKOC) Then
            If PARPKOC = "unk" Then
                PARPKOC = 0.0
            Else
                bNumericInput = False
            End If
        End If
        If Not IsNumeric(PARPSOL) Then
            If PARPSOL = "unk" Then
                PARPSOL = 0.0
            Else
                bNumericInput = False
            End If
        End If
        If Not bNumericInput Then
            Return ("unk")
        End If

        Try
            ' If any input is -99999 or 0 don't rate.
            If PARPSOIL_HL = -99999 Or PARPKOC = -99999 Or PARPSOL = -99999 Or PARPSOIL_HL = 0 Or PARPKOC = 0 Or PARPSOL = 0 Then
                parpAns = Space(12)
                Exit Try
            End If
            ' HIGH needs a half-life of at least 40 together with a high KOC. For example,
            ' half-life 50, KOC 600 and solubility 0.2 meet the second clause.
            If (PARPSOIL_HL >= 40 And PARPKOC >= 1000) Or (PARPSOIL_HL >= 40 And PARPKOC >= 500 And PARPSOL <= 0.5) Then
                parpAns = "HIGH"
            ElseIf (PARPSOIL_HL <= 1) Or (PARPSOIL_HL <= 2 And PARPKOC <= 500) Or (PARPSOIL_HL <= 4 And PARPKOC <= 900 And PARPSOL >= 0.5) Or (PARPSOIL_HL <= 40 And PARPKOC <= 500 And PARPSOL >= 0.5) Or (PARPSOIL_HL <= 40 And PARPKOC <= 900 And PARPSOL >= 2) Then
                parpAns = "LOW"
            Else
                parpAns = "INTERMEDIATE"
            End If

            parp_app_area_adj = 0
            sCondition = ""

            Select Case parp_app_area
                Case "Broadcast"
                Case "Banded"
                    parp_app_area_adj = parp_app_area_adj - 1
                    sCondition += " (Banded: -1) "
                Case "Spot"
                    parp_app_area_adj = parp_app_area_adj - 2
                    sCondition += " (Spot: -2) "
            End Select

            Select Case parp_app_meth
                Case "Surface Applied"
                Case "Soil Incorporated"
                    parp_app_area_adj = parp_app_area_adj - 1
                    sCondition += " (Soil Incorporated: -1) "
                Case "Foliar"
                    parp_app_area_adj = parp_app_area_adj - 1
                    sCondition += " (Foliar Application: -1) "
            End Select

            Select Case parp_app_rate
                Case "Standard"
                Case "Low"
                    parp_app_area_adj = parp_app_area_adj - 1
                    sCondition += " (Low Rate of Application: -1) "
                Case "Ultra Low"
                    parp_app_area_adj = parp_app_area_adj - 2
                    sCondition += " (Ultra Low Rate of Application: -2) "
            End Select

            If parp_app_area_adj < -1 And (parp_app_rate = "Ultra Low" Or parp_app_area = "Spot") Then
                parp_app_area_adj = -2
            ElseIf parp_app_area_adj < 0 Then
                parp_app_area_adj = -1
            ElseIf parp_app_area_adj > 0 Then
                parp_app_area_adj = 1
            Else
                parp_app_area_adj = 0
            End If

            ' As with PSRP, the adjusted PARP level never drops below LOW.
            parpAns = apply_adj("PARP", parpAns, parp_app_area_adj, sCondition)

            parpAns = LTrim(parpAns)
            browse_len = 80
            If Len(parpAns) < browse_len Then
                parpAns = parpAns & Space(browse_len)
                parpAns = parpAns.Substring(0, browse_len)
            End If
        Catch ex As Exception
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+PARP")
            MessageBox.Show(ex.ToString() + ex.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        Return (parpAns)

    End Function
    ''' <summary>
    ''' Rates soil leaching potential from hydrologic group, organic matter times horizon depth, and
    ''' K factor. The rating rises one step for macropores unless the water-table flag is set, and
    ''' is forced to HIGH when that flag is set. An invalid group, organic matter or K factor
    ''' returns an unpadded UNKNOWN message.
    ''' </summary>
    Friend Function SLP(ByVal hydrologic_group As String, ByVal om1 As Double, ByVal horiz_1_depth As Double, ByVal soil_k_factor As Double, ByVal MACROPORES As Boolean, ByVal hwt As Boolean) As String
        Dim slpAns As String = ""
        Dim slp_hydro_group_adj As Integer = 0
        Dim sCondition As String = String.Empty

        Try
            WriteToLogFile("D> modRatings SLP hydrologic_group=" & hydrologic_group.ToString, 4)
            WriteToLogFile("D> modRatings SLP om1=" & om1.ToString, 4)
            WriteToLogFile("D> modRatings SLP horiz_1_depth=" & horiz_1_depth.ToString, 4)
            WriteToLogFile("D> modRatings SLP soil_k_factor=" & soil_k_factor.ToString, 4)
            WriteToLogFile("D> modRatings SLP MACROPORES=" & MACROPORES.ToString, 4)
            WriteToLogFile("D> modRatings SLP hwt=" & hwt.ToString, 4)

            ' After uppercasing, the group must sort between "A" and "D" under string comparison.
            ' An empty group fails this test, while a value such as "B/D" passes it, equals no
            ' single letter and falls through to INTERMEDIATE below.
            hydrologic_group = UCase(hydrologic_group)
            If hydrologic_group < "A" Or hydrologic_group > "D" Then
                Return ("UNKNOWN: Missing or invalid HYDRO group.")
            End If
            If om1 < 0.0 Or om1 > 100.0 Then
                Return ("UNKNOWN: Missing or invalid OM[1].")
            End If
            ' Group D with a zero K factor is given 0.02, the lowest allowed K, so the range check
            ' that follows accepts it. A zero K in any other group returns the UNKNOWN message.
            If hydrologic_group = "D" And soil_k_factor = 0.0 Then
                soil_k_factor = 0.02
            End If
            If soil_k_factor < 0.02 Or soil_k_factor > 0.69 Then
                Return ("UNKNOWN: Missing or invalid KFACT.")
            End If
            ' HIGH cases: group A with OM × depth at most 30, or group B with a small product and
            ' a low K. For example, group A with OM 2 and depth 10 gives 20, which is HIGH. Group
            ' B with OM 3, depth 5 and K 0.2 gives 15 and meets the third clause.
            If (hydrologic_group = "A" And (om1 * horiz_1_depth <= 30.0)) _
                        Or (hydrologic_group = "B" And (om1 * horiz_1_depth <= 9.0) And soil_k_factor <= 0.48) _
                            Or (hydrologic_group = "B" And (om1 * horiz_1_depth <= 15.0) And soil_k_factor <= 0.26) Then
                slpAns = "HIGH"
            ElseIf (hydrologic_group = "B" And (om1 * horiz_1_depth >= 35.0) And soil_k_factor >= 0.4) _
                            Or (hydrologic_group = "B" And (om1 * horiz_1_depth >= 45.0) And soil_k_factor >= 0.2) _
                            Or (hydrologic_group = "C" And (om1 * horiz_1_depth <= 10.0) And soil_k_factor >= 0.28) _
                             Or (hydrologic_group = "C" And (om1 * horiz_1_depth >= 10.0)) Then
                slpAns = "LOW"
            ElseIf hydrologic_group = "D" Then
                slpAns = "VERY LOW"
            Else
                slpAns = "INTERMEDIATE"
            End If

            WriteToLogFile("D> modRatings SLP ans=" & slpAns.ToString, 4)

            slp_hydro_group_adj = 0
            sCondition = ""

            ' Macropores raise the rating one step only when the water-table flag is off. The
            ' macropore note is added whenever MACROPORES is set, even when hwt keeps the step at
            ' zero.
            If MACROPORES And Not hwt Then
                slp_hydro_group_adj = slp_hydro_group_adj + 1
            End If
            If MACROPORES Then
                sCondition += " (There are macropores in the surface horizon deeper than 24 inches: +1) "
            End If

            WriteToLogFile("D> modRatings SLP ans=" & slpAns.ToString, 4)
            WriteToLogFile("D> modRatings SLP adj=" & slp_hydro_group_adj.ToString, 4)
            WriteToLogFile("D> modRatings SLP conditions=" & sCondition.ToString, 4)

            Dim sSlp As String

            If slp_hydro_group_adj < 0 Then
                Select Case slpAns
                    Case "HIGH"
                        slpAns = "INTERMEDIATE"
                    Case "INTERMEDIATE"
                        slpAns = "LOW "
                    Case "LOW"
                        slpAns = "VERY LOW "
                    Case "VERY LOW"
                        sCondition = sCondition
                 End Select
            ElseIf slp_hydro_group_adj = 0 Then
                If Len(sCondition) > 0 Then
                    slpAns = slpAns + " "
                End If
            ElseIf slp_hydro_group_adj > 0 Then
                sSlp = slpAns

                Select Case sSlp
                    Case "HIGH"
                        sCondition = sCondition
                    Case "INTERMEDIATE"
                        slpAns = "HIGH "
                    Case "LOW"
                        slpAns = "INTERMEDIATE "
                    Case "VERY LOW"
                        slpAns = "LOW "
                End Select
            End If

            WriteToLogFile("D> modRatings SLP 1 ans=" & slpAns.ToString, 4)
            WriteToLogFile("D> modRatings SLP 1 adj=" & slp_hydro_group_adj.ToString, 4)
            WriteToLogFile("D> modRatings SLP 1 conditions=" & sCondition.ToString, 4)

            ' A shallow water table overrides the level: any level becomes HIGH, and the
            ' water-table note is appended after any macropore note. For example, base LOW with
            ' macropores and a shallow water table gets no +1 step, but ends HIGH with both notes.
            If hwt Then
                sCondition += " (The high water table comes within 24 inches of the surface during the growing season: SLP = HIGH)"
                sSlp = slpAns.ToString().Trim()
                Select Case sSlp
                    Case "HIGH"
                        slpAns = "HIGH"
                    Case "INTERMEDIATE"
                        slpAns = "HIGH"
                    Case "LOW"
                        slpAns = "HIGH"
                    Case "VERY LOW"
                        slpAns = "HIGH"
                End Select
            End If

            WriteToLogFile("D> modRatings SLP 2 ans=" & slpAns.ToString, 4)
            WriteToLogFile("D> modRatings SLP 2 adj=" & slp_hydro_group_adj.ToString, 4)
            WriteToLogFile("D> modRatings SLP 2 conditions=" & sCondition.ToString, 4)

            ' Level and notes are joined only here. With the long macropore or water-table notes
            ' the result can exceed 80 characters; it is then returned unpadded and whole.
            slpAns = slpAns & sCondition

            slpAns = LTrim(slpAns)
            browse_len = 80
            If Len(slpAns) < browse_len Then
                slpAns = slpAns & Space(browse_len)
                slpAns = slpAns.Substring(0, browse_len)
            End If

        Catch ex As Exception
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+SLP")
            MessageBox.Show(ex.ToString() + ex.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        ' These log lines run after the Try, so they also record the value returned after a caught
        ' exception. The UNKNOWN early returns leave the function before reaching them.
        WriteToLogFile("D> modRatings SLP 3 ans=" & slpAns.ToString, 4)
        WriteToLogFile("D> modRatings SLP 3 adj=" & slp_hydro_group_adj.ToString, 4)
        WriteToLogFile("D> modRatings SLP 3 conditions=" & sCondition.ToString, 4)

        Return (slpAns)

    End Function

    ''' <summary>
    ''' Rates soil solution-runoff potential from the hydrologic group alone: C and D are HIGH, B is
    ''' INTERMEDIATE and A is LOW, padded to 80 characters.
    ''' </summary>
    Friend Function SSRP(ByVal hydrologic_group As String) As String
        Dim ssrpAns As String = ""
        Dim ssrp_hydro_group_adj As Integer = 0
        Dim sCondition As String
        Try
            ' Same range test as SLP. A value such as "B/D" passes it but matches no Case, so the
            ' answer stays empty and is returned as 80 spaces.
            hydrologic_group = UCase(hydrologic_group)
            If hydrologic_group < "A" Or hydrologic_group > "D" Then
                Return ("UNKNOWN: Missing or invalid HYDRO group.")
            End If

            Select Case hydrologic_group
                Case "C", "D"
                    ssrpAns = "HIGH"
                Case "A"
                    ssrpAns = "LOW"
                Case "B"
                    ssrpAns = "INTERMEDIATE"
            End Select

            ssrp_hydro_group_adj = 0
            sCondition = ""

            If ssrp_hydro_group_adj < 0 Then
                Select Case ssrpAns
                    Case "HIGH"
                        ssrpAns = "INTERMEDIATE " & sCondition
                    Case "INTERMEDIATE"
                        ssrpAns = "LOW " & sCondition
                    Case "LOW"
                        ssrpAns = ssrpAns & sCondition
                End Select
            ElseIf ssrp_hydro_group_adj = 0 Then
                If Len(sCondition) > 0 Then
                    ssrpAns = ssrpAns & sCondition
                End If
            ElseIf ssrp_hydro_group_adj > 0 Then
                Select Case ssrpAns
                    Case "HIGH"
                        ssrpAns = ssrpAns & sCondition
                    Case "INTERMEDIATE"
                        ssrpAns = "HIGH " & sCondition
                    Case "LOW"
                        ssrpAns = "INTERMEDIATE " & sCondition
                End Select
            End If

            ' Padded to 80 characters in the same way as PLP.
            ssrpAns = LTrim(ssrpAns)
            browse_len = 80
            If Len(ssrpAns) < browse_len Then
                ssrpAns = ssrpAns & Space(browse_len)
                ssrpAns = ssrpAns.Substring(0, browse_len)
            End If

        Catch ex As Exception
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+SSRP")
            MessageBox.Show(ex.ToString() + ex.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        Return (ssrpAns)

    End Function

    ''' <summary>
    ''' Rates soil adsorbed-runoff potential from hydrologic group and K factor, raising it one step
    ''' when the slope exceeds 15 percent. An invalid group or K factor returns an unpadded UNKNOWN
    ''' message.
    ''' </summary>
    Friend Function SARP(ByVal hydrologic_group As String, ByVal soil_k_factor As Double, ByVal slope_gr_15 As Boolean) As String
        Dim sarpAns As String = ""
        Dim sarp_hydro_group_adj As Integer
        Dim sCondition As String

        Try

            hydrologic_group = UCase(hydrologic_group)
            If hydrologic_group < "A" Or hydrologic_group > "D" Then
                Return ("UNKNOWN: Missing or invalid HYDRO group.")
            End If
            ' As in SLP, group D with a zero K is treated as 0.02, which later makes it LOW; a
            ' zero K for any other group fails the range check.
            If hydrologic_group = "D" And soil_k_factor = 0.0 Then
                soil_k_factor = 0.02
            End If
            If soil_k_factor < 0.02 Or soil_k_factor > 0.69 Then
                Return ("UNKNOWN: Missing or invalid KFACT.")
            End If
            ' Group A is always LOW. Group C with K 0.3 is HIGH, and group B with K 0.1 is LOW.
            ' Group D with K 0.05 is too high for LOW and too low for HIGH, so it is INTERMEDIATE.
            If (hydrologic_group = "C" And soil_k_factor >= 0.21) _
                                Or (hydrologic_group = "D" And soil_k_factor >= 0.1) Then
                sarpAns = "HIGH"
            ElseIf hydrologic_group = "A" Or (hydrologic_group = "B" And soil_k_factor <= 0.1) _
                        Or (hydrologic_group = "C" And soil_k_factor <= 0.07) Or (hydrologic_group = "D" And soil_k_factor <= 0.02) Then
                sarpAns = "LOW"
            Else
                sarpAns = "INTERMEDIATE"
            End If

            sarp_hydro_group_adj = 0
            sCondition = ""

            ' The slope flag is the only adjustment: one step up, with its note.
            If slope_gr_15 Then
                sarp_hydro_group_adj = sarp_hydro_group_adj + 1
                sCondition += " (The slope is greater than 15%: +1) "
            End If

            If sarp_hydro_group_adj < 0 Then
                Select Case sarpAns
                    Case "HIGH"
                        sarpAns = "INTERMEDIATE " & sCondition
                    Case "INTERMEDIATE"
                        sarpAns = "LOW " & sCondition
                    Case "LOW"
                        sarpAns = sarpAns & sCondition
                End Select
            ElseIf sarp_hydro_group_adj = 0 Then
                If Len(sCondition) > 0 Then
                    sarpAns = sarpAns & sCondition
                End If
            ElseIf sarp_hydro_group_adj > 0 Then
                Select Case sarpAns
                    Case "HIGH"
                        sarpAns = sarpAns & sCondition
                    Case "INTERMEDIATE"
                        sarpAns = "HIGH " & sCondition
                    Case "LOW"
                        sarpAns = "INTERMEDIATE " & sCondition
                End Select
            End If

            ' Padded to 80 characters in the same way as PLP.
            sarpAns = LTrim(sarpAns)
            browse_len = 80
            If Len(sarpAns) < browse_len Then
                sarpAns = sarpAns & Space(browse_len)
                sarpAns = sarpAns.Substring(0, browse_len)
            End If
        Catch ex As Exception
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+SARP")
            MessageBox.Show(ex.ToString() + ex.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        Return (sarpAns)

    End Function

    '*****************************************************************************
    '*	ILP	returns one of HIGH|INTERMEDIATE|LOW|VERY LOW
    '*****************************************************************************
    Friend Function ILP(ByVal PLP_r As String, ByVal SLP_r As String, ByVal rain As String, ByVal Irrigation As String) As String
        ' Crosses a pesticide leaching rating string with a soil leaching rating string through a
        ' fixed table. It then moves the result one step for rain and irrigation, and appends the
        ' notes carried by both input strings.
        Dim ilpAns As String = ""
        Dim ilp_rain_irrig_adj As Integer
        Dim sCondition As String
        Dim plpCond As String = ""
        Dim rain_high As Boolean = False
        Dim slpCond As String = ""

        Try
            ' If either input is blank, the result is 7 spaces, which become 80 spaces after the
            ' final trim and padding; no rain note is added.
            If Len(LTrim(PLP_r)) = 0 Or Len(LTrim(SLP_r)) = 0 Then
                ilpAns = Space(7)
            Else
                ' PLP_r is searched case-sensitively and SLP_r after uppercasing. "VERY LOW" is
                ' tested before "LOW" because it contains "LOW". For example, PLP HIGH with SLP
                ' VERY LOW gives LOW, while PLP HIGH with SLP LOW gives INTERMEDIATE.
                If PLP_r.IndexOf("HIGH", 0) > -1 Then
                    If UCase(SLP_r).IndexOf("HIGH") > -1 Then
                        ilpAns = "HIGH"
                    ElseIf UCase(SLP_r).IndexOf("INTERMEDIATE") > -1 Then
                        ilpAns = "HIGH"
                    ElseIf UCase(SLP_r).IndexOf("VERY LOW") > -1 Then
                        ilpAns = "LOW"
                    ElseIf UCase(SLP_r).IndexOf("LOW") > -1 Then
                        ilpAns = "INTERMEDIATE"
                    Else
                        ' An SLP text naming no level, such as an UNKNOWN message from SLP, leaves
                        ' the combined rating blank.
                        ilpAns = Space(7)
                    End If
                ElseIf PLP_r.IndexOf("INTERMEDIATE", 0) > -1 Then
                    If UCase(SLP_r).IndexOf("HIGH") > -1 Then
                        ilpAns = "HIGH"
                    ElseIf UCase(SLP_r).IndexOf("INTERMEDIATE") > -1 Then
                        ilpAns = "INTERMEDIATE"
                    ElseIf UCase(SLP_r).IndexOf("VERY LOW") > -1 Then
                        ilpAns = "LOW"
                    ElseIf UCase(SLP_r).IndexOf("LOW") > -1 Then
                        ilpAns = "LOW"
                    Else
                        ilpAns = Space(7)
                    End If
                ElseIf PLP_r.IndexOf("VERY LOW") > -1 Then
                    If UCase(SLP_r).IndexOf("HIGH") > -1 Then
                        ilpAns = "LOW"
                    ElseIf UCase(SLP_r).IndexOf("INTERMEDIATE") > -1 Then
                        ilpAns = "VERY LOW"
                    ElseIf UCase(SLP_r).IndexOf("VERY LOW") > -1 Then
                        ilpAns = "VERY LOW"
                    ElseIf UCase(SLP_r).IndexOf("LOW") > -1 Then
                        ilpAns = "VERY LOW"
                    Else
                        ilpAns = Space(7)
                    End If
                ElseIf PLP_r.IndexOf("LOW") > -1 Then
                    If UCase(SLP_r).IndexOf("HIGH") > -1 Then
                        ilpAns = "INTERMEDIATE"
                    ElseIf UCase(SLP_r).IndexOf("INTERMEDIATE") > -1 Then
                        ilpAns = "LOW"
                    ElseIf UCase(SLP_r).IndexOf("VERY LOW") > -1 Then
                        ilpAns = "VERY LOW"
                    ElseIf UCase(SLP_r).IndexOf("LOW") > -1 Then
                        ilpAns = "LOW"
                    Else
                        ilpAns = Space(7)
                    End If
                Else
                    ilpAns = Space(7)
                End If

                ' Left-aligns the level in 12 characters, so the fixed-length Substring tests
                ' below cannot run past the end. For example, "LOW" becomes LOW plus 9 spaces.
                ilpAns = String.Format("{0,-12}", ilpAns)

                ' Notes are taken from the original inputs now and appended after the rain
                ' adjustment, so they survive even when the level word is replaced.
                plpCond = extract_conditions(PLP_r)
                slpCond = extract_conditions(SLP_r)

                ilp_rain_irrig_adj = 0
                sCondition = ""
                ' Only a rain value of exactly HIGH, in any case, counts as high rain.
                If UCase(rain) = "HIGH" Then
                    rain_high = True
                Else
                    rain_high = False
                End If
                ' Two kinds of input change the level. High rain with low-efficiency irrigation
                ' raises it one step. Any other rain with no irrigation or high-efficiency
                ' irrigation lowers it one step. Other pairs add neither a step nor a note.
                ' Irrigation is matched by substring, in the order NONE, HIGH, LOW.
                If rain_high Then
                    If UCase(Irrigation).IndexOf("NONE") > -1 Then
                    ElseIf UCase(Irrigation).IndexOf("HIGH") > -1 Then
                    ElseIf UCase(Irrigation).IndexOf("LOW") > -1 Then
                        ilp_rain_irrig_adj = ilp_rain_irrig_adj + 1
                        sCondition += " (High Probability of Rain & Low Efficiency Irrigation: +1)"
                    End If
                Else
                    If UCase(Irrigation).IndexOf("NONE") > -1 Then
                        ilp_rain_irrig_adj = ilp_rain_irrig_adj - 1
                        sCondition += " (Low Probability of Rain & No Irrigation: -1)"
                    ElseIf UCase(Irrigation).IndexOf("HIGH") > -1 Then
                        ilp_rain_irrig_adj = ilp_rain_irrig_adj - 1
                        sCondition += " (Low Probability of Rain & High Efficiency Irrigation: -1)"
                    ElseIf UCase(Irrigation).IndexOf("LOW") > -1 Then
                    End If
                End If
                ' A blank level matches none of these tests and gains no note. HIGH drops to
                ' INTERMEDIATE, INTERMEDIATE to LOW and LOW to VERY LOW, while VERY LOW keeps its
                ' level and gains the note. "VERY LOW" never matches the 3-character LOW test,
                ' because its first three characters are "VER".
                If ilp_rain_irrig_adj < 0 Then
                    If "HIGH" = ilpAns.Substring(0, 4) Then
                        ilpAns = "INTERMEDIATE " & sCondition
                    ElseIf "INTERMEDIATE" = ilpAns.Substring(0, 12) Then
                        ilpAns = "LOW " & sCondition
                    ElseIf "LOW" = ilpAns.Substring(0, 3) Then
                        ilpAns = "VERY LOW " & sCondition
                    ElseIf "VERY LOW" = ilpAns.Substring(0, 8) Then
                        ilpAns = ilpAns & sCondition
                    End If
                ElseIf ilp_rain_irrig_adj = 0 Then
                    If Len(sCondition) > 0 Then
                        ilpAns = ilpAns & sCondition
                    End If
                ElseIf ilp_rain_irrig_adj > 0 Then
                    If "HIGH" = ilpAns.Substring(0, 4) Then
                        ilpAns = ilpAns & sCondition
                    ElseIf "INTERMEDIATE" = ilpAns.Substring(0, 12) Then
                        ilpAns = "HIGH " & sCondition
                    ElseIf "LOW" = ilpAns.Substring(0, 3) Then
                        ilpAns = "INTERMEDIATE " & sCondition
                    ElseIf "VERY LOW" = ilpAns.Substring(0, 8) Then
                        ilpAns = "LOW " & sCondition
                    End If
                End If
            End If
            ' Input notes follow the level and any rain note, and RTrim drops separator spaces
            ' when a note is empty. For example, PLP "LOW  (Banded: -1)" with SLP HIGH under dry,
            ' unirrigated conditions gives "LOW  (Low Probability of Rain & No Irrigation: -1)
            ' (Banded: -1)".
            ilpAns = ilpAns & RTrim(RTrim(" " & plpCond) & " " & slpCond)
            ilpAns = LTrim(ilpAns)
            browse_len = 80
            If Len(ilpAns) < browse_len Then
                ilpAns = ilpAns & Space(browse_len)
                ilpAns = ilpAns.Substring(0, browse_len)
            End If

        Catch ex As Exception
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+ILP")
            MessageBox.Show(ex.ToString() + ex.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        Return (ilpAns)

    End Function

    Friend Function ISRP(ByVal PSRP_r As String, ByVal SSRP_r As String, ByVal rain As String, ByVal Irrigation As String) As String
        ' Crosses a pesticide solution-runoff rating with a soil solution-runoff rating in the
        ' same way as ILP, but on three levels. VERY LOW has no row in the table, and an SSRP text
        ' containing VERY LOW counts as LOW because InStr finds "LOW" in it.
        Dim isrpAns As String = ""
        Dim isrp_rain_irrig_adj As Int32
        Dim sCondition As String
        Dim plpCond As String = ""
        Dim rain_high As Boolean = False
        Dim slpCond As String = ""

        Try
            If Len(LTrim(PSRP_r)) = 0 Or Len(LTrim(SSRP_r)) = 0 Then
                isrpAns = Space(7)
            Else
                ' InStr with a binary comparison is case-sensitive, so PSRP_r is matched as given
                ' and SSRP_r after uppercasing. For example, PSRP HIGH with SSRP LOW gives
                ' INTERMEDIATE, and PSRP LOW with SSRP HIGH gives the same.
                If InStr(PSRP_r, "HIGH", CompareMethod.Binary) <> 0 Then
                    If InStr(UCase(SSRP_r), "HIGH", CompareMethod.Binary) <> 0 Then
                        isrpAns = "HIGH"
                    ElseIf InStr(UCase(SSRP_r), "INTERMEDIATE", CompareMethod.Binary) <> 0 Then
                        isrpAns = "HIGH"
                    ElseIf InStr(UCase(SSRP_r), "LOW", CompareMethod.Binary) <> 0 Then
                        isrpAns = "INTERMEDIATE"
                    Else
                        isrpAns = Space(7)
                    End If
                ElseIf InStr(PSRP_r, "INTERMEDIATE", CompareMethod.Binary) <> 0 Then
                    If InStr(UCase(SSRP_r), "HIGH", CompareMethod.Binary) <> 0 Then
                        isrpAns = "HIGH"
                    ElseIf InStr(UCase(SSRP_r), "INTERMEDIATE", CompareMethod.Binary) <> 0 Then
                        isrpAns = "INTERMEDIATE"
                    ElseIf InStr(UCase(SSRP_r), "LOW", CompareMethod.Binary) <> 0 Then
                        isrpAns = "LOW"
                    Else
                        isrpAns = Space(7)
                    End If
                ElseIf InStr(PSRP_r, "LOW", CompareMethod.Binary) <> 0 Then
                    If InStr(UCase(SSRP_r), "HIGH", CompareMethod.Binary) <> 0 Then
                        isrpAns = "INTERMEDIATE"
                    ElseIf InStr(UCase(SSRP_r), "INTERMEDIATE", CompareMethod.Binary) <> 0 Then
                        isrpAns = "LOW"
                    ElseIf InStr(UCase(SSRP_r), "LOW", CompareMethod.Binary) <> 0 Then
                        isrpAns = "LOW"
                    Else
                        isrpAns = Space(7)
                    End If
                Else
                    isrpAns = Space(7)
                End If

                ' Padding to 12 characters keeps the Substring tests below within range, as in
                ' ILP.
                isrpAns = String.Format("{0,-12}", isrpAns)

                plpCond = extract_conditions(PSRP_r)
                slpCond = extract_conditions(SSRP_r)

                isrp_rain_irrig_adj = 0
                sCondition = ""
                If UCase(rain) = "HIGH" Then
                    rain_high = True
                Else
                    rain_high = False
                End If
                ' With high rain, only irrigation text containing LOW raises the level. Without
                ' high rain, NONE is checked before HIGH, and either one lowers the level.
                If rain_high Then
                    If InStr(UCase(Irrigation), "LOW", CompareMethod.Binary) <> 0 Then
                        isrp_rain_irrig_adj = isrp_rain_irrig_adj + 1
                        sCondition += " (High Probability of Rain & Low Efficiency Irrigation: +1)"
                    End If
                Else
                    If InStr(UCase(Irrigation), "NONE", CompareMethod.Binary) <> 0 Then
                        isrp_rain_irrig_adj = isrp_rain_irrig_adj - 1
                        sCondition += " (Low Probability of Rain & No Irrigation: -1)"
                    ElseIf InStr(UCase(Irrigation), "HIGH", CompareMethod.Binary) <> 0 Then
                        isrp_rain_irrig_adj = isrp_rain_irrig_adj - 1
                        sCondition += " (Low Probability of Rain & High Efficiency Irrigation: -1)"
                    End If
                End If

                ' One step down, but never below LOW: a lowered LOW keeps its level and gains the
                ' note, which differs from ILP.
                If isrp_rain_irrig_adj < 0 Then
                    If "HIGH" = isrpAns.Substring(0, 4) Then
                        isrpAns = "INTERMEDIATE " & sCondition
                    ElseIf "INTERMEDIATE" = isrpAns.Substring(0, 12) Then
                        isrpAns = "LOW " & sCondition
                    ElseIf "LOW" = isrpAns.Substring(0, 3) Then
                        isrpAns = isrpAns & sCondition
                    End If
                ElseIf isrp_rain_irrig_adj = 0 Then
                    If Len(sCondition) > 0 Then
                        isrpAns = isrpAns & sCondition
                    End If
                ElseIf isrp_rain_irrig_adj > 0 Then
                    If "HIGH" = isrpAns.Substring(0, 4) Then
                        isrpAns = isrpAns & sCondition
                    ElseIf "INTERMEDIATE" = isrpAns.Substring(0, 12) Then
                        isrpAns = "HIGH " & sCondition
                    ElseIf "LOW" = isrpAns.Substring(0, 3) Then
                        isrpAns = "INTERMEDIATE " & sCondition
                    End If
                End If
            End If
            ' Appends the PSRP and SSRP notes after the level and any rain note, exactly as ILP
            ' does.
            isrpAns = isrpAns & RTrim(RTrim(" " & plpCond) & " " & slpCond)
            isrpAns = LTrim(isrpAns)
            browse_len = 80
            If Len(isrpAns) < browse_len Then
                isrpAns = isrpAns & Space(browse_len)
                isrpAns = isrpAns.Substring(0, browse_len)
            End If
        Catch ex As Exception
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+ISRP")
            MessageBox.Show(ex.ToString() + ex.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        Return (isrpAns)

    End Function
    ' Air Rating Functions 

    '*****************************************************************************
    '*	IARP	returns one of HIGH|INTERMEDIATE|LOW|VERY LOW
    '*****************************************************************************
    Friend Function IARP(ByVal PARP_r As String, ByVal SARP_r As String, ByVal rain As String, ByVal Irrigation As String) As String
        ' Crosses a pesticide adsorbed-runoff rating with a soil adsorbed-runoff rating, using the
        ' same three-level table and rain rules as ISRP. It differs only in where the rain note
        ' ends up.
        Dim iarpAns As String = ""
        Dim iarp_rain_irrig_adj As Int32
        Dim sCondition As String = ""
        Dim plpCond As String = ""
        Dim rain_high As Boolean = False
        Dim slpCond As String = ""

        Try

            If Len(LTrim(PARP_r)) = 0 Or Len(LTrim(SARP_r)) = 0 Then
                iarpAns = Space(7)
            Else
                If InStr(PARP_r, "HIGH", CompareMethod.Binary) <> 0 Then
                    If InStr(UCase(SARP_r), "HIGH", CompareMethod.Binary) <> 0 Then
                        iarpAns = "HIGH"
                    ElseIf InStr(UCase(SARP_r), "INTERMEDIATE", CompareMethod.Binary) <> 0 Then
                        iarpAns = "HIGH"
                    ElseIf InStr(UCase(SARP_r), "LOW", CompareMethod.Binary) <> 0 Then
                        iarpAns = "INTERMEDIATE"
                    Else
                        iarpAns = Space(7)
                    End If
                ElseIf InStr(PARP_r, "INTERMEDIATE", CompareMethod.Binary) <> 0 Then
                    If InStr(UCase(SARP_r), "HIGH", CompareMethod.Binary) <> 0 Then
                        iarpAns = "HIGH"
                    ElseIf InStr(UCase(SARP_r), "INTERMEDIATE", CompareMethod.Binary) <> 0 Then
                        iarpAns = "INTERMEDIATE"
                    ElseIf InStr(UCase(SARP_r), "LOW", CompareMethod.Binary) <> 0 Then
                        iarpAns = "LOW"
                    Else
                        iarpAns = Space(7)
                    End If
                ElseIf InStr(PARP_r, "LOW", CompareMethod.Binary) <> 0 Then
                    If InStr(UCase(SARP_r), "HIGH", CompareMethod.Binary) <> 0 Then
                        iarpAns = "INTERMEDIATE"
                    ElseIf InStr(UCase(SARP_r), "INTERMEDIATE", CompareMethod.Binary) <> 0 Then
                        iarpAns = "LOW"
                    ElseIf InStr(UCase(SARP_r), "LOW", CompareMethod.Binary) <> 0 Then
                        iarpAns = "LOW"
                    Else
                        iarpAns = Space(7)
                    End If
                Else
                    iarpAns = Space(7)
                End If

                iarpAns = String.Format("{0,-12}", iarpAns)

                plpCond = extract_conditions(PARP_r)
                slpCond = extract_conditions(SARP_r)

                iarp_rain_irrig_adj = 0
                sCondition = ""
                If UCase(rain) = "HIGH" Then
                    rain_high = True
                Else
                    rain_high = False
                End If
                If rain_high Then
                    If InStr(UCase(Irrigation), "LOW", CompareMethod.Binary) <> 0 Then
                        iarp_rain_irrig_adj = iarp_rain_irrig_adj + 1
                        sCondition += " (High Probability of Rain & Low Efficiency Irrigation: +1)"
                    End If
                Else
                    If InStr(UCase(Irrigation), "NONE", CompareMethod.Binary) <> 0 Then
                        iarp_rain_irrig_adj = iarp_rain_irrig_adj - 1
                        sCondition += " (Low Probability of Rain & No Irrigation: -1)"
                    ElseIf InStr(UCase(Irrigation), "HIGH", CompareMethod.Binary) <> 0 Then
                        iarp_rain_irrig_adj = iarp_rain_irrig_adj - 1
                        sCondition += " (Low Probability of Rain & High Efficiency Irrigation: -1)"
                    End If
                End If
                ' Only the level word changes here. The rain and irrigation note is appended at
                ' the very end, after the PARP and SARP notes, whereas ILP and ISRP place it
                ' before them.
                If iarp_rain_irrig_adj < 0 Then
                    If "HIGH" = iarpAns.Substring(0, 4) Then
                        iarpAns = "INTERMEDIATE "
                    ElseIf "INTERMEDIATE" = iarpAns.Substring(0, 12) Then
                        iarpAns = "LOW "
                    ElseIf "LOW" = iarpAns.Substring(0, 3) Then
                        iarpAns = iarpAns
                    End If
                ElseIf iarp_rain_irrig_adj = 0 Then
                    If Len(sCondition) > 0 Then
                        iarpAns = iarpAns
                    End If
                ElseIf iarp_rain_irrig_adj > 0 Then
                    If "HIGH" = iarpAns.Substring(0, 4) Then
                        iarpAns = iarpAns
                    ElseIf "INTERMEDIATE" = iarpAns.Substring(0, 12) Then
                        iarpAns = "HIGH "
                    ElseIf "LOW" = iarpAns.Substring(0, 3) Then
                        iarpAns = "INTERMEDIATE "
                    End If
                End If
            End If
            ' Level, PARP notes, SARP notes and rain note are joined with single spaces after each
            ' part is trimmed. A lowered HIGH with a slope note in a dry, unirrigated field
            ' therefore reads INTERMEDIATE, then the slope note, then the dry-conditions note.
            iarpAns = iarpAns & " " & LTrim(RTrim(plpCond)) & " " & LTrim(RTrim(slpCond)) & " " & LTrim(RTrim(sCondition))

            iarpAns = LTrim(iarpAns)
            browse_len = 80
            If Len(iarpAns) < browse_len Then
                iarpAns = iarpAns & Space(browse_len)
                iarpAns = iarpAns.Substring(0, browse_len)
            End If

        Catch ex As Exception
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+IARP")
            MessageBox.Show(ex.ToString() + ex.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        Return (iarpAns)

    End Function

    ''' <summary>
    ''' Classes a human toxicity value in ppb, where lower values mean a higher class. The cut-offs
    ''' are 1, 10, 50 and 100, so 25 is INTERMEDIATE and 150 is VERY LOW. Every class text is
    ''' exactly 12 characters, and zero or negative values give 12 spaces.
    ''' </summary>
    Friend Function human_rating(ByVal local_tox_ppb As Double) As String
        Dim sRating As String = ""

        Try
            If Not IsNumeric(local_tox_ppb) Then
                sRating = "<Error> TOX_PPB passed to human_rating() must be numeric."
            ElseIf local_tox_ppb <= 0 Then
                sRating = Space(12)
            ElseIf local_tox_ppb < 1 Then
                sRating = "EXTRA HIGH  "
            ElseIf local_tox_ppb < 10 Then
                sRating = "HIGH        "
            ElseIf local_tox_ppb < 50 Then
                sRating = "INTERMEDIATE"
            ElseIf local_tox_ppb < 100 Then
                sRating = "LOW         "
            Else
                sRating = "VERY LOW    "
            End If
        Catch ex As Exception
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+human_rating")
            MessageBox.Show(ex.ToString() + ex.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        Return sRating
    End Function

    ''' <summary>
    ''' Same scheme as human_rating with cut-offs 1, 10, 100 and 500; for example, 250 is LOW.
    ''' </summary>
    Friend Function matc_fishtox_rating(ByVal MFR_TOX_PPB As Double) As String
        Dim sRating As String = ""

        Try
            If Not IsNumeric(MFR_TOX_PPB) Then
                sRating = "<Error> TOX_PPB passed to matc_fishtox_rating() must be numeric."
            ElseIf MFR_TOX_PPB <= 0 Then
                sRating = Space(12)
            ElseIf MFR_TOX_PPB < 1 Then
                sRating = "EXTRA HIGH  "
            ElseIf MFR_TOX_PPB < 10 Then
                sRating = "HIGH        "
            ElseIf MFR_TOX_PPB < 100 Then
                sRating = "INTERMEDIATE"
            ElseIf MFR_TOX_PPB < 500 Then
                sRating = "LOW         "
            Else
                sRating = "VERY LOW    "
            End If
        Catch ex As Exception
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+matc_fishtox_rating")
            MessageBox.Show(ex.ToString() + ex.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        Return sRating
    End Function
    '*****************************************************************************
    '*	returns STV fish-tox category (string value).  Pass it the MATC and KOC.
    '*	Undefined values are blank strings.  Valid values are VERY LOW,
    '*	LOW, INTERMEDIATE, HIGH, EXTRA HIGH.
    '*****************************************************************************
    Friend Function stv_fishtox_rating(ByVal funcMATC As Double, ByVal funcKOC As Double) As String
        ' If an exception reaches this catch, the result is empty text rather than 12 spaces, and
        ' the error is only logged.
        stv_fishtox_rating = ""

        Try
            ' STV is MATC times KOC. For example, MATC 5 and KOC 200 give 1000, which
            ' stv_text_rating classes as INTERMEDIATE.
            Dim funcSTV As Double = stvrating(funcMATC, funcKOC)
            Dim funcSTV_RatingText As String = stv_text_rating(funcSTV)
            stv_fishtox_rating = funcSTV_RatingText
        Catch ex As Exception
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+stv_fishtox_rating")
            stv_fishtox_rating = ""
        End Try

    End Function
    ''' <summary>
    ''' Returns MATC × KOC, so a zero in either input gives 0 and then a blank class.
    ''' </summary>
    Public Function stvrating(ByVal funcMATC As Double, ByVal funcKOC As Double) As Double

        stvrating = 0
        Try
            If Not IsNumeric(funcMATC) Or Not IsNumeric(funcKOC) Then
                stvrating = 0
            Else
                stvrating = funcMATC * funcKOC
            End If
        Catch ex As Exception
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+stvrating")
            MessageBox.Show(ex.ToString() + ex.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

    End Function
    ''' <summary>
    ''' Cut-offs are 10, 100, 1500 and 20000: below 10 is EXTRA HIGH, and 20000 or more is VERY LOW.
    ''' Zero and negative values give 12 spaces, and every result is 12 characters.
    ''' </summary>
    Public Function stv_text_rating(ByVal stv As Double) As String
        '*** Get general rating for STV ***
        stv_text_rating = ""
        Try
            If stv = 0 Then
                stv_text_rating = Space(12)
            Else
                Select Case stv
                    Case Is <= 0
                        stv_text_rating = "            "
                    Case Is < 10
                        stv_text_rating = "EXTRA HIGH  "
                    Case Is < 100
                        stv_text_rating = "HIGH        "
                    Case Is < 1500
                        stv_text_rating = "INTERMEDIATE"
                    Case Is < 20000
                        stv_text_rating = "LOW         "
                    Case Else
                        stv_text_rating = "VERY LOW    "
                End Select
            End If
        Catch ex As Exception
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+stv_text_rating")
            stv_text_rating = Space(12)
        End Try

    End Function

    ''' <summary>
    ''' Crosses a HIGH-to-VERY LOW rating with an EXTRA HIGH-to-VERY LOW toxicity class through a
    ''' fixed table. It returns a result padded to at least 12 characters, or an &lt;ERROR&gt;
    ''' message when an input is empty or unrecognized.
    ''' </summary>
    Friend Function IEAT_RATING(ByVal I_RATING As String, ByVal TOX_RATING As String) As String
        Dim iarat As String = ""
        Dim TOX_OK As Boolean = True
        Dim I_RATING_OK As Boolean

        Try
            ' TypeOf on Nothing is False, so a Nothing argument takes this branch and puts an
            ' error message into iarat.
            If Not TypeOf (I_RATING) Is String Then
                iarat = LTrim(iarat & "   <ERROR> I_RATING must be a character string representing: { HIGH | INTERMEDIATE | LOW | VERY LOW }.")
                I_RATING_OK = False
            Else
                ' Trimmed and uppercased, so padded or mixed-case inputs match. Only the leading
                ' level word is compared below, so any trailing notes are ignored.
                I_RATING = LTrim(RTrim(UCase(I_RATING)))
            End If
            If Not TypeOf (TOX_RATING) Is String Then
                iarat = "<ERROR> TOX_RATING must be a character string: HIGH, INTERMEDIATE, LOW, or VERY LOW."
                TOX_OK = False
            Else
                TOX_RATING = LTrim(RTrim(UCase(TOX_RATING)))
            End If
            ' An empty rating after trimming, including one that was Nothing, skips the table.
            ' iarat then keeps empty text or the error message, so empty input comes back as 12
            ' spaces.
            If I_RATING <> "" Then
                I_RATING_OK = True
            Else
                I_RATING_OK = False
            End If

            ' Left-aligns the rating in 12 characters so every Substring below stays in range. The
            ' 3-character LOW test cannot match "VERY LOW" because its first three characters are
            ' "VER".
            I_RATING = String.Format("{0,-12}", I_RATING)

            If I_RATING_OK Then
                iarat = Space(7)
                ' The toxicity class must be an exact level after trimming and uppercasing, so the
                ' 12-character values from the toxicity functions match. For example, EXTRA HIGH
                ' toxicity with a LOW rating gives HIGH, and VERY LOW toxicity with a HIGH rating
                ' gives LOW.
                Select Case TOX_RATING
                    Case "EXTRA HIGH"
                        If "HIGH" = I_RATING.Substring(0, 4) Then
                            iarat = "EXTRA HIGH"
                        ElseIf "INTERMEDIATE" = I_RATING.Substring(0, 12) Then
                            iarat = "EXTRA HIGH"
                        ElseIf "LOW" = I_RATING.Substring(0, 3) Then
                            iarat = "HIGH"
                        ElseIf "VERY LOW" = I_RATING.Substring(0, 8) Then
                            iarat = "INTERMEDIATE"
                        Else
                            iarat = "<ERROR> I_RATING must be HIGH, INTERMEDIATE, LOW, or VERY LOW."
                        End If
                    Case "HIGH"
                        If "HIGH" = I_RATING.Substring(0, 4) Then
                            iarat = "HIGH"
                        ElseIf "INTERMEDIATE" = I_RATING.Substring(0, 12) Then
                            iarat = "HIGH"
                        ElseIf "LOW" = I_RATING.Substring(0, 3) Then
                            iarat = "INTERMEDIATE"
                        ElseIf "VERY LOW" = I_RATING.Substring(0, 8) Then
                            iarat = "LOW"
                        Else
                            iarat = "<ERROR> I_RATING must be HIGH, INTERMEDIATE, LOW, or VERY LOW."
                        End If
                    Case "INTERMEDIATE"
                        If "HIGH" = I_RATING.Substring(0, 4) Then
                            iarat = "INTERMEDIATE"
                        ElseIf "INTERMEDIATE" = I_RATING.Substring(0, 12) Then
                            iarat = "INTERMEDIATE"
                        ElseIf "LOW" = I_RATING.Substring(0, 3) Then
                            iarat = "LOW"
                        ElseIf "VERY LOW" = I_RATING.Substring(0, 8) Then
                            iarat = "VERY LOW"
                        Else
                            iarat = "<ERROR> I_RATING must be HIGH, INTERMEDIATE, LOW, or VERY LOW."
                        End If
                    Case "LOW"
                        If "HIGH" = I_RATING.Substring(0, 4) Then
                            iarat = "LOW"
                        ElseIf "INTERMEDIATE" = I_RATING.Substring(0, 12) Then
                            iarat = "LOW"
                        ElseIf "LOW" = I_RATING.Substring(0, 3) Then
                            iarat = "LOW"
                        ElseIf "VERY LOW" = I_RATING.Substring(0, 8) Then
                            iarat = "VERY LOW"
                        Else
                            iarat = "<ERROR> I_RATING must be HIGH, INTERMEDIATE, LOW, or VERY LOW."
                        End If
                    Case "VERY LOW"
                        If "HIGH" = I_RATING.Substring(0, 4) Then
                            iarat = "LOW"
                        ElseIf "INTERMEDIATE" = I_RATING.Substring(0, 12) Then
                            iarat = "VERY LOW"
                        ElseIf "LOW" = I_RATING.Substring(0, 3) Then
                            iarat = "VERY LOW"
                        ElseIf "VERY LOW" = I_RATING.Substring(0, 8) Then
                            iarat = "VERY LOW"
                        Else
                            iarat = "<ERROR> I_RATING must be HIGH, INTERMEDIATE, LOW, or VERY LOW."
                        End If
                    ' A blank toxicity class, such as 12 spaces that trim to empty, also lands
                    ' here and returns this error text.
                    Case Else
                        iarat = "<ERROR> TOX_RATING must be EXTRA HIGH, HIGH, INTERMEDIATE, LOW, or VERY LOW."
                End Select
            End If

            ' Pads to 12 characters, not 80, and leaves browse_len at 12 until another rating
            ' function resets it. Error messages are longer than 12 characters and come back
            ' whole.
            iarat = LTrim(iarat)
            browse_len = 12
            If Len(iarat) < browse_len Then
                iarat = iarat & Space(browse_len)
                iarat = iarat.Substring(0, browse_len)
            End If

        Catch ex As Exception
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+IEAT_RATING")
            MessageBox.Show(ex.ToString() + ex.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        Return (iarat)

    End Function

    ' Pesticide Ratings

    '*****************************************************************************
    '*	apply adjustments to go from the initial rating to the final rating.
    '*	ans is HIGH|INTERMEDIATE|LOW|VERY LOW.
    '*****************************************************************************
    Friend Function apply_adj(ByVal rating As String, ByVal ans As String, ByVal adj As Integer, ByVal conditions As String) As String
        '*** Rating is PLP, SLP, ILP, PSRP, SSRP, ISRP, PARP, SARP, or IARP.
        '*** Ans is initial rating.
        Dim sInput As String
        ' ans must be exactly one of the four level words, without padding. For a nonzero step,
        ' any other text matches no Case and is returned padded but without the notes.
        Try

            ''*** If 3 or more then anchor!
            If Math.Abs(adj) >= 3 Then
                ' For every rating other than PLP, SLP and ILP, a step of 3 or more is cut back to
                ' ±2, so only those three can reach the anchoring branch below.
                If adj < 0 Then
                    If Not (rating = "PLP" Or rating = "SLP" Or rating = "ILP") Then
                        adj = -2
                    End If
                Else
                    If Not (rating = "PLP" Or rating = "SLP" Or rating = "ILP") Then
                        adj = 2
                    End If
                End If
            End If

            ' Anchoring: a drop of 3 or more sends any level to VERY LOW, and a rise of 3 or more
            ' sends any level to HIGH, each followed by the notes.
            If Math.Abs(adj) >= 3 Then
                ''*** Anchor at VERY LOW/HIGH!
                If adj < 0 Then
                    sInput = ans
                    Select Case sInput
                        Case "HIGH"
                            ans = "VERY LOW " & conditions
                        Case "INTERMEDIATE"
                            ans = "VERY LOW " & conditions
                        Case "LOW"
                            ans = "VERY LOW " & conditions
                        Case "VERY LOW"
                            ans = ans & conditions
                    End Select
                ElseIf adj > 0 Then
                    sInput = ans
                    Select Case sInput
                        Case "HIGH"
                            ans = ans & conditions
                        Case "INTERMEDIATE"
                            ans = "HIGH " & conditions
                        Case "LOW"
                            ans = "HIGH " & conditions
                        Case "VERY LOW"
                            ans = "HIGH " & conditions
                    End Select
                End If

            ElseIf Math.Abs(adj) = 2 Then
                ' Two-step moves: HIGH drops to LOW for every rating. INTERMEDIATE and LOW drop to
                ' VERY LOW for PLP, SLP and ILP, and to LOW for the rest. Going up, INTERMEDIATE
                ' and LOW rise to HIGH, and VERY LOW rises to INTERMEDIATE.
                If adj < 0 Then
                    sInput = ans
                    Select Case sInput
                        Case "HIGH"
                            ans = "LOW " & conditions
                        Case "INTERMEDIATE"
                            If rating = "PLP" Or rating = "SLP" Or rating = "ILP" Then
                                ans = "VERY LOW " & conditions
                            Else
                                ans = "LOW " & conditions
                            End If
                        Case "LOW"
                            If rating = "PLP" Or rating = "SLP" Or rating = "ILP" Then
                                ans = "VERY LOW " & conditions
                            Else
                                ans = "LOW " & conditions
                            End If
                        Case "VERY LOW"
                            ans = ans & conditions
                    End Select
                ElseIf adj > 0 Then
                    sInput = ans
                    Select Case sInput
                        Case "HIGH"
                            ans = ans & conditions
                        Case "INTERMEDIATE"
                            ans = "HIGH " & conditions
                        Case "LOW"
                            ans = "HIGH " & conditions
                        Case "VERY LOW"
                            ans = "INTERMEDIATE " & conditions
                    End Select
                End If

            ElseIf Math.Abs(adj) = 0 Then
                ' With no step, the level is kept and any notes are appended as they are.
                If Len(conditions) > 0 Then
                    ans = ans & conditions
                End If

            ElseIf Math.Abs(adj) = 1 Then
                ' One step down: LOW falls to VERY LOW only for PLP, SLP and ILP and stays LOW
                ' otherwise. Going up, each level rises one place, and HIGH only gains the notes.
                If adj < 0 Then
                    sInput = ans
                    Select Case sInput
                        Case "HIGH"
                            ans = "INTERMEDIATE " & conditions
                        Case "INTERMEDIATE"
                            ans = "LOW " & conditions
                        Case "LOW"
                            If rating = "PLP" Or rating = "SLP" Or rating = "ILP" Then
                                ans = "VERY LOW " & conditions
                            Else
                                ans = "LOW " & conditions
                            End If
                        Case "VERY LOW"
                            ans = ans & conditions
                    End Select
                ElseIf adj > 0 Then
                    sInput = ans
                    Select Case sInput
                        Case "HIGH"
                            ans = ans & conditions
                        Case "INTERMEDIATE"
                            ans = "HIGH " & conditions
                        Case "LOW"
                            ans = "INTERMEDIATE " & conditions
                        Case "VERY LOW"
                            ans = "LOW " & conditions
                    End Select
                End If

            End If
            ' Padded to 80 characters in the same way as PLP, so callers that pad again change
            ' nothing.
            ans = LTrim(ans)
            browse_len = 80
            If Len(ans) < browse_len Then
                ans = ans & Space(browse_len)
                ans = ans.Substring(0, browse_len)
            End If

        Catch ex As Exception
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+apply_adj")
            MessageBox.Show(ex.ToString() + ex.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        Return (ans)

    End Function

    '*****************************************************************************
    '*	returns symbolic fate and transport rating
    '*****************************************************************************
    Public Function symbolic_rating(ByVal textrating As String) As String
        ' Reduces a rating text to a short code: a level letter (X, H, I, L, V), an optional
        ' second level in parentheses or a u mark, then one mark per note found. For example, an
        ' INTERMEDIATE rating with a Banded note becomes "I (b)".
        Dim srating As String = ""
        Dim ucRating As String = UCase(textrating)
        Dim pos As Int16
        Dim lcond As String
        Dim rcond As String

        ' "? " stands for an undefined rating. Empty or all-space text, or exactly "unk", returns
        ' it at once.
        srating = "? "
        If textrating.Trim = "" Or textrating.Trim Is Nothing Then
            ' No text (rating is undefined).
            Return (srating)
        End If
        If textrating = "unk" Then
            ' Undefined.
            Return (srating)
        End If

        ' Or evaluates both sides, so Substring(0, 10) runs on every text that gets this far. The
        ' text must therefore be at least 10 characters long, and at least 12 if the INTERMEDIATE
        ' test is reached. A leading digit or "+1" is accepted in place of the level word.
        If "EXTRA HIGH" = ucRating.Substring(0, 10) Or ucRating.Substring(0, 2) = "+1" Then
            ' The second marker is the first one found, in order from highest level to lowest.
            ' "(VERY LOW)" does not match the "(LOW)" test because of the opening parenthesis.
            If InStr(ucRating, "(EXTRA HIGH)") <> 0 Or InStr(ucRating, "(X)") <> 0 Then
                srating = "X (X) "
            ElseIf InStr(ucRating, "(HIGH)") <> 0 Or InStr(ucRating, "(H)") <> 0 Then
                srating = "X (H) "
            ElseIf InStr(ucRating, "(INTERMEDIATE)") <> 0 Or InStr(ucRating, "(I)") <> 0 Then
                srating = "X (I) "
            ElseIf InStr(ucRating, "(LOW)") <> 0 Or InStr(ucRating, "(L)") <> 0 Then
                srating = "X (L) "
            ElseIf InStr(ucRating, "(VERY LOW)") <> 0 Or InStr(ucRating, "(V)") <> 0 Then
                srating = "X (V) "
            ElseIf InStr(ucRating, "UNADJUSTED") <> 0 Then
                srating = "Xu "
            Else
                srating = "X "
            End If
        ElseIf "HIGH" = ucRating.Substring(0, 4) Or ucRating.Substring(0, 1) = "1" Then
            If InStr(ucRating, "(HIGH)") <> 0 Or InStr(ucRating, "(H)") <> 0 Then
                srating = "H (H) "
            ElseIf InStr(ucRating, "(INTERMEDIATE)") <> 0 Or InStr(ucRating, "(I)") <> 0 Then
                srating = "H (I) "
            ElseIf InStr(ucRating, "(LOW)") <> 0 Or InStr(ucRating, "(L)") <> 0 Then
                srating = "H (L) "
            ElseIf InStr(ucRating, "(VERY LOW)") <> 0 Or InStr(ucRating, "(V)") <> 0 Then
                srating = "H (V) "
            ElseIf InStr(ucRating, "UNADJUSTED") <> 0 Then
                srating = "Hu "
            Else
                srating = "H "
            End If
        ElseIf "INTERMEDIATE" = ucRating.Substring(0, 12) Or ucRating.Substring(0, 1) = "2" Then
            If InStr(ucRating, "(HIGH)") <> 0 Or InStr(ucRating, "(H)") <> 0 Then
                srating = "I (H) "
            ElseIf InStr(ucRating, "(INTERMEDIATE)") <> 0 Or InStr(ucRating, "(I)") <> 0 Then
                srating = "I (I) "
            ElseIf InStr(ucRating, "(LOW)") <> 0 Or InStr(ucRating, "(L)") <> 0 Then
                srating = "I (L) "
            ElseIf InStr(ucRating, "(VERY LOW)") <> 0 Or InStr(ucRating, "(V)") <> 0 Then
                srating = "I (V) "
            ElseIf InStr(ucRating, "UNADJUSTED") <> 0 Then
                srating = "Iu "
            Else
                srating = "I "
            End If
        ElseIf "LOW" = ucRating.Substring(0, 3) Or ucRating.Substring(0, 1) = "3" Then
            If InStr(ucRating, "(HIGH)") <> 0 Or InStr(ucRating, "(H)") <> 0 Then
                srating = "L (H) "
            ElseIf InStr(ucRating, "(INTERMEDIATE)") <> 0 Or InStr(ucRating, "(I)") <> 0 Then
                srating = "L (I) "
            ElseIf InStr(ucRating, "(LOW)") <> 0 Or InStr(ucRating, "(L)") <> 0 Then
                srating = "L (L) "
            ElseIf InStr(ucRating, "(VERY LOW)") <> 0 Or InStr(ucRating, "(V)") <> 0 Then
                srating = "L (V) "
            ElseIf InStr(ucRating, "UNADJUSTED") <> 0 Then
                srating = "Lu "
            Else
                srating = "L "
            End If
        ElseIf "VERY LOW" = ucRating.Substring(0, 8) Or ucRating.Substring(0, 1) = "4" Then
            If InStr(ucRating, "(HIGH)") <> 0 Or InStr(ucRating, "(H)") <> 0 Then
                srating = "V (H) "
            ElseIf InStr(ucRating, "(INTERMEDIATE)") <> 0 Or InStr(ucRating, "(I)") <> 0 Then
                srating = "V (I) "
            ElseIf InStr(ucRating, "(LOW)") <> 0 Or InStr(ucRating, "(L)") <> 0 Then
                srating = "V (L) "
            ElseIf InStr(ucRating, "(VERY LOW)") <> 0 Or InStr(ucRating, "(V)") <> 0 Then
                srating = "V (V) "
            ElseIf InStr(ucRating, "UNADJUSTED") <> 0 Then
                srating = "Vu "
            Else
                srating = "V "
            End If
        End If

        ' Each note adds its own mark. ULTRA LOW RATE gives <ul> and not l, because the ElseIf
        ' stops the shorter LOW RATE test from also matching it; for example, "LOW  (Ultra Low
        ' Rate of Application: -2)" becomes "L (<ul>)".
        If InStr(ucRating, "CT: -1") <> 0 Then
            srating = srating + "r"
        End If
        If InStr(ucRating, "FOLIAR") <> 0 Then
            srating = srating + "f"
        End If
        If InStr(ucRating, "BANDED") <> 0 Then
            srating = srating + "b"
        End If
        If InStr(ucRating, "SPOT") <> 0 Then
            srating = srating + "p"
        End If
        If InStr(ucRating, "SOIL INCORPORATED") <> 0 Then
            srating = srating + "i"
        End If
        If InStr(ucRating, "ULTRA LOW RATE") <> 0 Then
            srating = srating + "<ul>"
        ElseIf InStr(ucRating, "LOW RATE") <> 0 Then
            srating = srating + "l"
        End If
        If InStr(ucRating, "MACROPORES") <> 0 Then
            srating = srating + "m"
        End If
        If InStr(ucRating, "HIGH WATER TABLE") <> 0 Then
            srating = srating + "w"
        End If
        If InStr(ucRating, "SLOPE") <> 0 Then
            srating = srating + "s"
        End If
        If InStr(ucRating, "RAIN & LOW") <> 0 Then
            srating = srating + "<hl>"
        End If
        If InStr(ucRating, "RAIN & NO") <> 0 Then
            srating = srating + "<dry>"
        End If
        If InStr(ucRating, "RAIN & HIGH") <> 0 Then
            srating = srating + "<lh>"
        End If

        ' After trimming, a code containing a space is rebuilt as the text before the first space,
        ' followed by the rest in parentheses: "H f" becomes "H (f)". A code with no space, such
        ' as "H", is returned unchanged.
        srating = LTrim(RTrim(srating))
        pos = InStr(srating, " ", CompareMethod.Binary)
        Select Case InStr(srating, " ", CompareMethod.Binary) <> 0
            Case False
                ''*** 2 chars - split prepend 2nd with '-' before space: 'XX-XX'
                If pos > 1 Then
                    lcond = srating.Substring(0, pos - 1)
                    rcond = srating.Substring(pos + 1)
                    srating = lcond & "-" & rcond
                End If
            Case True
                ''*** 1 char then concatenate inside parens: 'X (XX)'
                If pos > 1 Then
                    lcond = RTrim(srating.Substring(0, pos))
                    rcond = LTrim(srating.Substring(pos))
                    srating = lcond & " (" & rcond & ")"
                End If
        End Select

        Return (srating)

    End Function

    ''' <summary>
    ''' Returns the notes that follow a rating's level word. ILP, ISRP and IARP use it to carry
    ''' their input ratings' notes into the combined rating.
    ''' </summary>
    Friend Function extract_conditions(ByVal textrating As String) As String
        Dim conds As String = ""
        Dim pos As Integer

        Try

            ' Text after an "(UNADJUSTED)" marker takes priority. Otherwise the leading level word
            ' and the one character after it are dropped, and further spaces are kept:
            ' "INTERMEDIATE  (Banded: -1)" yields " (Banded: -1)". A bare level word, or text with
            ' no level word, yields empty text.
            textrating = textrating.Trim()
            pos = InStr(UCase(textrating), "(UNADJUSTED)", CompareMethod.Binary)
            If pos > 0 Then
                ' Skips the marker (pos is 1-based); LTrim drops the separator after it.
                conds = LTrim(RTrim(textrating.Substring(pos - 1 + Len("(UNADJUSTED)"))))
            ElseIf textrating.ToUpper().StartsWith("HIGH") Then
                If textrating.Length > 4 Then
                    conds = textrating.Substring(5)
                End If
            ElseIf textrating.ToUpper().StartsWith("INTERMEDIATE") Then
                If textrating.Length > 12 Then
                    conds = textrating.Substring(13)
                End If
            ElseIf textrating.ToUpper().StartsWith("LOW") Then
                If textrating.Length > 3 Then
                    conds = textrating.Substring(4)
                End If
            ElseIf textrating.ToUpper().StartsWith("VERY LOW") Then
                If textrating.Length > 8 Then
                    conds = textrating.Substring(9)
                End If
            End If
        Catch ex As Exception
            ' A Nothing text throws at Trim and ends up here; the empty result is still returned
            ' after the message box.
            Dim res As String = ex.Message
            WriteToErrorLogFile(res, ex, "modRatings+extract_conditions")
            MessageBox.Show(ex.ToString() + ex.StackTrace, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        Return (conds)

    End Function

End Module
