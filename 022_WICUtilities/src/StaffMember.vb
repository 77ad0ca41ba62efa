' Holds one staff member's agency id, service site id, name and user profile id as plain string
' properties. The constructor runs InitObject, which loads the StaffMemberMapping set into
' FieldValues and then sets all four fields to empty strings, so a new instance never reads
' Nothing from them.
Imports WIC.Utilities.Mapping

Public Class StaffMember
  Inherits DRALENIA.BPDS.BusinessObject

#Region " Fields "

  Private mAgencyId As String
  Private mName As String
  Private mServiceSiteId As String
  Private mUserProfileId As String

#End Region

#Region " Properties "

  Property AgencyId() As String
    Get
      Return mAgencyId
    End Get
    Set(ByVal Value As String)
      mAgencyId = Value
    End Set
  End Property

  Property Name() As String
    Get
      Return mName
    End Get
    Set(ByVal Value As String)
      mName = Value
    End Set
  End Property

  Property ServiceSiteId() As String
    Get
      Return mServiceSiteId
    End Get
    Set(ByVal Value As String)
      mServiceSiteId = Value
    End Set
  End Property

  Property UserProfileId() As String
    Get
      Return mUserProfileId
    End Get
    Set(ByVal Value As String)
      mUserProfileId = Value
    End Set
  End Property

#End Region

#Region " Constructors/Destructors "

  Public Sub New()
    InitObject()
  End Sub

#End Region

#Region " Methods "

  Protected Overrides Sub InitObject()
    ' The mapping set is assigned before FieldValues.Load uses it.
    FieldMappings = StaffMemberMapping.GetMappings()
    FieldValues.Load(FieldMappings)
    mAgencyId = ""
    mName = ""
    mUserProfileId = ""
    mServiceSiteId = ""
  End Sub

  Public Overrides Sub Verify()
  End Sub

#End Region

End Class
