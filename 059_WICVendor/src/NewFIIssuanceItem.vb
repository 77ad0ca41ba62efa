' Holds one issued food instrument as a business object, with each value kept in a private field
' behind a plain get/set property. InitObject attaches the shared field mappings and loads the
' field values from them. It then resets every backing field to zero, an empty string or
' Date.MinValue. In the shown code the properties never read or write FieldValues, so a setter
' changes only its own private field. Verify is overridden but performs no checks.
Imports WIC.Vendor.Mapping

''' <summary>
''' Issued food-instrument record with a set id, serial number, use window, printed date and
''' string-valued flags.
''' </summary>
Public Class NewFIIssuanceItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Properties"

    ''' <summary>
    ''' Set to zero by InitObject; the setter accepts any integer, negatives included.
    ''' </summary>
    Private mFoodInstrumentSetId As Integer
    Public Property FoodInstrumentSetId() As Integer
        Get
            Return mFoodInstrumentSetId
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentSetId = Value
        End Set
    End Property

    Private mSerialNo As String
    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property

    ''' <summary>
    ''' Both use-window dates start at Date.MinValue and are stored as given; nothing here requires
    ''' FirstUseDate to come before LastUseDate.
    ''' </summary>
    Private mFirstUseDate As Date
    Public Property FirstUseDate() As Date
        Get
            Return mFirstUseDate
        End Get
        Set(ByVal Value As Date)
            mFirstUseDate = Value
        End Set
    End Property

    Private mLastUseDate As Date
    Public Property LastUseDate() As Date
        Get
            Return mLastUseDate
        End Get
        Set(ByVal Value As Date)
            mLastUseDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to Date.MinValue when no date has been loaded.
    ''' </summary>
    Private mPrintedFDTU As Date
    Public Property PrintedFDTU() As Date
        Get
            Return mPrintedFDTU
        End Get
        Set(ByVal Value As Date)
            mPrintedFDTU = Value
        End Set
    End Property

    Private mProgramcode As String
    Public Property Programcode() As String
        Get
            Return mProgramcode
        End Get
        Set(ByVal Value As String)
            mProgramcode = Value
        End Set
    End Property

    ''' <summary>
    ''' This flag and IsComplianceBuy are strings, not Boolean, and they default to an empty string.
    ''' </summary>
    Private mIsPharmacyAllowed As String
    Public Property IsPharmacyAllowed() As String
        Get
            Return mIsPharmacyAllowed
        End Get
        Set(ByVal Value As String)
            mIsPharmacyAllowed = Value
        End Set
    End Property

    Private mIsComplianceBuy As String
    Public Property IsComplianceBuy() As String
        Get
            Return mIsComplianceBuy
        End Get
        Set(ByVal Value As String)
            mIsComplianceBuy = Value
        End Set
    End Property

    Private mFoodInstrumentType As String
    Public Property FoodInstrumentType() As String
        Get
            Return mFoodInstrumentType
        End Get
        Set(ByVal Value As String)
            mFoodInstrumentType = Value
        End Set
    End Property

#End Region

#Region "Object Constructors"

    ''' <summary>
    ''' Sets no state itself; every field default is assigned in InitObject.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Shares NewFIIssuanceMapping with NewFIIssuanceItemVelvirex, so a mapping change affects both
    ''' types.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = NewFIIssuanceMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        ' These assignments run after FieldValues.Load, so they are what the getters return until
        ' a setter is called.
        mFoodInstrumentSetId = 0
        mSerialNo = ""
        mFirstUseDate = Date.MinValue
        mLastUseDate = Date.MinValue
        mPrintedFDTU = Date.MinValue
        mProgramcode = ""
        mIsPharmacyAllowed = ""
        mIsComplianceBuy = ""
        mFoodInstrumentType = ""

    End Sub

#End Region

    ''' <summary>
    ''' Checks nothing, so an item with an empty serial number or Date.MinValue use dates passes
    ''' without error.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class
