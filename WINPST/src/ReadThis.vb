''' <summary>
''' Reads Soils.xml from the current directory, showing each node's value in a message box.
''' </summary>
Public Class ReadThis
    Public Sub a()
        Dim reader As System.Xml.XmlTextReader
        reader = New Xml.XmlTextReader("Soils.xml")
        Try

        While reader.Read()
            MsgBox(reader.Value)

        End While
        Finally
            reader.Close()
        End Try

    End Sub

End Class
