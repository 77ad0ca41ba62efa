' Holds one health note's text, type, subject and audit values and checks the ones a note
' requires. InitObject loads the HealthnoteMapping entries into FieldValues and resets the fields,
' with the type code defaulting to "1". ApplicationArea and NoteSubjectDescription are worked out
' on each read by looking their code fields up in the WIC.LocalCache dictionary, and
' AbbreviatedText cuts Text to 35 characters. Verify clears BrokenRules, then adds error rules for
' a type code the dictionary rejects, blank text, and a missing subject when the cached
' IncludeNotesSubject rule is on.
Imports WIC.LocalCache
Imports WIC.LocalCache.BusinessRules
Imports WIC.Common

''' <summary>
''' Serializable lets .NET runtime serialization handle instances; each field declared here is a
''' string, date, Integer or Boolean.
''' </summary>
<Serializable()> _
Public Class HealthNote
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Class Variables "
    ''' <summary>
    ''' Fields are Protected, so a subclass can read or set them directly without going through the
    ''' properties.
    ''' </summary>
    Protected mCreateDate As System.DateTime
    Protected mCertStartDate As System.DateTime
    Protected mCreateUserId As String
    Protected mIsProtected As Boolean
    Protected mModifyDate As System.DateTime
    Protected mModifyUserId As String
    Protected mNoteId As Integer
    Protected mStateWicId As String
    Protected mTemplate As String
    Protected mText As String
    Protected mTypeCode As String
    Protected mUpdateRecordCode As String
    Protected mApplicationArea As String
    Protected mApplicationAreaCode As String
    Protected mNoteSubjectID As String
    Protected mNoteSubjectDescription As String
    Protected mIsSystemNote As Boolean
#End Region

#Region " New "

    Public Sub New()
        MyBase.new()
    End Sub

    ''' <summary>
    ''' The id is assigned after MyBase.new returns; InitObject also sets mStateWicId to empty, so
    ''' any later InitObject call clears it.
    ''' </summary>
    Public Sub New(ByVal stateWicId As String)
        MyBase.new()

        mStateWicId = stateWicId
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' instantiate the new object
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.HealthnoteMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mNoteId = Nothing
        mStateWicId = ""
        mText = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mCertStartDate = Nothing
        mModifyUserId = ""
        mTypeCode = "1"   '1=comments (default), 2=reason
        mModifyDate = Nothing
        mUpdateRecordCode = ""
        mTemplate = ""
        ' Nothing on a Boolean is False, so a new note starts unprotected, just as IsSystemNote
        ' starts False.
        mIsProtected = Nothing
        mApplicationArea = ""
        mApplicationAreaCode = ""
        mNoteSubjectID = ""
        mNoteSubjectDescription = ""
        mIsSystemNote = False
    End Sub

#End Region

#Region " Properties "

    Public Property IsSystemNote() As Boolean
        Get
            Return mIsSystemNote
        End Get
        Set(ByVal Value As Boolean)
            mIsSystemNote = Value
        End Set
    End Property

    Public Property NoteId() As Integer
        Get
            Return mNoteId
        End Get
        Set(ByVal Value As Integer)
            mNoteId = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return mText
        End Get
        Set(ByVal Value As String)
            mText = Value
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

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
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

    ''' <summary>
    ''' 1=New note, 2=Updated note (obsolete), 3=Deleted note (HealthnoteHistory)
    ''' </summary>
    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

    Public Property Template() As String
        Get
            Return mTemplate
        End Get
        Set(ByVal Value As String)
            mTemplate = Value
        End Set
    End Property

    Public Property IsProtected() As Boolean
        Get
            Return mIsProtected
        End Get
        Set(ByVal Value As Boolean)
            mIsProtected = Value
        End Set
    End Property

    ''' <summary>
    ''' Not read from mApplicationArea: each read looks up the description for mApplicationAreaCode
    ''' in the cached dictionary's application-area list.
    ''' </summary>
    Public ReadOnly Property ApplicationArea() As String
        Get
            Return (WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.csApplicationArea, mApplicationAreaCode, False))
        End Get
    End Property

    Public Property ApplicationAreaCode() As String
        Get
            Return mApplicationAreaCode
        End Get
        Set(ByVal value As String)
            mApplicationAreaCode = value
        End Set
    End Property

    ''' <summary>
    ''' Left returns the whole text when it is shorter: 50 characters give the first 35, 10
    ''' characters give all 10, and Nothing gives an empty string.
    ''' </summary>
    Public ReadOnly Property AbbreviatedText() As String
        Get
            'return 35 chars to display in PI listview
            Return Left(mText, 35)
        End Get
    End Property

    ''' <summary>
    ''' 1 = Generic comment (default), 2 = Rejection Reason
    ''' </summary>
    Public Property TypeCode() As String
        Get
            Return mTypeCode
        End Get
        Set(ByVal Value As String)
            mTypeCode = Value
        End Set
    End Property

    Public Property NoteSubjectID() As String
        Get
            Return mNoteSubjectID
        End Get
        Set(ByVal value As String)
            mNoteSubjectID = value
        End Set
    End Property

    Public ReadOnly Property NoteSubjectDescription() As String
        Get
            ' VB treats Nothing as equal to String.Empty here, so an unset or empty subject id
            ' returns empty text without a dictionary lookup.
            If (mNoteSubjectID <> String.Empty) Then
                Return WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.csNoteSubjects, mNoteSubjectID, True)
            Else
                Return String.Empty
            End If
        End Get
    End Property

    'pre-validation (required elements are filled in)
    Public Overrides Sub Verify()
        ' Clearing first makes each call report only this run's rules.
        Me.BrokenRules.Clear()
        Dim rule As DRALENIA.BPDS.Rule
        Dim isSystemNoteGenerated As Boolean
        Dim resourceMgr As New ResourceManager

        ' The flag passed to IsValidItem ends up equal to IsSystemNote: False unless the note is a
        ' system note.
        isSystemNoteGenerated = False

        Try
            If (IsSystemNote) Then
                isSystemNoteGenerated = IsSystemNote
            End If

            'Type is required
            If (Not Dictionary.IsValidItem(Dictionary.DictionaryCategoryEnum.csHealthNoteTypes, mTypeCode, isSystemNoteGenerated)) Then
                ' An invalid type code adds this rule and skips the text check below, so an
                ' invalid type with blank text yields only this rule.
                rule = New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10094D), "", "")
                BrokenRules.Add(rule)
            ElseIf (Me.Text.Trim.Length = 0) Then
                ' Whitespace-only text counts as blank after Trim; a Text of Nothing makes Trim
                ' throw, and the Catch turns that into an error rule with the exception message.
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10032D).Replace("{Control Label}", "Note Text"), "", "NoteText")
            End If

            ' Runs whatever the outcome above, so a note can get both a type or text rule and this
            ' subject rule; it applies only when the cached IncludeNotesSubject rule returns True.
            If (WIC.LocalCache.BusinessRules.IncludeNotesSubject()) Then
                If (Me.NoteSubjectID = String.Empty) Then
                    BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10041D).Replace("{Control Label}", "Subject"), "", "NoteSubject")
                End If
            End If

        Catch ex As Exception
            ' An exception becomes one error rule with its message and no field name, joining any
            ' rules added before it was thrown.
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            resourceMgr = Nothing
        End Try
    End Sub

#End Region


End Class
