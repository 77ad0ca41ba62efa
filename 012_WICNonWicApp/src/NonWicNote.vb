' NonWicNote is one note about a woman outside WIC, held in fields mapped by NonWicNoteMapping.
' NonWicNotes is its typed collection, which DBHelper.Search fills in NonWicMananger.GetNotes.
' InitObject attaches the mappings and resets every field, and Verify records a broken rule when
' the note text is blank.
Option Strict On
Option Explicit On 

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common

<Serializable()> Public Class NonWicNotes
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Shadows the base indexer and casts the result, so callers get a NonWicNote without a cast of
    ''' their own; an item of any other type fails the CType.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As NonWicNote
        Get
            Return CType(MyBase.Item(index), NonWicNote)
        End Get
    End Property
End Class

<Serializable()> Public Class NonWicNote
    Inherits BusinessObject


    Protected mNonWicNoteId As Integer
    Protected mNonWicWomanId As Integer
    Protected mText As String
    Protected mCreateUserId As String
    Protected mCreateDate As DateTime
    Protected mModifyUserId As String
    Protected mModifyDate As DateTime

    Public Property NonWicNoteId() As Integer
        Get
            Return mNonWicNoteId
        End Get
        Set(ByVal value As Integer)
            mNonWicNoteId = value
        End Set
    End Property
    Public Property NonWicWomanId() As Integer
        Get
            Return mNonWicWomanId
        End Get
        Set(ByVal value As Integer)
            mNonWicWomanId = value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return mText
        End Get
        Set(ByVal value As String)
            mText = value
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
    ''' <summary>
    ''' Left returns at most the first 35 characters, the whole text when it is shorter, and an
    ''' empty string when the text is Nothing.
    ''' </summary>
    Public ReadOnly Property AbbreviatedText() As String
        Get
            Return Left(mText, 35)
        End Get
    End Property

    Public Sub New()
    End Sub
    ''' <summary>
    ''' The id arrives as a string and is converted with CInt, so a non-numeric value raises an
    ''' InvalidCastException.
    ''' </summary>
    Public Sub New(ByVal NonWicWomanId As String)
        Me.mNonWicWomanId = CInt(NonWicWomanId)
    End Sub
    ''' <summary>
    ''' Strings are reset to empty and the audit dates to Date.MinValue, so a freshly initialised
    ''' note fails Verify until text is set.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = NonWicNoteMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mNonWicNoteId = 0

        mNonWicWomanId = 0
        mText = ""

        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue

    End Sub


    Public Overrides Sub Verify()
        ' The rules are cleared first so that each call reflects only the current text.
        BrokenRules.Clear()

        Dim resman As New ResourceManager
        Try
            ' Text of only whitespace counts as blank after Trim. If mText is Nothing, Trim
            ' throws, and the Catch records the exception message as an error rule instead.
            If mText.Trim.Length = 0 Then BrokenRules.Add(Rule.LevelTypeEnum.Error, resman.GetString(10027), "", "NoteText")

        Catch ex As Exception
            BrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            resman = Nothing
        End Try
    End Sub
End Class
