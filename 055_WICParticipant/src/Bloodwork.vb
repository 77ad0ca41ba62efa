' Holds one bloodwork result for a participant: result and certification start dates, hematocrit
' and hemoglobin as Decimals, lead and EP as Integers, an exception reason code with its
' description, a delay flag and audit fields. Setting ExceptionReasonCode also fills
' ExceptionReasonDescription from the local dictionary cache. On each read,
' DoesBWExcpReasonReqNote calls GetBWExcpReqNote to check whether that code's reference entry is
' marked as needing a note. InitObject loads the BloodworkMapping mappings and resets all fields;
' Verify only requires a result date.
Imports System.Text
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Rule
Imports DRALENIA.BPDS.Base
Imports WIC.Common
Imports DRALENIA.BPDS.Security

Public Class Bloodwork
    Inherits BusinessObject

#Region " Local Variables and Properties "

    Private mStateWicId As String
    Private mResultDate As Date
    Private mCertStartDate As Date
    Private mHematocrit As Decimal
    Private mHemoglobin As Decimal
    Private mLead As Integer
    Private mEp As Integer
    Private mExceptionReasonCode As String
    Private mWicStatusCode As String
    Private mIsDelayed As Boolean
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mUpdateRecordCode As String
    Private mAgeAtMeasurement As String
    Private mExceptionReasonDescription As String

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property


    Public Property ResultDate() As Date
        Get
            Return mResultDate
        End Get
        Set(ByVal Value As Date)
            mResultDate = Value
        End Set
    End Property

    Public Property CertStartDate() As Date
        Get
            Return mCertStartDate
        End Get
        Set(ByVal Value As Date)
            mCertStartDate = Value
        End Set
    End Property

    Public Property Hematocrit() As Decimal
        Get
            Return mHematocrit
        End Get
        Set(ByVal Value As Decimal)
            mHematocrit = Value
        End Set
    End Property

    Public Property Hemoglobin() As Decimal
        Get
            Return mHemoglobin
        End Get
        Set(ByVal Value As Decimal)
            mHemoglobin = Value
        End Set
    End Property

    Public Property Lead() As Integer
        Get
            Return mLead
        End Get
        Set(ByVal Value As Integer)
            mLead = Value
        End Set
    End Property

    Public Property Ep() As Integer
        Get
            Return mEp
        End Get
        Set(ByVal Value As Integer)
            mEp = Value
        End Set
    End Property

    Public Property ExceptionReasonCode() As String
        Get
            Return mExceptionReasonCode
        End Get
        Set(ByVal Value As String)
            mExceptionReasonCode = Value
            ' A non-empty code looks up its text in the BloodWorkExcp dictionary category, and an
            ' empty code clears the description, so this setter keeps code and description paired.
            If mExceptionReasonCode <> String.Empty Then
                'get exception reason description
                mExceptionReasonDescription = LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.BloodWorkExcp, mExceptionReasonCode, False)
            Else
                mExceptionReasonDescription = String.Empty
            End If
        End Set
    End Property

    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property


    Public Property IsDelayed() As Boolean
        Get
            Return mIsDelayed
        End Get
        Set(ByVal Value As Boolean)
            mIsDelayed = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

    Public Property AgeAtMeasurement() As String
        Get
            Return mAgeAtMeasurement
        End Get
        Set(ByVal Value As String)
            mAgeAtMeasurement = Value
        End Set
    End Property

    Public Property ExceptionReasonDescription() As String
        Get
            Return mExceptionReasonDescription
        End Get
        Set(ByVal Value As String)
            ' This setter can overwrite the looked-up text, and setting ExceptionReasonCode
            ' afterwards replaces it again. The order of assignment therefore decides which
            ' description survives.
            mExceptionReasonDescription = Value
        End Set
    End Property

    Public ReadOnly Property DoesBWExcpReasonReqNote() As Boolean
        Get
            ' The result is not cached: every read reloads and searches the reference dictionary
            ' items.
            Return GetBWExcpReqNote()
        End Get
    End Property

