' Handles the option form's choice events: ticking or clearing the "Selected" column of the first
' cached-data table, deciding whether the column header box should be ticked, deleting cached soil
' survey areas and rebinding the grid, marking the form changed when radio buttons move, and
' reading a loaded web page to warn about newer pesticide data. CheckAll and SetCheckAllCheckBox
' both work through dsCachedData.Tables(0).DefaultView, so its RowFilter decides which rows they
' touch and count. The delete handler instead walks every table row and then reloads the cache
' with loadCachedInfo. Each method catches exceptions and logs them through putLogFunctions rather
' than passing them to the caller.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Syncfusion.HTMLUI.Windows
Imports Syncfusion.HTMLUI
Partial Public Class dfrmOptions
    Inherits Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Values start at 1. StateChanged is the only value this code writes into mCurrentFormState.
    ''' </summary>
    Public Enum formState As Integer
        StateInitial = 1
        StateChanged = 2
        StateSaved = 3
        StateClosing = 4
        StateError = 5
        StateFieldExit = 6
    End Enum

    'Checks or unchecks all rows based on the value passed
    Private Sub CheckAll(ByVal booCheckValue As Boolean)
        Dim i As Integer
        Try
            ' Binding is suspended so the grid is not refreshed for each row the loop writes. It
            ' is resumed and repainted only after both AcceptChanges calls.
            grdSelect.Binder.SuspendBinding()
            If Not dsCachedData.Tables(0) Is Nothing Then
                dsCachedData.Tables(0).AcceptChanges()
                ' This walks the DefaultView, so only rows passing the current RowFilter are
                ' changed. Rows hidden by the filter keep their old value.
                For i = 0 To dsCachedData.Tables(0).DefaultView.Count - 1
                    If booCheckValue Then
                        ' Only rows whose value differs from booCheckValue are written, so rows
                        ' that already match are left alone.
                        If CBool(dsCachedData.Tables(0).DefaultView(i).Item("Selected")) = False Then
                            dsCachedData.Tables(0).DefaultView(i).Item("Selected") = booCheckValue
                        End If
                    Else
                        If CBool(dsCachedData.Tables(0).DefaultView(i).Item("Selected")) = True Then
                            dsCachedData.Tables(0).DefaultView(i).Item("Selected") = booCheckValue
                        End If
                    End If
                Next
                ' Accepting again makes the new tick values the rows' original values, so they do
                ' not show as pending edits.
                dsCachedData.Tables(0).AcceptChanges()
            End If
            grdSelect.Binder.ResumeBinding()
            grdSelect.Refresh()
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+CheckAll")
        End Try
    End Sub
    'Sets the value of the Select column checkbox based on how many selected and how many in the rowfilter view
    Private Sub SetCheckAllCheckBox()
        Dim iFilterCount As Integer
        Dim iSelectCount As Integer
        Dim sSelectFilter As String = ""
        Try
            ' Count ignores null values, so rows whose Selected is null are not counted. With an
            ' empty RowFilter, every row in the table is counted.
            iFilterCount = WinPstCommon.SafeIntegerValue(dsCachedData.Tables(0).Compute("Count(Selected)", dsCachedData.Tables(0).DefaultView.RowFilter))
            If dsCachedData.Tables(0).DefaultView.RowFilter <> "" Then
                ' Wrapping the existing filter in parentheses keeps any OR inside it grouped when
                ' the Selected test is ANDed on, for example "(A OR B) AND Selected=true".
                sSelectFilter = "(" & dsCachedData.Tables(0).DefaultView.RowFilter & ") AND "
            End If
            ' This counts selected rows that pass the view's current RowFilter. The
            ' header box is ticked only when the two counts match and are non-zero. For example, 4
            ' filtered and 4 selected gives True, while 0 and 0 gives False.
            iSelectCount = WinPstCommon.SafeIntegerValue(dsCachedData.Tables(0).Compute("Count(Selected)", sSelectFilter & " Selected=true "))
            If (iSelectCount <> iFilterCount) OrElse (iSelectCount = 0) Then
                bColHeaderCheckValue = False
            Else
                bColHeaderCheckValue = True
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+SetCheckAllCheckBox")
        End Try
    End Sub

    'Handles Delete of SSURGO database cache row
    Private Sub btnDeleteCache_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteCache.Click

        Dim iSelectCount As Integer
        Dim iResult As DialogResult
        Dim sSelectFilter As String = ""
        Dim drDeleteRow As DataRow
        Dim oleDBcmd As OleDbCommand = New OleDbCommand
        Dim State As Integer
        Dim sDeleteResultStr, sSSUGet, ssSSA, ssSurvey As String
        Try
            'Make sure user wants to delete selected areas
            iSelectCount = WinPstCommon.SafeIntegerValue(dsCachedData.Tables(0).Compute("Count(Selected)", sSelectFilter & " Selected=true "))
            iResult = WinPstCommon.MDMsgBox("Continue to delete the " & iSelectCount & " selected Soil Survey Areas?", "Delete Cached Soil Survey Areas", MDMsgBoxStyleEnum.MsgYesNo, "", "", False)
            If iResult <> CType(DialogResult.Yes, Windows.Forms.DialogResult) Then Exit Sub
            'Remove any cached information for the selected ssurgo areas from the database tables.
            If Not dsCachedData Is Nothing Then
                For Each drDeleteRow In dsCachedData.Tables(0).Rows
                    ' The loop goes over Table.Rows, not the view, so selected rows outside the
                    ' current filter are deleted too. With Option Strict Off, the Selected value
                    ' is compared to 0 by late conversion.
                    If drDeleteRow.Item("Selected") <> 0 Then
                        ' Remove any preliminary Low, High and mapunit info first.
                        sSSUGet = WinPstCommon.SafeNullString(drDeleteRow.Item("Area"))
                        ' Only five-character Area values are used, and other lengths are skipped
                        ' silently. The first two characters become ssSSA and the last three
                        ' become ssSurvey, so "AB123" gives "AB" and "123".
                        If sSSUGet.Length = 5 Then
                            ssSurvey = sSSUGet.Substring(2)
                            ssSSA = sSSUGet.Substring(0, 2)
                            sDeleteResultStr = DeleteCachedSSURGOInfo(sLoadMainDBPath, ssSSA, ssSurvey)
                        End If
                    End If
                Next
            End If
            'reload the cached information with pending changes
            State = loadCachedInfo()
            'Show the data
            With grdSelect
                .BeginUpdate()

                ' Old bindings are cleared before the reloaded table is set as DataSource.
                ' BeginUpdate and EndUpdate batch the change into one repaint.
                .DataBindings.Clear()
                .DataSource = dsCachedData.Tables(0)

                .EndUpdate()
                .Refresh()
            End With
            ' The button goes back to its idle width, caption and disabled state once the delete
            ' pass is over.
            btnDeleteCache.Width = 112
            btnDeleteCache.Enabled = False
            btnDeleteCache.Text = "&Delete Cached"

            ' The count shown was taken before deleting, so it also includes selected rows that
            ' were skipped for a bad Area length.
            stbPnlStatus.Text = iSelectCount.ToString & " Area(s) deleted OK. Ready ..."
            stbPnlStatus.BackColor = Color.AliceBlue

        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnDeleteCache_Click")

        End Try
    End Sub
    Private Sub rbtnSCondHigh_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnSCondHigh.CheckedChanged
        Try
            ' Besides marking the form changed, the soil condition buttons set bRainfallChanged,
            ' which the log option buttons do not.
            mCurrentFormState = formState.StateChanged
            bRainfallChanged = True
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rbtnSCondHigh_CheckedChanged")
        End Try
    End Sub
    Private Sub rbtnSCondLow_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnSCondLow.CheckedChanged
        Try
            mCurrentFormState = formState.StateChanged
            bRainfallChanged = True
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rbtnSCondLow_CheckedChanged")
        End Try
    End Sub
    Private Sub rbtnLogDOff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnLogDOff.CheckedChanged
        Try
            ' CheckedChanged fires both for the button being cleared and for the one being set, so
            ' one click runs two of these handlers. Each sets the same state, so the order does
            ' not matter.
            mCurrentFormState = formState.StateChanged
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rbtnSCondLow_CheckedChanged")
        End Try
    End Sub
    Private Sub rbtnLogDOne_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnLogDOne.CheckedChanged
        Try
            mCurrentFormState = formState.StateChanged
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rbtnSCondLow_CheckedChanged")
        End Try
    End Sub
    Private Sub rbtnLogDTwo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnLogDTwo.CheckedChanged
        Try
            mCurrentFormState = formState.StateChanged
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rbtnSCondLow_CheckedChanged")
        End Try
    End Sub
    Private Sub rbtnLogDThree_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnLogDThree.CheckedChanged
        Try
            mCurrentFormState = formState.StateChanged
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rbtnSCondLow_CheckedChanged")
        End Try
    End Sub
    Private Sub rbtnLogEOff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnLogEOff.CheckedChanged
        Try
            mCurrentFormState = formState.StateChanged
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rbtnSCondLow_CheckedChanged")
        End Try
    End Sub

    Private Sub wbWPstPage_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbWPstPage.DocumentCompleted
        Dim sVerInfo As String = String.Empty

        Try
            ' The page text is parsed once the document has loaded. The warning is shown only when
            ' the parse returns "OK" and MSFPUNewer is then True, and nothing is shown otherwise.
            sVerInfo = GetUpdPestWebPageInfo(wbWPstPage.DocumentText)
            If sVerInfo = "OK" Then
                If MSFPUNewer Then
                    StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, "Updated Pesticide data is available from the FENNERIO WIN-PST web site.".ToString)
                End If
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+wbWPstPage_DocumentCompleted")
        End Try
    End Sub

End Class
