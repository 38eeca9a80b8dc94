''' <summary>
''' Holds one pesticide–soil pairing as a flat record of strings: descriptive soil fields, the
''' pesticide's name, pH, product and position, three base ratings (ILP, ISRP, IARP), their human
''' and fish variants, and a symbolic form of each rating. Every property only stores and returns
''' its backing field, so the record carries no logic or checks. Name starts as "Interaction", which
''' ReBuildInteractionCollection tests to tell whether a product prefix was written; counts start as
''' "0" and ratings as empty strings. Public read/write properties expose every value to the
''' XmlSerializer used when the collection is saved.
''' </summary>
<Serializable()> _
Public Class clsInteractionRating
	Private _ReportName As String = "Interactions"
	Private _name As String = "Interaction"
	Private _Group As String = ""

	Private _Soil As String = ""
	Private _SoilCOMP_NAME As String
	Private _SoilMUSYM As String
	Private _SoilSSANAME As String
	Private _SoilSTATE As String
	Private _SoilSSAID As String
	Private _SoilSEQNUM As String
	Private _SoilTEXTURE As String
	Private _SoilPERCENT As String
	Private _SoilHYDRO As String
	Private _SoilCOUNT As String = "0"
	Private _SoilMUKEY As String

	Private _Pesticide As String = ""
	Private _ChemPH As String
	Private _ChemCOUNT As String = "0"
	Private _ChemProduct As String

	'Environmental Indicators
	Private _ILP As String = ""
	Private _ISRP As String = ""
	Private _IARP As String = ""

	'Pessure Indicators
	Private _FishILP As String = ""
	Private _FishISRP As String = ""
	Private _FishIARP As String = ""

	Private _HumanILP As String = ""
	Private _HumanISRP As String = ""
	Private _HumanIARP As String = ""

	'Pessure Indicators
	Private _symbolILP As String = ""
	Private _symbolISRP As String = ""
	Private _symbolIARP As String = ""

	Private _symbolFishILP As String = ""
	Private _symbolFishISRP As String = ""
	Private _symbolFishIARP As String = ""

	Private _symbolHumanILP As String = ""
	Private _symbolHumanISRP As String = ""
	Private _symbolHumanIARP As String = ""


	Public Property ReportName() As String
		Get
			Return _ReportName
		End Get
		Set(ByVal Value As String)
			_ReportName = Value
		End Set
	End Property

	Public Property Group() As String
		Get
			Return _Group
		End Get
		Set(ByVal Value As String)
			_Group = Value
		End Set
	End Property

	Public Property Name() As String
		Get
			Return _name
		End Get
		Set(ByVal Value As String)
			_name = Value
		End Set
	End Property

	Public Property Soil() As String
		Get
			Return _Soil
		End Get
		Set(ByVal Value As String)
			_Soil = Value
		End Set
	End Property


	Public Property SoilCOUNT() As String
		Get
			Return _SoilCOUNT
		End Get
		Set(ByVal Value As String)
			_SoilCOUNT = Value
		End Set
	End Property

	Public Property ChemCOUNT() As String
		Get
			Return _ChemCOUNT
		End Get
		Set(ByVal Value As String)
			_ChemCOUNT = Value
		End Set
	End Property

	Public Property Pesticide() As String
		Get
			Return _Pesticide
		End Get
		Set(ByVal Value As String)
			_Pesticide = Value
		End Set
	End Property

	Public Property FishILP() As String
		Get
			Return _FishILP
		End Get
		Set(ByVal Value As String)
			_FishILP = Value
		End Set
	End Property

	Public Property FishISRP() As String
		Get
			Return _FishISRP
		End Get
		Set(ByVal Value As String)
			_FishISRP = Value
		End Set
	End Property

	Public Property FishIARP() As String
		Get
			Return _FishIARP
		End Get
		Set(ByVal Value As String)
			_FishIARP = Value
		End Set
	End Property

	Public Property HumanILP() As String
		Get
			Return _HumanILP
		End Get
		Set(ByVal Value As String)
			_HumanILP = Value
		End Set
	End Property

	Public Property HumanISRP() As String
		Get
			Return _HumanISRP
		End Get
		Set(ByVal Value As String)
			_HumanISRP = Value
		End Set
	End Property

	Public Property HumanIARP() As String
		Get
			Return _HumanIARP
		End Get
		Set(ByVal Value As String)
			_HumanIARP = Value
		End Set
	End Property

	Public Property ILP() As String
		Get
			Return _ILP
		End Get
		Set(ByVal Value As String)
			_ILP = Value
		End Set
	End Property

	Public Property ISRP() As String
		Get
			Return _ISRP
		End Get
		Set(ByVal Value As String)
			_ISRP = Value
		End Set
	End Property

	Public Property IARP() As String
		Get
			Return _IARP
		End Get
		Set(ByVal Value As String)
			_IARP = Value
		End Set
	End Property

	Public Property symbolFishILP() As String
		Get
			Return _symbolFishILP
		End Get
		Set(ByVal Value As String)
			_symbolFishILP = Value
		End Set
	End Property

	Public Property symbolFishISRP() As String
		Get
			Return _symbolFishISRP
		End Get
		Set(ByVal Value As String)
			_symbolFishISRP = Value
		End Set
	End Property

	Public Property symbolFishIARP() As String
		Get
			Return _symbolFishIARP
		End Get
		Set(ByVal Value As String)
			_symbolFishIARP = Value
		End Set
	End Property

	Public Property symbolHumanILP() As String
		Get
			Return _symbolHumanILP
		End Get
		Set(ByVal Value As String)
			_symbolHumanILP = Value
		End Set
	End Property

	Public Property symbolHumanISRP() As String
		Get
			Return _symbolHumanISRP
		End Get
		Set(ByVal Value As String)
			_symbolHumanISRP = Value
		End Set
	End Property

	Public Property symbolHumanIARP() As String
		Get
			Return _symbolHumanIARP
		End Get
		Set(ByVal Value As String)
			_symbolHumanIARP = Value
		End Set
	End Property

	Public Property symbolILP() As String
		Get
			Return _symbolILP
		End Get
		Set(ByVal Value As String)
			_symbolILP = Value
		End Set
	End Property

	Public Property symbolISRP() As String
		Get
			Return _symbolISRP
		End Get
		Set(ByVal Value As String)
			_symbolISRP = Value
		End Set
	End Property

	Public Property symbolIARP() As String
		Get
			Return _symbolIARP
		End Get
		Set(ByVal Value As String)
			_symbolIARP = Value
		End Set
	End Property

	Public Property SoilCOMP_NAME() As String
		Get
			Return _SoilCOMP_NAME
		End Get
		Set(ByVal Value As String)
			_SoilCOMP_NAME = Value
		End Set
	End Property
	Public Property SoilSSAID() As String
		Get
			Return _SoilSSAID
		End Get
		Set(ByVal Value As String)
			_SoilSSAID = Value
		End Set
	End Property
	Public Property SoilSSANAME() As String
		Get
			Return _SoilSSANAME
		End Get
		Set(ByVal Value As String)
			_SoilSSANAME = Value
		End Set
	End Property

	Public Property SoilSTATE() As String
		Get
			Return _SoilSTATE
		End Get
		Set(ByVal Value As String)
			_SoilSTATE = Value
		End Set
	End Property

	Public Property SoilMUKEY() As String
		Get
			Return _SoilMUKEY
		End Get
		Set(ByVal Value As String)
			_SoilMUKEY = Value
		End Set
	End Property


	Public Property SoilMUSYM() As String
		Get
			Return _SoilMUSYM
		End Get
		Set(ByVal Value As String)
			_SoilMUSYM = Value
		End Set
	End Property

	Public Property SoilSEQNUM() As String
		Get
			Return _SoilSEQNUM
		End Get
		Set(ByVal Value As String)
			_SoilSEQNUM = Value
		End Set
	End Property

	Public Property SoilTEXTURE() As String
		Get
			Return _SoilTEXTURE
		End Get
		Set(ByVal Value As String)
			_SoilTEXTURE = Value
		End Set
	End Property

	Public Property SoilPERCENT() As String
		Get
			Return _SoilPERCENT
		End Get
		Set(ByVal Value As String)
			_SoilPERCENT = Value
		End Set
	End Property

	Public Property SoilHYDRO() As String
		Get
			Return _SoilHYDRO
		End Get
		Set(ByVal Value As String)
			_SoilHYDRO = Value
		End Set
	End Property

	Public Property ChemPH() As String
		Get
			Return _ChemPH
		End Get
		Set(ByVal Value As String)
			_ChemPH = Value
		End Set
	End Property

	Public Property ChemProduct() As String
		Get
			Return _ChemProduct
		End Get
		Set(ByVal Value As String)
			_ChemProduct = Value
		End Set
	End Property

End Class
