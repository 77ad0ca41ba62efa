' Keeps one household record as a business object: the street and mailing addresses, county and
' municipality codes, an authorized representative and two alternates with code and description
' fields, a change type, and create and modify stamps. The properties are plain get/set pairs
' except FormattedZip and FormattedMailZip, which lay the stored ZIP strings out as five
' characters, a dash and four more. InitObject loads the HouseholdHistoryMapping field mappings
' into FieldValues and blanks every member. Verify clears BrokenRules and turns any exception into
' an Error entry.
Imports WIC.Participant.Mapping
Imports WIC.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class HouseholdHistory : Inherits BusinessObject

#Region " Class Member Declarations "
    Private mHouseholdId As String
    ''' <summary>
    ''' The street address keeps no city field, unlike the mailing address, which has mMailCity.
    ''' </summary>
    Private mAddress, mState, mZip As String
    Private mCountyCode, mLegalMunicipalityCode, mLocalMunicipalityCode As String
    Private mMailAddress, mMailCity, mMailState, mMailZip As String
    ''' <summary>
    ''' The create and modify user and time are plain fields; nothing in this class stamps them, so
    ''' callers must set them.
    ''' </summary>
    Private mCreateUserId As String
    Private mCreateDtTm As Date
    Private mAuthRepLastName, mAuthRepFirstName, mAuthRepMiddleInitial As String
    ''' <summary>
    ''' mAuthRepRegisterToVote is a String like the other code fields, not a Boolean, and it has a
    ''' matching Desc field below.
    ''' </summary>
    Private mAuthRepRelationship, mAuthRepMaritalStatus, mAuthRepEducationLevel, mAuthRepRegisterToVote As String
    Private mAltRep1LastName, mAltRep1FirstName, mAltRep1MiddleInitial As String
    Private mAltRep1Relationship As String
    Private mAltRep2LastName, mAltRep2FirstName, mAltRep2MiddleInitial As String
    Private mAltRep2Relationship As String
    Private mChangeType As String
    ''' <summary>
    ''' Each Desc field sits beside the code field with the same stem (Relationship, EducationLevel,
    ''' MaritalStatus, RegisterToVote, and the two alternate relationships). The setters never touch
    ''' the partner, so callers must fill the code and the Desc text together.
    ''' </summary>
    Private mAuthRepRelationshipDesc, mAuthRepEducationLevelDesc, mAuthRepMaritalStatusDesc, mAuthRepRegisterToVoteDesc As String
    Private mAltRep1RelationshipDesc, mAltRep2RelationshipDesc As String
    ''' <summary>
    ''' VB names ignore case, so mModifyUserID here and the property ModifyUserid match as spelled,
    ''' as do mCreateUserId and CreateUserid.
    ''' </summary>
    Private mModifyUserID As String
    Private mModifyDtTm As Date

#End Region

