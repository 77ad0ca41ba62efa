''' <summary>
''' One counselor contact as listed in a participant's contact history, read from
''' V_BFContactTopics by BFCounselorContactListItemMapping, with the topics of the contact.
''' </summary>
<Serializable()> Public Class BFCounselorContactListItem
    Inherits BFCounselorContactBase

    ''' <summary>
    ''' Spelled with "ID", unlike BFCounselorContactId on BFCounselorContact, so code that moves
    ''' values between the two classes must name each property exactly as it stands.
    ''' </summary>
    Private mBFCounselorContactID As Integer
    ''' <summary>
    ''' The counselor's display name, held beside the numeric BFCounselorId inherited from the base
    ''' class.
    ''' </summary>
    Private mBFCounselorName As String
    Private mReferred As Boolean
    ''' <summary>
    ''' Named CreatedDate here but CreateDate on BFCounselorContact. After InitObject it holds
    ''' Date.MinValue.
    ''' </summary>
    Private mCreatedDate As Date
    Private mContactType As String
    ''' <summary>
    ''' The topics of this contact. InitObject puts an empty collection here, so it is not Nothing
    ''' unless the setter is given Nothing.
    ''' </summary>
    Private mBFCounselorContactTopics As BFCounselorContactTopics

    Public Property BFCounselorContactID() As Integer
        Get
            Return mBFCounselorContactID
        End Get
        Set(ByVal Value As Integer)
            mBFCounselorContactID = Value
        End Set
    End Property

    Public Property BFCounselorName() As String
        Get
            Return mBFCounselorName
        End Get
        Set(ByVal Value As String)
            mBFCounselorName = Value
        End Set
    End Property

    Public Property Referred() As Boolean
        Get
            Return mReferred
        End Get
        Set(ByVal Value As Boolean)
            mReferred = Value
        End Set
    End Property

    Public Property CreatedDate() As Date
        Get
            Return mCreatedDate
        End Get
        Set(ByVal Value As Date)
            mCreatedDate = Value
        End Set
    End Property

    Public Property ContactType() As String
        Get
            Return mContactType
        End Get
        Set(ByVal Value As String)
            mContactType = Value
        End Set
    End Property

    Public Property BFCounselorContactTopics() As BFCounselorContactTopics
        Get
            Return mBFCounselorContactTopics
        End Get
        Set(ByVal Value As BFCounselorContactTopics)
            ' Replaces the whole collection reference rather than adding items to the existing
            ' collection.
            mBFCounselorContactTopics = Value
        End Set
    End Property

    Protected Overrides Sub InitObject()
        ' Initialize Field Mapping
        Me.FieldMappings = Mapping.BFCounselorContactListItemMapping.GetMappings()
        FieldValues.Load(Me.FieldMappings)
        ' The base reset of StateWicId, ContactDate and BFCounselorId runs after the mappings load
        ' and before the fields below are reset.
        MyBase.InitObject()
        mBFCounselorContactID = Nothing
        mBFCounselorName = ""
        mReferred = False
        mCreatedDate = Nothing
        mContactType = ""
        mBFCounselorContactTopics = New BFCounselorContactTopics
    End Sub

End Class 'BFCounselorContactListItem
