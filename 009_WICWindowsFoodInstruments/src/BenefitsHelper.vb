' Moves direct-shipment food instruments out of each issuance in the ByRef list into new issuances
' and returns those in a separate list. Within one issuance, direct-shipment instruments are
' grouped by their set's FirstUseDate, each group held in a copy of that set. Instruments with no
' items, sets left with no instruments and issuances left with no sets are removed from the input
' list in place. The returned list is empty, not Nothing, when nothing is a direct shipment.
Imports System.Collections.Generic
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.FoodInstruments


Public MustInherit Class BenefitsHelper

    ''' <summary>
    ''' Separate the direct shipment issuances from the regular issuances.  
    ''' Create a separate issuance for each LDTU for shipment to an infant.
    ''' </summary>
    ''' <param name="foodInstrumentIssuanceList">foodInstrumentIssuanceList as ref</param>
    ''' <returns>a list of direct shipments for the member | Nothing if no direct shipments.</returns>
    ''' <remarks>
    ''' Manipulates foodInstrumentIssuanceList as a ref parameter by removing direct shipment issuances from the list and returning them separately
    ''' </remarks>
    Public Shared Function SplitDirectShipmentIssuances(ByRef foodInstrumentIssuanceList As FoodInstrumentIssuanceList) As FoodInstrumentIssuanceList
        Try
            Dim diSet As FoodInstrumentSet = New FoodInstrumentSet()
            Dim directShipmentList As FoodInstrumentIssuanceList = New FoodInstrumentIssuanceList()
            ' All three loops run backwards so RemoveAt never shifts an index that has not been
            ' visited yet. Because of this, the returned issuances come out in reverse of their
            ' input order.
            For i As Integer = foodInstrumentIssuanceList.Count - 1 To 0 Step -1
                ' A new table for each issuance, so sets are merged by FirstUseDate only within
                ' that issuance. Two sets with the same FirstUseDate feed a single container.
                Dim htDirectShipments As Hashtable = New Hashtable()
                For j As Integer = foodInstrumentIssuanceList(i).FoodInstrumentSets.Count - 1 To 0 Step -1
                    For k As Integer = foodInstrumentIssuanceList(i).FoodInstrumentSets(j).FoodInstruments.Count - 1 To 0 Step -1
                        If foodInstrumentIssuanceList(i).FoodInstrumentSets(j).FoodInstruments(k).DeliverySystemType = DeliverySystemType.DirectShipment Then
                            If Not htDirectShipments.Contains(foodInstrumentIssuanceList(i).FoodInstrumentSets(j).FirstUseDate) Then
                                ' The copied set keeps the original set's other properties, and
                                ' its instruments are cleared so that only direct-shipment ones
                                ' are added.
                                htDirectShipments.Add(foodInstrumentIssuanceList(i).FoodInstrumentSets(j).FirstUseDate, foodInstrumentIssuanceList(i).FoodInstrumentSets(j).Copy())
                                CType(htDirectShipments.Item(foodInstrumentIssuanceList(i).FoodInstrumentSets(j).FirstUseDate), FoodInstrumentSet).FoodInstruments.Clear()
                            End If
                            diSet = CType(htDirectShipments.Item(foodInstrumentIssuanceList(i).FoodInstrumentSets(j).FirstUseDate), FoodInstrumentSet)
                            ' A direct-shipment instrument with no items is dropped: it is removed
                            ' below but never copied.
                            If foodInstrumentIssuanceList(i).FoodInstrumentSets(j).FoodInstruments(k).FoodInstrumentItems.Count > 0 Then
                                diSet.FoodInstruments.Add(foodInstrumentIssuanceList(i).FoodInstrumentSets(j).FoodInstruments(k).Copy())
                            End If
                            htDirectShipments.Item(foodInstrumentIssuanceList(i).FoodInstrumentSets(j).FirstUseDate) = diSet
                            foodInstrumentIssuanceList(i).FoodInstrumentSets(j).FoodInstruments.RemoveAt(k)

                        ElseIf foodInstrumentIssuanceList(i).FoodInstrumentSets(j).FoodInstruments(k).FoodInstrumentItems.Count = 0 Then
                            foodInstrumentIssuanceList(i).FoodInstrumentSets(j).FoodInstruments.RemoveAt(k)
                        End If

                        ' Since k counts down, the count can only reach zero when k is 0, so the k
                        ' loop ends right after a set is removed.
                        If foodInstrumentIssuanceList(i).FoodInstrumentSets(j).FoodInstruments.Count = 0 Then
                            foodInstrumentIssuanceList(i).FoodInstrumentSets.RemoveAt(j)
                        End If
                    Next
                Next

                ' The new issuance is a copy of the current one with its sets replaced. Set order
                ' follows Hashtable enumeration, which is not tied to the input order.
                If htDirectShipments.Count > 0 Then
                    Dim fis As FoodInstrumentIssuance = Nothing
                    fis = DirectCast(foodInstrumentIssuanceList(i).Copy(), FoodInstrumentIssuance)
                    fis.FoodInstrumentSets.Clear()
                    For Each de As DictionaryEntry In htDirectShipments
                        fis.FoodInstrumentSets.Add(de.Value)
                    Next
                    directShipmentList.Add(fis)
                End If

                ' An issuance stays in the input only if some non-direct-shipment set survived.
                If foodInstrumentIssuanceList(i).FoodInstrumentSets.Count = 0 Then foodInstrumentIssuanceList.RemoveAt(i)
            Next
            Return directShipmentList

        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