#Region " Class Property Declarations "


    ''' <summary>
    ''' Every property in this region except the two formatted ZIPs only passes its field through,
    ''' so Nothing assigned to a String is kept as Nothing.
    ''' </summary>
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
    ''' Zip keeps the raw string; FormattedZip works out its output from mZip on every read rather
    ''' than storing a formatted copy.
    ''' </summary>
    Public Property Zip() As String
        Get
            Return mZip
        End Get
        Set(ByVal Value As String)
            mZip = Value
        End Set
    End Property

    ''' <summary>
    ''' "12345" gives "12345-0000" and "123456789" gives "12345-6789". A Zip shorter than nine
    ''' characters and not five, such as "" (no ZIP) or Nothing (Len returns 0), is given back
    ''' as it is.
    ''' </summary>
    Public ReadOnly Property FormattedZip() As String
        Get
            ' The = 5 test must come before the < 9 test, or a five-character ZIP such as "12345"
            ' would be returned bare instead of as "12345-0000".
            If Len(mZip) = 5 Then
                Return mZip & "-0000"
            ElseIf Len(mZip) < 9 Then
                Return mZip
            Else
                ' This branch is reached only at nine or more characters, so both Substring calls
                ' stay in range; anything past the ninth character is dropped, so "1234567890"
                ' gives "12345-6789".
                Return mZip.Substring(0, 5) & "-" & mZip.Substring(5, 4)
            End If
        End Get
    End Property

    ''' <summary>
    ''' The county code and the two municipality codes are separate strings; nothing here checks one
    ''' against another.
    ''' </summary>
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
    ''' MailZip is read by FormattedMailZip on every call; nothing here strips spaces or dashes
    ''' before the length tests.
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
    ''' Same layout as FormattedZip, applied to MailZip. On a five-character value, Substring(0, 5)
    ''' returns the whole value. A MailZip shorter than nine characters and not five is given
    ''' back as it is.
    ''' </summary>
    Public ReadOnly Property FormattedMailZip() As String
        Get
            ' The branch order is the same as in FormattedZip; a Nothing MailZip has Len 0 and
            ' falls into the < 9 branch, so Substring is never called on it.
            If Len(mMailZip) = 5 Then
                Return mMailZip.Substring(0, 5) & "-0000"
            ElseIf Len(mMailZip) < 9 Then
                Return mMailZip
            Else
                ' Characters past the ninth are dropped, as in FormattedZip.
                Return mMailZip.Substring(0, 5) & "-" & mMailZip.Substring(5, 4)
            End If
        End Get
    End Property

    Public Property CreateUserid() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDtTm() As Date
        Get
            Return mCreateDtTm
        End Get
        Set(ByVal Value As Date)
            mCreateDtTm = Value
        End Set
    End Property
  
    ''' <summary>
    ''' The authorized representative and both alternates each split the name into last, first and
    ''' middle initial, with no length limit on the initial.
    ''' </summary>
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

    ''' <summary>
    ''' ChangeType is free text; this class neither sets it nor restricts its values.
    ''' </summary>
    Public Property ChangeType() As String
        Get
            Return mChangeType
        End Get
        Set(ByVal Value As String)

            mChangeType = Value
        End Set
    End Property

    Public Property AuthRepEducationLevelDesc() As String
        Get
            Return mAuthRepEducationLevelDesc
        End Get
        Set(ByVal Value As String)
            mAuthRepEducationLevelDesc = Value
        End Set
    End Property

    Public Property AuthRepRelationshipDesc() As String
        Get
            Return mAuthRepRelationshipDesc
        End Get
        Set(ByVal Value As String)
            mAuthRepRelationshipDesc = Value
        End Set
    End Property

    Public Property AuthRepMaritalStatusDesc() As String
        Get
            Return mAuthRepMaritalStatusDesc
        End Get
        Set(ByVal Value As String)
            mAuthRepMaritalStatusDesc = Value
        End Set
    End Property

    Public Property AuthRepRegisterToVoteDesc() As String
        Get
            Return mAuthRepRegisterToVoteDesc
        End Get
        Set(ByVal Value As String)
            mAuthRepRegisterToVoteDesc = Value
        End Set
    End Property

    Public Property AltRep1RelationshipDesc() As String
        Get
            Return mAltRep1RelationshipDesc
        End Get
        Set(ByVal Value As String)
            mAltRep1RelationshipDesc = Value
        End Set
    End Property

    Public Property AltRep2RelationshipDesc() As String
        Get
            Return mAltRep2RelationshipDesc
        End Get
        Set(ByVal Value As String)
            mAltRep2RelationshipDesc = Value
        End Set
    End Property

    Public Property ModifyUserid() As String
        Get
            Return mModifyUserID
        End Get
        Set(ByVal Value As String)
            mModifyUserID = Value
        End Set
    End Property

    Public Property ModifyDtTm() As Date
        Get
            Return mModifyDtTm
        End Get
        Set(ByVal Value As Date)
            mModifyDtTm = Value
        End Set
    End Property
#End Region

#Region " Class Method Declarations "

    ''' <summary>
    ''' Only hands off to MyBase.New; member defaults are set in InitObject.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load reads it; the other order would load
    ''' whatever mappings the object held before.
    ''' </summary>
    Protected Overrides Sub InitObject()
        'Populate Field Mapping
        FieldMappings = HouseholdHistoryMapping.GetMappings
        'Call Default Values
        FieldValues.Load(FieldMappings)

        'Initialize Members
        mHouseholdId = ""
        ' Every String member starts as "" and both Dates as Nothing (Date.MinValue). With mZip
        ' and mMailZip at "", Len gives 0, so FormattedZip and FormattedMailZip return "" through
        ' their < 9 branch.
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
        mCreateUserId = ""
        ' Nothing in a Date stores Date.MinValue, so an unset CreateDtTm reads as that minimum.
        mCreateDtTm = Nothing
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
        mChangeType = ""
        mAuthRepRelationshipDesc = ""
        mAuthRepEducationLevelDesc = ""
        mAuthRepMaritalStatusDesc = ""
        mAuthRepRegisterToVoteDesc = ""
        mAltRep1RelationshipDesc = ""
        mAltRep2RelationshipDesc = ""
        mModifyUserID = ""
        ' mModifyDtTm reset to Nothing is Date.MinValue, the same as mCreateDtTm, so both read as
        ' that minimum until set.
        mModifyDtTm = Nothing
    End Sub

    ''' <summary>
    ''' Clearing BrokenRules first means a repeat call reports only what this call finds. The Catch
    ''' records any exception as one Error rule with ex.Message and empty third and fourth
    ''' arguments.
    ''' </summary>
    Public Overrides Sub Verify()
        BrokenRules.Clear()
        Dim resourceMgr As New Common.ResourceManager
        Try

            '  nothing right now

        Catch ex As Exception
            ' The exception is recorded, not rethrown, so callers see it only by reading
            ' BrokenRules after Verify returns.
            BrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ' Finally runs on the normal and the exception path alike, so the local is set to
            ' Nothing either way.
            resourceMgr = Nothing
        End Try
    End Sub

    Private Sub RestrictSQLStringErrors()

    End Sub
#End Region

End Class
