''' <summary>
''' Holds one record of text values describing an ingredient entry, plus a job name, three
''' categories, a count and a key string, so that other code can fill the record, read it back and
''' serialize it as a unit. Each member is a private field exposed through a Public Property. Its
''' Get returns the field and its Set stores the value unchanged, with no validation, trimming or
''' conversion. Every value is a string except COUNT, which is a Long, so callers must do any
''' numeric checking or parsing. Because the class is marked Serializable and no field is excluded,
''' every field below is written when an instance is serialized, including those left at their
''' defaults.
''' </summary>
<Serializable()> _
Public Class clsActiveIngredient
    ''' <summary>
    ''' The default is not empty, so a record whose ReportName was never set still reports
    ''' "Pesticides" rather than an empty string.
    ''' </summary>
    Private _ReportName As String = "Pesticides"
    Private _jobname As String = ""
    Private _Category1 As String = ""
    Private _Category2 As String = ""
    Private _Category3 As String = ""
    ''' <summary>
    ''' Starts as "Error" rather than empty, so an instance whose Name was never assigned shows up
    ''' as such wherever Name is displayed or compared.
    ''' </summary>
    Private _name As String = "Error"
    ''' <summary>
    ''' The only numeric field; it starts at 0.
    ''' </summary>
    Private _COUNT As Long = 0
    Private _PC_CODE As String = ""
    Private _product As String = ""
    ''' <summary>
    ''' Stored as text with a default of "100". A caller that needs a number must parse it, and the
    ''' setter accepts any string, including one that is not numeric.
    ''' </summary>
    Private _PC_Pct As String = "100"
    Private _RegNum As String = ""
    ''' <summary>
    ''' HL, KOC and SOL have no initializer, so unlike most fields here they hold Nothing rather
    ''' than an empty string until they are set. Code that calls string methods on them must check
    ''' for Nothing first.
    ''' </summary>
    Private _HL As String
    Private _KOC As String
    Private _SOL As String
    Private _HUMANTOX As String = ""
    Private _HUMANTOXTYPE As String = ""
    Private _MATC As String = ""
    Private _STV As String = ""
    Private _PH As String = ""
    ''' <summary>
    ''' APPMETH, APPAREA and APPRATE also have no initializer and start as Nothing rather than "".
    ''' </summary>
    Private _APPMETH As String
    Private _APPAREA As String
    Private _APPRATE As String
    Private _PLP As String = ""
    Private _PSRP As String = ""
    Private _PARP As String = ""
    Private _EATHuman As String = ""
    Private _EATMATC As String = ""
    Private _EATSTV As String = ""
    ''' <summary>
    ''' Each symbol field is named after one of the PLP, PSRP, PARP or EAT fields but is stored
    ''' separately. Nothing in this class sets or clears a symbol when its matching value changes,
    ''' so callers must keep each pair in step.
    ''' </summary>
    Private _symbolPLP As String = ""
    Private _symbolPSRP As String = ""
    Private _symbolPARP As String = ""
    Private _symbolEATHuman As String = ""
    Private _symbolEATMATC As String = ""
    Private _symbolEATSTV As String = ""
    ''' <summary>
    ''' Starts empty, and the class never builds it from the other fields, so it holds only what a
    ''' caller assigns.
    ''' </summary>
    Private _KeyString As String = ""

    Public Property ReportName() As String
        Get
            Return _ReportName
        End Get
        Set(ByVal value As String)
            _ReportName = value
        End Set
    End Property
    Public Property PC_CODE() As String
        Get
            Return _PC_CODE
        End Get
        Set(ByVal value As String)
            _PC_CODE = value
        End Set
    End Property
    Public Property jobname() As String
        Get
            Return _jobname
        End Get
        Set(ByVal value As String)
            _jobname = value
        End Set
    End Property
    Public Property Category1() As String
        Get
            Return _Category1
        End Get
        Set(ByVal value As String)
            _Category1 = value
        End Set
    End Property
    Public Property Category2() As String
        Get
            Return _Category2
        End Get
        Set(ByVal value As String)
            _Category2 = value
        End Set
    End Property
    Public Property Category3() As String
        Get
            Return _Category3
        End Get
        Set(ByVal value As String)
            _Category3 = value
        End Set
    End Property
    Public Property RegNum() As String
        Get
            Return _RegNum
        End Get
        Set(ByVal value As String)
            _RegNum = value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property
    ''' <summary>
    ''' The only non-string property. The setter checks no range, so zero and negative counts are
    ''' stored as given.
    ''' </summary>
    Public Property COUNT() As Long
        Get
            Return _COUNT
        End Get
        Set(ByVal value As Long)
            _COUNT = value
        End Set
    End Property
    Public Property product() As String
        Get
            Return _product
        End Get
        Set(ByVal value As String)
            _product = value
        End Set
    End Property

    ''' <summary>
    ''' Returns "100" until it is assigned, so an unset percentage reads as the full amount rather
    ''' than as blank.
    ''' </summary>
    Public Property PC_Pct() As String
        Get
            Return _PC_Pct
        End Get
        Set(ByVal value As String)
            _PC_Pct = value
        End Set
    End Property
    Public Property EATHuman() As String
        Get
            Return _EATHuman
        End Get
        Set(ByVal value As String)
            _EATHuman = value
        End Set
    End Property
    Public Property EATMATC() As String
        Get
            Return _EATMATC
        End Get
        Set(ByVal value As String)
            _EATMATC = value
        End Set
    End Property
    Public Property EATSTV() As String
        Get
            Return _EATSTV
        End Get
        Set(ByVal value As String)
            _EATSTV = value
        End Set
    End Property
    Public Property HUMANTOX() As String
        Get
            Return _HUMANTOX
        End Get
        Set(ByVal value As String)
            _HUMANTOX = value
        End Set
    End Property
    Public Property HUMANTOXTYPE() As String
        Get
            Return _HUMANTOXTYPE
        End Get
        Set(ByVal value As String)
            _HUMANTOXTYPE = value
        End Set
    End Property
    Public Property MATC() As String
        Get
            Return _MATC
        End Get
        Set(ByVal value As String)
            _MATC = value
        End Set
    End Property
    Public Property STV() As String
        Get
            Return _STV
        End Get
        Set(ByVal value As String)
            _STV = value
        End Set
    End Property
    Public Property PH() As String
        Get
            Return _PH
        End Get
        Set(ByVal value As String)
            _PH = value
        End Set
    End Property
    ''' <summary>
    ''' Returns Nothing rather than "" if it was never assigned. The same holds for KOC, SOL,
    ''' APPMETH, APPAREA and APPRATE.
    ''' </summary>
    Public Property HL() As String
        Get
            Return _HL
        End Get
        Set(ByVal value As String)
            _HL = value
        End Set
    End Property
    Public Property KOC() As String
        Get
            Return _KOC
        End Get
        Set(ByVal value As String)
            _KOC = value
        End Set
    End Property
    Public Property SOL() As String
        Get
            Return _SOL
        End Get
        Set(ByVal value As String)
            _SOL = value
        End Set
    End Property

    Public Property APPMETH() As String
        Get
            Return _APPMETH
        End Get
        Set(ByVal value As String)
            _APPMETH = value
        End Set
    End Property
    Public Property APPAREA() As String
        Get
            Return _APPAREA
        End Get
        Set(ByVal value As String)
            _APPAREA = value
        End Set
    End Property
    Public Property APPRATE() As String
        Get
            Return _APPRATE
        End Get
        Set(ByVal value As String)
            _APPRATE = value
        End Set
    End Property

    ''' <summary>
    ''' PLP, PSRP and PARP default to "" and accept any text. Their symbol counterparts further down
    ''' are independent properties that must be set on their own.
    ''' </summary>
    Public Property PLP() As String
        Get
            Return _PLP
        End Get
        Set(ByVal value As String)
            _PLP = value
        End Set
    End Property
    Public Property PSRP() As String
        Get
            Return _PSRP
        End Get
        Set(ByVal value As String)
            _PSRP = value
        End Set
    End Property
    Public Property PARP() As String
        Get
            Return _PARP
        End Get
        Set(ByVal value As String)
            _PARP = value
        End Set
    End Property
    ''' <summary>
    ''' Assigning a symbol does not touch the value it is named after, and the reverse is also true.
    ''' </summary>
    Public Property symbolPLP() As String
        Get
            Return _symbolPLP
        End Get
        Set(ByVal value As String)
            _symbolPLP = value
        End Set
    End Property
    Public Property symbolPSRP() As String
        Get
            Return _symbolPSRP
        End Get
        Set(ByVal value As String)
            _symbolPSRP = value
        End Set
    End Property
    Public Property symbolPARP() As String
        Get
            Return _symbolPARP
        End Get
        Set(ByVal value As String)
            _symbolPARP = value
        End Set
    End Property
    Public Property symbolEATHuman() As String
        Get
            Return _symbolEATHuman
        End Get
        Set(ByVal value As String)
            _symbolEATHuman = value
        End Set
    End Property
    Public Property symbolEATMATC() As String
        Get
            Return _symbolEATMATC
        End Get
        Set(ByVal value As String)
            _symbolEATMATC = value
        End Set
    End Property
    Public Property symbolEATSTV() As String
        Get
            Return _symbolEATSTV
        End Get
        Set(ByVal value As String)
            _symbolEATSTV = value
        End Set
    End Property

    ''' <summary>
    ''' The setter replaces the key as a whole. No other property updates it, so changing Name or
    ''' PC_CODE afterwards leaves KeyString holding the old value until a caller resets it.
    ''' </summary>
    Public Property KeyString() As String
        Get
            Return _KeyString
        End Get
        Set(ByVal value As String)
            _KeyString = value
        End Set
    End Property
End Class
