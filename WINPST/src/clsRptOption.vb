''' <summary>
''' Report settings: flags default to False, text fields to empty and positions to zero.
''' </summary>
Public Class clsRptOption
	''' <summary>
	''' Every property below is a plain pass-through to one of these fields, with no validation, so
	''' each property returns exactly what was last assigned.
	''' </summary>
	Private _ReportName As String = ""
	Private _ShowReport As Boolean = False
	Private _ShowThis As Boolean = False
	Private _ShowThat As Boolean = False
	Private _ShowTheOther As Boolean = False
	Private _ShowRatings As Boolean = False
	Private _ShowProperties As Boolean = False
	Private _ShowManagement As Boolean = False
	Private _ShowFish As Boolean = False
	Private _ShowHuman As Boolean = False
	''' <summary>
	''' Free text printed on the report header.
	''' </summary>
	Private _Tract As String = ""
	Private _FieldOffice As String = ""
	Private _Cooperator As String = ""
	''' <summary>
	''' A String field initialised from False, so by default it holds the text "False". Callers
	''' compare it as a string.
	''' </summary>
	Private _ShowUserData As String = False
	''' <summary>
	''' Short limits report positions to -32768..32767.
	''' </summary>
	Private _ReportXPos As Short = 0
	''' <summary>
	''' _ReportYPos pairs with _ReportXPos, but the two are set separately, so one can change
	''' without the other.
	''' </summary>
	Private _ReportYPos As Short = 0

	''' <summary>
	''' The setter accepts Nothing, so ReportName can return Nothing even though the field starts as
	''' an empty string.
	''' </summary>
	Public Property ReportName() As String
		Get
			Return _ReportName
		End Get
		Set(ByVal Value As String)
			_ReportName = Value
		End Set
	End Property
	''' <summary>
	''' Assigning a number outside the Short range to this property throws an OverflowException at
	''' the conversion, before the setter runs.
	''' </summary>
	Public Property ReportXPos() As Short
		Get
			Return _ReportXPos
		End Get
		Set(ByVal Value As Short)
			_ReportXPos = Value
		End Set
	End Property
	Public Property ReportYPos() As Short
		Get
			Return _ReportYPos
		End Get
		Set(ByVal Value As Short)
			_ReportYPos = Value
		End Set
	End Property
	Public Property ShowReport() As Boolean
		Get
			Return _ShowReport
		End Get
		Set(ByVal Value As Boolean)
			_ShowReport = Value
		End Set
	End Property
	''' <summary>
	''' Assigning a Boolean here stores its text, with True giving "True", so a flag set either way
	''' reads back as one of those two strings.
	''' </summary>
	Public Property ShowUserData() As String
		Get
			Return _ShowUserData
		End Get
		Set(ByVal Value As String)
			_ShowUserData = Value
		End Set
	End Property
	Public Property Tract() As String
		Get
			Return _Tract
		End Get
		Set(ByVal Value As String)
			_Tract = Value
		End Set
	End Property
	''' <summary>
	''' FieldOffice and Cooperator are stored untrimmed and unchecked, like Tract.
	''' </summary>
	Public Property FieldOffice() As String
		Get
			Return _FieldOffice
		End Get
		Set(ByVal Value As String)
			_FieldOffice = Value
		End Set
	End Property
	Public Property Cooperator() As String
		Get
			Return _Cooperator
		End Get
		Set(ByVal Value As String)
			_Cooperator = Value
		End Set
	End Property
	''' <summary>
	''' ShowThis, ShowThat and ShowTheOther are set and read independently; no property here derives
	''' one flag from another.
	''' </summary>
	Public Property ShowThis() As Boolean
		Get
			Return _ShowThis
		End Get
		Set(ByVal Value As Boolean)
			_ShowThis = Value
		End Set
	End Property
	Public Property ShowThat() As Boolean
		Get
			Return _ShowThat
		End Get
		Set(ByVal Value As Boolean)
			_ShowThat = Value
		End Set
	End Property
	Public Property ShowTheOther() As Boolean
		Get
			Return _ShowTheOther
		End Get
		Set(ByVal Value As Boolean)
			_ShowTheOther = Value
		End Set
	End Property
	Public Property ShowRatings() As Boolean
		Get
			Return _ShowRatings
		End Get
		Set(ByVal Value As Boolean)
			_ShowRatings = Value
		End Set
	End Property
	Public Property ShowProperties() As Boolean
		Get
			Return _ShowProperties
		End Get
		Set(ByVal Value As Boolean)
			_ShowProperties = Value
		End Set
	End Property
	Public Property ShowManagement() As Boolean
		Get
			Return _ShowManagement
		End Get
		Set(ByVal Value As Boolean)
			_ShowManagement = Value
		End Set
	End Property
	''' <summary>
	''' ShowFish and ShowHuman are separate flags, so both can be True at once.
	''' </summary>
	Public Property ShowFish() As Boolean
		Get
			Return _ShowFish
		End Get
		Set(ByVal Value As Boolean)
			_ShowFish = Value
		End Set
	End Property
	Public Property ShowHuman() As Boolean
		Get
			Return _ShowHuman
		End Get
		Set(ByVal Value As Boolean)
			_ShowHuman = Value
		End Set
	End Property
End Class
