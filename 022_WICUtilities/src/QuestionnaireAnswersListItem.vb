' Holds one question's tallies for an agency and service site: question number and text, yes, no,
' unsure and no-response counts, agency and clinic names, and a create date. The four percent
' properties derive text from the counts on each read. Each divides one count by the sum of all
' four and caches the result in a backing field. The constructor runs InitObject, which loads
' mappings from QuestionnaireAnswersListItemMapping and resets every field.
' QuestionnaireAnswersListItems returns these rows by index.
Imports DRALENIA.BPDS.Base
Public Class QuestionnaireAnswersListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Private Variables"

    Private mQuestionNumber As Integer
    Private mAgencyId As String
    Private mServiceSiteId As String
    Private mQuestionText As String
    Private mYesCount As Integer
    Private mNoCount As Integer
    Private mUnsureCount As Integer
    Private mNoResponses As Integer
    Private mCreateDate As DateTime
    ''' <summary>
    ''' Cache fields for the percent properties; each starts empty and is overwritten only when the
    ''' count total is above zero.
    ''' </summary>
    Private mYesPercent As String
    Private mNoPercent As String
    Private mUnsurePercent As String
    Private mNoResponsesPercent As String
    Private mAgencyName As String
    Private mClinicName As String


#End Region

#Region "Public Properties"

    Public Property QuestionNumber() As Integer
        Get
            Return mQuestionNumber
        End Get
        Set(ByVal value As Integer)
            mQuestionNumber = value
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

    Public Property QuestionText() As String
        Get
            Return mQuestionText
        End Get
        Set(ByVal value As String)
            mQuestionText = value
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


    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As DateTime)
            mCreateDate = value
        End Set
    End Property

    ''' <summary>
    ''' The total is yes + no + unsure + no-response counts. The / operator gives a Double, so yes 1
    ''' of total 4 yields 0.25 * 100 = "25%", while 1 of 3 yields an unrounded repeating decimal.
    ''' With a total of 0 it skips the division and returns the cached text: empty after InitObject,
    ''' or the last value computed before the counts became zero.
    ''' </summary>
    Public ReadOnly Property YesPercent() As String
        Get
            Dim total As Integer = Me.mYesCount + Me.mNoCount + Me.mUnsureCount + Me.mNoResponses
            If (total > 0) Then
                mYesPercent = ((Me.mYesCount / total) * 100).ToString() + "%"
            End If
            Return mYesPercent
        End Get

    End Property

    ''' <summary>
    ''' Same method as YesPercent, using NoCount; no 2 of total 4 gives "50%".
    ''' </summary>
    Public ReadOnly Property NoPercent() As String
        Get
            Dim total As Integer = Me.mYesCount + Me.mNoCount + Me.mUnsureCount + Me.mNoResponses
            If (total > 0) Then
                mNoPercent = ((Me.mNoCount / total) * 100).ToString() + "%"
            End If
            Return mNoPercent
        End Get

    End Property

    ''' <summary>
    ''' Same method using UnsureCount; when the total is positive, the four percentages add up to
    ''' about 100.
    ''' </summary>
    Public ReadOnly Property UnsurePercent() As String
        Get
            Dim total As Integer = Me.mYesCount + Me.mNoCount + Me.mUnsureCount + Me.mNoResponses
            If (total > 0) Then
                mUnsurePercent = ((Me.mUnsureCount / total) * 100).ToString() + "%"
            End If
            Return mUnsurePercent
        End Get

    End Property

    ''' <summary>
    ''' Same method using NoResponses, cached in mNoResponsesPercent.
    ''' </summary>
    Public ReadOnly Property NoResponsesPercentPercent() As String
        Get
            Dim total As Integer = Me.mYesCount + Me.mNoCount + Me.mUnsureCount + Me.mNoResponses
            If (total > 0) Then
                mNoResponsesPercent = ((Me.mNoResponses / total) * 100).ToString() + "%"
            End If
            Return mNoResponsesPercent
        End Get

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


#End Region

#Region "Constructors"

    ''' <summary>
    ''' Calls InitObject so the counts start at 0 and the percent caches start empty.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' FieldMappings is assigned before FieldValues.Load uses it; the four percent caches are reset
    ''' along with the counts.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.Utilities.Mapping.QuestionnaireAnswersListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mQuestionNumber = 0
        mAgencyId = ""
        mServiceSiteId = ""
        mQuestionText = ""
        mYesCount = 0
        mNoCount = 0
        mUnsureCount = 0
        mNoResponses = 0
        mCreateDate = Nothing
        mYesPercent = ""
        mNoPercent = ""
        mUnsurePercent = ""
        mNoResponsesPercent = ""
        mAgencyName = ""
        mClinicName = ""


    End Sub

#End Region

#Region "Overrides"

    ''' <summary>
    ''' Empty override of the base Verify; it checks none of the counts.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
