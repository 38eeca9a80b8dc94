' Shows an About dialog for the running program. On load it reads the entry assembly's name,
' version and descriptive attributes through reflection, and writes them into the title bar and
' two labels. It then fills a rich text box, either from an about.rtf file or from built-in text.
' The public properties are thin wrappers that trim strings before placing them in the form's
' controls, so the load step and outside callers set the display the same way. A button looks up
' the system information tool in two registry places under HKLM and starts it as a separate
' process if the file exists. Errors in these lookups are caught and never reach the user.
Imports System.Reflection
Public Class frmHelpAbout

    ''' <summary>
    ''' Holds the values gathered from the entry assembly. Any field not matched by an attribute
    ''' stays Nothing, which is why SetFieldDefaults tests Product and Title with
    ''' String.IsNullOrEmpty.
    ''' </summary>
    Private Structure AssemblyAttributes
        Dim Name As String
        Dim Title As String
        Dim Description As String
        Dim Product As String
        Dim Version As String
        Dim Company As String
        Dim Copyright As String
        Dim Trademark As String
    End Structure

    ''' <summary>
    ''' InitializeComponent creates the labels, buttons and rich text box that the properties below
    ''' read and write, so it must run before any of them is touched.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Public Properties "
    Public Property TitleBarText() As String
        Get
            Return Me.Text
        End Get
        Set(ByVal Value As String)
            ' Trimming means a value read back can differ from the value set; for example, " About
            ' X " reads back as "About X". The three string properties all behave this way.
            Me.Text = Value.Trim
        End Set
    End Property

    Public Property ApplicationInfo() As String
        Get
            Return lblApplicationInfo.Text
        End Get
        Set(ByVal Value As String)
            lblApplicationInfo.Text = Value.Trim
        End Set
    End Property

    Public Property VersionInfo() As String
        Get
            Return lblVersionInfo.Text
        End Get
        Set(ByVal Value As String)
            lblVersionInfo.Text = Value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Only the button's visibility changes; ShowSysInfo is public and can still be called directly
    ''' while the button is hidden.
    ''' </summary>
    Public Property ShowSystemInfoButton() As Boolean
        Get
            Return btnSysInfo.Visible
        End Get
        Set(ByVal Value As Boolean)
            btnSysInfo.Visible = Value
        End Set
    End Property
#End Region

