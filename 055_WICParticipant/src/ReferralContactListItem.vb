' Extends the referral contact item with display data for one program and organization: names,
' contact details, program level, certification start, agency and site IDs and a deleted flag. Two
' read-only properties join the names, and the names and addresses, into single display strings.
' InitObject loads this type's own mappings in place of the base ones.
Option Explicit On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' Model object that provides the base for the referral contact business object
''' </summary>
<Serializable()> _
Public Class ReferralContactListItem
    Inherits ReferralContactItem

    Private mProgramName As String
    Private mOrganizationName As String
    Private mAddress1 As String
    Private mAddress2 As String
    Private mCity As String
    Private mStateCode As String
Private mZipCode As String
Private mTelephone1 As String
Private mTelephone2 As String
Private mEmailAddress As String		
Private mProgramLevel as String							'DT-2099
Private mCertStartDate as DateTime						'DT-2110
    ''' <summary>
    ''' IsDeleted is a plain flag that nothing in this class reads; it starts False as the Boolean
    ''' default, since InitObject does not assign it.
    ''' </summary>
    Private mIsDeleted As Boolean

    Private mAgencyId As String
    Private mServiceSiteId As String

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

    Public Property ProgramName() As String
        Get
            Return mProgramName
        End Get
        Set(ByVal value As String)
            mProgramName = value
        End Set
    End Property
    Public Property OrganizationName() As String
        Get
            Return mOrganizationName
        End Get
        Set(ByVal value As String)
            mOrganizationName = value
        End Set
    End Property
''' <summary>
''' Joins the program name and organization name with a hyphen and no spaces. Under &amp;, a Nothing
''' part becomes empty, so ProgramName "P" with no organization name gives "P-".
''' </summary>
Public ReadOnly Property ProgOrgNames() As String
        Get
            Return ProgramName & "-" & mOrganizationName
        End Get
    End Property
    ''' <summary>
    ''' Adds Address1 and Address2 after one space each, so "P", "O", "A1" and an empty Address2
    ''' give "P-O A1 " with a trailing space.
    ''' </summary>
    Public ReadOnly Property ProgOrgAdresses() As String
        Get
            Return ProgramName & "-" & mOrganizationName & " " & Address1 & " " & Address2
        End Get
    End Property
    Public Property Address1() As String
        Get
            Return mAddress1
        End Get
        Set(ByVal value As String)
            mAddress1 = value
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return mAddress2
        End Get
        Set(ByVal value As String)
            mAddress2 = value
        End Set
    End Property

    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal value As String)
            mCity = value
        End Set
    End Property

    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal value As String)
            mStateCode = value
        End Set
    End Property
    Public Property ZipCode() As String
        Get
            Return mZipCode
        End Get
        Set(ByVal value As String)
            mZipCode = value
        End Set
End Property

Public Property Telephone1() As String
Get
Return mTelephone1
End Get
Set(ByVal value As String)
mTelephone1 = value
End Set
End Property

Public Property Telephone2() As String
Get
Return mTelephone2
End Get
Set(ByVal value As String)
mTelephone2 = value
End Set
End Property

Public Property EmailAddress() As String
Get
Return mEmailAddress
End Get
Set(ByVal value As String)
mEmailAddress = value
End Set
End Property

Public Property ProgramLevel() As String			'DT-2099
Get
Return mProgramLevel
End Get
Set(ByVal value As String)
mProgramLevel = value
End Set
End Property

Public Property CertStartDate() As DateTime			'DT-2110
Get
Return mCertStartDate
End Get
Set(ByVal value As DateTime)
mCertStartDate = value
End Set
End Property

    Public Property IsDeleted() As Boolean          
Get
            Return mIsDeleted
End Get
        Set(ByVal value As Boolean)
            mIsDeleted = value
End Set
End Property
''' <summary>
''' The constructor does nothing itself; defaults are set in InitObject.
''' </summary>
Public Sub New()
End Sub

''' <summary>
''' Replaces the base InitObject without calling it. The FieldMappings are therefore those of
''' ReferralContactListItemMapping alone, and the inherited fields are not reset here; only the
''' fields below are given defaults.
''' </summary>
Protected Overrides Sub InitObject()
MyBase.FieldMappings = Mapping.ReferralContactListItemMapping.GetMappings()
        Me.FieldValues.Load(MyBase.FieldMappings)

mOrganizationName = ""
mAddress1 = ""
mAddress2 = ""
mCity = ""
mStateCode = ""
mZipCode = ""
mTelephone1 = ""
mTelephone2 = ""
mEmailAddress = ""
mProgramLevel = ""								'DT-2099
mCertStartDate = DateTime.MinValue				'DT-2110
mAgencyId = ""	
mServiceSiteId = ""	        
End Sub

''' <summary>
''' No checks, so any values pass.
''' </summary>
Public Overrides Sub Verify()
End Sub
End Class
