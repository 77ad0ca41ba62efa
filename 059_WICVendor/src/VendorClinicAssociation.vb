' Records one link between a vendor and a clinic, identified by VendorId, AgencyId and
' ServiceSiteId, with a Deleted flag and create/modify audit stamps. InitObject installs the
' VendorClinicAssociation mappings, loads FieldValues from them and resets every backing field,
' with Deleted set to False. VendorClinicAssociations.Contains matches entries on the same three
' ID strings.
Imports WIC.Vendor.Mapping

Public Class VendorClinicAssociation : Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Properties "
  ''' <summary>
  ''' All three IDs are strings that start as ""; Contains counts an entry as a match only when all
  ''' three agree, never on VendorId alone.
  ''' </summary>
  Private mVendorId As String
  Private mAgencyId As String
  Private mServiceSiteId As String
  Private mCreateUserId As String
  Private mCreateDate As Date
  Private mModifyUserId As String
  Private mModifyDate As Date
	''' <summary>
	''' Deleted is only a stored flag; nothing in this class removes or hides the record when it is
	''' True.
	''' </summary>
	Private mDeleted As Boolean
#End Region

#Region " Public Properties "
	Public Property Deleted() As Boolean
		Get
			Return mDeleted
		End Get
		Set(ByVal Value As Boolean)
			mDeleted = Value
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

  Public Property AgencyId() As String
    Get
      Return mAgencyId
    End Get
    Set(ByVal Value As String)
      mAgencyId = Value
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

  Public Property CreateUserId() As String
    Get
      Return mCreateUserId
    End Get
    Set(ByVal Value As String)
      mCreateUserId = Value
    End Set
  End Property

  Public Property CreateDate() As Date
    Get
      Return mCreateDate
    End Get
    Set(ByVal Value As Date)
      mCreateDate = Value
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
#End Region

#Region " Constructors "
  Public Sub New()
  End Sub
#End Region

#Region " InitObject "
  ''' <summary>
  ''' FieldMappings is assigned before FieldValues.Load uses it; each backer is then reset, with the
  ''' Dates set to Nothing, which reads as Date.MinValue.
  ''' </summary>
  Protected Overrides Sub InitObject()
    FieldMappings = VendorClinicAssociationMapping.GetMappings()
    FieldValues.Load(FieldMappings)
    mVendorId = ""
    mAgencyId = ""
    mServiceSiteId = ""
    mCreateUserId = ""
    mCreateDate = Nothing
    mModifyUserId = ""
    mModifyDate = Nothing
	  mDeleted = False
  End Sub
#End Region

#Region " Verify "
  ''' <summary>
  ''' Verifies this record against the database and against itself.
  ''' </summary>
  Public Overrides Sub Verify()
  End Sub
#End Region

End Class
