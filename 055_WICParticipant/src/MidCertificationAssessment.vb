' Records one mid cert assessment tied to a certification. It holds its own id and the
' certification id, a due date, who started it and when, who completed it and when, audit fields,
' a WIC status, the completer's name and a delete flag. The only logic is IsValid, which reports
' whether a started assessment has also been completed, treating Date.MinValue as an unset date.
' This class gives its fields no starting values apart from the delete flag's False.
Imports DRALENIA.BPDS

<Serializable()> _
Public Class MidCertificationAssessment 'MidCert
    Inherits BusinessObject

#Region "Member Variables"
    ''' <summary>
    ''' The Integer ids are 0 until assigned.
    ''' </summary>
    Private mMidCertificationId As Integer
    Private mCertificationId As Integer
    Private mDueDate As Date
    Private mStartUserID As String
    Private mStartDate As Date
    Private mCompletedUserID As String
    Private mCompletedDate As Date

    ' Standard Business object fields
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    Private mWicStatus As String
    Private mCompletedUserName As String

    ''' <summary>
    ''' The delete flag starts False, and within this class it is only read and written through its
    ''' property.
    ''' </summary>
    Private mDeleteMidCertificationAssessmentRecord As Boolean = False

#End Region

#Region "Properties"
    Public Property MidCertificationId() As Integer
        Get
            Return mMidCertificationId
        End Get
        Set(ByVal value As Integer)
            mMidCertificationId = value
        End Set
    End Property

    Public Property CertificationId() As Integer
        Get
            Return mCertificationId
        End Get
        Set(ByVal value As Integer)
            mCertificationId = value
        End Set
    End Property

    Public Property DueDate() As Date
        Get
            Return mDueDate
        End Get
        Set(ByVal value As Date)
            mDueDate = value
        End Set
    End Property

    Public Property StartUserID() As String
        Get
            Return mStartUserID
        End Get
        Set(ByVal value As String)
            mStartUserID = value
        End Set
    End Property

    Public Property StartDate() As Date
        Get
            Return mStartDate
        End Get
        Set(ByVal value As Date)
            mStartDate = value
        End Set
    End Property

    Public Property CompletedUserID() As String
        Get
            Return mCompletedUserID
        End Get
        Set(ByVal value As String)
            mCompletedUserID = value
        End Set
    End Property

    Public Property CompletedDate() As Date
        Get
            Return mCompletedDate
        End Get
        Set(ByVal value As Date)
            mCompletedDate = value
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

    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal value As String)
            mWicStatus = value
        End Set
    End Property

    Public Property CompletedUserName() As String
        Get
            Return mCompletedUserName
        End Get
        Set(ByVal value As String)
            mCompletedUserName = value
        End Set
    End Property

    Public Property DeleteMidCertificationAssessmentRecord() As Boolean
        Get
            Return mDeleteMidCertificationAssessmentRecord
        End Get
        Set(ByVal value As Boolean)
            mDeleteMidCertificationAssessmentRecord = value
        End Set
    End Property

    ''' <summary>
    ''' Returns False only when StartDate is later than Date.MinValue and CompletedDate is still
    ''' Date.MinValue. With both dates unset the result is True, and with the start set but the
    ''' completion unset it is False. With both set it is True, and with a completion but no start
    ''' it is also True.
    ''' </summary>
    Public Function IsValid() As Boolean
        Dim isMidCertificationAssessmentValid As Boolean = True

        'Start date set (greater than blank date) and complete date blank
        If StartDate > Date.MinValue AndAlso CompletedDate = Date.MinValue Then
            isMidCertificationAssessmentValid = False
        End If

        ' The two dates are not compared and DueDate is not consulted, so a completion dated
        ' before the start still returns True.
        Return isMidCertificationAssessmentValid
    End Function

#End Region

#Region "Constructor"

#End Region

#Region "Private/Protected Methods"
#End Region

#Region "Base Method Overrides"
    ''' <summary>
    ''' Verify performs no checks, so the rule for a started but uncompleted assessment lives only
    ''' in IsValid.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
