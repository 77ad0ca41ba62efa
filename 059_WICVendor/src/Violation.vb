' One vendor violation with its dates, type code, monitoring area, source, sanction points, serial
' and benefit numbers and audit fields. Setting ViolationTypeCode also looks the code up in the
' cached ViolationType reference data and keeps that type's DaysToApply in a private field, so
' each assignment costs a cache read and a search. The constructor calls InitObject, which
' attaches the mappings from ViolationMapping, loads the base FieldValues and resets every field.
' InitObject writes mViolationTypeCode directly, so no lookup runs and the days field keeps the
' value it already had.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports DRALENIA.BPDS.Base

Public Class Violation
    Inherits BusinessObject

    Private mViolationId As Integer
    Private mVendorId As String
    Private mCategory As String
    Private mIdentifiedDate As DateTime
    Private mOccurredDate As DateTime
    Private mViolationTypeCode As String
    Private mMonitoringArea As String
    Private mViolationSource As String
    Private mSanctionPoints As Integer
    Private mExpirationDate As DateTime
    Private mUserId As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mSerialNumber As String
    Private mBenefitNumber As Integer
    ''' <summary>
    ''' This field is filled only by the ViolationTypeCode setter, with the matching type's
    ''' DaysToApply or 0 when no type matches, and InitObject does not reset it.
    ''' </summary>
    Private miApplyUpToDays As Integer = 0

    Public Property ViolationId() As Integer
        Get
            Return mViolationId
        End Get
        Set(ByVal Value As Integer)
            mViolationId = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property
    Public Property Category() As String
        Get
            Return mCategory
        End Get
        Set(ByVal Value As String)
            mCategory = Value
        End Set
    End Property

    Public Property IdentifiedDate() As DateTime
        Get
            Return mIdentifiedDate
        End Get
        Set(ByVal Value As DateTime)
            mIdentifiedDate = Value
        End Set
    End Property

    Public Property OccurredDate() As DateTime
        Get
            Return mOccurredDate
        End Get
        Set(ByVal Value As DateTime)
            mOccurredDate = Value
        End Set
    End Property

    Public Property ViolationTypeCode() As String
        Get
            Return mViolationTypeCode
        End Get
        Set(ByVal Value As String)
            ' The code is stored before the lookup, so it is kept even when no matching violation
            ' type exists.
            mViolationTypeCode = Value
            'WIC-659: Set% of the ApplyUpToDays field of the violationType.
            Dim objViolationTypes As New ViolationTypes
            ' The filter collection is created empty and handed to GetData as it is; the
            ' ViolationTypeId condition is added only after GetData returns.
            Dim fltrsViolationType As New Filters
            Dim vlTypes As New ViolationTypes
            Dim LocalCache As New LocalReferenceData
            ' This call loads the ViolationType reference rows from the local cache into
            ' objViolationTypes, using the ViolationType mappings.
            LocalCache.GetData(LocalReferenceData.TableEnum.ViolationType, ViolationTypeMapping.GetMappings, objViolationTypes, fltrsViolationType, False)
            ' Only rows whose ViolationTypeId equals the stored code are matched; for example,
            ' code "12" keeps only the type with id 12.
            fltrsViolationType.Add(New Filter("ViolationTypeId", OperatorType.Equals, mViolationTypeCode), ComparerType.Equals)
            vlTypes = objViolationTypes.Search(fltrsViolationType)
            ' If several types share the id, the first search result wins. If none match,
            ' including when the code is empty, the days value falls back to 0.
            If vlTypes.Count > 0 Then
                miApplyUpToDays = vlTypes(0).DaysToApply
            Else
                miApplyUpToDays = 0
            End If
        End Set
    End Property

    Public Property MonitoringArea() As String
        Get
            Return mMonitoringArea
        End Get
        Set(ByVal Value As String)
            mMonitoringArea = Value
        End Set
    End Property

    Public Property ViolationSource() As String
        Get
            Return mViolationSource
        End Get
        Set(ByVal Value As String)
            mViolationSource = Value
        End Set
    End Property

    Public Property SanctionPoints() As Integer
        Get
            Return mSanctionPoints
        End Get
        Set(ByVal Value As Integer)
            mSanctionPoints = Value
        End Set
    End Property

    Public Property ExpirationDate() As DateTime
        Get
            Return mExpirationDate
        End Get
        Set(ByVal Value As DateTime)
            mExpirationDate = Value
        End Set
    End Property

    Public Property UserId() As String
        Get
            Return mUserId
        End Get
        Set(ByVal Value As String)
            mUserId = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As DateTime)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As DateTime)
            mModifyDate = value
        End Set
    End Property

    Public Property SerialNumber() As String
        Get
            Return mSerialNumber
        End Get
        Set(ByVal value As String)
            mSerialNumber = value
        End Set
    End Property

    Public Property BenefitNumber() As Integer
        Get
            Return mBenefitNumber
        End Get
        Set(ByVal value As Integer)
            mBenefitNumber = value
        End Set
    End Property

    Protected Overrides Sub InitObject()
        ' The mappings go in first because FieldValues.Load reads them from MyBase.FieldMappings.
        MyBase.FieldMappings = ViolationMapping.GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        mViolationId = 0
        mVendorId = ""
        mCategory = ""
        mIdentifiedDate = Date.MinValue
        mOccurredDate = Date.MinValue
        ' The type code is assigned to the field, not the property, so InitObject triggers no
        ' reference-data lookup.
        mViolationTypeCode = String.Empty
        mMonitoringArea = String.Empty
        mViolationSource = ""
        mSanctionPoints = 0
        ' The expiration date stays at Date.MinValue, meaning unset, until it is assigned.
        mExpirationDate = Date.MinValue
        mUserId = ""
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
        mSerialNumber = ""
        mBenefitNumber = 0
    End Sub
    Public Sub New()
        ' The constructor runs InitObject so the mappings and defaults are set before first use.
        InitObject()
    End Sub

    'The Verify method actually doesn't do anything.  It's just required by the base class.
    Public Overrides Sub Verify()

    End Sub


End Class
