' Carries one row of survey results: identifying fields for agency, site, question, respondent,
' answer and language, display names, and four tallies of yes, no, unsure and no-response answers.
' Each of the four read-only percentage properties sums all four tallies on every read, computes
' its own share of that total, and stores the resulting text in a private field before returning
' it. If the total is zero, no new value is computed and whatever text that field already holds is
' returned. InitObject loads this type's field mappings into FieldValues and then zeroes the
' counts and empties the cached percentage strings.
Imports WIC.Utilities
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports RALRIVEL.Utilities.Mapping

Namespace Global.WIC.Utilities
    ''' <summary>
    ''' Verify is an empty override, so the counts may hold any Integer value, including negatives,
    ''' without being rejected here.
    ''' </summary>
    Public Class SurveyResultsListItem
        Inherits BusinessObject

#Region "Member Variables"
        Private mAgencyId As String
        Private mServiceSiteId As String
        Private mQuestionNumber As Integer
        Private mQuestionText As String
        Private mAnswerCd As String
        Private mRespondentId As Integer
        Private mCreateDate As Date
        Private mLanguageCd As String
        Private mMemoText As String
        Private mAgencyName As String
        Private mClinicName As String

        ''' <summary>
        ''' These four tallies together form the denominator shared by every percentage property
        ''' below, so the four shares always come from the same total.
        ''' </summary>
        Private mYesCount As Integer
        Private mNoCount As Integer
        Private mUnsureCount As Integer
        Private mNoResponses As Integer

        ''' <summary>
        ''' Each field holds the last text computed by its percentage property, and that same text
        ''' is returned again when the total is zero.
        ''' </summary>
        Private mYesPercent As String
        Private mNoPercent As String
        Private mUnsurePercent As String
        Private mNoResponsesPercent As String

#End Region

