' Keeps one FieldValue per property name; Load builds the set from a FieldMappings, and callers
' read entries back by position.
Namespace DataAccess
    <Serializable()> _
    Public Class FieldValues
        Inherits System.Collections.Specialized.NameObjectCollectionBase

        ''' <summary>
        ''' Clears first, then adds an empty FieldValue for each mapping in mapping order. Only the
        ''' name is copied, so both values start as Nothing, and duplicate property names collapse
        ''' into a single entry because Add replaces.
        ''' </summary>
        Public Sub Load(ByVal fieldMappings As FieldMappings)
            Dim nbrOfFields As Integer
            Dim i As Integer
            Dim fm As FieldMapping
            Dim fv As FieldValue

            nbrOfFields = fieldMappings.Count
            Me.Clear()

            For i = 0 To (nbrOfFields - 1)
                fm = fieldMappings.Item(i)
                fv = New FieldValue
                fv.PropertyName = fm.PropertyName
                Me.Add(fv)
            Next

        End Sub

        Public Sub Add(ByVal obj As FieldValue)
            ' Every entry with the same name is removed before the add, so names stay unique and a
            ' replaced entry moves to the end: adding A, B and then A again leaves B, A.
            If Me.BaseGet(obj.PropertyName) IsNot Nothing Then
                Me.BaseRemove(obj.PropertyName)
            End If
            MyBase.BaseAdd(obj.PropertyName, obj)
        End Sub

        Public Sub Clear()
            MyBase.BaseClear()
        End Sub

        Default Public Property Item(ByVal index As Integer) As FieldValue
            Get
                Return CType(MyBase.BaseGet(index), FieldValue)
            End Get
            Set(ByVal Value As FieldValue)
            End Set
        End Property

        Public Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Sub New()
            MyBase.New()
        End Sub

    End Class
End Namespace
