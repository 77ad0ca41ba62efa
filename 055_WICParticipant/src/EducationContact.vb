' Holds one education contact as a business object whose fields start blank and are checked by
' Verify. The constructor creates an empty EducationContactItems collection and then runs
' InitObject, which loads the field mappings into FieldValues and resets each scalar field to an
' empty string, Date.MinValue or False. Verify clears BrokenRules and re-adds one Breaking rule
' for each failed check, so its results reflect only the latest call.
Imports WIC.Participant.Mapping
Imports WIC.Common


Public Class EducationContact
    Inherits DRALENIA.BPDS.BusinessObject


    Public Sub New()

        ' The collection is created here rather than in InitObject, so InitObject never resets it
        ' and a new contact starts with an empty, non-null item list.
        mEducationContactItems = New EducationContactItems
        InitObject()

    End Sub

#Region "  Member Variables "

    Private mStateWicId As String
    Private mContactDate As DateTime
    Private mMethodCode As String
    Private mCertStartDate As DateTime
    Private mTypeCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mWICStatusCode As String
    Private mEducationContactItems As EducationContactItems
    Private mRefused As Boolean
    Private mNoShow As Boolean


#End Region

#Region "  Properties  "

    Public Property StateWicId() As String

        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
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

    Public Property MethodCode() As String

        Get
            Return mMethodCode
        End Get
        Set(ByVal value As String)
            mMethodCode = value
        End Set

    End Property

   
    Public Property CertStartDate() As DateTime

        Get
            Return mCertStartDate
        End Get
        Set(ByVal value As DateTime)
            mCertStartDate = value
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

    Public Property CreateUserId() As String

        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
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

    Public Property ModifyUserId() As String

        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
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

    Public Property WICStatusCode() As String

        Get
            Return mWICStatusCode
        End Get
        Set(ByVal value As String)
            mWICStatusCode = value
        End Set

    End Property

    Public Property EducationContactItems() As EducationContactItems
        Get
            Return Me.mEducationContactItems
        End Get
        Set(ByVal Value As EducationContactItems)
            Me.mEducationContactItems = Value

        End Set
    End Property

    Public Property NoShow() As Boolean
        Get
            Return Me.mNoShow
        End Get
        Set(ByVal Value As Boolean)
            Me.mNoShow = Value

        End Set
    End Property

    Public Property Refused() As Boolean
        Get
            Return Me.mRefused
        End Get
        Set(ByVal Value As Boolean)
            Me.mRefused = Value

        End Set
    End Property

#End Region

#Region "  Object Initialization  "

    Protected Overrides Sub InitObject()

        ' FieldMappings must be assigned before FieldValues.Load, which is handed those same
        ' mappings.
        Me.FieldMappings = EducationContactMapping.GetMappings
        Me.FieldValues.Load(FieldMappings)

        Me.mStateWicId = ""
        ' Date.MinValue stands for a date not yet entered; Verify tests ContactDate against it to
        ' detect a missing contact date.
        Me.mContactDate = Date.MinValue
        Me.mMethodCode = ""
        Me.mCertStartDate = DateTime.MinValue
        Me.mTypeCode = ""
        Me.mCreateUserId = ""
        Me.mCreateDate = DateTime.MinValue
        Me.mModifyUserId = ""
        Me.mModifyDate = DateTime.MinValue
        Me.mWICStatusCode = ""
        Me.mNoShow = False
        Me.mRefused = False

    End Sub

#End Region


    ''' <summary>
    ''' Upper bound in days on how old ContactDate may be: a date exactly 365 days back passes, 366
    ''' days back fails.
    ''' </summary>
    Private Const MaxContactDate As Integer = 365
    ''' <summary>
    ''' Validates the EducationContact object
    ''' </summary>
    Public Overrides Sub Verify()

        ' Starting from an empty list keeps rules from an earlier Verify call from lingering after
        ' the data is corrected.
        Me.BrokenRules.Clear()

        Dim mResourceManager As ResourceManager = New ResourceManager

        Try

            ' Each check adds its own rule, so one call can report several problems; each rule is
            ' tied to the property name given as the last argument.
            If Me.ContactDate = Date.MinValue Then
                Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Breaking, mResourceManager.GetString(New Decimal(10032)).Replace("{Control Label}", " Contact Date"), "", "ContactDate")
            End If

            ' The MinValue guard keeps an unset date, already reported above, from being judged
            ' again. A future date makes DateDiff negative, so it fails this check but never the
            ' age check below.
            If Me.ContactDate <> Date.MinValue And Me.ContactDate > Date.Today Then
                Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Breaking, mResourceManager.GetString(New Decimal(10005)), "", "ContactDate")
            End If

            ' DateDiff counts calendar days from ContactDate to today: a contact 400 days ago
            ' gives 400, which exceeds 365 and breaks the rule.
            If Me.ContactDate <> Date.MinValue And DateDiff(DateInterval.Day, Me.ContactDate, Date.Today) > MaxContactDate Then
                Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Breaking, mResourceManager.GetString(New Decimal(10089)), "", "ContactDate")
            End If


            ' VB string equality treats Nothing as equal to String.Empty, so an unset or blank
            ' TypeCode both fail here.
            If Me.TypeCode = String.Empty Then
                Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Breaking, mResourceManager.GetString(New Decimal(10041)).Replace("{Control Label}", "Contact Type"), "", "TypeCode")
            End If

        Catch ex As Exception

            ' Any exception while building messages becomes a Breaking rule carrying its message
            ' and tied to no property, so Verify itself does not throw.
            Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Breaking, ex.Message, "", "")

        Finally
            mResourceManager = Nothing
        End Try


    End Sub

End Class
