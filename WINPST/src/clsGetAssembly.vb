' Reads the title, description, company, product and file version attributes of the running
' assembly once, in the constructor, and hands them out as read-only strings.
Imports System.Reflection
Public Class clsGetAssembly
	''' <summary>
	''' This is a field initializer, so it is set before the constructor body reads it.
	''' </summary>
	Dim aAssem As [Assembly] = [Assembly].GetExecutingAssembly()
	Private m_sTitle As String
	Private m_sDescription As String
	Private m_sCompany As String
	Private m_sProduct As String
	Private m_sVersion As String

	''' <summary>
	''' Each lookup takes element 0 of the attribute array, so an assembly missing any of these five
	''' attributes makes construction throw an IndexOutOfRangeException.
	''' </summary>
	Public Sub New()
		Dim aTitle As AssemblyTitleAttribute = CType(aAssem.GetCustomAttributes(GetType(AssemblyTitleAttribute), False)(0), AssemblyTitleAttribute)
		m_sTitle = aTitle.Title.ToString()

		Dim aDescription As AssemblyDescriptionAttribute = CType(aAssem.GetCustomAttributes(GetType(AssemblyDescriptionAttribute), False)(0), AssemblyDescriptionAttribute)
		m_sDescription = aDescription.Description.ToString()

		Dim aCompany As AssemblyCompanyAttribute = CType(aAssem.GetCustomAttributes(GetType(AssemblyCompanyAttribute), False)(0), AssemblyCompanyAttribute)
		m_sCompany = aCompany.Company.ToString()

		Dim aProduct As AssemblyProductAttribute = CType(aAssem.GetCustomAttributes(GetType(AssemblyProductAttribute), False)(0), AssemblyProductAttribute)
		m_sProduct = aProduct.Product.ToString()

		' Uses the file version attribute rather than the assembly version, so sVersion holds the
		' file version string.
		Dim aVersion As AssemblyFileVersionAttribute = CType(aAssem.GetCustomAttributes(GetType(AssemblyFileVersionAttribute), False)(0), AssemblyFileVersionAttribute)
		m_sVersion = aVersion.Version.ToString()
	End Sub

	Public ReadOnly Property sTitle() As String
		Get
			Return m_sTitle.ToString()
		End Get
	End Property

	Public ReadOnly Property sDescription() As String
		Get
			Return m_sDescription.ToString()
		End Get
	End Property

	Public ReadOnly Property sCompany() As String
		Get
			Return m_sCompany.ToString()
		End Get
	End Property

	Public ReadOnly Property sProduct() As String
		Get
			Return m_sProduct.ToString()
		End Get
	End Property

	Public ReadOnly Property sVersion() As String
		Get
			Return m_sVersion.ToString()
		End Get
	End Property

End Class
