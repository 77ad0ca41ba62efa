' Collection of food instrument issuances with a typed indexer, a check for direct shipment
' contents and a copy made through XML.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Utilities
Imports DRALENIA.BPDS.Utilities.Extensions
Imports WIC.Common
Imports WIC.Common.Enums
Imports System.ComponentModel
Imports System.Linq


Public Class FoodInstrumentIssuanceList
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As FoodInstrumentIssuance
        Get
            Return MyBase.Item(index)
        End Get
    End Property

    Public ReadOnly Property HasDirectShipItems As Boolean
        Get
            ' Walks issuances, then their sets, then each instrument, and returns True at the
            ' first direct-shipment instrument with at least one item; an empty list or one with
            ' no such instrument gives False.
            For Each fi As FoodInstrumentIssuance In Me
                For Each fiSet As FoodInstrumentSet In fi.FoodInstrumentSets
                    For Each foodInstr As FoodInstrument In fiSet.FoodInstruments
                        If foodInstr.DeliverySystemType = DeliverySystemType.DirectShipment And foodInstr.FoodInstrumentItems.Count > 0 Then Return True
                    Next
                Next
            Next

            Return False

        End Get
    End Property

    ''' <summary>
    ''' The copy is rebuilt from XML text written out from this list rather than by copying
    ''' references. No return type is declared, so callers receive an Object and must cast it.
    ''' </summary>
    Public Function Copy()
        Dim t As New DRALENIA.BPDS.DataAccess.Translator()
        Dim foodPkgIssuanceListCopy As New FoodInstrumentIssuanceList

        Try
            Dim strXmlWriteOut As String = String.Empty
            t.toXML(Me, strXmlWriteOut)
            t.fromXML(strXmlWriteOut, foodPkgIssuanceListCopy)

        Catch exp As Exception

            Throw exp

        Finally

            t = Nothing

        End Try

        Return foodPkgIssuanceListCopy
    End Function
End Class
