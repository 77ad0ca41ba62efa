' Holds one referral contact record as plain properties over private fields; building an instance
' loads its field mappings from ReferralContactMapping into FieldValues and sets every field to a
' default.
Option Explicit On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' Model object that provides the base for the referral contact business object
''' </summary>
Public Class ReferralContact
	Inherits BusinessObject

       ''' <summary>
       ''' Backing fields for the properties below. InitObject sets the strings to empty and the
       ''' dates to DateTime.MinValue, so an unset date reads as MinValue.
       ''' </summary>
       Private mStateWicId As String
       Private mReferralDate As DateTime
       Private mCertStartDate As DateTime
       Private mAgencyId As String
       Private mServiceSiteId As String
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
       Public Property CertStartDate() As DateTime
           Get
               Return mCertStartDate
           End Get
           Set(ByVal value As DateTime)
               mCertStartDate = value
           End Set
	End Property
       Public Property AgencyId() As String
           Get
               Return mAgencyId
           End Get
           Set(ByVal value As String)
               mAgencyId = value
           End Set
	End Property
       Public Property ServiceSiteId() As String
           Get
               Return mServiceSiteId
           End Get
           Set(ByVal value As String)
               mServiceSiteId = value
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
       ''' Calls InitObject directly, so a new instance already has its mappings loaded and its
       ''' fields at their defaults.
       ''' </summary>
       Public Sub New()
           InitObject()
       End Sub
       ''' <summary>
       ''' FieldMappings must be assigned before FieldValues.Load is called, because Load is given
       ''' MyBase.FieldMappings and would otherwise receive whatever mappings were held before.
       ''' </summary>
       Protected Overrides Sub InitObject()
           MyBase.FieldMappings = Mapping.ReferralContactMapping.GetMappings()
           Me.FieldValues.Load(MyBase.FieldMappings)

           ' Strings start as empty rather than Nothing, so the string properties read as empty
           ' until set.
           mStateWicId = ""
           mReferralDate = DateTime.MinValue
           mCertStartDate = DateTime.MinValue
           mAgencyId = ""
           mServiceSiteId = ""
           mCreateUserId = ""
           mCreateDate = DateTime.MinValue
           mModifyUserId = ""
           mModifyDate = DateTime.MinValue
       End Sub

       ''' <summary>
       ''' Overrides the base Verify with no checks, so any combination of values passes.
       ''' </summary>
       Public Overrides Sub Verify()
           ' Nothing to verify 
       End Sub
   End Class
