' Stands in for Syncfusion's FolderBrowser and its enums and callback types; it is not Syncfusion.
' Written from what WINPST's code uses: the chosen folder reaches the caller only through the
' FolderBrowserCallback event.

Namespace Syncfusion.Windows.Forms

    ''' <summary>
    ''' Shows Windows Forms' folder dialog, starting at SelectLocation, and raises
    ''' FolderBrowserCallback with the folder chosen (not when the dialog is cancelled).
    ''' </summary>
    Public Class FolderBrowser
        Inherits Component

        Public Event FolderBrowserCallback As FolderBrowserCallbackEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Description As String = ""
        Public Property SelectLocation As String = ""
        Public Property StartLocation As FolderBrowserFolder
        Public Property Style As FolderBrowserStyles

        Public Function ShowDialog(ByVal owner As IWin32Window) As DialogResult
            Using dlg As New FolderBrowserDialog
                dlg.Description = Description
                dlg.SelectedPath = SelectLocation
                dlg.ShowNewFolderButton = (Style And FolderBrowserStyles.NewDialogStyle) <> 0
                Dim result As DialogResult = dlg.ShowDialog(owner)
                If result = DialogResult.OK Then
                    RaiseEvent FolderBrowserCallback(Me, New FolderBrowserCallbackEventArgs(dlg.SelectedPath))
                End If
                Return result
            End Using
        End Function
    End Class

    Public Delegate Sub FolderBrowserCallbackEventHandler(ByVal sender As Object, ByVal e As FolderBrowserCallbackEventArgs)

    Public Class FolderBrowserCallbackEventArgs
        Inherits EventArgs

        Public Sub New(ByVal sPath As String)
            Path = sPath
        End Sub

        Public ReadOnly Property Path As String
    End Class

    ''' <summary>Flags; 4177 is all four together.</summary>
    <Flags>
    Public Enum FolderBrowserStyles
        RestrictToFilesystem = &H1
        ShowTextBox = &H10
        NewDialogStyle = &H40
        BrowseForComputer = &H1000
    End Enum

    Public Enum FolderBrowserFolder
        Desktop
    End Enum

End Namespace
