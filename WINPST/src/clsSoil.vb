' Holds one soil record as public string, Boolean and Long properties that XmlSerializer writes as
' child elements when clsSoilsCollection saves itself to Soils.xml. clsSoilsCollection.Find
' matches records on eight of these properties: COMP_NAME, SSANAME, STATE, SSAID, MUSYM, SEQNUM,
' TEXTURE and MUKEY. SearchCount then reports COUNT from the last record that matched. Every field
' is given a starting value, so a freshly made record holds no Nothing strings.
Imports System.Xml.Serialization

''' <summary>
''' Has only the implicit public parameterless constructor, which XmlSerializer needs to rebuild
''' records; the Serializable attribute matters to runtime serializers such as BinaryFormatter, not
''' to XmlSerializer.
''' </summary>
<Serializable()> Public Class clsSoil
    ' Each variable getter and setter property must match one
    ' to one with each datatable column in the dataset
    Private _ReportName As String = "Soils"
    ''' <summary>
    ''' These fields start empty rather than Nothing, so XmlSerializer writes them as empty elements
    ''' instead of leaving them out.
    ''' </summary>
    Private _jobname As String = ""
    Private _Category1 As String = ""
    Private _Category2 As String = ""
    Private _Category3 As String = ""

    ''' <summary>
    ''' Defaults to "Soil"; the setter stores any value, and Find compares it with = against the
    ''' search record's COMP_NAME.
    ''' </summary>
    Private _COMP_NAME As String = "Soil"
    ''' <summary>
    ''' Defaults to 0 and is the only numeric field in the record.
    ''' </summary>
    Private _COUNT As Long = 0

    ''' <summary>
    ''' SSANAME, STATE and SSAID are three of Find's match keys; an empty value here matches only
    ''' search values equal to an empty string under VB's = operator.
    ''' </summary>
    Private _SSANAME As String = ""
    Private _STATE As String = ""
    Private _SSAID As String = ""


    ''' <summary>
    ''' These are kept as strings, so they are written verbatim and no numeric parsing happens here.
    ''' </summary>
    Private _SLP As String = ""
    Private _SSRP As String = ""
    Private _SARP As String = ""

    ''' <summary>
    ''' These are also plain strings; no format or range is checked when they are set.
    ''' </summary>
    Private _HYDRO As String = ""
    Private _KFACT As String = ""
    Private _USER_OM As String = ""

    Private _USER_DEPTH As String = ""
    ''' <summary>
    ''' The three Boolean flags start False and are written by XmlSerializer as the text true or
    ''' false.
    ''' </summary>
    Private _CRACKSGR24 As Boolean = False
    Private _SLOPEGR15 As Boolean = False
    Private _HWTLT24 As Boolean = False

    ''' <summary>
    ''' MUSYM, SEQNUM, TEXTURE and MUKEY are Find's remaining match keys; PERCENT is stored but Find
    ''' doesn't compare it.
    ''' </summary>
    Private _MUSYM As String = ""
    Private _SEQNUM As String = ""
    Private _TEXTURE As String = ""
    Private _MUKEY As String = ""
    Private _PERCENT As String = ""



    ''' <summary>
    ''' None of the fields from here on is a match key for Find, and all of them default to empty.
    ''' </summary>
    Private _symbolSLP As String = ""
    Private _symbolSSRP As String = ""
    Private _symbolSARP As String = ""
    Private _OM_L As String = ""
    Private _OM_H As String = ""
    Private _PHL As String = ""
    Private _PHH As String = ""
    Private _ROCKDEPL As String = ""
    Private _ROCKDEPH As String = ""
    Private _SHRINKSW As String = ""
    Private _H1_DEPTH As String = ""
    Private _SLOPE_H As String = ""
    Private _SLOPE_L As String = ""
    Private _WTBEG As String = ""
    Private _WTEND As String = ""
    Private _WTDEPH As String = ""
    Private _WTDEPL As String = ""
    Private _WTKIND As String = ""

    ''' <summary>
    ''' Defaults to "Soils"; like every property here it is a plain read/write pair, which
    ''' XmlSerializer needs in order to both write and restore the value.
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
    ''' symbolSLP, symbolSSRP and symbolSARP are separate from SLP, SSRP and SARP; setting one never
    ''' changes the other.
    ''' </summary>
    Public Property symbolSLP() As String
        Get
            Return _symbolSLP
        End Get
        Set(ByVal Value As String)
            _symbolSLP = Value
        End Set

    End Property
    Public Property symbolSSRP() As String
        Get
            Return _symbolSSRP
        End Get
        Set(ByVal Value As String)
            _symbolSSRP = Value
        End Set

    End Property
    Public Property symbolSARP() As String
        Get
            Return _symbolSARP
        End Get
        Set(ByVal Value As String)
            _symbolSARP = Value
        End Set

    End Property

    ''' <summary>
    ''' jobname and the Category properties aren't compared by Find, so they can differ between
    ''' records that match.
    ''' </summary>
    Public Property jobname() As String
        Get
            Return _jobname
        End Get
        Set(ByVal Value As String)
            _jobname = Value
        End Set

    End Property
    Public Property Category1() As String
        Get
            Return _Category1
        End Get
        Set(ByVal Value As String)
            _Category1 = Value
        End Set

    End Property

    Public Property Category2() As String
        Get
            Return _Category2
        End Get
        Set(ByVal Value As String)
            _Category2 = Value
        End Set

    End Property

    Public Property Category3() As String
        Get
            Return _Category3
        End Get
        Set(ByVal Value As String)
            _Category3 = Value
        End Set

    End Property


    Public Property COMP_NAME() As String
        ' SHOULD ALWASY BE SOIL
        Get
            Return _COMP_NAME
        End Get
        Set(ByVal Value As String)
            _COMP_NAME = Value
        End Set

    End Property

    ''' <summary>
    ''' SearchCount reads COUNT from the matching record in the collection, not from the record
    ''' passed in, so the search record's own COUNT is ignored.
    ''' </summary>
    Public Property COUNT() As Long
        Get
            Return _COUNT
        End Get
        Set(ByVal Value As Long)
            _COUNT = Value
        End Set

    End Property


    ''' <summary>
    ''' A record matches in Find only if SSAID and the other seven keys are all equal to the search
    ''' values.
    ''' </summary>
    Public Property SSAID() As String
        Get
            Return _SSAID
        End Get
        Set(ByVal Value As String)
            _SSAID = Value
        End Set

    End Property

    Public Property SSANAME() As String
        Get
            Return _SSANAME
        End Get
        Set(ByVal Value As String)
            _SSANAME = Value
        End Set

    End Property

    Public Property STATE() As String
        Get
            Return _STATE
        End Get
        Set(ByVal Value As String)
            _STATE = Value
        End Set

    End Property

    Public Property MUSYM() As String
        Get
            Return _MUSYM
        End Get
        Set(ByVal Value As String)
            _MUSYM = Value
        End Set

    End Property


    Public Property MUKEY() As String
        Get
            Return _MUKEY
        End Get
        Set(ByVal Value As String)
            _MUKEY = Value
        End Set

    End Property

    Public Property SEQNUM() As String
        Get
            Return _SEQNUM
        End Get
        Set(ByVal Value As String)
            _SEQNUM = Value
        End Set

    End Property

    Public Property TEXTURE() As String
        Get
            Return _TEXTURE
        End Get
        Set(ByVal Value As String)
            _TEXTURE = Value
        End Set

    End Property

    ''' <summary>
    ''' PERCENT is text, not a number, and takes no part in Find.
    ''' </summary>
    Public Property PERCENT() As String
        Get
            Return _PERCENT
        End Get
        Set(ByVal Value As String)
            _PERCENT = Value
        End Set

    End Property

    Public Property HYDRO() As String
        Get
            Return _HYDRO
        End Get
        Set(ByVal Value As String)
            _HYDRO = Value
        End Set

    End Property

    Public Property KFACT() As String
        Get
            Return _KFACT
        End Get
        Set(ByVal Value As String)
            _KFACT = Value
        End Set

    End Property

    Public Property USER_OM() As String
        Get
            Return _USER_OM
        End Get
        Set(ByVal Value As String)
            _USER_OM = Value
        End Set

    End Property

    Public Property USER_DEPTH() As String
        Get
            Return _USER_DEPTH
        End Get
        Set(ByVal Value As String)
            _USER_DEPTH = Value
        End Set

    End Property
    ''' <summary>
    ''' CRACKSGR24, SLOPEGR15 and HWTLT24 aren't compared by Find, so records that differ only in
    ''' these flags count as the same match.
    ''' </summary>
    Public Property CRACKSGR24() As Boolean
        Get
            Return _CRACKSGR24
        End Get
        Set(ByVal Value As Boolean)
            _CRACKSGR24 = Value
        End Set

    End Property

    Public Property SLOPEGR15() As Boolean
        Get
            Return _SLOPEGR15
        End Get
        Set(ByVal Value As Boolean)
            _SLOPEGR15 = Value
        End Set
    End Property


    Public Property HWTLT24() As Boolean
        Get
            Return _HWTLT24
        End Get
        Set(ByVal Value As Boolean)
            _HWTLT24 = Value
        End Set
    End Property


    ''' <summary>
    ''' SLP, SSRP and SARP have no bearing on Find either.
    ''' </summary>
    Public Property SLP() As String
        Get
            Return _SLP
        End Get
        Set(ByVal Value As String)
            _SLP = Value
        End Set

    End Property

    Public Property SSRP() As String
        Get
            Return _SSRP
        End Get
        Set(ByVal Value As String)
            _SSRP = Value
        End Set

    End Property

    Public Property SARP() As String
        Get
            Return _SARP
        End Get
        Set(ByVal Value As String)
            _SARP = Value
        End Set

    End Property


    ''' <summary>
    ''' OM_L and OM_H are separate strings; setting one leaves the other unchanged, and no ordering
    ''' between them is checked.
    ''' </summary>
    Public Property OM_L() As String
        Get
            Return _OM_L
        End Get
        Set(ByVal Value As String)
            _OM_L = Value
        End Set

    End Property

    Public Property OM_H() As String
        Get
            Return _OM_H
        End Get
        Set(ByVal Value As String)
            _OM_H = Value
        End Set

    End Property

    Public Property PHL() As String
        Get
            Return _PHL
        End Get
        Set(ByVal Value As String)
            _PHL = Value
        End Set

    End Property

    Public Property PHH() As String
        Get
            Return _PHH
        End Get
        Set(ByVal Value As String)
            _PHH = Value
        End Set

    End Property

    Public Property ROCKDEPL() As String
        Get
            Return _ROCKDEPL
        End Get
        Set(ByVal Value As String)
            _ROCKDEPL = Value
        End Set

    End Property

    Public Property ROCKDEPH() As String
        Get
            Return _ROCKDEPH
        End Get
        Set(ByVal Value As String)
            _ROCKDEPH = Value
        End Set

    End Property


    Public Property SLOPE_H() As String
        Get
            Return _SLOPE_H
        End Get
        Set(ByVal Value As String)
            _SLOPE_H = Value
        End Set

    End Property

    Public Property SLOPE_L() As String
        Get
            Return _SLOPE_L
        End Get
        Set(ByVal Value As String)
            _SLOPE_L = Value
        End Set

    End Property

    Public Property SHRINKSW() As String
        Get
            Return _SHRINKSW
        End Get
        Set(ByVal Value As String)
            _SHRINKSW = Value
        End Set

    End Property


    Public Property H1_DEPTH() As String
        Get
            Return _H1_DEPTH
        End Get
        Set(ByVal Value As String)
            _H1_DEPTH = Value
        End Set

    End Property


    ''' <summary>
    ''' WTBEG and WTEND are stored as given, with no parsing or validation.
    ''' </summary>
    Public Property WTBEG() As String
        Get
            Return _WTBEG
        End Get
        Set(ByVal Value As String)
            _WTBEG = Value
        End Set

    End Property

    Public Property WTEND() As String
        Get
            Return _WTEND
        End Get
        Set(ByVal Value As String)
            _WTEND = Value
        End Set

    End Property


    Public Property WTDEPH() As String
        Get
            Return _WTDEPH
        End Get
        Set(ByVal Value As String)
            _WTDEPH = Value
        End Set

    End Property

    Public Property WTDEPL() As String
        Get
            Return _WTDEPL
        End Get
        Set(ByVal Value As String)
            _WTDEPL = Value
        End Set

    End Property

    ''' <summary>
    ''' Like the other strings, WTKIND defaults to empty and is written to Soils.xml as an empty
    ''' element until it is set.
    ''' </summary>
    Public Property WTKIND() As String
        Get
            Return _WTKIND
        End Get
        Set(ByVal Value As String)
            _WTKIND = Value
        End Set

    End Property

End Class
