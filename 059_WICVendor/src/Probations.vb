' Defines a vendor probation period as a serializable business object, with a start and end date,
' an update flag, audit values and a nested ProbationReasons collection. Probations is its typed
' collection. InitObject loads the ProbationMapping mappings into FieldValues and then clears the
' scalar fields. The Reasons collection is not created there and stays Nothing until a caller
' assigns one.
Imports DRALENIA

''' <summary>
''' Class for business object Probation
''' </summary>
<Serializable()> _
Public Class Probation
    Inherits BPDS.BusinessObject

    Private mProbationId As Integer
    Private mVendorId As String
    ''' <summary>
    ''' Start and end are independent DateTime values; nothing here requires EndDate to come after
    ''' StartDate.
    ''' </summary>
    Private mStartDate As DateTime
    Private mEndDate As DateTime
    Private mIsUpdateRecord As Boolean
    ''' <summary>
    ''' The audit user fields are named CreateUser and ModifyUser here, not CreateUserId and
    ''' ModifyUserId as in the other classes.
    ''' </summary>
    Private mCreateUser As String
    Private mCreateDate As DateTime
    Private mModifyUser As String
    Private mModifyDate As DateTime
    ''' <summary>
    ''' The property hands out this same collection object, so changes made through it affect this
    ''' probation.
    ''' </summary>
    Private mReasons As ProbationReasons

    Public Property ProbationId() As Integer
        Get
            Return mProbationId
        End Get

        Set(ByVal Value As Integer)
            mProbationId = Value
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

    Public Property StartDate() As DateTime
        Get
            Return mStartDate
        End Get

        Set(ByVal Value As DateTime)
            mStartDate = Value
        End Set
    End Property

    Public Property EndDate() As DateTime
        Get
            Return mEndDate
        End Get

        Set(ByVal Value As DateTime)
            mEndDate = Value
        End Set
    End Property

    Public Property IsUpdateRecord() As Boolean
        Get
            Return mIsUpdateRecord
        End Get

        Set(ByVal Value As Boolean)
            mIsUpdateRecord = Value
        End Set
    End Property

    Public Property CreateUser() As String
        Get
            Return mCreateUser
        End Get

        Set(ByVal Value As String)
            mCreateUser = Value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get

        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUser() As String
        Get
            Return mModifyUser
        End Get

        Set(ByVal Value As String)
            mModifyUser = Value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get

        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter and setter share the stored reference. Assigning replaces the whole collection
    ''' rather than merging reasons.
    ''' </summary>
    Public Property Reasons() As ProbationReasons
        Get
            Return mReasons
        End Get

        Set(ByVal Value As ProbationReasons)
            mReasons = Value
        End Set
    End Property

    ''' <summary>
    ''' Initializes new Probation.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()
        ' Must come before FieldValues.Load, which reads the mappings on the next line.
        FieldMappings = Mapping.ProbationMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mProbationId = Nothing
        mVendorId = ""
        ' Nothing on a DateTime gives DateTime.MinValue, so both dates start there until set.
        mStartDate = Nothing
        mEndDate = Nothing
        mIsUpdateRecord = False
        mCreateUser = ""
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing
    End Sub


    Public Overrides Sub Verify()
        'nothing to verify
    End Sub
End Class

''' <summary>
''' Collection class of Probation 
''' </summary>
<Serializable()> _
Public Class Probations
    Inherits BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Returns items cast to Probation. A non-Probation element makes DirectCast throw
    ''' InvalidCastException.
    ''' </summary>
    Public Default Shadows Property Item(ByVal index As Integer) As Probation
        Get
            Return DirectCast(MyBase.Item(index), Probation)
        End Get
        Set(ByVal Value As Probation)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
