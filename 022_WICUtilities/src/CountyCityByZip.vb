' Holds one zip code with its county, city, state and audit fields as a business object whose
' field mappings decide which columns it reads and writes. The constructor runs InitObject, which
' sets the read mappings and resets every field to an empty string, zero or Nothing. To save,
' callers switch to the save mappings with InitForSave and later return with InitForNormal. Each
' switch reloads FieldValues from the mappings it has just set, so FieldValues always follows the
' last switch. Verify adds no rules.
Imports DRALENIA.BPDS
Imports Wic.Utilities.Mapping

'------------------------------------------------------------------------------
' Project	 : WIC.Utilities
' Class		 : CountyCityByZip
' 
' Namespace: WIC.Utilities
'
' <summary>
'     BO object - one zip code with its county, city and state. Reads use the
'     V_COUNTYCITYBYZIP view; InitForSave switches to the COUNTYCITYBYZIP table
'     mappings and InitForNormal switches back.
' </summary>
'------------------------------------------------------------------------------
Public Class CountyCityByZip
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Key of the row; InitObject sets it to 0.
    ''' </summary>
    Private mCountyCityZipId As Integer
    Private mCountyCode As String
    Private mCountyName As String
    Private mCity As String
    Private mCityName As String
    Private mZipCode As String
    Private mStateCode As String
    Private mCreateUserId As String
    ''' <summary>
    ''' Set to Nothing by InitObject, which for a Date gives its default value, midnight of 1
    ''' January 0001, and not an empty value.
    ''' </summary>
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    ''' <summary>
    ''' Held as assigned; nothing in this class builds it from CityName and CountyName.
    ''' </summary>
    Private mCityNameCountyName As String
    ''' <summary>
    ''' Like CityNameCountyName, this is only stored as assigned and is never derived here.
    ''' </summary>
    Private mCountyNameCityName As String

    Public Property CountyCityZipId() As Integer
        Get
            Return mCountyCityZipId
        End Get
        Set(ByVal Value As Integer)
            mCountyCityZipId = Value
        End Set
    End Property

    Public Property CountyCode() As String
        Get
            Return mCountyCode
        End Get
        Set(ByVal Value As String)
            mCountyCode = Value
        End Set
    End Property

    Public Property CountyName() As String
        Get
            Return mCountyName
        End Get
        Set(ByVal Value As String)
            mCountyName = Value
        End Set
    End Property

    ''' <summary>
    ''' The local municipality id of the city (CityName holds its name).
    ''' </summary>
    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal Value As String)
            mCity = Value
        End Set
    End Property

    Public Property CityName() As String
        Get
            Return mCityName
        End Get
        Set(ByVal Value As String)
            mCityName = Value
        End Set
    End Property

    Public Property ZipCode() As String
        Get
            Return mZipCode
        End Get
        Set(ByVal Value As String)
            mZipCode = Value
        End Set
    End Property

    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    Public Property CityNameCountyName() As String
        Get
            Return mCityNameCountyName
        End Get
        Set(ByVal Value As String)
            mCityNameCountyName = Value
        End Set
    End Property

    Public Property CountyNameCityName() As String
        Get
            Return mCountyNameCityName
        End Get
        Set(ByVal Value As String)
            mCountyNameCityName = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        ' InitObject runs after MyBase.New so that the read mappings and the reset field values
        ' are in place before the object is first used.
        InitObject()
    End Sub

    Protected Overloads Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load, because Load is handed
        ' MyBase.FieldMappings and would otherwise load the previous set.
        MyBase.FieldMappings = WIC.Utilities.Mapping.CountyCityByZipMapping.GetMappings()
        ' Reloading here makes the entries of FieldValues match the mappings just assigned.
        Me.FieldValues.Load(MyBase.FieldMappings)

        mCountyCityZipId = 0
        mCountyCode = ""
        mCountyName = ""
        mCity = ""
        mCityName = ""
        mZipCode = ""
        mStateCode = ""
        mCreateUserId = ""
        ' Both dates start at the Date default, not at the current time.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mCityNameCountyName = ""
        mCountyNameCityName = ""
    End Sub

    ''' <summary>
    ''' Uses the table mappings, which hold only the columns COUNTYCITYBYZIP has.
    ''' </summary>
    Public Sub InitForSave()
        ' The object keeps these mappings after the save until InitForNormal is called, so a read
        ' done in between uses the save mappings.
        MyBase.FieldMappings = WIC.Utilities.Mapping.CountyCityByZipMapping.GetMappingsForSave()
        ' Same order as in InitObject: assign the mappings first, then load FieldValues from them.
        Me.FieldValues.Load(MyBase.FieldMappings)
    End Sub

    ''' <summary>
    ''' Back to the view mappings used for reading.
    ''' </summary>
    Public Sub InitForNormal()
        ' Call this after a save that used InitForSave so that later reads use the view mappings
        ' again.
        MyBase.FieldMappings = WIC.Utilities.Mapping.CountyCityByZipMapping.GetMappings()
        Me.FieldValues.Load(MyBase.FieldMappings)
    End Sub

    ''' <summary>
    ''' No rules are checked here.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
