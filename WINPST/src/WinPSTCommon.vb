Option Strict On
Option Explicit On

Imports System
Imports System.Xml
Imports System.Data
Imports System.IO
Imports System.Configuration

Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Tools

Module WinPstCommon
   Public configurationAppSettings As System.Collections.Specialized.NameValueCollection = ConfigurationManager.AppSettings
   Private WithEvents MsgNotify As MNMsgNotify
#Region "File Utilities"
    Public Function GetXMLData(ByVal sPath As String, Optional ByVal sFilename As String = "") As System.Data.DataSet
        'reads in the xml file from disk
        Dim tempDS As New System.Data.DataSet
        Dim strPathName As String
        Try
            If sFilename.Length > 0 Then
                ' Only the file name is trimmed. For example, "C:\Data" and " a.xml " give
                ' "C:\Data\a.xml".
                strPathName = SafeBSlashPathEndString(sPath) & sFilename.Trim.ToString
            Else
                strPathName = sPath
            End If
            ' A missing file gives an empty DataSet with no tables rather than an error.
            If System.IO.File.Exists(strPathName) Then
                ' Tables and columns come only from what the file contains, since no schema is
                ' supplied.
                tempDS.ReadXml(strPathName, XmlReadMode.InferSchema)
            End If

            Return tempDS

        Catch ex As Exception
            Throw ex
        End Try

    End Function
    Public Function PutXMLData(ByVal sPath As String, ByVal sData As Data.DataSet, Optional ByVal sFilename As String = "") As String
        'writes out the in-memory dataset of data back to disk
        Dim strPathName As String

        Try
            If sFilename.Length > 0 Then
                strPathName = SafeBSlashPathEndString(sPath) & sFilename.Trim.ToString
            Else
                strPathName = sPath
            End If

            ' This overwrites any existing file and writes data only, without a schema, which
            ' matches the inferred-schema read in GetXMLData.
            sData.WriteXml(strPathName)

            Return "OK"
        Catch ex As Exception
            Throw ex
        End Try

    End Function
#End Region

#Region "Windows Registry Utilities"

    ''' <summary>
    '''   ReadConfigSetting: read the config file setting from the configuration files
    ''' </summary>
    ''' <param name="KeyName"></param>
    ''' <param name="ThrowExceptionIfMissing"></param>
    ''' <returns>
    '''   Unhandled exceptions
    ''' </returns>
    ''' <remarks>
    '''   This routine reads a configuration setting from the application, default settings file.
    ''' 
    '''   If the throw exception flag is set to True then if the key name being read is non-zero length and the
    '''   the value name is missing, not found or is null; an error will result.  If the key name being read is missing, has zero length or was not
    '''   provided, then if the throw exception flag is set to True; an error will result.
    '''   
    ''' </remarks>
    Public Function ReadConfigSetting(ByVal KeyName As String, _
                                      Optional ByVal ThrowExceptionIfMissing As Boolean = False) As String

        Dim strValue As String = String.Empty

        Try
            ' With the flag clear, an empty key name is still looked up rather than rejected.
            If KeyName = "" Then
                If ThrowExceptionIfMissing Then
                    Throw New ApplicationException("Missing key name while calling WinPstCommon+ReadConfigSetting")
                End If
            End If

            ' A key that is absent yields Nothing, which raises only when the flag is set. With
            ' the flag clear, callers must test the result for Nothing or empty.
            strValue = configurationAppSettings.Get(KeyName)
            If ThrowExceptionIfMissing AndAlso strValue Is Nothing Then
                strValue = String.Empty
                Throw New ApplicationException("Key not found:" & KeyName)
            End If

            Return strValue

        Catch ex As Exception
            If ThrowExceptionIfMissing Then
                ' The exception thrown for an empty key name is caught here too. Because strValue
                ' is still empty, it leaves wrapped as a "Missing key value" error.
                If strValue.Trim = "" Then
                    Throw New ApplicationException("Missing key value:" & KeyName & " in config file.", ex)
                End If
            End If
            Return strValue
        End Try

    End Function
    ''' <summary>
    '''   UpdateConfigSetting: Write/Update the app config file setting to the configuration files
    ''' </summary>
    ''' <param name="KeyName"></param>
    ''' <param name="KeyValue"></param>
    ''' <param name="ThrowExceptionIfMissing"></param>
    ''' <returns>
    '''   Unhandled exceptions
    ''' </returns>
    ''' <remarks>
    '''   This routine writes the passed value to the configuration settings file for the
    '''   the specified keyname.
    ''' 
    '''   If the throw exception flag is set to True then if the key name being read is non-zero length and the
    '''   the value name is missing, not found or is null; an error will result.  If the key name being read is missing, has zero length or was not
    '''   provided, then if the throw exception flag is set to True; an error will result.
    '''   
    ''' </remarks>
    Public Function UpdateConfigSetting(ByVal KeyName As String, _
                                        ByVal KeyValue As String, _
                                        Optional ByVal ThrowExceptionIfMissing As Boolean = False) As String

        Dim strValue As String = String.Empty
        Dim settings As KeyValueConfigurationCollection
        Dim myConfiguration As System.Configuration.Configuration

        Try
            If KeyName = "" Then
                If ThrowExceptionIfMissing Then
                    Throw New ApplicationException("Missing key name while calling WinPstCommon+UpdateConfigSetting")
                End If
            End If

            ' This edits the config file next to the executable, so the process needs write access
            ' to that folder.
            myConfiguration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
            settings = myConfiguration.AppSettings.Settings
            ' The indexer gives Nothing for a key that is not already in the file, so setting
            ' Value raises and lands in the handler below. Only existing keys can be updated, and
            ' no key is ever added.
            myConfiguration.AppSettings.Settings(KeyName).Value = KeyValue
            myConfiguration.Save(ConfigurationSaveMode.Modified)
            ' Refreshing the section makes the next read through ConfigurationManager go back to
            ' the file just saved rather than the cached copy.
            ConfigurationManager.RefreshSection(myConfiguration.AppSettings.SectionInformation.Name)
            strValue = "OK"

            Return strValue

        Catch ex As Exception
            If ThrowExceptionIfMissing Then
                ' strValue becomes "OK" only after the save and refresh succeed, so with the flag
                ' set every failure is rethrown wrapped. With it clear, the empty string below is
                ' the only sign of failure.
                If strValue.Trim = "" Then
                    Throw New ApplicationException("Missing key value:" & KeyName & " for update in config file.", ex)
                End If
            End If
            Return strValue
        End Try

    End Function
