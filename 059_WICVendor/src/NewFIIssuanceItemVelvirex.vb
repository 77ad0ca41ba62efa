' Holds one food instrument issuance record as plain properties on a DRALENIA.BPDS business
' object. InitObject loads the field mappings from NewFIIssuanceMapping into FieldValues, then
' sets every backing field to zero, an empty string or Date.MinValue. The properties only read and
' write those fields with no checks, and Verify is empty, so any combination of values is
' accepted. NewFIIssuanceItemsVelvirex holds these objects in a typed collection.
Imports WIC.Vendor.Mapping

Public Class NewFIIssuanceItemVelvirex
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Properties"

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
    ''' IsPharmacyAllowed and IsComplianceBuy are kept as strings, not Boolean, and nothing in this
    ''' class converts or checks their text.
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

    Private mAgencyId As String
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Private mStateWicId As String
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

#End Region

#Region "Object Constructors"

    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        ' FieldMappings is set first because FieldValues.Load is passed the mappings just
        ' assigned; swapping the two lines would load whatever FieldMappings held before.
        Me.FieldMappings = NewFIIssuanceMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        mFoodInstrumentSetId = 0
        ' Strings start as empty strings rather than Nothing, so SerialNo and the other text
        ' properties never read Nothing after initialization unless a caller assigns it.
        mSerialNo = ""
        ' The three dates start at Date.MinValue, which is also the value a Date has when it is
        ' never assigned.
        mFirstUseDate = Date.MinValue
        mLastUseDate = Date.MinValue
        mPrintedFDTU = Date.MinValue
        mProgramcode = ""
        mIsPharmacyAllowed = ""
        mIsComplianceBuy = ""
        mFoodInstrumentType = ""
        mAgencyId = ""
        mStateWicId = ""

    End Sub

#End Region

    ''' <summary>
    ''' Verify performs no validation for this type.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
End Class
