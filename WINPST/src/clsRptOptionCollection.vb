Option Strict On
Option Explicit On 

Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' Typed list of clsRptOption that XmlSerializer writes to and reads from RptOptions.xml in the
''' program folder.
''' </summary>
Public Class clsRptOptionCollection
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' XmlSerializer needs this one-argument Add and the Integer indexer below to write the items
    ''' and rebuild them as clsRptOption.
    ''' </summary>
    Public Sub Add(ByVal newRptOption As clsRptOption)
        List.Add(newRptOption)

    End Sub

    Public Sub Remove(ByVal byeRptOption As clsRptOption)

        List.Remove(byeRptOption)

    End Sub

    Default Public Property Item(ByVal index As Integer) As clsRptOption
        Get
            Return CType(List(index), clsRptOption)
        End Get
        Set(ByVal Value As clsRptOption)
            List(index) = Value

        End Set
    End Property

    Public Sub CreateXMLFile()
        '
        ' THIS SERIALIZES THE COLLECTION OF CLSRPTOPTION USING THE
        ' XMLSERIALIZER AND IT CREATES AN XMLFILE CALLED RPTOPTIONS.XML
        '
        Dim objRptOptions As clsRptOptionCollection = Me
        Dim t As Type = objRptOptions.GetType
        ' Any failure is shown in a message box and not rethrown, so the caller cannot tell the
        ' save failed. XmlSerializer wraps the real cause in an InvalidOperationException, which
        ' is why the inner exception is preferred.
        Try
            Dim X As New XmlSerializer(t)
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '
            ' Assign a file to use for the serialization.
            '
            Const filename As String = "\RptOptions.xml"
            Dim fs As FileStream
            ' FileMode.Create overwrites any earlier file. ReadWrite is needed because the same
            ' stream is read back right after writing.
            fs = New FileStream(Application.StartupPath & filename, FileMode.Create, FileAccess.ReadWrite)
            Try

            ' Write public properties of the object providing  the 
            ' values assigned to each property.
            X.Serialize(fs, objRptOptions)
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '
            ' this, is only to check the xml file used for
            ' serialization an it does not affect the original 
            ' object, if serializing is ok then this part can be 
            ' eliminated andit is not necessary
            '
            Dim dsMyOptions As New DataSet("RptOptions")
            ' After Serialize the position is at the end, so without rewinding ReadXml would see
            ' no content.
            fs.Position = 0
            dsMyOptions.ReadXml(fs)

            Finally
                fs.Close()
            End Try
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Catch ex As Exception

            'Display Errors that ocurred on the application
            If ex.InnerException IsNot Nothing Then
                MessageBox.Show(ex.InnerException.ToString)
            Else
                MessageBox.Show(ex.ToString)
            End If

        End Try
    End Sub

    Public Sub ReadFromXMLFile()

        Dim objRptOptions As clsRptOptionCollection = Me
        Dim t As Type = objRptOptions.GetType
        Dim obRptOption As clsRptOption
        Dim fs As FileStream = Nothing
        Try
            Dim X As New XmlSerializer(t)

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' Open an existing xml file for read the properties asigned to the object

            Const filename As String = "\RptOptions.xml"
            ' A missing file raises FileNotFoundException, which goes to the message box and
            ' leaves the collection unchanged.
            fs = New FileStream(Application.StartupPath & filename, FileMode.Open, FileAccess.Read)
            X.Deserialize(fs)
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '
            ' Everything is ok, now read the xml file
            '
            Dim dsMyOptions As New DataSet("RptOptions")
            fs.Position = 0
            dsMyOptions.ReadXml(fs)

            ' I dont need it anymore, so close it
            fs.Close()
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '
            ' Process all the records in the dataset and
            ' create new myOption obkets to be added
            ' to the ArrayList objRptOptions
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            Dim obRow As DataRow
            ' Rows are appended to whatever the collection already holds, and nothing is cleared,
            ' so loading twice gives duplicates. If an error occurs part way, the rows added
            ' before it stay.
            For Each obRow In dsMyOptions.Tables(0).Rows
                obRptOption = New clsRptOption
                With obRptOption
                    ' Columns are looked up by name, so a missing column throws. A row lacking
                    ' that element gives DBNull, which CStr and CBool reject.
                    .Cooperator = CStr(obRow("Cooperator"))
                    .FieldOffice = CStr(obRow("FieldOffice"))
                    .ReportName = CStr(obRow("ReportName"))
                    ' ReadXml without a schema types every column as String, and CBool parses the
                    ' "true"/"false" text the serializer wrote.
                    .ShowReport = CBool(obRow("ShowReport"))
                    .ShowFish = CBool(obRow("ShowFish"))
                    .ShowHuman = CBool(obRow("ShowHuman"))
                    .ShowManagement = CBool(obRow("ShowManagement"))
                    .ShowProperties = CBool(obRow("ShowProperties"))
                    .ShowRatings = CBool(obRow("ShowRatings"))
                    .ShowThat = CBool(obRow("ShowThat"))
                    .ShowTheOther = CBool(obRow("ShowTheOther"))
                    .ShowThis = CBool(obRow("ShowThis"))

                    .ShowUserData = CStr(obRow("ShowUserData"))
                    .ReportXPos = CShort(obRow("ReportXPos"))
                    .ReportYPos = CShort(obRow("ReportYPos"))

                    .Tract = CStr(obRow("Tract"))

                End With
                Add(obRptOption)
            Next obRow
        Catch ex As Exception

            'Display Errors that ocurred on the application
            If ex.InnerException IsNot Nothing Then
                MessageBox.Show(ex.InnerException.ToString)
            Else
                MessageBox.Show(ex.ToString)
            End If

        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub
End Class
