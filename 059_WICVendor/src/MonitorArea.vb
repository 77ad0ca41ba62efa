' Holds one monitor-area reference record: an ID, a description, a sort order, a "Y"/"N" active
' flag, an optional violation type and create/modify audit stamps. InitObject attaches
' MonitorAreaMapping to FieldValues and then resets every backing field. HasViolation and IsActive
' are computed from ViolationTypeID and Active. MonitoringAreas looks these records up through
' MonitorAreas.GetItemByID, matching Val of a MonitoringArea's DescriptionCode. It then copies
' Description, ViolationTypeID, IsActive and SortValue onto that MonitoringArea.
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.Mapping

 
Public Class MonitorArea
    Inherits DRALENIA.BPDS.BusinessObject


#Region "Properties"

    ''' <summary>
    ''' The ID is stored as text, but MonitorAreas.GetItemByID compares it with an integer, so
    ''' lookups there depend on it holding numeric text.
    ''' </summary>
    Public Property MonitorAreaId() As String
        Get
            Return mMonitorAreaId
        End Get
        Set(ByVal value As String)
            mMonitorAreaId = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal value As String)
            mDescription = value
        End Set
    End Property

    Public Property SortValue() As Integer
        Get
            Return mSortValue
        End Get
        Set(ByVal value As Integer)
            mSortValue = value
        End Set
    End Property

    ''' <summary>
    ''' Only the exact text "Y" counts as active; "y", "N", an empty string or any other value all
    ''' read as inactive through IsActive.
    ''' </summary>
    Public Property Active() As String
        Get
            Return mActive
        End Get
        Set(ByVal value As String)
            mActive = value
        End Set
    End Property

    Public Property ViolationTypeID As String
        Get
            Return mViolationTypeID
        End Get
        Set(ByVal value As String)
            mViolationTypeID = value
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

    ''' <summary>
    ''' Both Nothing and an empty string give False, so a freshly initialised object has no
    ''' violation.
    ''' </summary>
    Public ReadOnly Property HasViolation As Boolean
        Get
            Return (Not String.IsNullOrEmpty(ViolationTypeID))
        End Get
    End Property

    ''' <summary>
    ''' If Active is "Y", this reads True; if it is "N" or "", it reads False. Setting True writes
    ''' "Y" and setting False writes "N", so after any set Active is never left empty.
    ''' </summary>
    Public Property IsActive As Boolean
        Get
            Return (Active = "Y")
        End Get
        Set(ByVal value As Boolean)
            Active = If(value, "Y", "N")
        End Set
    End Property

#End Region

#Region "Constructors"

#End Region


#Region "Methods"

    ''' <summary>
    ''' The mappings are assigned first because FieldValues.Load is given MyBase.FieldMappings and
    ''' would otherwise receive whatever was there before.
    ''' </summary>
    Protected Overrides Sub InitObject()

        MyBase.FieldMappings = MonitorAreaMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)


        ' Strings start empty rather than Nothing and dates start at Date.MinValue, so
        ' HasViolation and IsActive both read False until real values arrive.
        mMonitorAreaId = String.Empty
        mDescription = String.Empty
        mSortValue = 0
        mActive = String.Empty
        mViolationTypeID = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = Date.MinValue
        mModifyUserId = String.Empty
        mModifyDate = Date.MinValue

    End Sub


    ''' <summary>
    ''' No checks are made here, so any combination of values passes verification.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

#Region " Member Variables "

    Private mMonitorAreaId As String
    Private mDescription As String
    Private mSortValue As Integer
    Private mActive As String
    Private mViolationTypeID As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region


End Class
