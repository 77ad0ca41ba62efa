' Holds one signature record: its id, the date and time of signing, the signature content as a
' string in CSignature, and create and modify audit stamps. The constructor runs InitObject, which
' binds the mappings from InventoryIssuedEsignMapping, loads FieldValues with them and resets
' every backing field; Verify adds no rules.
Imports RALRIVEL.Inventory.Mapping
Namespace WIC.Inventory
    ''' <summary>
    ''' Properties are direct get/set pairs; the signature and its time are stored exactly as the
    ''' caller supplies them.
    ''' </summary>
    Public Class InventoryIssuedEsign
        Inherits DRALENIA.BPDS.BusinessObject

#Region "  Declarations  "
        'These are private variables that the class uses to hold the property value.
        'The values of these variables are not directly exposed to the client:

        Private mInventoryIssuedESignId As Integer
        Private mSignedDateTime As Date
        ''' <summary>
        ''' CSignature is an unrestricted String; nothing here limits its length or format.
        ''' </summary>
        Private mCSignature As String
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date
#End Region

#Region "  Properties  "

        Public Property InventoryIssuedESignId() As Integer
            Get
                Return mInventoryIssuedESignId
            End Get
            Set(ByVal Value As Integer)
                mInventoryIssuedESignId = Value
            End Set
        End Property

        Public Property SignedDateTime() As Date
            Get
                Return mSignedDateTime
            End Get
            Set(ByVal Value As Date)
                mSignedDateTime = Value
            End Set
        End Property

        Public Property CSignature() As String
            Get
                Return mCSignature
            End Get
            Set(ByVal Value As String)
                mCSignature = Value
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

#End Region

#Region "  Constructors  "

        Public Sub New()
            MyBase.New()

            ' InitObject runs after the base constructor, so the mappings are in place before any
            ' property is set by a caller.
            InitObject()

        End Sub

#End Region

#Region "  Public Methods  "

        ''' <summary>
        ''' FieldMappings is assigned first because the next step passes it to FieldValues.Load.
        ''' </summary>
        Protected Overrides Sub InitObject()
            ' This sub initializes the object. 

            MyBase.FieldMappings = InventoryIssuedEsignMapping.GetMappings()

            'Load the fieldvalues collection with the mappings
            FieldValues.Load(FieldMappings)

            Me.mInventoryIssuedESignId = 0
            ' SignedDateTime starts at the midnight literal, which equals Date.MinValue, so an
            ' object never signed reads as Date.MinValue, not the current time.
            Me.mSignedDateTime = #12:00:00 AM#
            Me.mCSignature = ""
            Me.mCreateUserId = ""
            Me.mCreateDate = #12:00:00 AM#
            Me.mModifyUserId = ""
            Me.mModifyDate = #12:00:00 AM#
        End Sub

        ''' <summary>
        ''' No rules are added, so an empty CSignature or a Date.MinValue signing time passes this
        ''' check.
        ''' </summary>
        Public Overrides Sub Verify()
            'called by the BusinessList.Add method
            'called by the BusinessList.Insert method
            'called by the ValidationScheme.Check

        End Sub
#End Region

    End Class

End Namespace
