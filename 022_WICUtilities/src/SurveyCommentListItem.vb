' Holds one block of comment text tied to an agency and service site. The constructor runs
' InitObject, which loads the SurveyCommentListItemMapping set into FieldValues and then sets all
' three fields to empty strings, so a new item reads "" rather than Nothing.
Imports WIC.Utilities.Mapping

Public Class SurveyCommentListItem
  Inherits DRALENIA.BPDS.BusinessObject

#Region " Fields "

  Private mAgencyId As String
  Private mServiceSiteId As String
  Private mComments As String

#End Region

#Region " Properties "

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

  Public Property Comments() As String
    Get
      Return mComments
    End Get
    Set(ByVal Value As String)
      mComments = Value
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
    ' The mapping set is assigned before FieldValues.Load receives it.
    FieldMappings = SurveyCommentListItemMapping.GetMappings()
    FieldValues.Load(FieldMappings)
    mAgencyId = ""
    mComments = ""
    mServiceSiteId = ""
  End Sub


  Public Overrides Sub Verify()
  End Sub

#End Region

End Class
