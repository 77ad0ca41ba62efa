' Typed collection of appointment resources whose indexer casts base items. Copy builds a separate
' collection by serialising this one to an XML string with the Translator and deserialising that
' string into a new instance.
Option Strict On
Option Explicit On
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar
    Public Class AppointmentResources
        Inherits BusinessObjectCollection

        Default Public ReadOnly Property Item(ByVal index As Integer) As AppointmentResource
            Get
                Return CType(MyBase.Item(index), AppointmentResource)
            End Get
        End Property

        Public Function Copy() As AppointmentResources
            Dim oTranslator As New DRALENIA.BPDS.DataAccess.Translator
            Dim oCopy As New AppointmentResources
            Dim xml As String

            Try
                xml = String.Empty
                ' The string starts empty and carries the serialised form from toXML to fromXML;
                ' any serialisation error propagates to the caller.
                oTranslator.toXML(Me, xml)
                oTranslator.fromXML(xml, CType(oCopy, Object))

                Return oCopy
            Catch ex As Exception
                Throw (ex)
            Finally
                oTranslator = Nothing
            End Try
        End Function
    End Class
End Namespace