#End Region

#Region "String Utilities"
    Public Function SafeBSlashPathEndString(ByVal strValue As String) As String
        Try
            'check to see if the last character is a \, if not add it to the end of the string
            If Not strValue.EndsWith("\") Then
                Return strValue.ToString & "\"
            Else
                Return strValue
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function SafeFSlashPathEndString(ByVal strValue As String) As String
        Try
            'check to see if the last character is a /, if not add it to the end of the string
            If Not strValue.EndsWith("/") Then
                Return strValue.ToString & "/"
            Else
                Return strValue
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function SafeNullString(ByVal objValue As Object) As String 'return the value if object is not null
        Try
            If IsDBNull(objValue) Then
                Return ""
            Else
                ' Only DBNull maps to an empty string. Passing Nothing raises on ToString.
                Return objValue.ToString.Trim
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function SafeIntegerValue(ByVal objValue As Object) As Integer 'return the value if object is not null
        Try
            If IsDBNull(objValue) Then
                Return 0
            Else
                If IsNumeric(objValue) Then
                    ' CInt rounds half to even, so "2.5" gives 2 and "3.5" gives 4. A value
                    ' outside the Integer range raises an overflow.
                    Return CInt(objValue)
                Else
                    Return 0
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

#Region "File Information Utilities"
    Public Function GetFileInfo(ByVal sPath As String, ByVal sDatetype As String, _
                                Optional ByVal sFilename As String = "") As String

        Dim strPathName As String
        Dim sFileInfo As String
        Dim objFile As FileInfo

        Try
            If sFilename.Length > 0 Then
                strPathName = SafeBSlashPathEndString(sPath) & sFilename.Trim.ToString
            Else
                strPathName = sPath
            End If

            If System.IO.File.Exists(strPathName) Then       'get the file object and information about it
                objFile = New FileInfo(strPathName)
                ' "C" selects creation time, and any other value selects last write time. The
                ' result is name~length~time~directory, for example "a.xml~1024~<time>~C:\Data",
                ' with the time in the current culture's format.
                If sDatetype = "C" Then
                    sFileInfo = objFile.Name.Trim.ToString & "~" & objFile.Length.ToString & "~" & objFile.CreationTime.ToString & "~" & System.IO.Path.GetDirectoryName(strPathName)
                Else
                    sFileInfo = objFile.Name.Trim.ToString & "~" & objFile.Length.ToString & "~" & objFile.LastWriteTime.ToString & "~" & System.IO.Path.GetDirectoryName(strPathName)
                End If
                Return sFileInfo
            Else
                Return String.Empty
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function
#End Region

#Region "Listview Utilities"

    Public Sub ListViewAlternatingBackColor( _
      ByVal lv As ListView, _
      ByVal color1 As Color, _
      ByVal color2 As Color)

        Try
            For Each lviCurrent As ListViewItem In lv.Items
                ' Even indexes get color1, so the first row always takes color1.
                If lviCurrent.Index Mod 2 = 0 Then
                    lviCurrent.BackColor = color1
                Else
                    lviCurrent.BackColor = color2
                End If

                ' Sub-items are coloured as well so the stripe shows whatever
                ' UseItemStyleForSubItems is set to. Colours stick to items, not positions, so
                ' rerun this after sorting or inserting.
                For Each lviSub As ListViewItem.ListViewSubItem In lviCurrent.SubItems
                    lviSub.BackColor = lviCurrent.BackColor
                Next
            Next
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
#End Region

#Region "Message Box and Status Bar Utilities"
    Public Function MDMsgBox(ByVal Message As String, ByVal Title As String, ByVal Style As MDMsgBoxStyleEnum, _
      Optional ByVal HelpAvailable As String = "", Optional ByVal Details As String = "", _
      Optional ByVal htmFormatted As Boolean = False) As DialogResult

        Dim dlgMD As New frmMsgDialog

        Try
            If htmFormatted Then
                dlgMD.htmMsg.LoadFromString(Message.ToString)
            Else
                ' Plain text is wrapped in bold and CRLF becomes "<br>". Other characters pass
                ' through, so a "<" in the text is read as markup.
                Message = Message.Replace(Microsoft.VisualBasic.vbCrLf, "<br>")
                dlgMD.htmMsg.LoadFromString("<b>" & Message.ToString & "</b>")
            End If
            dlgMD.lblTitle.Text = Title
            dlgMD.HelpTopic = HelpAvailable.ToString
            dlgMD.DialogStyle = Style
            MDMsgBox = dlgMD.ShowDialog

            ' A form shown with ShowDialog is only hidden when it closes, so it must be disposed
            ' here to release it.
            dlgMD.Close()
            dlgMD.Dispose()

        Catch ex As Exception
            Throw ex
        End Try


    End Function
    Public Sub StatusBarMessage(ByVal objWindowsForm As Object, ByVal mnNotify As MNMsgNotify, _
                                ByVal type As MessageTypes, Optional ByVal strMessage As String = "")

        ' The array holds two elements, indexes 0 and 1, which are filled for warnings and errors.
        ' A standard message passes Nothing, and any other type value changes nothing.
        Dim arrColors(1) As Color
        Try

            Select Case type
                Case MessageTypes.TypeStandard
                    mnNotify.SetMDIIndicator(objWindowsForm, MNMsgNotify.MNStatusIndicatorEnum.csiStatusMessage, False, strMessage, Nothing)

                Case MessageTypes.TypeWarning
                    arrColors(0) = New Color
                    arrColors(1) = New Color
                    arrColors(0) = Color.Yellow
                    arrColors(1) = Color.Black
                    mnNotify.SetMDIIndicator(objWindowsForm, MNMsgNotify.MNStatusIndicatorEnum.csiStatusMessage, True, strMessage, arrColors)

                Case MessageTypes.TypeError
                    arrColors(0) = New Color
                    arrColors(1) = New Color
                    arrColors(0) = Color.Crimson
                    arrColors(1) = Color.White
                    mnNotify.SetMDIIndicator(objWindowsForm, MNMsgNotify.MNStatusIndicatorEnum.csiStatusMessage, True, strMessage, arrColors)
            End Select

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
#End Region

    Public Function IsNumericDecimal(ByVal sString As String) As Boolean
        Dim i As Integer

        ' Only digits and dots pass. Several dots ("1.2.3") and the empty string both return True,
        ' while a sign ("-1") returns False.
        For i = 0 To sString.Length - 1
            If sString.Substring(i, 1) <> "." Then
                If sString.Substring(i, 1) > "9" Or sString.Substring(i, 1) < "0" Then
                    Return False
                End If
            End If
        Next i
        Return True
    End Function

    Public Function formatDblQuoteStrings(sString As String) As String
        Dim dblQuotes As String = Chr(34)
        Dim returnString As String = sString

        Try
            If InStr(sString, dblQuotes) > 0 Then
                ' Each double quote is doubled, so 5" box becomes 5"" box. A string without quotes
                ' is returned unchanged.
                returnString = returnString.Replace(dblQuotes, dblQuotes & dblQuotes)
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return returnString
    End Function

End Module
Public Enum MDMsgBoxResultEnum As Integer
    OkSelected = 0
    CancelSelected = 1
    RetrySelected = 2
End Enum
Public Enum MDMsgBoxStyleEnum As Integer
    Msg = 0
    MsgYesNo = 1
    MsgRetryCancel = 2
    MsgSaveDiscard = 3
    MsgSaveDiscardContinue = 4
    MsgDiscardContinue = 5
    MsgDiscardContinue2 = 6
End Enum
''' <summary>
''' Values start at 1, and StatusBarMessage acts only on these three.
''' </summary>
Public Enum MessageTypes As Integer
    TypeStandard = 1
    TypeWarning = 2
    TypeError = 3
End Enum
