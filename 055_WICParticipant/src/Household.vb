' Holds one household's residence and mailing address, telephones, languages, program flags,
' representative names and audit fields, checks the required and formatted fields, and writes the
' record through stored procedures. InitObject loads the field mappings and sets every string
' field to an empty string, which Verify and RestrictSQLStringErrors depend on because they call
' Trim on those fields. Verify clears BrokenRules and fills it again from the current values.
' Insert first cuts over-long fields, then calls dbo.uspInsertHousehold and keeps the returned
' value as HouseholdId. Update sends that HouseholdId with the current fields to
' dbo.uspUpdateHousehold. Both write methods take a shared DBHelper, join its open transaction
' when there is one, roll back and rethrow on failure, and close the helper when they finish.
Imports System.Math
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common

''' <summary>
''' The property setters store any value, including Nothing, without checking it, so callers must
''' keep the string fields non-Nothing before they call Verify or Insert.
''' </summary>
Public Class Household
    Inherits BusinessObject

#Region "Class Level Variables"

    Private mHouseholdId As String
    Private mAddress As String
    Private mState As String
    Private mZip As String
    Private mCountyCode As String
    Private mLegalMunicipalityCode As String
    Private mLocalMunicipalityCode As String
    Private mMailAddress As String
    Private mMailCity As String
    Private mMailState As String
    Private mMailZip As String
    Private mTelephone1 As String
    Private mTelephoneCommentOne As String
    Private mTelephone2 As String
    Private mTelephoneCommentTwo As String
    Private mIsTanfParticipant As Boolean
    Private mHouseholdSize As Integer
    Private mLanguage1Code As String
    Private mLanguage1Read As Boolean
    Private mLanguage1Spoken As Boolean
    Private mLanguage2Code As String
    Private mLanguage2Read As Boolean
    Private mLanguage2Spoken As Boolean
    Private mInterpreterNeeded As Boolean
    Private mLearnedOfWicCode As String
    Private mIsHomeless As Boolean
    Private mIsMigrant As Boolean
    Private mSmokingEnvironmentCode As String
    Private mIsFdpirParticipant As Boolean
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    Private mUpdateRecordCode As String
    Private mLanguagePreferenceCode As String
    Private mHomeLessVerifiedDate As Date
    Private mEmailAddress As String
    Private mIsFoodStampsParticipant As Boolean
    Private mEbtPrimaryCardholderId As String
    Private mEbtAlternateCardholderId As String
    ''' <summary>
    ''' Update sends the representative last, first and middle-initial fields and the marital
    ''' status, education level and register-to-vote fields; Insert sends none of them.
    ''' </summary>
    Private mAuthRepLastName As String
    Private mAuthRepFirstName As String
    Private mAuthRepMiddleInitial As String
    Private mAuthRepRelationship As String
    Private mAuthRepMaritalStatus As String
    Private mAuthRepEducationLevel As String
    Private mAuthRepRegisterToVote As String

    Private mAltRep1LastName As String
    Private mAltRep1FirstName As String
    Private mAltRep1MiddleInitial As String
    Private mAltRep1Relationship As String
    Private mAltRep2LastName As String
    Private mAltRep2FirstName As String
    Private mAltRep2MiddleInitial As String
    Private mAltRep2Relationship As String

#End Region

