' Describes one email recipient as a BusinessObject: the address, name and recipient type, tied to
' a process name and a system name, with field mappings from EmailRecipientMapping. A typed
' collection of such recipients follows. InitObject wires the mappings into the field values and
' resets every property, with the recipient type defaulting to SendTo.
Imports DRALENIA.BPDS
Imports WIC.Common.Mapping

Namespace WIC.Common
    Public Class EmailRecipient
        Inherits BusinessObject

#Region "Private member variables"

        Private mProcessName As String
        Private mSystemName As String
        Private mEmailAddress As String
        Private mRecipientName As String
        Private mRecipientType As EmailRecipientTypeEnum

#End Region

#Region "Public properties"

        Public Property ProcessName() As String
            Get
                Return mProcessName
            End Get
            Set(ByVal Value As String)
                mProcessName = Value
            End Set

        End Property

        Public Property SystemName() As String
            Get
                Return mSystemName
            End Get
            Set(ByVal Value As String)
                mSystemName = Value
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

        Public Property RecipientName() As String
            Get
                Return mRecipientName
            End Get
            Set(ByVal Value As String)
                mRecipientName = Value
            End Set
        End Property

        ''' <summary>
        ''' Exposed as Integer but stored as the enum; CType does not check the value, so setting 7
        ''' stores 7 even if no member has that value, and the getter returns it unchanged.
        ''' </summary>
        Public Property RecipientType() As Integer
            Get
                Return mRecipientType
            End Get
            Set(ByVal Value As Integer)
                mRecipientType = CType(Value, EmailRecipientTypeEnum)
            End Set
        End Property

#End Region

#Region "CTOR"

        Public Sub New()
        End Sub


#End Region

#Region "Private methods"

        ''' <summary>
        ''' Mappings are assigned before FieldValues.Load because Load reads them; the fields are
        ''' then reset to empty strings so that no text property starts as Nothing.
        ''' </summary>
        Protected Overrides Sub InitObject()

            Me.FieldMappings = EmailRecipientMapping.GetMappings
            Me.FieldValues.Load(Me.FieldMappings)

            mProcessName = ""
            mSystemName = ""
            mEmailAddress = ""
            mRecipientName = ""
            mRecipientType = EmailRecipientTypeEnum.SendTo
        End Sub

#End Region

#Region "Public methods"

        Public Overrides Sub Verify()

            'Basic field validations have already been completed
            ' Add any object level business rules here...

        End Sub

#End Region

    End Class

    ''' <summary>
    ''' Adds only a typed indexer to BusinessObjectCollection.
    ''' </summary>
    Public Class EmailRecipients
        Inherits BusinessObjectCollection

#Region "CTOR"

        Public Sub New()
        End Sub

#End Region

#Region "Public properties"


        ''' <summary>
        ''' Casts whatever the base collection holds at the index; an item of any other type throws
        ''' InvalidCastException when read.
        ''' </summary>
        Default Public Overloads Property Item(ByVal index As Integer) As EmailRecipient
            Get
                Return CType(MyBase.Item(index), EmailRecipient)
            End Get
            Set(ByVal Value As EmailRecipient)
                MyBase.Item(index) = Value
            End Set
        End Property


#End Region


    End Class

End Namespace
