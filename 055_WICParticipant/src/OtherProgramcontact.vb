''' <summary>
''' Stores one contact record in private fields exposed through pass-through properties. InitObject
''' first assigns the contact mapping table, then loads FieldValues from it, then resets every
''' field. Strings become empty, dates become DateTime.MinValue and the program id becomes zero.
''' Verify is overridden with no body. OtherProgramContacts wraps the base collection with a typed
''' indexer, so callers get OtherProgramContact items without casting.
''' </summary>
Public Class OtherProgramContact
    Inherits DRALENIA.BPDS.BusinessObject

    Private mStateWicId As String
    Private mContactDate As Date
    Private mStatelocal As String
    Private mProgramId As Integer ' PK
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#Region "Properties"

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

    Public Property Statelocal As String
        Get
            Return mStatelocal
        End Get
        Set(ByVal value As String)
            mStatelocal = value
        End Set
    End Property

    Public Property ProgramId As Integer ' PK
        Get
            Return mProgramId
        End Get
        Set(ByVal value As Integer)
            mProgramId = value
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

    Public Property ModifyUserId As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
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

#End Region

#Region "Methods "

    Protected Overrides Sub InitObject()
        ' The mappings are assigned first because FieldValues.Load consumes them on the next line.
        FieldMappings = Mapping.OtherProgramContactMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mStateWicId = ""
        ' Assigning Nothing to a Date stores DateTime.MinValue, so later code cannot tell an unset
        ' date from a null by this value.
        mContactDate = Nothing
        mStatelocal = ""
        ' Nothing on an Integer stores 0, so a fresh contact has ProgramId 0, whereas Organization
        ' starts its ids at -1.
        mProgramId = Nothing
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    ''' <summary>
    ''' The body is empty, so calling Verify accepts any combination of field values.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub


#End Region

End Class

Public Class OtherProgramContacts
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Shadows hides the base untyped Item, so indexing this collection returns OtherProgramContact
    ''' directly.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As OtherProgramContact
        Get
            ' The cast fails with InvalidCastException when the slot holds another BusinessObject
            ' type.
            Return CType(MyBase.Item(index), OtherProgramContact)
        End Get
        Set(ByVal value As OtherProgramContact)
            MyBase.Item(index) = value
        End Set
    End Property

End Class