#Region "Properties"

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
    End Property
    Public Property Address() As String
        Get
            Return mAddress
        End Get
        Set(ByVal Value As String)
            mAddress = Value
        End Set
    End Property
    Public Property State() As String
        Get
            Return mState
        End Get
        Set(ByVal Value As String)
            mState = Value
        End Set
    End Property
    ''' <summary>
    ''' Verify requires this to be non-blank and, once trimmed, exactly 5 or 9 characters long.
    ''' Insert sends it with size 9.
    ''' </summary>
    Public Property Zip() As String
        Get
            Return mZip
        End Get
        Set(ByVal Value As String)
            mZip = Value
        End Set
    End Property
    Public Property CountyCode() As String
        Get
            Return mCountyCode
        End Get
        Set(ByVal Value As String)
            mCountyCode = Value
        End Set
    End Property
    Public Property LegalMunicipalityCode() As String
        Get
            Return mLegalMunicipalityCode
        End Get
        Set(ByVal Value As String)
            mLegalMunicipalityCode = Value
        End Set
    End Property
    Public Property LocalMunicipalityCode() As String
        Get
            Return mLocalMunicipalityCode
        End Get
        Set(ByVal Value As String)
            mLocalMunicipalityCode = Value
        End Set
    End Property
    Public Property MailAddress() As String
        Get
            Return mMailAddress
        End Get
        Set(ByVal Value As String)
            mMailAddress = Value
        End Set
    End Property
    Public Property MailCity() As String
        Get
            Return mMailCity
        End Get
        Set(ByVal Value As String)
            mMailCity = Value
        End Set
    End Property
    Public Property MailState() As String
        Get
            Return mMailState
        End Get
        Set(ByVal Value As String)
            mMailState = Value
        End Set
    End Property
    ''' <summary>
    ''' Follows the same Verify rules as Zip: it must be non-blank and, once trimmed, 5 or 9
    ''' characters long.
    ''' </summary>
    Public Property MailZip() As String
        Get
            Return mMailZip
        End Get
        Set(ByVal Value As String)
            mMailZip = Value
        End Set
    End Property
    ''' <summary>
    ''' Verify allows this to be blank; otherwise the trimmed value must be exactly 10 characters.
    ''' Telephone2 follows the same rule. Only Insert sends either number.
    ''' </summary>
    Public Property Telephone1() As String
        Get
            Return mTelephone1
        End Get
        Set(ByVal Value As String)
            mTelephone1 = Value
        End Set
    End Property
    Public Property TelephoneCommentOne() As String
        Get
            Return mTelephoneCommentOne
        End Get
        Set(ByVal Value As String)
            mTelephoneCommentOne = Value
        End Set
    End Property
    Public Property Telephone2() As String
        Get
            Return mTelephone2
        End Get
        Set(ByVal Value As String)
            mTelephone2 = Value
        End Set
    End Property
    Public Property TelephoneCommentTwo() As String
        Get
            Return mTelephoneCommentTwo
        End Get
        Set(ByVal Value As String)
            mTelephoneCommentTwo = Value
        End Set
    End Property
    Public Property IsTanfParticipant() As Boolean
        Get
            Return mIsTanfParticipant
        End Get
        Set(ByVal Value As Boolean)
            mIsTanfParticipant = Value
        End Set
    End Property
    Public Property IsFoodStampsParticipant() As Boolean
        Get
            Return mIsFoodStampsParticipant
        End Get
        Set(ByVal Value As Boolean)
            mIsFoodStampsParticipant = Value
        End Set
    End Property
    Public Property HouseholdSize() As Integer
        Get
            Return mHouseholdSize
        End Get
        Set(ByVal Value As Integer)
            mHouseholdSize = Value
        End Set
    End Property
    ''' <summary>
    ''' Verify reports this as required. None of the language fields are sent by Insert or Update.
    ''' </summary>
    Public Property Language1Code() As String
        Get
            Return mLanguage1Code
        End Get
        Set(ByVal Value As String)
            mLanguage1Code = Value
        End Set
    End Property
    Public Property Language1Read() As Boolean
        Get
            Return mLanguage1Read
        End Get
        Set(ByVal Value As Boolean)
            mLanguage1Read = Value
        End Set
    End Property
    Public Property Language1Spoken() As Boolean
        Get
            Return mLanguage1Spoken
        End Get
        Set(ByVal Value As Boolean)
            mLanguage1Spoken = Value
        End Set
    End Property
    Public Property Language2Code() As String
        Get
            Return mLanguage2Code
        End Get
        Set(ByVal Value As String)
            mLanguage2Code = Value
        End Set
    End Property
    Public Property Language2Read() As Boolean
        Get
            Return mLanguage2Read
        End Get
        Set(ByVal Value As Boolean)
            mLanguage2Read = Value
        End Set
    End Property
    Public Property Language2Spoken() As Boolean
        Get
            Return mLanguage2Spoken
        End Get
        Set(ByVal Value As Boolean)
            mLanguage2Spoken = Value
        End Set
    End Property
    Public Property IsInterpreterNeeded() As Boolean
        Get
            Return mInterpreterNeeded
        End Get
        Set(ByVal Value As Boolean)
            mInterpreterNeeded = Value
        End Set
    End Property
    ''' <summary>
    ''' Verify reports this as required. Insert sends it as a one-character Char parameter.
    ''' </summary>
    Public Property LearnedOfWicCode() As String
        Get
            Return mLearnedOfWicCode
        End Get
        Set(ByVal Value As String)
            mLearnedOfWicCode = Value
        End Set
    End Property
    Public Property IsHomeless() As Boolean
        Get
            Return mIsHomeless
        End Get
        Set(ByVal Value As Boolean)
            mIsHomeless = Value
        End Set
    End Property
    Public Property IsMigrant() As Boolean
        Get
            Return mIsMigrant
        End Get
        Set(ByVal Value As Boolean)
            mIsMigrant = Value
        End Set
    End Property

    Public Property SmokingEnvironmentCode() As String
        Get
            Return mSmokingEnvironmentCode
        End Get
        Set(ByVal Value As String)
            mSmokingEnvironmentCode = Value
        End Set
    End Property

    Public Property IsFdpirParticipant() As Boolean
        Get
            Return mIsFdpirParticipant
        End Get
        Set(ByVal Value As Boolean)
            mIsFdpirParticipant = Value
        End Set
    End Property
    ''' <summary>
    ''' Only Insert sends this; Update sends ModifyUserId instead.
    ''' </summary>
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property
    ''' <summary>
    ''' InitObject sets this and the other Date fields to Nothing, which for a Date is Date.MinValue
    ''' and not a database null.
    ''' </summary>
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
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
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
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

    Public Property LanguagePreferenceCode() As String
        Get
            Return mLanguagePreferenceCode
        End Get
        Set(ByVal Value As String)
            mLanguagePreferenceCode = Value
        End Set
    End Property
    Public Property HomeLessVerifiedDate() As Date
        Get
            Return mHomeLessVerifiedDate
        End Get
        Set(ByVal Value As Date)
            mHomeLessVerifiedDate = Value
        End Set
    End Property

    Public Property EmailAddress() As String
        Get
            Return mEmailAddress
        End Get
        Set(ByVal Value As String)
            mEmailAddress = Value
        End Set
    End Property
    Public Property EbtPrimaryCardholderID() As String
        Get
            Return mEbtPrimaryCardholderId
        End Get
        Set(ByVal Value As String)
            mEbtPrimaryCardholderId = Value
        End Set
    End Property

    Public Property EbtAlternateCardholderID() As String
        Get
            Return mEbtAlternateCardholderId
        End Get
        Set(ByVal Value As String)
            mEbtAlternateCardholderId = Value
        End Set
    End Property
    Public Property AuthRepLastName() As String
        Get
            Return mAuthRepLastName
        End Get
        Set(ByVal Value As String)
            mAuthRepLastName = Value
        End Set
    End Property
    Public Property AuthRepFirstName() As String
        Get
            Return mAuthRepFirstName
        End Get
        Set(ByVal Value As String)
            mAuthRepFirstName = Value
        End Set
    End Property
    Public Property AuthRepMiddleInitial() As String
        Get
            Return mAuthRepMiddleInitial
        End Get
        Set(ByVal Value As String)
            mAuthRepMiddleInitial = Value
        End Set
    End Property
    Public Property AuthRepRelationship() As String
        Get
            Return mAuthRepRelationship
        End Get
        Set(ByVal Value As String)
            mAuthRepRelationship = Value
        End Set
    End Property
    Public Property AuthRepMaritalStatus() As String
        Get
            Return mAuthRepMaritalStatus
        End Get
        Set(ByVal Value As String)
            mAuthRepMaritalStatus = Value
        End Set
    End Property
    Public Property AuthRepEducationLevel() As String
        Get
            Return mAuthRepEducationLevel
        End Get
        Set(ByVal Value As String)
            mAuthRepEducationLevel = Value
        End Set
    End Property
    Public Property AuthRepRegisterToVote() As String
        Get
            Return mAuthRepRegisterToVote
        End Get
        Set(ByVal Value As String)
            mAuthRepRegisterToVote = Value
        End Set
    End Property
    Public Property AltRep1LastName() As String
        Get
            Return mAltRep1LastName
        End Get
        Set(ByVal Value As String)
            mAltRep1LastName = Value
        End Set
    End Property
    Public Property AltRep1FirstName() As String
        Get
            Return mAltRep1FirstName
        End Get
        Set(ByVal Value As String)
            mAltRep1FirstName = Value
        End Set
    End Property
    Public Property AltRep1MiddleInitial() As String
        Get
            Return mAltRep1MiddleInitial
        End Get
        Set(ByVal Value As String)
            mAltRep1MiddleInitial = Value
        End Set
    End Property
    Public Property AltRep1Relationship() As String
        Get
            Return mAltRep1Relationship
        End Get
        Set(ByVal Value As String)
            mAltRep1Relationship = Value
        End Set
    End Property
    Public Property AltRep2LastName() As String
        Get
            Return mAltRep2LastName
        End Get
        Set(ByVal Value As String)
            mAltRep2LastName = Value
        End Set
    End Property
    Public Property AltRep2FirstName() As String
        Get
            Return mAltRep2FirstName
        End Get
        Set(ByVal Value As String)
            mAltRep2FirstName = Value
        End Set
    End Property
    Public Property AltRep2MiddleInitial() As String
        Get
            Return mAltRep2MiddleInitial
        End Get
        Set(ByVal Value As String)
            mAltRep2MiddleInitial = Value
        End Set
    End Property
    Public Property AltRep2Relationship() As String
        Get
            Return mAltRep2Relationship
        End Get
        Set(ByVal Value As String)
            mAltRep2Relationship = Value
        End Set
    End Property
#End Region

#Region " Constructors "

    ''' <summary>
    ''' The constructor sets nothing; the empty-string and False defaults are assigned in
    ''' InitObject.
    ''' </summary>
    Public Sub New()

    End Sub

#End Region

#Region "Methods"

#Region "Initialization and Verification Methods"

    ''' Initializes the object
    ''' <remarks>One can add custom initialization code here</remarks>
    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned before FieldValues.Load, because Load is passed the
        ' mappings just set.
        Me.FieldMappings = Mapping.HouseholdMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)
        ' Initialize Property value to default
        mHouseholdId = ""
        ' Every string starts as an empty string rather than Nothing. Verify and
        ' RestrictSQLStringErrors call Trim on these fields directly, and a
        ' Nothing value would raise NullReferenceException there.
        mAddress = ""
        mState = ""
        mZip = ""
        mCountyCode = ""
        mLegalMunicipalityCode = ""
        mLocalMunicipalityCode = ""
        mMailAddress = ""
        mMailCity = ""
        mMailState = ""
        mMailZip = ""
        mTelephone1 = ""
        mTelephoneCommentOne = ""
        mTelephone2 = ""
        mTelephoneCommentTwo = ""
        mIsTanfParticipant = False
        mHouseholdSize = 0
        mLanguage1Code = ""
        mLanguage1Read = False
        mLanguage1Spoken = False
        mLanguage2Code = ""
        mLanguage2Read = False
        mLanguage2Spoken = False
        mInterpreterNeeded = False
        mLearnedOfWicCode = ""
        mIsHomeless = False
        mIsMigrant = False
        mSmokingEnvironmentCode = ""
        mCreateUserId = ""
        ' Assigning Nothing to a Date gives midnight of 1/1/0001 (Date.MinValue), so these fields
        ' always hold a real date value.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mUpdateRecordCode = ""
        mIsFdpirParticipant = False
        mLanguagePreferenceCode = ""
        mHomeLessVerifiedDate = Nothing
        mEmailAddress = ""
        mIsFoodStampsParticipant = False
        mEbtPrimaryCardholderId = ""
        mEbtAlternateCardholderId = ""
        mAuthRepLastName = ""
        mAuthRepFirstName = ""
        mAuthRepMiddleInitial = ""
        mAuthRepRelationship = ""
        mAuthRepMaritalStatus = ""
        mAuthRepEducationLevel = ""
        mAuthRepRegisterToVote = ""
        mAltRep1LastName = ""
        mAltRep1FirstName = ""
        mAltRep1MiddleInitial = ""
        mAltRep1Relationship = ""
        mAltRep2LastName = ""
        mAltRep2FirstName = ""
        mAltRep2MiddleInitial = ""
        mAltRep2Relationship = ""
    End Sub
    ''' Provides Verification logic called by Verify
    ''' <remarks>Add custom verification logic here
    '''     Use BrokenRules.Add to communicate rules
    ''' </remarks>
    Public Overrides Sub Verify()
        ' Clearing first means each call reports only the problems in the current values and drops
        ' rules left over from an earlier call.
        Me.BrokenRules.Clear()
        Dim rm As ResourceManager = New ResourceManager
        Try
            ' These blank checks trim first, so a value of only spaces counts as missing. The
            ' county, city and how-heard checks use message 10041D, while the other required
            ' fields use 10032D. Each message has its {Control Label} placeholder replaced by the
            ' field's label.
            If Me.Address.Trim() = "" Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, rm.GetString(10032D).Replace("{Control Label}", "Residence Address"), "", "ResidenceAddress")
            End If
            If Me.State.Trim() = "" Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, rm.GetString(10032D).Replace("{Control Label}", "Residence State"), "", "ResidenceState")
            End If
            If Me.CountyCode.Trim() = "" Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, rm.GetString(10041D).Replace("{Control Label}", "Residence County"), "", "ResidenceCounty")
            End If
            If Me.LocalMunicipalityCode.Trim() = "" Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, rm.GetString(10041D).Replace("{Control Label}", "Residence City"), "", "ResidenceCity")
            End If
            If Me.Zip.Trim() = "" Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, rm.GetString(10032D).Replace("{Control Label}", "Residence Zip"), "", "ResidenceZip")
            End If
            ' The mailing fields are required on their own account; nothing here copies them from
            ' the residence fields.
            If Me.MailAddress.Trim() = "" Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, rm.GetString(10032D).Replace("{Control Label}", "Mail Address"), "", "MailAddress")
            End If
            If Me.MailCity.Trim() = "" Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, rm.GetString(10032D).Replace("{Control Label}", "Mail City"), "", "MailCity")
            End If
            If Me.MailState.Trim() = "" Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, rm.GetString(10032D).Replace("{Control Label}", "Mail State"), "", "MailState")
            End If
            If Me.MailZip.Trim() = "" Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, rm.GetString(10032D).Replace("{Control Label}", "Mail Zip"), "", "MailZip")
            End If
            ' The length check is skipped for a blank number, so an empty Telephone1 passes. For
            ' example, "5551234567" (10 characters) passes, while "555-123-4567" (12 characters)
            ' adds a rule. Only the length is checked, not whether the characters are digits.
            If Not Telephone1.Trim() = "" AndAlso Not Telephone1.Trim.Length = 10 Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, rm.GetString(10081D).Replace("{Control Label}", "Telephone1"), "", "Telephone1")
            End If
            If Not Telephone2.Trim() = "" AndAlso Not Telephone2.Trim.Length = 10 Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, rm.GetString(10081D).Replace("{Control Label}", "Telephone2"), "", "Telephone2")
            End If
            ' A blank Zip is skipped here because the required check above already reported it, so
            ' it gets one rule and not two. For example, "12345" and "123456789" pass, but
            ' "12345-6789" (10 characters) adds a rule with message 10081D.
            If Not Zip.Trim() = "" AndAlso Not (Zip.Trim.Length = 5 Or Zip.Trim.Length = 9) Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, rm.GetString(10081D).Replace("{Control Label}", "Residence Zip"), "", "ResidenceZip")
            End If
            If Not MailZip.Trim() = "" AndAlso Not (MailZip.Trim.Length = 5 Or MailZip.Trim.Length = 9) Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, rm.GetString(10081D).Replace("{Control Label}", "Mail Zip"), "", "MailZip")
            End If
            ' The last argument of each BrokenRules.Add names the field with its own key, such as
            ' "HowWic" here or "ResidenceCity" for LocalMunicipalityCode, and not with the
            ' property name.
            If (Me.LearnedOfWicCode.Trim() = "") Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, rm.GetString(10041D).Replace("{Control Label}", "How Heard about WIC"), "", "HowWic")
            End If
            If (Me.Language1Code.Trim() = "") Then
                Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, rm.GetString(10032D).Replace("{Control Label}", "Language1"), "", "Language1")
            End If
        Catch ex As Exception
            ' Any exception, such as a NullReferenceException from a field set to Nothing, becomes
            ' a Danger rule with a blank field key, so Verify does not throw. Checks after the
            ' failing one do not run.
            Me.BrokenRules.Add(Rule.LevelTypeEnum.Danger, ex.Message, "", "")
        Finally
            ' Clearing rm here only drops this method's reference to the ResourceManager.
            rm = Nothing
        End Try
    End Sub
    ''' Saves data to the database
    Public Sub Insert(ByRef DbHelper As DRALENIA.BPDS.DataAccess.DBHelper)
        ' One SqlParameter variable is reused for each parameter; each Add call puts the parameter
        ' on cmd before its value is set.
        Dim param As SqlParameter
        'restrict sql errors
        Try
            ' This runs before the parameters are built because it rewrites the fields in
            ' place: over-long values are cut to the parameter sizes. The object keeps the
            ' changed values after Insert returns.
            RestrictSQLStringErrors()
            ' The Using block disposes the command when the block ends, whether the procedure
            ' succeeds or throws.
            Using cmd As New SqlCommand("dbo.uspInsertHousehold")
                cmd.CommandType = CommandType.StoredProcedure

                ' Insert sends the residence and mailing address, telephones and comments,
                ' LearnedOfWicCode and CreateUserId. The program flags, languages, household size
                ' and representative fields are not part of this call.
                param = cmd.Parameters.Add("@pAddress", SqlDbType.VarChar, 50)
                param.Value = Me.mAddress

                param = cmd.Parameters.Add("@pState", SqlDbType.VarChar, 2)
                param.Value = Me.mState

                param = cmd.Parameters.Add("@pZip", SqlDbType.VarChar, 9)
                param.Value = Me.mZip

                param = cmd.Parameters.Add("@pCountyCode", SqlDbType.VarChar, 3)
                param.Value = Me.mCountyCode

                param = cmd.Parameters.Add("@pLegalMunicipalityCode", SqlDbType.VarChar, 4)
                param.Value = Me.mLegalMunicipalityCode

                param = cmd.Parameters.Add("@pLocalMunicipalityCode", SqlDbType.VarChar, 4)
                param.Value = Me.mLocalMunicipalityCode

                param = cmd.Parameters.Add("@pMailAddress", SqlDbType.VarChar, 50)
                param.Value = Me.mMailAddress

                param = cmd.Parameters.Add("@pMailCity", SqlDbType.VarChar, 30)
                param.Value = Me.mMailCity

                param = cmd.Parameters.Add("@pMailState", SqlDbType.VarChar, 2)
                param.Value = Me.mMailState

                param = cmd.Parameters.Add("@pMailZip", SqlDbType.VarChar, 9)
                param.Value = Me.mMailZip

                param = cmd.Parameters.Add("@pTelephone1", SqlDbType.VarChar, 10)
                param.Value = Me.mTelephone1

                param = cmd.Parameters.Add("@pTelephoneCommentOne", SqlDbType.VarChar, 30)
                param.Value = Me.mTelephoneCommentOne

                param = cmd.Parameters.Add("@pTelephone2", SqlDbType.VarChar, 10)
                param.Value = Me.mTelephone2

                param = cmd.Parameters.Add("@pTelephoneCommentTwo", SqlDbType.VarChar, 30)
                param.Value = Me.mTelephoneCommentTwo

                ' LearnedOfWicCode is a one-character Char parameter, and RestrictSQLStringErrors
                ' does not shorten it.
                param = cmd.Parameters.Add("@pLearnedOfWicCode", SqlDbType.Char, 1)
                param.Value = Me.mLearnedOfWicCode

                param = cmd.Parameters.Add("@pCreateUserId", SqlDbType.VarChar, 20)
                param.Value = Me.mCreateUserId

                ' The command joins the helper's transaction only when one is open. Otherwise it
                ' runs with no transaction of its own, unlike Update, which starts one.
                If DbHelper.inTransaction Then
                    cmd.Transaction = DbHelper.Transaction
                End If

                ' The procedure's first returned value becomes the new HouseholdId. CStr turns it
                ' into a string, so later calls to Update send this value as the key.
                Me.mHouseholdId = CStr(DBUtil.ExecuteScalar(cmd, DbHelper.DatabaseConnection))
            End Using
        Catch ex As Exception
            ' On failure the helper's work is rolled back and Throw rethrows the same exception
            ' with its stack trace kept, so the caller still sees the error.
            DBUtil.Rollback(DbHelper)
            Throw
        Finally
            ' The helper is closed on both success and failure, so a caller that shares it across
            ' several calls has to allow for it being closed after Insert.
            DBUtil.Close(DbHelper)
        End Try
    End Sub


    ''' Updates changed data back to the database
    Public Sub Update(ByRef dbhelper As DRALENIA.BPDS.DataAccess.DBHelper)
        ' cmd starts as Nothing so the Finally block can tell whether the command was ever created
        ' before it disposes it.
        Dim cmd As SqlCommand = Nothing
        Dim param As SqlParameter
        Dim tran As SqlTransaction

        Try
            cmd = New SqlCommand("dbo.uspUpdateHousehold")
            cmd.CommandType = CommandType.StoredProcedure

            ' The key is sent as VarChar of size 8. It comes from HouseholdId as it stands, and no
            ' check here confirms that it is set.
            param = cmd.Parameters.Add("@pHouseholdId", SqlDbType.VarChar, 8)
            param.Value = Me.mHouseholdId

            param = cmd.Parameters.Add("@pAddress", SqlDbType.VarChar, 50)
            param.Value = Me.mAddress

            param = cmd.Parameters.Add("@pState", SqlDbType.VarChar, 2)
            param.Value = Me.mState

            param = cmd.Parameters.Add("@pZip", SqlDbType.VarChar, 9)
            param.Value = Me.mZip

            param = cmd.Parameters.Add("@pCountyCode", SqlDbType.VarChar, 3)
            param.Value = Me.mCountyCode

            param = cmd.Parameters.Add("@pLegalMunicipalityCode", SqlDbType.VarChar, 4)
            param.Value = Me.mLegalMunicipalityCode

            param = cmd.Parameters.Add("@pLocalMunicipalityCode", SqlDbType.VarChar, 4)
            param.Value = Me.mLocalMunicipalityCode

            param = cmd.Parameters.Add("@pMailAddress", SqlDbType.VarChar, 50)
            param.Value = Me.mMailAddress

            param = cmd.Parameters.Add("@pMailCity", SqlDbType.VarChar, 30)
            param.Value = Me.mMailCity

            param = cmd.Parameters.Add("@pMailState", SqlDbType.VarChar, 2)
            param.Value = Me.mMailState

            param = cmd.Parameters.Add("@pMailZip", SqlDbType.VarChar, 9)
            param.Value = Me.mMailZip

            ' ModifyUserId is the only audit field Update sends; CreateUserId and the dates are
            ' not sent.
            param = cmd.Parameters.Add("@pModifyUserId", SqlDbType.VarChar, 20)
            param.Value = Me.mModifyUserId


            param = cmd.Parameters.Add("@pAuthRepLastName", SqlDbType.VarChar, 25)
            param.Value = Me.mAuthRepLastName
            param = cmd.Parameters.Add("@pAuthRepFirstName", SqlDbType.VarChar, 20)
            param.Value = Me.mAuthRepFirstName
            param = cmd.Parameters.Add("@pAuthRepMiddleInitial", SqlDbType.Char, 1)
            param.Value = Me.mAuthRepMiddleInitial
            param = cmd.Parameters.Add("@pAltRep1LastName", SqlDbType.VarChar, 25)
            param.Value = Me.mAltRep1LastName
            param = cmd.Parameters.Add("@pAltRep1FirstName", SqlDbType.VarChar, 20)
            param.Value = Me.mAltRep1FirstName
            param = cmd.Parameters.Add("@pAltRep1MiddleInitial", SqlDbType.Char, 1)
            param.Value = Me.mAltRep1MiddleInitial
            param = cmd.Parameters.Add("@pAltRep2LastName", SqlDbType.VarChar, 25)
            param.Value = Me.mAltRep2LastName
            param = cmd.Parameters.Add("@pAltRep2FirstName", SqlDbType.VarChar, 20)
            param.Value = Me.mAltRep2FirstName
            param = cmd.Parameters.Add("@pAltRep2MiddleInitial", SqlDbType.Char, 1)
            param.Value = Me.mAltRep2MiddleInitial
            param = cmd.Parameters.Add("@pAuthRepMaritalStatus", SqlDbType.Char, 1)
            param.Value = Me.mAuthRepMaritalStatus
            param = cmd.Parameters.Add("@pAuthRepEducationLevel", SqlDbType.VarChar, 2)
            param.Value = Me.mAuthRepEducationLevel
            param = cmd.Parameters.Add("@pAuthRepRegisterToVote", SqlDbType.Char, 1)
            param.Value = Me.mAuthRepRegisterToVote

            ' When the caller already has a transaction open, the update joins it and leaves the
            ' commit to the caller. Otherwise the update starts its own transaction and commits it
            ' right after the procedure runs.
            If dbhelper.inTransaction = True Then
                cmd.Transaction = dbhelper.Transaction
                DBUtil.ExecuteNonQuery(cmd, dbhelper.DatabaseConnection)
            Else
                ' BeginTrans returns the transaction that the command must carry. The helper's
                ' CommitTrans then ends that same transaction.
                tran = dbhelper.BeginTrans()
                cmd.Transaction = tran
                DBUtil.ExecuteNonQuery(cmd, dbhelper.DatabaseConnection)

                dbhelper.CommitTrans()
            End If

        Catch ex As Exception
            ' Rollback runs for failures on either path, so an error inside a caller's transaction
            ' also rolls back that caller's transaction.
            DBUtil.Rollback(dbhelper)
            Throw
        Finally
            DBUtil.Close(dbhelper)
            ' cmd is disposed only if it was created; the check avoids a NullReferenceException
            ' when the SqlCommand constructor itself threw.
            If Not cmd Is Nothing Then
                cmd.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Cuts each listed field down to the size of its matching parameter in Insert, and is called
    ''' only from there. A value is compared by its trimmed length. When it is too long, it is
    ''' trimmed and then cut from the start. When it is not too long, it is left as it was, spaces
    ''' included.
    ''' </summary>
    Private Sub RestrictSQLStringErrors()
        'restrict sql errors for user input
        If Me.mAddress.Trim.Length > 50 Then
            mAddress = mAddress.Trim.Substring(0, 50)
        End If

        If Me.mState.Trim.Length > 2 Then
            mState = mState.Trim.Substring(0, 2)
        End If

        If Me.mZip.Trim.Length > 9 Then
            mZip = mZip.Trim.Substring(0, 9)
        End If

        If Me.mCountyCode.Trim.Length > 3 Then
            mCountyCode = mCountyCode.Trim.Substring(0, 3)
        End If

        If Me.mMailAddress.Trim.Length > 50 Then
            mMailAddress = mMailAddress.Trim.Substring(0, 50)
        End If

        If Me.mMailState.Trim.Length > 2 Then
            mMailState = mMailState.Trim.Substring(0, 2)
        End If

        If Me.mMailZip.Trim.Length > 9 Then
            mMailZip = mMailZip.Trim.Substring(0, 9)
        End If

        If Me.mTelephoneCommentOne.Trim.Length > 30 Then
            mTelephoneCommentOne = mTelephoneCommentOne.Trim.Substring(0, 30)
        End If

        If Me.mTelephoneCommentTwo.Trim.Length > 30 Then
            mTelephoneCommentTwo = mTelephoneCommentTwo.Trim.Substring(0, 30)
        End If
    End Sub

#End Region

#End Region

End Class
