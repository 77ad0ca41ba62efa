' Pairs a mail merge field name with a property name, and keeps such pairs in an ArrayList
' subclass whose indexer returns them typed. Option Strict requires the explicit CType cast in
' that indexer.
Option Strict On
Option Explicit On


Namespace Global.WIC.MailMerge
Public Class MailMergeFieldMapping
    Private mPropertyName As String
    Private mMailMergeField As String

    Public Property PropertyName() As String
        Get
            Return mPropertyName
        End Get
        Set(ByVal Value As String)
            mPropertyName = Value
        End Set
    End Property
    Public Property MailMergeField() As String
        Get
            Return mMailMergeField
        End Get
        Set(ByVal Value As String)
            mMailMergeField = Value
        End Set
    End Property

    ''' <summary>
    ''' The merge field name comes first and the property name second, the reverse of the order the
    ''' properties are declared.
    ''' </summary>
    Public Sub New(ByVal mailMergeFieldName As String, ByVal propertyName As String)
        mPropertyName = propertyName
        mMailMergeField = mailMergeFieldName
    End Sub
End Class

Public Class MailMergeFieldMappings
    Inherits System.Collections.ArrayList

    ''' <summary>
    ''' Shadows replaces only the indexer, so Add and other ArrayList members still accept any
    ''' object. Reading an element that is not a mapping here makes CType throw
    ''' InvalidCastException.
    ''' </summary>
    Default Public Shadows Property item(ByVal index As Integer) As MailMergeFieldMapping
        Get
            Return CType(MyBase.Item(index), MailMergeFieldMapping)
        End Get
        Set(ByVal Value As MailMergeFieldMapping)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
End Namespace
