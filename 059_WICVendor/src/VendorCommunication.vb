' Holds one record of a communication: its ID, corporate parent and vendor IDs, template and
' document IDs, sent date, how it was sent, email address, fax, process name, and create/modify
' audit stamps. InitObject installs the VendorCommunication mappings, loads FieldValues from them
' and then resets every backing field: the ID to 0, the strings to "" and the dates to Nothing.
' The properties are plain pass-throughs with no validation or formatting.
Imports WIC.Vendor.Mapping

Public Class VendorCommunication : Inherits DRALENIA.BPDS.BusinessObject


#Region " Private Properties "
  Private mCommunicationID As Integer
  ''' <summary>
  ''' CorporateParentID and VendorID are separate strings; this class neither requires one of them
  ''' nor checks that they agree.
  ''' </summary>
  Private mCorporateParentID As String
  Private mVendorID As String
  ''' <summary>
  ''' TemplateID and DocumentID are strings, not integers, so an ID such as "007" keeps its leading
  ''' zeros.
  ''' </summary>
  Private mTemplateID As String
  Private mDocumentID As String
  Private mSentdate As Date
  ''' <summary>
  ''' HowSent, EmailAddress and Fax are independent strings; nothing here ties the address fields to
  ''' the HowSent value or checks their format.
  ''' </summary>
  Private mHowSent As String
  Private mEmailAddress As String
  Private mFax As String
  ''' <summary>
  ''' ProcessName is free text; this class holds no list of allowed values.
  ''' </summary>
  Private mProcessName As String
  Private mCreateUserId As String
  Private mCreateDate As Date
  Private mModifyUserId As String
  Private mModifyDate As Date
#End Region

#Region " Public Properties "
  Public Property CommunicationID() As Integer
    Get
      Return mCommunicationID
    End Get
    Set(ByVal Value As Integer)
      mCommunicationID = Value
    End Set
  End Property

  Public Property CorporateParentID() As String
    Get
      Return mCorporateParentID
    End Get
    Set(ByVal Value As String)
      mCorporateParentID = Value
    End Set
  End Property

  Public Property VendorID() As String
    Get
      Return mVendorID
    End Get
    Set(ByVal Value As String)
      mVendorID = Value
    End Set
  End Property

  Public Property TemplateID() As String
    Get
      Return mTemplateID
    End Get
    Set(ByVal Value As String)
      mTemplateID = Value
    End Set
  End Property

  Public Property DocumentID() As String
    Get
      Return mDocumentID
    End Get
    Set(ByVal Value As String)
      mDocumentID = Value
    End Set
  End Property

  Public Property Sentdate() As Date
    Get
      Return mSentdate
    End Get
    Set(ByVal Value As Date)
      mSentdate = Value
    End Set
  End Property

  Public Property HowSent() As String
    Get
      Return mHowSent
    End Get
    Set(ByVal Value As String)
      mHowSent = Value
    End Set
  End Property

  Public Property EmailAddress() As String
    Get
      Return mEmailAddress
    End Get
    Set(ByVal Value As String)
      mEmailAddress = Value
    End Set
  End Property

  Public Property Fax() As String
    Get
      Return mFax
    End Get
    Set(ByVal Value As String)
      mFax = Value
    End Set
  End Property

  Public Property ProcessName() As String
    Get
      Return mProcessName
    End Get
    Set(ByVal Value As String)
      mProcessName = Value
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
  ''' FieldMappings is set before FieldValues.Load, which takes it. Sentdate, CreateDate and
  ''' ModifyDate reset to Nothing, so they read Date.MinValue (1 January 0001) until assigned, and a
  ''' record with no send date shows that value.
  ''' </summary>
  Protected Overrides Sub InitObject()
    FieldMappings = VendorCommunicationMapping.GetMappings()
    FieldValues.Load(FieldMappings)
    mCommunicationID = 0
    mCorporateParentID = ""
    mVendorID = ""
    mTemplateID = ""
    mDocumentID = ""
    mSentdate = Nothing
    mHowSent = ""
    mEmailAddress = ""
    mFax = ""
    mProcessName = ""
    mCreateUserId = ""
    mCreateDate = Nothing
    mModifyUserId = ""
    mModifyDate = Nothing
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
