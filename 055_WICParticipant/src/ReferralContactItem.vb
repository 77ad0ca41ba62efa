' Serializable business object holding one referral contact item's values as plain properties,
' together with ReferralContactItems, a collection whose indexer returns its elements typed as
' that object. Field mappings come from ReferralContactItemMapping when InitObject runs.
Option Explicit On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' Model object that provides the base for the referral contact item business object
''' </summary>
<Serializable()> _
Public Class ReferralContactItem
    Inherits BusinessObject

    Private mStateWicId As String
    Private mReferralDate As DateTime
    Private mStateLocal As String
    ''' <summary>
    ''' ProgramId and OrganizationId are numeric and are set to 0 by InitObject, where
    ''' ReferralContact keeps its agency and site IDs as strings.
    ''' </summary>
    Private mProgramId As Integer
    Private mOrganizationId As Integer

    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property
    Public Property ReferralDate() As DateTime
        Get
            Return mReferralDate
        End Get
        Set(ByVal value As DateTime)
            mReferralDate = value
        End Set
    End Property
    Public Property StateLocal() As String
        Get
            Return mStateLocal
        End Get
        Set(ByVal value As String)
            mStateLocal = value
        End Set
    End Property
    Public Property ProgramId() As Integer
        Get
            Return mProgramId
        End Get
        Set(ByVal value As Integer)
            mProgramId = value
        End Set
    End Property
    Public Property OrganizationId() As Integer
        Get
            Return mOrganizationId
        End Get
        Set(ByVal value As Integer)
            mOrganizationId = value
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
    ''' The constructor body is empty and does not call InitObject itself. Until InitObject runs,
    ''' the string fields hold Nothing, the IDs 0 and the dates DateTime.MinValue.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Loads FieldValues from ReferralContactItemMapping, then sets every field to a default:
    ''' strings to empty, numbers to 0 and dates to DateTime.MinValue. ReferralContactListItem
    ''' overrides this method with its own mappings.
    ''' </summary>
    Protected Overrides Sub InitObject()
        MyBase.FieldMappings = Mapping.ReferralContactItemMapping.GetMappings()
        Me.FieldValues.Load(MyBase.FieldMappings)

        mStateWicId = ""
        mReferralDate = DateTime.MinValue
        mStateLocal = ""
        mProgramId = 0
        mOrganizationId = 0
        mCreateUserId = ""
        mCreateDate = DateTime.MinValue
        mModifyUserId = ""
        mModifyDate = DateTime.MinValue

    End Sub

    ''' <summary>
    ''' No checks, so any values pass.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class


''' <summary>
''' Collection that maintains a collection of referral contact item objects
''' </summary>
Public Class ReferralContactItems
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Shadows the base indexer to return ReferralContactItem. The getter's DirectCast throws
    ''' InvalidCastException for an element of any other type, while the setter hands the value to
    ''' the base indexer unchanged.
    ''' </summary>
    Public Shadows Default Property Item(ByVal index As Integer) As ReferralContactItem
        Get
            Return DirectCast(MyBase.Item(index), ReferralContactItem)
        End Get

        Set(ByVal value As ReferralContactItem)
            MyBase.Item(index) = value
        End Set
    End Property

End Class