#End Region

#Region " Construction "

    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.BloodworkMapping.GetMappings()
        Me.FieldValues.Load(FieldMappings)

        Me.mStateWicId = ""
        Me.mResultDate = Nothing
        Me.mCertStartDate = Nothing
        ' Nothing gives 0 for the Decimal and Integer results and Date.MinValue for the dates;
        ' Verify treats a Date.MinValue ResultDate as missing.
        Me.mHematocrit = Nothing
        Me.mHemoglobin = Nothing
        Me.mLead = Nothing
        Me.mEp = Nothing
        ' The code field is assigned directly, bypassing the property's lookup, so the description
        ' is reset separately below.
        Me.mExceptionReasonCode = ""
        Me.mWicStatusCode = ""
        Me.mIsDelayed = Nothing
        Me.mCreateUserId = ""
        Me.mCreateDate = Nothing
        Me.mModifyUserId = ""
        Me.mModifyDate = Nothing
        Me.mUpdateRecordCode = ""
        Me.mExceptionReasonDescription = ""
    End Sub

#End Region

#Region "Private Functions"

    'purpose: get a bloodwork exception reason require note or not
    'return: boolean
    Private Function GetBWExcpReqNote() As Boolean
        Dim bwExcpReqNote As Boolean = False
        ' An empty code skips the lookup, and the function returns False.
        If ExceptionReasonCode <> "" Then
            Dim dics As New Utilities.ReferenceDictionaryItems
            Dim trgtDic As New Utilities.ReferenceDictionaryItems
            Dim local As New LocalCache.LocalReferenceData
            Dim search As New DRALENIA.BPDS.DataAccess.Filters
            Try
                ' Loads all dictionary items from local reference data into dics before filtering
                ' them in memory.
                local.GetData(LocalCache.LocalReferenceData.TableEnum.DictionaryItem, _
                              Utilities.Mapping.ReferenceDictionaryItemMapping.GetMappings(), dics, Nothing, False)

                'set filter to criteria
                search.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "BLDWRKEXCP"), DRALENIA.BPDS.DataAccess.ComparerType.And)
                ' Both filters are joined with And, so a match must have Category "BLDWRKEXCP" and
                ' an ExternalId equal to the current code.
                search.Add(New DRALENIA.BPDS.DataAccess.Filter("ExternalId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, ExceptionReasonCode), DRALENIA.BPDS.DataAccess.ComparerType.And)

                'apply filter
                trgtDic = dics.Search(search)

                If trgtDic.Count > 0 Then
                    Dim uRecode As String = trgtDic(0).UpdateRecord
                    ' Only the first matching entry is consulted: an UpdateRecord of "R" means a
                    ' note is required, and any other value means it is not. With no match, the
                    ' initial False stands.
                    If uRecode = "R" Then
                        bwExcpReqNote = True
                    Else
                        bwExcpReqNote = False
                    End If
                End If

            Finally
                ' There is no Catch, so failures while loading or searching propagate to the
                ' caller after the locals are released.
                local = Nothing
                dics = Nothing
                trgtDic = Nothing
                search = Nothing
            End Try
        End If


        Return bwExcpReqNote
    End Function

#End Region

#Region " Public Methods "

    ' Purpose: Used by validations.
    Public Overrides Sub Verify()
        BrokenRules.Clear()
        Dim resourceMgr As New Common.ResourceManager

        ' An unset ResultDate equals Date.MinValue, the Nothing value for Date, and raises a
        ' required-field rule from template 10032.
        If Me.ResultDate = Nothing Then BrokenRules.Add(Rule.LevelTypeEnum.Save, resourceMgr.GetString(10032).Replace("{Control Label}", "Result Date"), "", "Result Date")

        resourceMgr = Nothing
    End Sub

#End Region

End Class
