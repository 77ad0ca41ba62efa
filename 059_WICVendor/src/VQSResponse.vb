' Holds one survey answer: its own id, the survey id, a vendor's id and name, the response tag,
' the display text and the value given, each kept as plain storage behind a matching property.
' InitObject binds the object to VQSResponseMapping by passing those mappings to FieldValues.Load,
' then resets all seven fields to 0 or an empty string. VQSResponses holds a typed list of these
' answers, and VQSMap pairs the same SurveyId and ResponseTag with a table and column name.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS.Base
Imports WIC.Utilities
Imports System.ComponentModel.DataAnnotations


''' <summary>
'''     Response captured by Survey Engine
''' </summary>
''' 
Public Class VQSResponse
    Inherits BusinessObject

#Region "Data Members"

    Private mVqsResponseId As Integer
    ''' <summary>
    ''' Backs the SurveyId property, not a property of its own name.
    ''' </summary>
    Private mExternalID As Integer
    ''' <summary>
    ''' A string, unlike the Integer ids here, so it is reset to an empty string rather than to 0.
    ''' </summary>
    Private mVendorId As String
    Private mDisplayText As String
    Private mResponseTag As String
    Private mResponseValue As String
    Private mVendorName As String

#End Region

#Region "Public Properties"


    Public Property VqsResponseId() As Integer
        Get
            Return mVqsResponseId
        End Get
        Set(ByVal value As Integer)
            mVqsResponseId = value
        End Set
    End Property

    Public Property SurveyId() As Integer
        Get
            Return mExternalID
        End Get
        Set(ByVal value As Integer)
            mExternalID = value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal value As String)
            mVendorId = value
        End Set
    End Property


    Public Property ResponseTag() As String
        Get
            Return mResponseTag
        End Get
        Set(ByVal value As String)
            mResponseTag = value
        End Set
    End Property


    Public Property ResponseValue() As String
        Get
            Return mResponseValue
        End Get
        Set(ByVal value As String)
            mResponseValue = value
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

    Public Property VendorName() As String
        Get
            Return mVendorName
        End Get
        Set(ByVal value As String)
            mVendorName = value
        End Set
    End Property


#End Region
#Region "Constructors"
    Public Sub New()
    End Sub
#End Region

#Region "Initialize "

    Protected Overrides Sub InitObject()

        FieldMappings = VQSResponseMapping.GetMappings()
        ' FieldMappings must be set before Load reads it.
        FieldValues.Load(FieldMappings)

        ' Strings are reset to "" rather than Nothing, so reads made before any load see empty
        ' text.
        mVqsResponseId = 0
        mExternalID = 0
        mVendorId = ""
        mResponseTag = ""
        mResponseValue = ""
        mDisplayText = ""
        mVendorName = ""

    End Sub
#End Region

#Region "Property Verifications"

    ''' <summary>
    ''' Verify a owner's internal state
    ''' (state is correctly constructed)
    ''' </summary>
    ''' 
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
