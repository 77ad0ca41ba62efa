' Holds one state's profile: state code, name, federal state code, state location and
' create/modify audit stamps, each exposed through an unchecked get/set property. The constructor,
' declared before the fields, runs InitObject. InitObject attaches the StateProfileDetailMapping
' set, loads FieldValues from it and then resets the fields.
Imports WIC.Utilities.Mapping

Public Class StateProfileDetail
  Inherits DRALENIA.BPDS.BusinessObject

#Region " Constructors/Destructors "

  ''' <summary>
  ''' Every new instance goes through InitObject here, so the string properties read empty strings
  ''' instead of Nothing.
  ''' </summary>
  Public Sub New()
    InitObject()
  End Sub

#End Region

#Region " Fields "

  Private mStateCode As String
  Private mName As String
  Private mFederalStateCode As String
  Private mStateLocation As String
  Private mCreateUserId As String
  Private mCreateDate As DateTime
  Private mModifyUserId As String
  Private mModifyDate As DateTime

#End Region

#Region " Properties "

  Public Property StateCode() As String
    Get
      Return mStateCode
    End Get
    Set(ByVal Value As String)
      ' No trimming or validation is applied, unlike the id setters on ServiceSite; values are
      ' stored exactly as given.
      mStateCode = Value
    End Set
  End Property

  Public Property Name() As String
    Get
      Return mName
    End Get
    Set(ByVal Value As String)
      mName = Value
    End Set
  End Property

  Public Property FederalStateCode() As String
    Get
      Return mFederalStateCode
    End Get
    Set(ByVal Value As String)
      mFederalStateCode = Value
    End Set
  End Property

  Public Property StateLocation() As String
    Get
      Return mStateLocation
    End Get
    Set(ByVal Value As String)
      mStateLocation = Value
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

  Public Property CreateDate() As DateTime
    Get
      Return mCreateDate
    End Get
    Set(ByVal Value As DateTime)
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

  Public Property ModifyDate() As DateTime
    Get
      Return mModifyDate
    End Get
    Set(ByVal Value As DateTime)
      mModifyDate = Value
    End Set
  End Property

#End Region

#Region " Initialization "

  Protected Overrides Sub InitObject()
    FieldMappings = StateProfileDetailMapping.GetMappings
    FieldValues.Load(FieldMappings)
    mStateCode = ""
    mName = ""
    mFederalStateCode = ""
    mStateLocation = ""
    mCreateUserId = ""
    ' Nothing on a DateTime is DateTime.MinValue, so CreateDate and ModifyDate read that value
    ' until set.
    mCreateDate = Nothing
    mModifyUserId = ""
    mModifyDate = Nothing
  End Sub

#End Region

#Region " Validation "

  Public Overrides Sub Verify()

  End Sub

#End Region

End Class
