' Stands in for /n software IPWorks Zip (nsoftware.IPWorksZip); it is not IPWorks Zip. It hands the
' work on to System.IO.Compression and raises IPWorksZipException when that fails.
Namespace nsoftware.IPWorksZip

    Public Class Zip
        ''' <summary>The archive to read.</summary>
        Public Property ArchiveFile() As String
        ''' <summary>The folder the entries are written to.</summary>
        Public Property ExtractToPath() As String

        ''' <summary>The key is taken as the caller passes it and is not checked.</summary>
        Public Sub New(ByVal runtimeLicense As String)
        End Sub

        ''' <summary>Writes every entry of ArchiveFile under ExtractToPath, replacing files already there.</summary>
        Public Sub ExtractAll()
            Try
                Using archive As ZipArchive = ZipFile.OpenRead(ArchiveFile)
                    For Each entry As ZipArchiveEntry In archive.Entries
                        Dim sTarget As String = Path.Combine(ExtractToPath, entry.FullName)
                        Directory.CreateDirectory(Path.GetDirectoryName(sTarget))
                        ' An entry without a name is a folder.
                        If entry.Name <> "" Then entry.ExtractToFile(sTarget, True)
                    Next
                End Using
            Catch ex As Exception
                Throw New IPWorksZipException(ex.Message, ex)
            End Try
        End Sub
    End Class

    Public Class IPWorksZipException
        Inherits Exception

        Friend Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

End Namespace
