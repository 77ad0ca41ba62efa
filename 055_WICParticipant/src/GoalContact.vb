' Holds the values of one goal contact and checks the ones a contact needs. InitObject loads the
' GoalContactMapping entries into FieldValues and resets each field to an empty string or an unset
' date. OnVerify clears BrokenRules, then adds error rules for a missing contact date or goal
' code, a contact date after today and, only when AddMode is true, a contact date more than
' MaxContactDate days in the past.
Imports WIC.Common

''' <summary>
''' Goal contact object
''' </summary>
Public Class GoalContact
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Vars "

    Private mStateWicId As String
    Private mContactDate As Date
    Private mGoalCode As String
    Private mCertStartDate As Date
    Private mWicStatus As String
    Private mGoalResultCode As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyDate As Date
    Private mModifyUser As String

#Region " Constants "

    ''' <summary>
    ''' Days a contact date may lie before today when a contact is added; the check uses a strict
    ''' greater-than, so exactly 365 days back still passes.
    ''' </summary>
    Const MaxContactDate As Integer = 365
#End Region

#End Region

#Region " Properties "

    Public Property StateWicId As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property ContactDate As Date
        Get
            Return mContactDate
        End Get
        Set(ByVal value As Date)
            mContactDate = value
        End Set
    End Property

    Public Property GoalCode As String
        Get
            Return mGoalCode
        End Get
        Set(ByVal value As String)
            mGoalCode = value
        End Set
    End Property

    Public Property CertStartDate As Date
        Get
            Return mCertStartDate
        End Get
        Set(ByVal value As Date)
            mCertStartDate = value
        End Set
    End Property

    Public Property WicStatus As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal value As String)
            mWicStatus = value
        End Set
    End Property

    Public Property GoalResultCode As String
        Get
            Return mGoalResultCode
        End Get
        Set(ByVal value As String)
            mGoalResultCode = value
        End Set
    End Property

    Public Property CreateUserId As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyDate As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

    Public Property ModifyUser As String
        Get
            Return mModifyUser
        End Get
        Set(ByVal value As String)
            mModifyUser = value
        End Set
    End Property

#End Region

#Region " Initialize "

    Public Sub New()
        MyBase.new()
    End Sub

    ''' <summary>
    ''' Init for a new object
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.GoalContactMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mStateWicId = ""
        mContactDate = Nothing
        mGoalCode = ""
        mCertStartDate = Nothing
        mWicStatus = ""
        mGoalResultCode = ""
        mCreateUserId = ""
        mCreateDate = Nothing

        mModifyUser = ""
        mModifyDate = Nothing

    End Sub

    Public Overrides Sub Verify()
    End Sub

    ''' <summary>
    ''' To to needed pre-validation 
    ''' </summary>
    Public Sub OnVerify(ByVal AddMode As Boolean)
        ' Clearing first means each call reports only the rules found in this run; each failed
        ' check adds its own rule instead of stopping at the first.
        BrokenRules.Clear()
        Dim resourceMgr As New ResourceManager

        Try
            ' Comparing a Date with Nothing tests for Date.MinValue, the value InitObject leaves
            ' in an unset date.
            If (ContactDate = Nothing) Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10032D).Replace("{Control Label}", "Contact Date"), "", "ContactDate")
            End If

            ' VB string equality treats Nothing as empty, so a GoalCode of Nothing and an empty
            ' GoalCode both break this rule.
            If (GoalCode = String.Empty) Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10122D).Replace("{Control Label}", "Goal"), "", "Goal")
            End If
            If (ContactDate <> Nothing) Then
                ' Today() is midnight of the current day, so a contact date later today with a
                ' time part also counts as future.
                If (ContactDate > Today()) Then
                    BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10126D), "", "ContactDate")
                End If
            End If
            If (AddMode) Then
                If (ContactDate <> Nothing) Then
                    ' DateDiff counts day boundaries from ContactDate to today: a contact 366 days
                    ' back gives 366, above 365, and adds the rule; 365 days back does not.
                    If (DateDiff(DateInterval.Day, ContactDate, System.DateTime.Today) > MaxContactDate) Then
                        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10089D), "", "ContactDate")
                    End If
                End If
            End If

        Catch ex As Exception
            ' An exception becomes one error rule carrying its message and no field name, so the
            ' caller sees it with the other rules.
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            resourceMgr = Nothing
        End Try

    End Sub

#End Region

End Class
