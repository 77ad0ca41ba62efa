' Holds a Response string keyed by VendorId, VqsSurveyId and VqsQuestionId, plus a Caption, as a
' business object whose InitObject loads mappings from OtherQuestionMapping into FieldValues and
' then resets the fields.
Imports WIC.Vendor.Mapping

Public Class OtherQuestion
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Properties"


    Private mVendorId As String

    Private mVqsSurveyId As Integer

    Private mVqsQuestionId As Integer

    Private mResponse As String

    ''' <summary>
    ''' Caption is the one field InitObject does not reset, so it reads Nothing until assigned,
    ''' while the other strings start empty.
    ''' </summary>
    Private mCaption As String

    Public Property Caption() As String
        Get
            Return mCaption
        End Get
        Set(ByVal value As String)
            mCaption = value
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

    Public Property VqsSurveyId() As Integer
        Get
            Return mVqsSurveyId
        End Get
        Set(ByVal Value As Integer)
            mVqsSurveyId = Value
        End Set
    End Property

    Public Property VqsQuestionId() As Integer
        Get
            Return mVqsQuestionId
        End Get
        Set(ByVal Value As Integer)
            mVqsQuestionId = Value
        End Set
    End Property

    Public Property Response() As String
        Get
            Return mResponse
        End Get
        Set(ByVal Value As String)
            mResponse = Value
        End Set
    End Property

#End Region

#Region "Object Constructor"

    ''' <summary>
    ''' Sets defaults for fields based on mappings
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = OtherQuestionMapping.GetMappings()
        ' Mappings must be assigned before Load, which reads them from FieldMappings.
        Me.FieldValues.Load(Me.FieldMappings)

        mVendorId = ""

        mVqsSurveyId = 0

        mVqsQuestionId = 0

        mResponse = ""

    End Sub

#End Region

    ''' <summary>
    ''' Verify does no validation and accepts any values.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class
