' Typed collection of AlertListItem objects whose indexer casts the base collection's items. Its
' Copy method builds a new collection through an XML round trip.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

<Serializable()> _
Public Class AlertListItems
    Inherits BusinessObjectCollection
    Default Public Shadows Property Item(ByVal index As Integer) As AlertListItem
        Set(ByVal value As AlertListItem)
            MyBase.Item(index) = value
        End Set
        Get
            Return CType(MyBase.Item(index), AlertListItem)
        End Get
    End Property

    Public Function Copy() As AlertListItems

        Dim objTranslator As New DataAccess.Translator
        Dim objTo As AlertListItems

        objTo = New AlertListItems

        Try
            Dim sXMLData As String = String.Empty

            ' The copy is produced by writing this collection to XML text and reading that text
            ' into the fresh collection, not by adding the existing items to it.
            objTranslator.toXML(Me, sXMLData)
            objTranslator.fromXML(sXMLData, objTo)

        Catch ex As Exception

            Throw (ex)
        Finally
            objTranslator = Nothing
        End Try

        Return objTo

    End Function

End Class
