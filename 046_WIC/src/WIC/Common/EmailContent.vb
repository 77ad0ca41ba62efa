' Carries the parts of an outgoing e-mail (process and system names, priority, subject and message
' body) as a business object, with a typed collection for lists of them. InitObject sets the field
' mapping from Mapping.EmailContentMapping, passes it to FieldValues.Load and then resets the
' fields, with priority defaulting to Low.
Imports Wic.Common
Imports DRALENIA.BPDS
Namespace WIC.Common
Public Class EmailContent : Inherits BusinessObject

#Region "properties"
    Private mProcessName As String
    Private mSystemName As String
    Private mPriority As EMailPriorityTypeEnum
    Private mSubject As String
    Private mMessageContent As String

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

    ''' <summary>
    ''' The property is a String while the backing field is the enum, so Visual Basic converts
    ''' between them: the getter gives the enum's underlying number as text, and the setter converts
    ''' the text back through that number, so it expects numeric text rather than a member name.
    ''' </summary>
    Public Property Priority() As String
        Get
            Return mPriority
        End Get
        Set(ByVal Value As String)
            mPriority = Value
        End Set
    End Property

    Public Property Subject() As String
        Get
            Return mSubject
        End Get
        Set(ByVal Value As String)
            mSubject = Value
        End Set
    End Property


    Public Property MessageContent() As String
        Get
            Return mMessageContent
        End Get
        Set(ByVal Value As String)
            mMessageContent = Value
        End Set
    End Property

#End Region

#Region "constructor"

    Sub New()

    End Sub

#End Region

#Region "functions"

    Protected Overrides Sub InitObject()

        'Get field mapping from object Mapping.vb
        Me.FieldMappings = Mapping.EmailContentMapping.GetMappings

        'Init scalar values
        FieldValues.Load(Me.FieldMappings)

        mProcessName = ""
        mSystemName = ""
        mPriority = EMailPriorityTypeEnum.Low
        mSubject = ""
        mMessageContent = ""
    End Sub

    Overrides Sub Verify()
    End Sub
#End Region

End Class

Public Class EmailContents : Inherits BusinessObjectCollection


    ''' <summary>
    ''' Same typed indexer as the other collections: the getter casts the base element to
    ''' EmailContent and throws InvalidCastException for any other type.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As EmailContent
        Get
            Return CType(MyBase.Item(index), EmailContent)
        End Get
        Set(ByVal Value As EmailContent)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
End Namespace
