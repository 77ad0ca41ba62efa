' Serves as the abstract base for serializable business objects. It holds a collection of broken
' rules and a set of field mappings that is excluded from serialization, and it requires
' subclasses to supply Verify and InitObject. The constructor calls InitObject before it creates
' the Rules collection, so an InitObject override sees BrokenRules as Nothing.
Imports System.Xml.Serialization

Namespace Base

<Serializable()> Public MustInherit Class BusinessObjectBase
    Private m_oBrokenRules As Rules
    <NonSerialized()> Private m_fieldMappings As DRALENIA.BPDS.DataAccess.FieldMappings

    Public MustOverride Sub Verify()

    Protected MustOverride Sub InitObject()

    Public ReadOnly Property BrokenRules() As Rules
        Get
            Return m_oBrokenRules
        End Get
    End Property

    <XmlIgnore()> Public Property FieldMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Get
            Return m_fieldMappings
        End Get
        Set(ByVal Value As DRALENIA.BPDS.DataAccess.FieldMappings)
            m_fieldMappings = Value
        End Set
    End Property

    Public Sub New()
        InitObject()
        m_oBrokenRules = New Rules
    End Sub

    ''' <summary>
    ''' This overloads Equals rather than overriding Object.Equals, so it is chosen only when the
    ''' argument's static type is BusinessObjectBase or a subclass. Both objects are serialized
    ''' through the Translator, and they count as equal only when the two XML strings are identical.
    ''' </summary>
    Public Overloads Function Equals(ByVal Bo As BusinessObjectBase) As Boolean
        Dim thisXML As String
        Dim otherXML As String
        Try
            Dim translator As New DRALENIA.BPDS.DataAccess.Translator
            translator.toXML(Me, thisXML)
            translator.toXML(Bo, otherXML)
            If thisXML = otherXML Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
End Namespace
