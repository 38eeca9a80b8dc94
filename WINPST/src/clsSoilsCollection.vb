Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' Typed list of clsSoil saved to Soils.xml in the program folder. It follows the same serializer
''' rules as clsRptOptionCollection, relying on its Add and Integer indexer.
''' </summary>
Public Class clsSoilsCollection
    Inherits System.Collections.CollectionBase

    Public Sub Add(ByVal newSoil As clsSoil)
        List.Add(newSoil)

    End Sub

    Public Sub Remove(ByVal byeSoil As clsSoil)

        List.Remove(byeSoil)

    End Sub

    Default Public Property Item(ByVal index As Integer) As clsSoil
        Get
            Return CType(List(index), clsSoil)
        End Get
        Set(ByVal Value As clsSoil)
            List(index) = Value

        End Set
    End Property

    Public Sub CreateXMLFile()
        '
        ' THIS SERIALIZES THE ARRAYLIST OF CLSSOIL Uding THE COLLECTIONS
        ' XMLSERIALIZER AND IT CREATES AN XMLFILE CALLED SOILS.XML
        '
        System.GC.Collect()
        Dim objSoils As clsSoilsCollection = Me
        Dim t As Type = objSoils.GetType
        Try
            '
            Dim X As New XmlSerializer(t)

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '
            ' Assign a file to use for the serialization.
            '
            Const filename As String = "\Soils.xml"
            Dim fs As FileStream
            ' Overwrites any existing file. ReadWrite is needed because the stream is rewound and
            ' read back below.
            fs = New FileStream(Application.StartupPath & filename, FileMode.Create, FileAccess.ReadWrite)
            Try

            ' Write public properties of the object providing  the 
            ' values assigned to each property.
            X.Serialize(fs, objSoils)
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '
            ' this, is only to check the xml file used for
            ' serialization an it does not affect the original 
            ' object, if serializing is ok then this part can be 
            ' eliminated andit is not necessary
            '
            Dim dsMySoils As New DataSet("Soils")
            fs.Position = 0
            dsMySoils.ReadXml(fs)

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


    ''' <summary>
    ''' Returns the COUNT of the last record whose eight key fields match objSOIL, or -1 when none
    ''' match or the list is empty.
    ''' </summary>
    Public Function SearchCount(ByVal objSOIL As clsSoil) As Long
        'Called by frmSoil to return number of records for a report type
        Dim objAnswer As clsSoil
        Dim lCounter As Long = 0
        SearchCount = -1
        ' Find returns the last match at or after its start. For example, with 5 items matching at
        ' 1 and 3, Find(0) gives 3 and COUNT of item 3 is taken. Then Find(4) gives -1 and the
        ' loop ends.
        Do While (lCounter <> -1 And lCounter < List.Count)
            With objSOIL
                lCounter = Find(lCounter, "", .COMP_NAME, .SSANAME, .STATE, .SSAID, .MUSYM, .SEQNUM, .TEXTURE, .MUKEY) 'I SHOULD HAVE  THIS FIELD COMPATIBLE WITH 2.X AND 3.X
            End With


            If lCounter >= 0 Then
                objAnswer = CType(List.Item(CInt(lCounter)), clsSoil)
                SearchCount = objAnswer.COUNT
                lCounter += 1
            End If
        Loop
        Return SearchCount
    End Function
    ''' <summary>
    ''' Scans from iStart to the end and returns the index of the last item whose eight key fields
    ''' all equal the arguments, or -1 if none do. Items are read late-bound, so each one must
    ''' expose these properties.
    ''' </summary>
    Public Function Find(ByVal iStart As String, ByVal Name As String, ByVal COMP_NAME As String, ByVal SSANAME As String, ByVal STATE As String, ByVal SSAID As String, ByVal MUSYM As String, ByVal SEQNUM As String, ByVal TEXTURE As String, ByVal MUKEY As String) As Long

        Dim j As Long
        Find = -1
        ' The start index arrives as text and is converted back here, so a non-numeric value
        ' throws.
        Dim i As Long = CType(iStart, Long)
        For j = i To List.Count - 1
            If List(CInt(j)).COMP_NAME = COMP_NAME Then
                If List(CInt(j)).SSANAME = SSANAME Then
                    If List(CInt(j)).STATE = STATE Then
                        If List(CInt(j)).SSAID = SSAID Then
                            If List(CInt(j)).MUSYM = MUSYM Then
                                If List(CInt(j)).SEQNUM = SEQNUM Then
                                    If List(CInt(j)).TEXTURE = TEXTURE Then
                                        If List(CInt(j)).MUKEY = MUKEY Then
                                            Find = j
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next

    End Function


End Class
