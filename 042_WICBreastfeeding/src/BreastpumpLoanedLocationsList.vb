' Describes one location where a breast pump is on loan, together with a typed collection of such
' records. Unlike the inventory list items, it inherits BusinessObject directly. It therefore
' declares its own agency, service site, product class, manufacturer and brand fields. Alongside
' these it holds the loan date, location name, pump id and the subclass use and type descriptions,
' and every field is a string except the loan date. The constructor runs InitObject, which assigns
' the loaned-location mapping, loads field values from it and then resets every field to empty
' text or the default Date.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports BPDS.Com.SDC.Common

Public Class BreastpumpLoanedLocation
    Inherits BusinessObject

    Private mAgencyId As String
    Private mAgencyName As String
    ''' <summary>
    ''' This is the only Date field; InitObject sets it to the default Date, so an unset loan date
    ''' reads as midnight on 1 January of year 1.
    ''' </summary>
    Private mLoanedDate As Date
    Private mLocationName As String
    ''' <summary>
    ''' PumpId is a String, unlike the Integer ids on other items, and it starts as empty text.
    ''' </summary>
    Private mPumpId As String
    Private mProductClass As String
    Private mProductSubClass As String
    Private mProductSubClassUse As String
    Private mProductSubClassType As String
    Private mManufacturerName As String
    Private mBrand As String
    Private mBrandType As String
    ''' <summary>
    ''' These description fields are kept apart from the ProductSubClassUse and ProductSubClassType
    ''' fields, and InitObject resets both pairs to empty text.
    ''' </summary>
    Private mProductSubClassUseDesc As String
    Private mProductSubClassTypeDesc As String
    Private mServiceSiteId As String
    Private mServiceSiteName As String


    Public Property ServiceSiteName() As String
        Get
            Return mServiceSiteName
        End Get
        Set(ByVal Value As String)
            mServiceSiteName = Value
        End Set
    End Property

    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property

    Public Property ProductSubClassTypeDesc() As String
        Get
            Return mProductSubClassTypeDesc
        End Get
        Set(ByVal Value As String)
            mProductSubClassTypeDesc = Value
        End Set
    End Property

    Public Property ProductSubClassUseDesc() As String
        Get
            Return mProductSubClassUseDesc
        End Get
        Set(ByVal Value As String)
            mProductSubClassUseDesc = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property
    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property
    Public Property LoanedDate() As Date
        Get
            Return mLoanedDate
        End Get
        Set(ByVal Value As Date)
            mLoanedDate = Value
        End Set
    End Property
    Public Property LocationName() As String
        Get
            Return mLocationName
        End Get
        Set(ByVal Value As String)
            mLocationName = Value
        End Set
    End Property
    Public Property PumpId() As String
        Get
            Return mPumpId
        End Get
        Set(ByVal Value As String)
            mPumpId = Value
        End Set
    End Property
    Public Property ProductClass() As String
        Get
            Return mProductClass
        End Get
        Set(ByVal Value As String)
            mProductClass = Value
        End Set
    End Property
    Public Property ProductSubClass() As String
        Get
            Return mProductSubClass
        End Get
        Set(ByVal Value As String)
            mProductSubClass = Value
        End Set
    End Property
    Public Property ProductSubClassUse() As String
        Get
            Return mProductSubClassUse
        End Get
        Set(ByVal Value As String)
            mProductSubClassUse = Value
        End Set
    End Property
    Public Property ProductSubClassType() As String
        Get
            Return mProductSubClassType
        End Get
        Set(ByVal Value As String)
            mProductSubClassType = Value
        End Set
    End Property

    Public Property ManufacturerName() As String
        Get
            Return mManufacturerName
        End Get
        Set(ByVal Value As String)
            mManufacturerName = Value
        End Set
    End Property

    Public Property Brand() As String
        Get
            Return mBrand
        End Get
        Set(ByVal Value As String)
            mBrand = Value
        End Set
    End Property
    Public Property BrandType() As String
        Get
            Return mBrandType
        End Get
        Set(ByVal Value As String)
            mBrandType = Value
        End Set
    End Property
    ''' <summary>
    ''' Because InitObject is called here, a new instance already has its mapping loaded and its
    ''' fields cleared before any property is set.
    ''' </summary>
    Public Sub New()
        ' Initialize Business Object
        InitObject()
    End Sub

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load, because the load reads that
    ''' property.
    ''' </summary>
    Protected Overrides Sub InitObject()

        ' Initialize Field Mapping
        Me.FieldMappings = Mapping.BreastpumpLoanedLocationMapping.GetMappings()
        FieldValues.Load(Me.FieldMappings)
        ' Every field is reset, the strings to empty text and the loan date to the default Date,
        ' so a fresh object returns "" from each string property.
        mAgencyId = ""
        mAgencyName = ""
        mLoanedDate = Nothing
        mLocationName = ""
        mPumpId = ""
        mProductClass = ""
        mProductSubClass = ""
        mProductSubClassUse = ""
        mProductSubClassType = ""
        mManufacturerName = ""
        mBrand = ""
        mBrandType = ""
        mProductSubClassUseDesc = ""
        mProductSubClassTypeDesc = ""
        mServiceSiteId = ""
        mServiceSiteName = ""
    End Sub

    Public Overrides Sub Verify()
        ' insert verifications so Set methods
        ' can be called in any order

    End Sub
End Class

Public Class BreastpumpLoanedLocations
    Inherits BusinessObjectCollection

    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) _
        As BreastpumpLoanedLocation
        Get
            ' CType throws InvalidCastException if the stored object is not a
            ' BreastpumpLoanedLocation, so only that type should be added to this collection.
            Return CType(MyBase.Item(index), BreastpumpLoanedLocation)

        End Get
    End Property
End Class
