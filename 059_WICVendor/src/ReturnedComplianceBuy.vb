' Holds one returned compliance buy for a vendor: comments, a meeting date with a separate
' meeting-time text, an update code and audit stamps. It also holds two child lists, violations
' and the returned checks that belong to the buy. The constructor body is empty, so the mapping
' load and field resets in InitObject happen only when it is called. InitObject resets the scalar
' fields but never creates either child list, so both stay Nothing until a caller assigns them.
Imports DRALENIA.BPDS.Base


''' <summary>
''' Business Object class for ReturnedComplianceBuy
''' </summary>
Public Class ReturnedComplianceBuy
    Inherits DRALENIA.BPDS.BusinessObject


#Region " Variable Declaration "
    Private mReturnedId As Integer
    Private mVendorId As String
    Private mComments As String
    Private mMeetingDate As Date
    ''' <summary>
    ''' The time is kept as text beside the Date field. No code here combines the two or checks the
    ''' format of the time.
    ''' </summary>
    Private mMeetingTime As String
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreatedttm As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    ''' <summary>
    ''' Both child lists are Nothing on a new object and after InitObject. Reading Count on either
    ''' list, or adding to it, before a list is assigned raises NullReferenceException.
    ''' </summary>
    Private mViolations As Violations
    Private mReturnedComplianceBuyChecks As ReturnedComplianceBuyChecks
#End Region

#Region " Properties "
    Public Property ReturnedId() As Integer
        Get
            Return mReturnedId
        End Get
        Set(ByVal Value As Integer)
            mReturnedId = Value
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

    Public Property Comments() As String
        Get
            Return mComments
        End Get
        Set(ByVal Value As String)
            mComments = Value
        End Set
    End Property

    Public Property MeetingDate() As Date
        Get
            Return mMeetingDate
        End Get
        Set(ByVal Value As Date)
            mMeetingDate = Value
        End Set
    End Property

    Public Property MeetingTime() As String
        Get
            Return mMeetingTime
        End Get
        Set(ByVal Value As String)
            mMeetingTime = Value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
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

    Public Property Createdttm() As Date
        Get
            Return mCreatedttm
        End Get
        Set(ByVal Value As Date)
            mCreatedttm = Value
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

    ''' <summary>
    ''' Returns the stored list reference, so changes made through it affect this buy.
    ''' </summary>
    Public Property Violations() As Violations
        Get
            Return mViolations
        End Get
        Set(ByVal Value As Violations)
            mViolations = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds ReturnedComplianceBuyCheck items. No code in this class sets their
    ''' ReturnedComplianceBuyId from ReturnedId.
    ''' </summary>
    Public Property ReturnedComplianceBuyChecks() As ReturnedComplianceBuyChecks
        Get
            Return mReturnedComplianceBuyChecks
        End Get
        Set(ByVal Value As ReturnedComplianceBuyChecks)
            mReturnedComplianceBuyChecks = Value
        End Set
    End Property

#End Region

#Region " Initialization "
    ''' <summary>
    ''' No InitObject call is made here, so the string fields stay Nothing until InitObject runs.
    ''' </summary>
    Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        ' FieldValues.Load needs these mappings, so they are assigned first.
        FieldMappings = Mapping.ReturnedComplianceBuyMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        ' Nothing gives 0 for ReturnedId and the minimum Date value for both dates. The two child
        ' lists are left untouched.
        mReturnedId = Nothing
        mVendorId = ""
        mComments = ""
        mMeetingDate = Nothing
        mMeetingTime = ""
        mUpdateRecordCode = ""
        mCreateUserId = ""
        mCreatedttm = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Empty, so no field or child list is checked.
    ''' </summary>
    Public Overloads Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class ReturnedComplianceBuys
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As ReturnedComplianceBuy
        Get
            ' Throws InvalidCastException if the stored element is not a ReturnedComplianceBuy.
            Return DirectCast(MyBase.Item(index), WIC.Vendor.ReturnedComplianceBuy)
        End Get
        Set(ByVal Value As ReturnedComplianceBuy)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