#Region " Private Methods "

    ' The SetFieldDefaults method retrieves information defined in the AssemblyInfo.vb file
    ' and displays that information in the form. You can extract other information for display
    ' from the AssemblyAttributes structure by adding Label text fields.
    Private Sub SetFieldDefaults()
        ' Get the assembly hosting this component, and caputure the pertinent information
        Dim assemblyAttributeContainer As AssemblyAttributes = GetAssemblyAttributes()

        ' An empty Name is the failure signal from GetAssemblyAttributes. When the reflection
        ' lookup fails, the title bar and labels keep their designer text.
        If assemblyAttributeContainer.Name.Length > 0 Then
            ' Set the form's Title format
            If Not String.IsNullOrEmpty(assemblyAttributeContainer.Product) Then
                ' The product attribute is preferred for the title bar, and the assembly's simple
                ' name is used only when no product is set.
                Me.TitleBarText = "About " & assemblyAttributeContainer.Product
            Else
                Me.TitleBarText = "About " & assemblyAttributeContainer.Name
            End If

            If Not String.IsNullOrEmpty(assemblyAttributeContainer.Title) Then
                Me.ApplicationInfo = assemblyAttributeContainer.Title
            Else
                Me.ApplicationInfo = assemblyAttributeContainer.Name
            End If

            If assemblyAttributeContainer.Version.Length > 0 Then
                Me.VersionInfo = "Version " & assemblyAttributeContainer.Version
            Else
                Me.VersionInfo = ""
            End If
        End If

    End Sub

    ' The GetAssemblyAttributes method populates the AssemblyAttributes structure with
    ' values retrieved from the assembly's AssemblyInfo.vb file.
    Private Function GetAssemblyAttributes() As AssemblyAttributes

        Try
            Dim assemblyAttributeContainer As AssemblyAttributes
            Dim LoopVar As Integer

            ' Get the assembly hosting this component, and caputure the pertinent information
            Dim CurAsm As Assembly = Assembly.GetEntryAssembly()

            ' Get the assembly version using the Reflection Namespace System.Reflection.
            Dim assembliesName2 As String = CurAsm.FullName
            Dim versionStrings() As String = assembliesName2.Split(New Char() {","c})
            assemblyAttributeContainer.Name = versionStrings(0)
            assemblyAttributeContainer.Version = versionStrings(1).Split(New Char() {"="c})(1)

            ' Get the assembly's custom assembly attributes
            Dim AsmCustomAttributes As Object() = CurAsm.GetCustomAttributes(False)


            ' GetCustomAttributes(False) returns the assembly-level attributes. Only the six types
            ' listed are copied; any other attribute falls through the Select Case and is ignored.
            For LoopVar = 0 To AsmCustomAttributes.Length - 1
                ' If the attribute type is AssemblyCompanyAttribute, set the Company value.
                Select Case AsmCustomAttributes(LoopVar).GetType.ToString()
                    ' Matching is on the exact full type name as a string, so only these exact
                    ' attribute classes are recognised.
                    Case "System.Reflection.AssemblyCompanyAttribute"
                        Dim aca As AssemblyCompanyAttribute = CType(AsmCustomAttributes(LoopVar), AssemblyCompanyAttribute)
                        assemblyAttributeContainer.Company = aca.Company.ToString()
                    Case "System.Reflection.AssemblyCopyrightAttribute"
                        Dim aca As AssemblyCopyrightAttribute = CType(AsmCustomAttributes(LoopVar), AssemblyCopyrightAttribute)
                        assemblyAttributeContainer.Copyright = aca.Copyright.ToString()
                    Case "System.Reflection.AssemblyDescriptionAttribute"
                        Dim ada As AssemblyDescriptionAttribute = CType(AsmCustomAttributes(LoopVar), AssemblyDescriptionAttribute)
                        assemblyAttributeContainer.Description = ada.Description.ToString()
                    Case "System.Reflection.AssemblyProductAttribute"
                        Dim apa As AssemblyProductAttribute = CType(AsmCustomAttributes(LoopVar), AssemblyProductAttribute)
                        assemblyAttributeContainer.Product = apa.Product.ToString()
                    Case "System.Reflection.AssemblyTrademarkAttribute"
                        Dim ata As AssemblyTrademarkAttribute = CType(AsmCustomAttributes(LoopVar), AssemblyTrademarkAttribute)
                        assemblyAttributeContainer.Trademark = ata.Trademark.ToString()
                    Case "System.Reflection.AssemblyTitleAttribute"
                        Dim ata As AssemblyTitleAttribute = CType(AsmCustomAttributes(LoopVar), AssemblyTitleAttribute)
                        assemblyAttributeContainer.Title = ata.Title.ToString()
                End Select


            Next LoopVar

            ' Assigning to the function name sets the value returned once the function ends.
            GetAssemblyAttributes = assemblyAttributeContainer

        Catch
            ' On any exception, such as no entry assembly or a FullName without the expected
            ' parts, the result is a default structure with only Name set to an empty string.
            ' SetFieldDefaults treats this as nothing to show.
            GetAssemblyAttributes.Name = ""
            Exit Function
        End Try

    End Function


    ' ShowSysInfo invokes the system information tool (MSINFO32.EXE), provided it can find it.
    Private Sub btnSysInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSysInfo.Click
        ' The click simply delegates to the public ShowSysInfo, so the button and outside callers
        ' take the same path.
        ShowSysInfo()

    End Sub

    ' The GetHKLMRegistryValue opens the requested Subkey and populates the provided variable.
    Private Function GetHKLMValue(ByVal KeyName As String, ByVal SubKeyRef As String, ByRef KeyVal As String) As Boolean
        ' Lookups are made only under HKEY_LOCAL_MACHINE.
        Dim rk As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine
        Dim SubKey As Microsoft.Win32.RegistryKey = Nothing
        Try
            SubKey = rk.OpenSubKey(KeyName)
            ' If the key is missing, OpenSubKey returns Nothing and the GetValue call throws; the
            ' exception is caught and KeyVal keeps whatever the caller passed in. A missing value
            ' name yields String.Empty instead.
            KeyVal = CStr(SubKey.GetValue(SubKeyRef, String.Empty))
        Catch ex As Exception
            Console.WriteLine("GetKeyValue - Error: " & ex.Message.ToString)
        Finally
            ' The subkey is closed whether or not the read succeeded.
            If SubKey IsNot Nothing Then SubKey.Close()
        End Try
        ' Success is judged only by KeyVal being non-empty after the attempt. Callers must pass an
        ' empty KeyVal for the result to reflect the lookup, and ShowSysInfo does so.
        If KeyVal.Length > 0 Then Return True Else Return False

    End Function

    ' The ShowSysInfo method attempts to find the correct path to the system information tool.
    ' If found, shell the app - this is out of process. If not found, do nothing.
    Public Sub ShowSysInfo()
        Dim Result As String
        Dim FQFileName As String = String.Empty
        ' Any exception, including one from starting the tool, is swallowed, so clicking the
        ' button never surfaces an error.
        Try

            ' This first registry location holds the full path to the executable, so it is used as
            ' is.
            If GetHKLMValue("SOFTWARE\Microsoft\Shared Tools\MSINFO", "PATH", FQFileName) Then
                Result = "Reg path: " & "HKLM\SOFTWARE\Microsoft\Shared Tools\MSINFO\PATH"
            ElseIf GetHKLMValue("SOFTWARE\Microsoft\Shared Tools Location", "MSINFO", FQFileName) Then
                ' This second location holds only a folder, so the executable name is appended;
                ' for example, "C:\Tools" becomes "C:\Tools\MSINFO32.EXE".
                FQFileName &= "\MSINFO32.EXE"
                Result = "Reg path: " & "HKLM\SOFTWARE\Microsoft\Shared Tools Location\MSINFO"
            Else
                Result = "MSInfo Registry Entries not found"
            End If

            ' FQFileName stays empty when both lookups fail, and then nothing is launched.
            If FQFileName.Length > 0 Then

                If IO.File.Exists(FQFileName) Then
                    ' Shell starts the tool as its own process and returns without waiting for it.
                    Shell(FQFileName, AppWinStyle.NormalFocus)
                Else
                    Result = "MSInfo path not found"
                End If
            End If
        Catch exp As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmHelpAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set up the default field values using information from the assembly
        rtbAbout.Clear()
        ' Field defaults are set before the text box is filled, so the title and labels are in
        ' place regardless of which text source is used.
        SetFieldDefaults()
        ' The relative file name is resolved against the current working directory. When found,
        ' the file is loaded as RTF, keeping its formatting.
        If IO.File.Exists("about.rtf") Then
            rtbAbout.LoadFile("about.rtf")
        Else
            ' Fallback text is built with CrLf line breaks and assigned as plain Text, so it
            ' carries no formatting.
            Dim D As New System.Text.StringBuilder
            Dim NewLine As String = vbCrLf

            rtbAbout.Text = D.ToString

            D.Append(NewLine)
            D.Append("In accordance with PELROLIA Natural Resources Conservation Service (FENNERIO) Pest ")
            D.Append("Management Policy ")
            D.Append("http://policy.example/scripts/lpsiis.dll/GM/GM_190_404.htm), ")
            D.Append("the Windows Pesticide Screening Tool (WIN-PST 3) is designed to provide ")
            D.Append("information that is  needed to develop the Pest Management Component of an ")
            D.Append("FENNERIO Conservation Plan.")
            D.Append(NewLine)
            D.Append("Other use of WIN-PST 3 information may be out of context and inappropriate. ")
            D.Append(NewLine)
            D.Append("Please contact a member of the FENNERIO National Water and Climate Center Pest ")
            D.Append("Management Team at: ")
            D.Append("(http://www.wcc.example/pestmgt/contacts.html) or your local ")
            D.Append("FENNERIO representative ")
            D.Append("(www.agency.example) for more information. ")
            D.Append(NewLine)
            D.Append(NewLine)
            D.Append("WIN-PST 3 was developed by the PELROLIA-FENNERIO National Water and Climate Center Pest ")
            D.Append("Management Team: ")
            D.Append(NewLine)
            D.Append(NewLine)
            D.Append("Alex Sample - Pest Management Specialist, NAPRA/WIN-PST 3 Team Leader, Springfield, ST ")
            D.Append(NewLine)
            D.Append("Jordan Example - Soil Scientist / Pest Management Specialist, Springfield, ST ")
            D.Append(NewLine)
            D.Append("Casey Placeholder  - Water Quality Specialist, State University Cooperative Extension, Springfield, ST ")
            D.Append(NewLine)
            D.Append("Morgan Demo - Agronomist / Pest Management Specialist, Riverton, ST ")
            D.Append(NewLine)
            D.Append(NewLine)
            D.Append("WIN-PST 3 software was written by Taylor Sample - Software Architect, Belrorex Corp., Riverton, ST ")
            D.Append(NewLine)
            D.Append(NewLine)
            D.Append("For WIN-PST 3 technical support issues contact: ")
            D.Append(NewLine)
            D.Append(NewLine)
            D.Append("     Jordan(Example) ")
            D.Append(NewLine)
            D.Append("     jordan.example@(support.example) ")
            D.Append(NewLine)
            D.Append("     (555) 010-0001 ")
            D.Append(NewLine)
            D.Append("     VoiceCom: 0000-0001 ")
            D.Append(NewLine)
            D.Append("     100 Main Street, Springfield, ST 00000 ")
            D.Append(NewLine)
            D.Append(NewLine)
            D.Append("For WIN-PST 3 policy issues contact: ")
            D.Append(NewLine)
            D.Append(NewLine)
            D.Append("     Alex(Sample) ")
            D.Append(NewLine)
            D.Append("     alex.sample@(support.example) ")
            D.Append(NewLine)
            D.Append("     (555) 010-0002 ")
            D.Append(NewLine)
            D.Append("     VoiceCom: 0000-0002 ")
            D.Append(NewLine)
            D.Append("     100 Main Street, Springfield, ST 00000 ")
            D.Append(NewLine)
            D.Append(NewLine)
            D.Append("     Morgan(Demo) ")
            D.Append(NewLine)
            D.Append("     mdemo@(wcc.example) ")
            D.Append(NewLine)
            D.Append("     (555) 010-0003 ")
            D.Append(NewLine)
            D.Append("     VoiceCom: 0000-0003 ")
            D.Append(NewLine)
            D.Append("     200 Example Ave. ")
            D.Append(NewLine)
            D.Append("     8th(Floor) ")
            D.Append(NewLine)
            D.Append("     Riverton, ST 00000 ")
            D.Append(NewLine)
            D.Append(NewLine)
            D.Append("WIN-PST 3 is based on algorithms contained in: ")
            D.Append(NewLine)
            D.Append("Goss, D., and R. D. Wauchope (1990). The SCS/ARS/CES Pesticide Properties ")
            D.Append("Database II: Using it with soils data in a screening procedure. In: Proceedings ")
            D.Append("of the Third National Research Conference on Pesticides. Nov. 8-9, 1990 Richmond ")
            D.Append("Virginia. Weigmann D. L. editor. ")
            D.Append(NewLine)
            D.Append(NewLine)
            D.Append("The United States Department of Agriculture (PELROLIA) prohibits discrimination in its ")
            D.Append(" programs on the basis of race, color, national origin, sex, religion, age, disability, ")
            D.Append("political beliefs and marital or familial status. (Not all prohibited bases apply to all ")
            D.Append("programs.)  Persons with disabilities who require alternative means for communication ")
            D.Append("of program information (Braille, large print, audio tape, etc.) should contact the PELROLIA ")
            D.Append("Office of Communications at (555) 010-0009.")
            ' The box receives its content here, once the whole text has been appended.
            rtbAbout.Text = D.ToString

        End If

    End Sub

    Private Sub rtbAbout_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles rtbAbout.LinkClicked
        ' The clicked link text is handed to the shell, which opens it with the default handler
        ' for that kind of link.
        Process.Start(e.LinkText)
    End Sub

    Private Sub frmHelpAbout_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' This runs while the form is closing and does not set e.Cancel, so the close still goes
        ' ahead; the window state is switched to maximized on the way out.
        MyBase.WindowState = FormWindowState.Maximized
    End Sub

#End Region

End Class
