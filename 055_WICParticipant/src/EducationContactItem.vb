' Holds one education topic entry carrying the same participant, date, method and type fields as
' EducationContact plus a topic code. InitObject loads this item's field mappings into FieldValues
' and resets strings to empty, dates to Date.MinValue and TopicCode to 0; Verify then rebuilds
' BrokenRules, requiring only a non-zero topic.
Imports WIC.Participant.Mapping
Imports WIC.Common


Public Class EducationContactItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "  Member Variables "

    Private mCertStartDate As DateTime
    Private mContactDate As DateTime
    Private mCreateDate As DateTime
    Private mCreateUserId As String
    Private mMethodCode As String
    Private mModifyDate As DateTime
    Private mModifyUserId As String
    Private mStateWicId As String
    ''' <summary>
    ''' Stored as an Integer; 0 is the unset value that Verify rejects.
    ''' </summary>
    Private mTopicCode As Integer
    Private mTypeCode As String

#End Region

#Region "  Properties  "

    Public Property CertStartDate() As DateTime
        Get
            Return mCertStartDate
        End Get
        Set(ByVal value As DateTime)
            mCertStartDate = value
        End Set
    End Property

    Public Property ContactDate() As DateTime
        Get
            Return mContactDate
        End Get
        Set(ByVal value As DateTime)
            mContactDate = value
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

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property MethodCode() As String
        Get
            Return mMethodCode
        End Get
        Set(ByVal value As String)
            mMethodCode = value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As DateTime)
            mModifyDate = value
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

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property TopicCode() As Integer
        Get
            Return mTopicCode
        End Get
        Set(ByVal value As Integer)
            mTopicCode = value
        End Set
    End Property

    Public Property TypeCode() As String
        Get
            Return mTypeCode
        End Get
        Set(ByVal value As String)
            mTypeCode = value
        End Set
    End Property

#End Region

    Public Sub New()

    End Sub

#Region "  Object Initialization  "

    Protected Overrides Sub InitObject()

        ' Mappings are assigned before FieldValues.Load, which reads them.
        Me.FieldMappings = EducationContactItemMapping.GetMappings
        Me.FieldValues.Load(FieldMappings)

        Me.mCertStartDate = DateTime.MinValue
        Me.mContactDate = DateTime.MinValue
        Me.mCreateDate = DateTime.MinValue
        Me.mCreateUserId = ""
        Me.mMethodCode = ""
        Me.mModifyDate = DateTime.MinValue
        Me.mModifyUserId = ""
        Me.mStateWicId = ""
        ' Zero means no topic chosen; Verify relies on this value to flag the missing topic.
        Me.mTopicCode = 0
        Me.mTypeCode = ""

    End Sub

#End Region

    ''' <summary>
    ''' Validates the EducationContactItem object
    ''' </summary>
    Public Overrides Sub Verify()

        ' Clearing first means a topic corrected since the last call no longer reports the old
        ' rule.
        Me.BrokenRules.Clear()

        Dim mResourceManager As ResourceManager = New ResourceManager

        Try

            ' Any non-zero code passes, including negative values; only 0 is refused.
            If Me.TopicCode = 0 Then
                ' The rule is keyed to the name TopicDiscussed rather than TopicCode, so anything
                ' matching broken rules to fields must look for that name.
                Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Breaking, mResourceManager.GetString(New Decimal(10041)).Replace("{Control Label}", "Topic Code"), "", "TopicDiscussed")
            End If

        Catch ex As Exception

            ' A failure while fetching or formatting the message is turned into a Breaking rule
            ' with no property, so Verify does not throw.
            Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Breaking, ex.Message, "", "")

        Finally
            mResourceManager = Nothing
        End Try

    End Sub

End Class
