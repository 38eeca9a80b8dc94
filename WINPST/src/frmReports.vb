''' <summary>
''' The Reports dialog: which reports to show and which exports to write for the queued soils and
''' pesticides. The choices live in frmMDI's shared xxRptOptions (one clsRptOption per report, saved
''' to RptOptions.xml for the reports) and bExport* flags, so they last for the session.
''' </summary>
Public Class frmReports

    Private Shared m_frmReports As frmReports
    Public mnNotify As MNMsgNotify

    ''' <summary>
    ''' The report files in the program's Reports folder, in the order of lstReports. Each name is
    ''' also the ReportName of that report's clsRptOption.
    ''' </summary>
    Private ReadOnly sReportNames() As String = {"Pesticides", "PestSoilInteractive", "Interactions", "ILPHR"}
    ''' <summary>
    ''' The report whose choices the Show box holds; -1 until one is selected.
    ''' </summary>
    Private nShown As Integer = -1

    ''' <summary>
    ''' Returns the single allowed instance of the form, making a new one when it was closed.
    ''' </summary>
    Public Shared Function GetInstance() As frmReports
        If m_frmReports Is Nothing OrElse m_frmReports.IsDisposed Then
            m_frmReports = New frmReports
        End If
        Return m_frmReports
    End Function

    ''' <summary>
    ''' The option of the named report, added with the class defaults when the collection has none.
    ''' </summary>
    Private Function RptOption(ByVal sName As String) As clsRptOption
        For Each objOption As clsRptOption In frmMDI.xxRptOptions
            If objOption.ReportName.ToLower = sName.ToLower Then Return objOption
        Next
        RptOption = New clsRptOption
        RptOption.ReportName = sName
        frmMDI.xxRptOptions.Add(RptOption)
    End Function

    ''' <summary>
    ''' The option whose choices report n uses. ILPHR's pages carry the ReportName "Interactions" and
    ''' putILPHRFiles reads its choices from that row, so ILPHR shares the Interactions choices.
    ''' </summary>
    Private Function ChoicesOf(ByVal n As Integer) As clsRptOption
        If sReportNames(n) = "ILPHR" Then n = Array.IndexOf(sReportNames, "Interactions")
        Return RptOption(sReportNames(n))
    End Function

    ''' <summary>
    ''' The Exports folder Options set, or MSFdefaultExports. The defaults name the program's folder
    ''' as MSFdefaultLocation; where that is not a rooted path (anywhere but Windows), the program's
    ''' folder stands for it.
    ''' </summary>
    Private Function ExportsFolder() As String
        Dim sFolder As String = MSFdefaultExports
        If Not bLocationUseDefaultExports Then sFolder = sLocationExportsPath
        If Not IO.Path.IsPathRooted(MSFdefaultLocation) AndAlso sFolder.StartsWith(MSFdefaultLocation) Then
            sFolder = Application.StartupPath & sFolder.Substring(MSFdefaultLocation.Length)
        End If
        Return sFolder
    End Function

    Private Sub frmReports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The choices of an earlier session are read back once: ReadFromXMLFile adds to what the
            ' collection holds.
            If frmMDI.xxRptOptions.Count = 0 AndAlso IO.File.Exists(SafeBSlashPathEndString(Application.StartupPath) & MSFdefaultROptionsRPTName) Then
                frmMDI.xxRptOptions.ReadFromXMLFile()
            End If
            For n As Integer = 0 To sReportNames.Length - 1
                lstReports.SetItemChecked(n, RptOption(sReportNames(n)).ShowReport)
            Next
            With RptOption(sReportNames(0))
                chkUserData.Checked = (.ShowUserData.ToLower = "true")
                txtTract.Text = .Tract
                txtFieldOffice.Text = .FieldOffice
                txtCooperator.Text = .Cooperator
            End With
            rdoText.Checked = frmMDI.bExportText
            rdoExcel.Checked = frmMDI.bExportExcel
            ' Both until the user picks a format, so a chosen export is always written.
            rdoBoth.Checked = frmMDI.bExportBoth Or Not (frmMDI.bExportText Or frmMDI.bExportExcel)
            chkExpPesticides.Checked = frmMDI.bExportPesticides
            chkExpSoils.Checked = frmMDI.bExportSoils
            chkExpInteractions.Checked = frmMDI.bExportInteractions
            lblExportFolder.Text = "Written to:" & vbCrLf & ExportsFolder()
            lstReports.SelectedIndex = 0
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+frmReports_Load")
        End Try
    End Sub

    Private Sub lstReports_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstReports.SelectedIndexChanged
        Try
            SaveChoices()
            nShown = lstReports.SelectedIndex
            If nShown < 0 Then Return
            If ChoicesOf(nShown) Is RptOption("Interactions") Then
                grpChoices.Text = "Show in Interactions and ILPHR"
            Else
                grpChoices.Text = "Show in " & lstReports.Items(nShown).ToString
            End If
            With ChoicesOf(nShown)
                chkRatings.Checked = .ShowRatings
                chkProperties.Checked = .ShowProperties
                chkManagement.Checked = .ShowManagement
                chkFish.Checked = .ShowFish
                chkHuman.Checked = .ShowHuman
                chkPCCode.Checked = .ShowThis
                chkCasNo.Checked = .ShowThat
                chkRegNo.Checked = .ShowTheOther
            End With
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+lstReports_SelectedIndexChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Closed without OK: the choices made here are dropped, and the next opening reads those of the
    ''' last OK back from RptOptions.xml.
    ''' </summary>
    Private Sub frmReports_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If Me.DialogResult <> DialogResult.OK Then frmMDI.xxRptOptions.Clear()
    End Sub

    ''' <summary>
    ''' Keeps the Show box's choices in the option of the report they were shown for.
    ''' </summary>
    Private Sub SaveChoices()
        If nShown < 0 Then Return
        With ChoicesOf(nShown)
            .ShowRatings = chkRatings.Checked
            .ShowProperties = chkProperties.Checked
            .ShowManagement = chkManagement.Checked
            .ShowFish = chkFish.Checked
            .ShowHuman = chkHuman.Checked
            .ShowThis = chkPCCode.Checked
            .ShowThat = chkCasNo.Checked
            .ShowTheOther = chkRegNo.Checked
        End With
    End Sub

    ''' <summary>
    ''' Keeps the choices, writes RptOptions.xml, writes the chosen exports and then shows the chosen
    ''' reports one after another.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            SaveChoices()
            For n As Integer = 0 To sReportNames.Length - 1
                RptOption(sReportNames(n)).ShowReport = lstReports.GetItemChecked(n)
            Next
            ' The user data belongs to the job, so every report gets the same.
            For Each objOption As clsRptOption In frmMDI.xxRptOptions
                objOption.ShowUserData = chkUserData.Checked.ToString
                objOption.Tract = txtTract.Text
                objOption.FieldOffice = txtFieldOffice.Text
                objOption.Cooperator = txtCooperator.Text
            Next
            frmMDI.bExportText = rdoText.Checked
            frmMDI.bExportExcel = rdoExcel.Checked
            frmMDI.bExportBoth = rdoBoth.Checked
            frmMDI.bExportPesticides = chkExpPesticides.Checked
            frmMDI.bExportSoils = chkExpSoils.Checked
            frmMDI.bExportInteractions = chkExpInteractions.Checked

            StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, "Saving the report choices ...")
            frmMDI.xxRptOptions.CreateXMLFile()
            WriteExports()
            ShowReports()
            StatusBarMessage(Me, mnNotify, MessageTypes.TypeStandard, "Reports and exports are done.")
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnOK_Click")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Writes the chosen exports into the Exports folder under the program's default names. The soil
    ''' and pesticide exports read the selection screen's queue; the interaction export reads the XML
    ''' files the queue wrote.
    ''' </summary>
    Private Sub WriteExports()
        Dim bText As Boolean = frmMDI.bExportText Or frmMDI.bExportBoth
        Dim bExcel As Boolean = frmMDI.bExportExcel Or frmMDI.bExportBoth
        Dim sFolder As String = SafeBSlashPathEndString(ExportsFolder())

        If Not (bText Or bExcel) Or Not (frmMDI.bExportPesticides Or frmMDI.bExportSoils Or frmMDI.bExportInteractions) Then Return
        StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, "Writing the exports to " & sFolder & " ...")
        IO.Directory.CreateDirectory(sFolder)
        ' frmQUE's exports show their own failures, so those are not shown again.
        If frmMDI.bExportSoils Or frmMDI.bExportPesticides Then frmQUE.GetInstance()
        If frmMDI.bExportSoils And bText Then ResultOK(frmQUE.ExportSoilsToText(sFolder & MSFdefaultSoilDataFile & ".txt"), "Export Soils", False)
        If frmMDI.bExportSoils And bExcel Then ResultOK(frmQUE.ExportSoilsToExcel(sFolder & MSFdefaultSoilDataNameXLS), "Export Soils", False)
        If frmMDI.bExportPesticides And bText Then ResultOK(frmQUE.ExportChemsToText(sFolder & MSFdefaultChemDataFile & ".txt"), "Export Pesticides", False)
        If frmMDI.bExportPesticides And bExcel Then ResultOK(frmQUE.ExportChemsToExcel(sFolder & MSFdefaultChemDataNameXLS), "Export Pesticides", False)
        If frmMDI.bExportInteractions Then
            Dim objExport As New putExportInteractionFiles
            ResultOK(objExport.PutInteractionExports(If(bExcel, sFolder & MSFdefaultInterDataNameXLS, ""),
                If(bText, sFolder & MSFdefaultInterDataFile & ".txt", "")), "Export Interactions", True)
        End If
    End Sub

    ''' <summary>
    ''' Shows each chosen report in turn. ILPHR reads ILPHR1.xml and ILPHR2.xml, which are built from
    ''' the queue's XML files first; when they can't be, the reason is shown instead.
    ''' </summary>
    Private Sub ShowReports()
        Dim frmView As frmReportView
        Dim objILPHR As putILPHRFiles

        For n As Integer = 0 To sReportNames.Length - 1
            If lstReports.GetItemChecked(n) Then
                StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, "Preparing the " & lstReports.Items(n).ToString & " report ...")
                If sReportNames(n) = "ILPHR" Then
                    objILPHR = New putILPHRFiles
                    If Not ResultOK(objILPHR.CreateILPHRFiles(), "ILPHR Report", True) Then Continue For
                End If
                frmView = New frmReportView
                frmView.Text = lstReports.Items(n).ToString
                frmView.SetReport("Reports\" & sReportNames(n) & ".rpt")
                frmView.ShowDialog(Me)
                frmView.Dispose()
            End If
        Next
    End Sub

    ''' <summary>
    ''' True for "OK". Anything else goes to the status bar and, when bShow, to the user.
    ''' </summary>
    Private Function ResultOK(ByVal sRtn As String, ByVal sTitle As String, ByVal bShow As Boolean) As Boolean
        If sRtn = "OK" Then Return True
        StatusBarMessage(Me, mnNotify, MessageTypes.TypeError, sTitle & " failed.")
        If bShow Then MDMsgBox(sRtn, sTitle, MDMsgBoxStyleEnum.Msg, "", "", False)
        Return False
    End Function
End Class