#Region "Public Properties"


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

        Public Property QuestionNumber() As Integer
            Get
                Return mQuestionNumber
            End Get
            Set(ByVal value As Integer)
                mQuestionNumber = value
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

        Public Property AnswerCd() As String
            Get
                Return mAnswerCd
            End Get
            Set(ByVal value As String)
                mAnswerCd = value
            End Set
        End Property

        Public Property RespondentId() As Integer
            Get
                Return mRespondentId
            End Get
            Set(ByVal value As Integer)
                mRespondentId = value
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

        Public Property LanguageCd() As String
            Get
                Return mLanguageCd
            End Get
            Set(ByVal value As String)
                mLanguageCd = value
            End Set
        End Property

        Public Property MemoText() As String
            Get
                Return mMemoText
            End Get
            Set(ByVal value As String)
                mMemoText = value
            End Set
        End Property

        Public Property AgencyName() As String
            Get
                Return mAgencyName
            End Get
            Set(ByVal value As String)
                mAgencyName = value
            End Set
        End Property

        Public Property ClinicName() As String
            Get
                Return mClinicName
            End Get
            Set(ByVal value As String)
                mClinicName = value
            End Set
        End Property

        Public Property YesCount() As Integer
            Get
                Return mYesCount
            End Get
            Set(ByVal value As Integer)
                mYesCount = value
            End Set
        End Property

        Public Property NoCount() As Integer
            Get
                Return mNoCount
            End Get
            Set(ByVal value As Integer)
                mNoCount = value
            End Set
        End Property

        Public Property UnsureCount() As Integer
            Get
                Return mUnsureCount
            End Get
            Set(ByVal value As Integer)
                mUnsureCount = value
            End Set
        End Property
        Public Property NoResponses() As Integer
            Get
                Return mNoResponses
            End Get
            Set(ByVal value As Integer)
                mNoResponses = value
            End Set
        End Property

        ''' <summary>
        ''' Share of yes answers among all four tallies, e.g. yes 3, no 1, unsure 0, no-response 0
        ''' gives total 4 and 3/4*100 = 75, so the text is "75%".
        ''' </summary>
        Public ReadOnly Property YesPercent() As String
            Get
                ' The four Integer counts are summed afresh on every read, so changing any count
                ' changes all four percentages.
                Dim totalCount As Integer = mYesCount + mNoCount + mUnsureCount + mNoResponses
                ' With a zero total the division is skipped, so a new object returns "" rather
                ' than NaN or a divide-by-zero result.
                If totalCount > 0 Then
                    ' Both operands are converted to Double first, so 1 of 3 gives an unrounded
                    ' value such as 33.33... rather than 0 from integer division; ToString uses
                    ' the current culture's decimal separator.
                    mYesPercent = ((CType(mYesCount, Double) / CType(totalCount, Double)) * 100).ToString + "%"
                End If
                ' The cached text is returned, so after counts drop to zero the last computed
                ' percentage is still shown.
                Return mYesPercent
            End Get

        End Property
        ''' <summary>
        ''' No-count share, computed the same way, e.g. yes 2, no 2, unsure 0, no-response 0 gives
        ''' "50%".
        ''' </summary>
        Public ReadOnly Property NoPercent() As String
            Get
                Dim totalCount As Integer = mYesCount + mNoCount + mUnsureCount + mNoResponses
                If totalCount > 0 Then
                    mNoPercent = ((CType(mNoCount, Double) / CType(totalCount, Double)) * 100).ToString + "%"
                End If
                Return mNoPercent
            End Get

        End Property

        ''' <summary>
        ''' Unsure share over the same four-count total, e.g. unsure 1 of total 4 gives "25%".
        ''' </summary>
        Public ReadOnly Property UnsurePercent() As String
            Get
                Dim totalCount As Integer = mYesCount + mNoCount + mUnsureCount + mNoResponses
                If totalCount > 0 Then
                    mUnsurePercent = ((CType(mUnsureCount, Double) / CType(totalCount, Double)) * 100).ToString + "%"
                End If
                Return mUnsurePercent
            End Get

        End Property

        ''' <summary>
        ''' Share of no-responses over the same total; its backing field is mNoResponsesPercent.
        ''' </summary>
        Public ReadOnly Property NoResponsesPercentPercent() As String
            Get
                Dim totalCount As Integer = mYesCount + mNoCount + mUnsureCount + mNoResponses
                If totalCount > 0 Then
                    ' For example, no-responses 0 of total 4 gives "0%", while a zero total leaves
                    ' the previous text unchanged.
                    mNoResponsesPercent = ((CType(mNoResponses, Double) / CType(totalCount, Double)) * 100).ToString + "%"
                End If
                Return mNoResponsesPercent
            End Get

        End Property

#End Region

#Region "Constructors"
        Public Sub New()
            MyBase.New()
            ' InitObject runs after MyBase.New, so the counts and cached strings are reset before
            ' the object is returned.
            InitObject()
        End Sub
#End Region

#Region "Object Initialization"

        ''' <summary>
        ''' Initializes a new object.
        ''' </summary>
        Protected Overrides Sub InitObject()
            ' The mappings are stored before FieldValues.Load, which receives that same set.
            Me.FieldMappings = SurveyResultsListItemMapping.GetMappings()
            Me.FieldValues.Load(Me.FieldMappings)
            mAgencyId = ""
            mServiceSiteId = ""
            mQuestionNumber = 0
            mQuestionText = ""
            mAnswerCd = ""
            mRespondentId = 0
            mLanguageCd = ""
            mMemoText = ""
            mCreateDate = Nothing
            mAgencyName = ""
            mClinicName = ""

            ' The counts start at zero, so the percentage properties return the empty strings set
            ' below until a count is assigned.
            mYesCount = 0
            mNoCount = 0
            mUnsureCount = 0
            mNoResponses = 0

            ' Empty strings here are what the percentage properties return while the total is
            ' zero.
            mYesPercent = ""
            mNoPercent = ""
            mUnsurePercent = ""
            mNoResponsesPercent = ""

        End Sub

        ''' <summary>
        ''' Implements the abstract method
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub

#End Region

    End Class

End Namespace
