' Holds one survey question in one language as a serializable business object, plus a typed
' collection of such questions. The constructor runs InitObject, which attaches this type's field
' mappings, loads FieldValues from them, and then resets the backing fields to zero or empty
' values. The plain properties read and write those fields directly. QuestionToDisplay builds a
' label from the number and text on every read. SurveyQuestions returns its stored items already
' cast to SurveyQuestion.
Imports WIC.Utilities
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports RALRIVEL.Utilities.Mapping


Namespace Global.WIC.Utilities

    ''' <summary>
    ''' Serializable marks the type for runtime serialization of its fields; the SurveyQuestions
    ''' collection below carries the same attribute.
    ''' </summary>
    <Serializable()> _
    Public Class SurveyQuestion
        Inherits BusinessObject
#Region "Member Variables"

        Private mSurveyId As Integer
        Private mQuestionNumber As Integer
        Private mLanguageCode As String
        Private mQuestionText As String
        Private mIsMemoOnly As Boolean
        Private mCreateUserId As String
        ''' <summary>
        ''' Both audit dates are value-type Dates, so they are never null; an unset one simply
        ''' equals DateTime.MinValue.
        ''' </summary>
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date
#End Region

#Region "Public Properties"

        Public Property SurveyId() As Integer
            Get
                Return mSurveyId
            End Get
            Set(ByVal value As Integer)
                mSurveyId = value
            End Set
        End Property

        Public Property QuestionNumber() As Integer
            Get
                Return mQuestionNumber
            End Get
            Set(ByVal value As Integer)
                mQuestionNumber = value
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

        Public Property QuestionText() As String
            Get
                Return mQuestionText
            End Get
            Set(ByVal value As String)
                mQuestionText = value
            End Set
        End Property
        Public Property IsMemoOnly() As Boolean
            Get
                Return mIsMemoOnly
            End Get
            Set(ByVal value As Boolean)
                mIsMemoOnly = value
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

        ''' <summary>
        ''' Rebuilt from the number and text on each read with no caching, e.g. number 3 and text
        ''' "Do you smoke?" give "3. Do you smoke?", while a freshly constructed object gives "0. ".
        ''' </summary>
        Public ReadOnly Property QuestionToDisplay() As String
            Get
                Return mQuestionNumber.ToString + ". " + mQuestionText
            End Get
        End Property
#End Region

#Region "Constructors"
        Public Sub New()
            MyBase.New()

            ' InitObject runs only after the base constructor returns, so the mappings and default
            ' values it sets are in place before New hands back the object.
            InitObject()
        End Sub
#End Region

#Region "Object Initialization"

        ''' <summary>
        ''' Initializes a new object.
        ''' </summary>
        Protected Overrides Sub InitObject()
            ' FieldMappings has to be assigned before FieldValues.Load, because Load is handed
            ' this same mapping set.
            Me.FieldMappings = SurveyQuestionMapping.GetMappings()
            Me.FieldValues.Load(Me.FieldMappings)

            ' mIsMemoOnly is not assigned here; on a new object it keeps the Boolean default of
            ' False.
            mSurveyId = 0
            mQuestionNumber = 0
            mLanguageCode = String.Empty
            mQuestionText = String.Empty
            mCreateUserId = String.Empty
            ' Assigning Nothing to a Date stores DateTime.MinValue rather than a null reference.
            mCreateDate = Nothing
            mModifyUserId = String.Empty
            mModifyDate = Nothing
        End Sub

        ''' <summary>
        ''' Implements the abstract method
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub

#End Region

    End Class

    <Serializable()> _
    Public Class SurveyQuestions
        Inherits BusinessObjectCollection

        ''' <summary>
        ''' Overloads shadows the base indexer with one typed as SurveyQuestion; CType raises
        ''' InvalidCastException if the stored item is some other type.
        ''' </summary>
        Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As SurveyQuestion
            Get
                Return CType(MyBase.Item(index), SurveyQuestion)
            End Get
        End Property

    End Class


End Namespace
