' Describes one staff task type as a code and a description, plus create/modify audit stamps. The
' code and description setters both trim their input. The constructor, declared ahead of the
' fields, runs InitObject. InitObject loads the StaffTaskTypeMapping set into FieldValues and then
' empties or zeroes every field directly.
Imports WIC.Utilities.Mapping

Public Class StaffTaskType
  Inherits DRALENIA.BPDS.BusinessObject

#Region " Constructors/Destructors "

  Public Sub New()
    InitObject()
  End Sub

#End Region

#Region " Fields "

  Private mStaffTaskTypeCode As String
  Private mDescription As String
  Private mCreateUserId As String
  Private mCreateDate As DateTime
  Private mModifyUserId As String
  Private mModifyDate As DateTime

#End Region

#Region " Properties "

  Public Property StaffTaskTypeCode() As String
    Get
      Return mStaffTaskTypeCode
    End Get
    Set(ByVal Value As String)
      ' Trim runs on the incoming value, so assigning Nothing raises NullReferenceException. For
      ' example, " AB " is stored as "AB".
      mStaffTaskTypeCode = Value.Trim()
    End Set
  End Property

  Public Property Description() As String
    Get
      Return mDescription
    End Get
    Set(ByVal Value As String)
      mDescription = Value.Trim()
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
    Set(ByVal Value As DateTime)
      mCreateDate = Value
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
    Set(ByVal Value As DateTime)
      mModifyDate = Value
    End Set
  End Property

#End Region

#Region " Methods "

  ''' <summary>
  ''' These assignments write the fields directly, so the trimming setters are bypassed; the empty
  ''' strings need no trimming anyway.
  ''' </summary>
  Protected Overrides Sub InitObject()
    FieldMappings = StaffTaskTypeMapping.GetMappings()
    FieldValues.Load(FieldMappings)
    mStaffTaskTypeCode = ""
    mDescription = ""
    mCreateUserId = ""
    mCreateDate = Nothing
    mModifyUserId = ""
    mModifyDate = Nothing
  End Sub


  Public Overrides Sub Verify()
  End Sub

#End Region

End Class
