' Models one respondent to a survey, linked by survey id and carrying agency, service site and
' language, as a business object with a matching typed collection. Construction calls InitObject,
' which loads FieldValues from this type's field mappings and then clears every backing field to
' 0, an empty string, or the default Date. The properties are direct reads and writes of those
' fields. SurveyRespondents casts the items it holds back to SurveyRespondent. Unlike the question
' type, neither class carries the Serializable attribute.
Imports WIC.Utilities
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports RALRIVEL.Utilities.Mapping

Namespace Global.WIC.Utilities
    ''' <summary>
    ''' Verify is overridden with an empty body, so the values held here undergo no checks in this
    ''' class.
    ''' </summary>
    Public Class SurveyRespondent
        Inherits BusinessObject

#Region "Member Variables"

        Private mRespondentId As Integer
        Private mSurveyId As Integer
        ''' <summary>
        ''' AgencyId and ServiceSiteId are held as strings, while RespondentId and SurveyId are
        ''' integers.
        ''' </summary>
        Private mAgencyId As String
        Private mServiceSiteId As String
        Private mLanguageCode As String
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date


#End Region

#Region "Public Properties"

        Public Property RespondentId() As Integer
            Get
                Return mRespondentId
            End Get
            Set(ByVal value As Integer)
                mRespondentId = value
            End Set
        End Property

        Public Property SurveyId() As Integer
            Get
                Return mSurveyId
            End Get
            Set(ByVal value As Integer)
                mSurveyId = value
            End Set
        End Property
        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get
            Set(ByVal value As String)
                mAgencyId = value
            End Set
        End Property

        Public Property ServiceSiteId() As String
            Get
                Return mServiceSiteId
            End Get
            Set(ByVal value As String)
                mServiceSiteId = value
            End Set
        End Property

        Public Property LanguageCode() As String
            Get
                Return mLanguageCode
            End Get
            Set(ByVal value As String)
                mLanguageCode = value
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

        Public Property CreateDate() As Date
            Get
                Return mCreateDate
            End Get
            Set(ByVal value As Date)
                mCreateDate = value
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

        Public Property ModifyDate() As Date
            Get
                Return mModifyDate
            End Get
            Set(ByVal value As Date)
                mModifyDate = value
            End Set
        End Property

#End Region

#Region "Constructors"
        Public Sub New()
            MyBase.New()
            ' InitObject is called after MyBase.New, so the mapping setup and defaults are done by
            ' the time the constructor returns.
            InitObject()
        End Sub
#End Region

#Region "Object Initialization"

        ''' <summary>
        ''' Initializes a new object.
        ''' </summary>
        Protected Overrides Sub InitObject()
            ' The mappings are stored first because FieldValues.Load receives that same
            ' FieldMappings value.
            Me.FieldMappings = SurveyRespondentMapping.GetMappings()
            Me.FieldValues.Load(Me.FieldMappings)

            mRespondentId = 0
            mSurveyId = 0
            ' "" is used here where the question type uses String.Empty; both are the same empty
            ' string.
            mAgencyId = ""
            mServiceSiteId = ""
            mLanguageCode = ""
            mCreateUserId = ""
            ' A Date set to Nothing becomes DateTime.MinValue, so the audit dates read as that
            ' value until set.
            mCreateDate = Nothing
            mModifyUserId = ""
            mModifyDate = Nothing

        End Sub

        ''' <summary>
        ''' Implements the abstract method
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub

#End Region

    End Class

    Public Class SurveyRespondents
        Inherits BusinessObjectCollection
        ''' <summary>
        ''' Overloads replaces the base indexer with a SurveyRespondent-typed one; CType raises
        ''' InvalidCastException if an element of another type was stored.
        ''' </summary>
        Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As SurveyRespondent
            Get
                Return CType(MyBase.Item(index), SurveyRespondent)
            End Get


        End Property

    End Class

End Namespace
