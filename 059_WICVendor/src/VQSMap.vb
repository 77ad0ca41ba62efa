' Holds one mapping entry that ties a survey id and a response tag to a table name, a column name
' and a display sequence, each kept as plain storage behind a matching property. InitObject binds
' the object to VQSMapMapping by passing those mappings to FieldValues.Load, then resets all five
' fields to 0 or an empty string. VQSMaps gives a typed list of these entries, and VQSResponse
' carries the same SurveyId and ResponseTag pair.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS.Base
Imports WIC.Utilities


Public Class VQSMap
    Inherits BusinessObject

#Region "Data Members"
    ''' <summary>
    ''' Backs the SurveyId property despite its name; no ExternalID property exists here.
    ''' </summary>
    Private mExternalID As Integer
    Private mResponseTag As String
    Private mTableName As String
    Private mColumnName As String
    Private mDisplaySequence As Integer
#End Region

#Region "Public Properties"


    Public Property SurveyId() As Integer
        Get
            Return mExternalID
        End Get
        Set(ByVal value As Integer)
            mExternalID = value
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


    Public Property TableName() As String
        Get
            Return mTableName
        End Get
        Set(ByVal value As String)
            mTableName = value
        End Set
    End Property


    Public Property ColumnName() As String
        Get
            Return mColumnName
        End Get
        Set(ByVal value As String)
            mColumnName = value
        End Set
    End Property


    Public Property DisplaySequence() As Integer
        Get
            Return mDisplaySequence
        End Get
        Set(ByVal value As Integer)
            mDisplaySequence = value
        End Set
    End Property

#End Region

#Region "Constructors"
    Public Sub New()
    End Sub
#End Region

#Region "Initialize "

    Protected Overrides Sub InitObject()

        ' Load receives the mappings just assigned, so these two lines must stay in this order.
        FieldMappings = VQSMapMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mExternalID = 0
        mResponseTag = ""
        mTableName = ""
        mColumnName = ""
        mDisplaySequence = 0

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
