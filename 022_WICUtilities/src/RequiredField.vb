' Holds one required-field setting: an id, feature, category, display text, certification type, a
' required flag kept as a string, and create/modify audit stamps. Values live in private fields
' behind plain get/set properties with no checks. InitObject attaches the mapping set from
' RequiredFieldMapping and loads the base FieldValues from it. Unlike several sibling classes,
' this class declares no constructor of its own that calls InitObject.
Imports WIC.Utilities.Mapping

Public Class RequiredField
  Inherits DRALENIA.BPDS.BusinessObject

#Region " Fields "

  ''' <summary>
  ''' Each field starts at Nothing. The Integer reads 0, the strings read Nothing rather than empty,
  ''' and both DateTime fields read DateTime.MinValue until set.
  ''' </summary>
  Private mFieldId As Integer = Nothing
  Private mFeature As String = Nothing
  Private mWicCategory As String = Nothing
  Private mDisplayText As String = Nothing
  Private mCertificationType As String = Nothing
  Private mRequired As String = Nothing
  Private mCreateUserId As String = Nothing
  Private mCreateDttm As DateTime = Nothing
  Private mModifyUserId As String = Nothing
  Private mModifyDttm As DateTime = Nothing

#End Region

#Region " Public Properties "

  Public Property FieldId() As Integer
    Get
      Return mFieldId
    End Get
    Set(ByVal value As Integer)
      mFieldId = value
    End Set
  End Property

  Public Property Feature() As String
    Get
      Return mFeature
    End Get
    Set(ByVal value As String)
      mFeature = value
    End Set
  End Property

  Public Property WicCategory() As String
    Get
      Return mWicCategory
    End Get
    Set(ByVal value As String)
      mWicCategory = value
    End Set
  End Property

  Public Property DisplayText() As String
    Get
      Return mDisplayText
    End Get
    Set(ByVal value As String)
      mDisplayText = value
    End Set
  End Property

  Public Property CertificationType() As String
    Get
      Return mCertificationType
    End Get
    Set(ByVal value As String)
      mCertificationType = value
    End Set
  End Property

  ''' <summary>
  ''' Required is stored and returned as a string, not a Boolean, and is passed through unchanged.
  ''' </summary>
  Public Property Required() As String
    Get
      Return mRequired
    End Get
    Set(ByVal value As String)
      mRequired = value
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

  Public Property CreateDttm() As DateTime
    Get
      Return mCreateDttm
    End Get
    Set(ByVal value As DateTime)
      mCreateDttm = value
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

  Public Property ModifyDttm() As DateTime
    Get
      Return mModifyDttm
    End Get
    Set(ByVal value As DateTime)
      mModifyDttm = value
    End Set
  End Property

#End Region

#Region " Initialization "

  ''' <summary>
  ''' The mappings are assigned before FieldValues.Load, because the load is given the mapping set
  ''' just retrieved.
  ''' </summary>
  Protected Overrides Sub InitObject()
    FieldMappings = RequiredFieldMapping.GetMappings
    FieldValues.Load(FieldMappings)
  End Sub

#End Region

#Region " Validation "

  Public Overrides Sub Verify()

  End Sub

#End Region

End Class
