' Defines SequenceNumber, a BusinessObject pairing a key code with the last number used under it,
' and SequenceNumbers, a typed collection of them. InitObject sets the field mappings from the
' SequenceNumber mapping, loads FieldValues, and resets the key to an empty string and the counter
' to 0; the constructor itself does nothing.
Imports DRALENIA.BPDS

''' <summary>
''' SequenceNumber definition
''' </summary>
Public Class SequenceNumber
    Inherits BusinessObject

    Private mKeyCode As String
    Public Property KeyCode() As String
        Get
            Return mKeyCode
        End Get
        Set(ByVal Value As String)
            mKeyCode = Value
        End Set
    End Property

    Private mLastNumberUsed As Integer
    Public Property LastNumberUsed() As Integer
        Get
            Return mLastNumberUsed
        End Get
        Set(ByVal Value As Integer)
            mLastNumberUsed = Value
        End Set
    End Property

    Public Sub New()
    End Sub


    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.SequenceNumberMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mKeyCode = ""
        mLastNumberUsed = 0
    End Sub 'InitObject

    Public Overrides Sub Verify()
    End Sub                    'Verify
End Class                    '  SequenceNumber

Public Class SequenceNumbers
    Inherits BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As SequenceNumber
        Get
            ' The base collection's item is cast to SequenceNumber, so an element of any other
            ' type throws InvalidCastException; the index is passed to the base Item unchanged.
            Return CType(MyBase.Item(index), SequenceNumber)
        End Get
    End Property
End Class
