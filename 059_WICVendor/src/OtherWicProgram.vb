' Holds one other WIC program's record as a DRALENIA.BPDS business object: name, address, phones,
' email, contact, sort value, active flag and create/modify audit fields. InitObject first loads
' OtherWicProgramMapping into FieldValues, then sets each backing field to 0, False, an empty
' string or Date.MinValue. The properties are plain reads and writes with no checks, and
' OtherWicPrograms holds a typed list of these objects.
Imports WIC.Vendor.Mapping

Public Class OtherWicProgram
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Properties"

    ''' <summary>
    ''' An integer id that is 0 after InitObject; OtherWicProgramsServedListItem carries an
    ''' OtherProgramId of the same type, and OtherWicProgramsServedListItems.ContainItems searches
    ''' by that value.
    ''' </summary>
    Private mOtherProgramId As Integer
    Public Property OtherProgramId() As Integer
        Get
            Return mOtherProgramId
        End Get
        Set(ByVal Value As Integer)
            mOtherProgramId = Value
        End Set
    End Property

    Private mName As String
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    Private mAddress1 As String
    Public Property Address1() As String
        Get
            Return mAddress1
        End Get
        Set(ByVal Value As String)
            mAddress1 = Value
        End Set
    End Property

    Private mAddress2 As String
    Public Property Address2() As String
        Get
            Return mAddress2
        End Get
        Set(ByVal Value As String)
            mAddress2 = Value
        End Set
    End Property

    Private mCity As String
    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal Value As String)
            mCity = Value
        End Set
    End Property

    Private mStateCode As String
    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
        End Set
    End Property

    Private mZipCode As String
    Public Property ZipCode() As String
        Get
            Return mZipCode
        End Get
        Set(ByVal Value As String)
            mZipCode = Value
        End Set
    End Property

    Private mTelephone1 As String
    Public Property Telephone1() As String
        Get
            Return mTelephone1
        End Get
        Set(ByVal Value As String)
            mTelephone1 = Value
        End Set
    End Property

    Private mTelephone2 As String
    Public Property Telephone2() As String
        Get
            Return mTelephone2
        End Get
        Set(ByVal Value As String)
            mTelephone2 = Value
        End Set
    End Property

    Private mEmailAddress As String
    Public Property EmailAddress() As String
        Get
            Return mEmailAddress
        End Get
        Set(ByVal Value As String)
            mEmailAddress = Value
        End Set
    End Property

    Private mContactName As String
    Public Property ContactName() As String
        Get
            Return mContactName
        End Get
        Set(ByVal Value As String)
            mContactName = Value
        End Set
    End Property

    ''' <summary>
    ''' SortValue is only stored here, and no member of this class orders anything by it.
    ''' </summary>
    Private mSortValue As Integer
    Public Property SortValue() As Integer
        Get
            Return mSortValue
        End Get
        Set(ByVal Value As Integer)
            mSortValue = Value
        End Set
    End Property

    ''' <summary>
    ''' IsActive starts False after InitObject, so a new program reads as inactive until a caller
    ''' sets it.
    ''' </summary>
    Private mIsActive As Boolean
    Public Property IsActive() As Boolean
        Get
            Return mIsActive
        End Get
        Set(ByVal Value As Boolean)
            mIsActive = Value
        End Set
    End Property

    ''' <summary>
    ''' This class never fills in the create and modify audit fields; they start empty or at
    ''' Date.MinValue and change only when assigned.
    ''' </summary>
    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region "Object Constructors"

    ''' <summary>
    ''' The constructor body is empty, and all defaults are set in InitObject.
    ''' </summary>
    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned before FieldValues.Load, since Load is given the mappings
        ' just set.
        Me.FieldMappings = OtherWicProgramMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        mOtherProgramId = 0
        ' All strings start empty rather than Nothing, so the address and contact properties can
        ' be concatenated or measured right after initialization.
        mName = ""
        mAddress1 = ""
        mAddress2 = ""
        mCity = ""
        mStateCode = ""
        mZipCode = ""
        mTelephone1 = ""
        mTelephone2 = ""
        mEmailAddress = ""
        mContactName = ""
        mSortValue = 0
        mIsActive = False
        mCreateUserId = ""
        ' Both audit dates use Date.MinValue, the value an unassigned Date already has.
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
    End Sub

#End Region

    ''' <summary>
    ''' Verify is empty, so no field is required or range-checked.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
End Class
