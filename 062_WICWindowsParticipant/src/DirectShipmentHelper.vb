' Rebuilds food instrument sets from EBT food set records as new objects and saves them together
' as one issuance. DoSaveIfDirectShipment loads each referenced set through the food instrument
' service agent and strips its identifiers and original field values with CopyObjectAsNew. It
' keeps only the instrument named by the EBT record and adjusts that instrument's quantity and
' paid fields. GetDistributionItem supplies the direct-ship flag and price from the local
' reference cache. Every set built in the loop goes into one issuance that is sent in a single
' save call.
Imports WIC.WebServices.Upload.Helpers.DataHelper
Imports System.Web.Services.Protocols
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public MustInherit Class DirectShipmentHelper

#Region "Methods"

    ''' <summary>
    ''' Returns True once the save call returns, and any exception is rethrown to the caller. An
    ''' empty EBTFoodSets still saves one issuance that holds no sets.
    ''' </summary>
    Public Shared Function DoSaveIfDirectShipment(ByVal EBTFoodSets As WIC.FoodInstruments.EBTFoodSets) As Boolean
        Dim FoodInstrumentSets As New WIC.FoodInstruments.FoodInstrumentSets
        Dim FoodInstrumentIssuances As New WIC.FoodInstruments.FoodInstrumentIssuanceList
        Dim FoodInstrumentIssuance As New WIC.FoodInstruments.FoodInstrumentIssuance()
        Try
            For Each EBTFoodSet As WIC.FoodInstruments.EBTFoodSet In EBTFoodSets
                Dim FoodInstrumentSet As WIC.FoodInstruments.FoodInstrumentSet = _
                    ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFISet(EBTFoodSet.FOODINSTRUMENTSETID)
                ' The id is zeroed before the original values are cleared, so the copy carries
                ' neither the stored key nor its loaded values.
                FoodInstrumentSet.FoodInstrumentSetID = 0
                CopyObjectAsNew(FoodInstrumentSet)
                FoodInstrumentSet.IssuedDate = Date.Today
                For Each fi As WIC.FoodInstruments.FoodInstrument In FoodInstrumentSet.FoodInstruments
                    ' Serial numbers are blanked on every instrument, including the ones removed
                    ' further down.
                    fi.SerialNo = ""
                    CopyObjectAsNew(fi)
                    If fi.FoodinstrumentId = EBTFoodSet.FOODINSTRUMENTID Then
                        For Each Item As WIC.FoodInstruments.FoodInstrumentItem In fi.FoodInstrumentItems
                            CopyObjectAsNew(Item)
                            If Item.DistributionItemId = EBTFoodSet.DISTRIBUTIONITEMID Then
                                Item.ItemQuantity = EBTFoodSet.ITEMQUANTITY
                            End If
                            Item.FoodInstrumentId = 0
                            ' Paid fields are set only for a current EBT record whose distribution
                            ' item allows direct shipping. Each such item overwrites PaidAmount,
                            ' so when there are several, the last one in the list decides the
                            ' value. For example, ItemQuantity 3 and DsPrice 2.5 give PaidAmount
                            ' "7.5".
                            If EBTFoodSet.IsCurrent Then
                                Dim fdi As WIC.FoodInstruments.FoodDistributionItem
                                fdi = GetDistributionItem(Item.DistributionItemId)
                                If fdi.AllowDirectShip Then
                                    fi.PaidAmount = CStr(Item.ItemQuantity * fdi.DsPrice)
                                    fi.PaidDate = Date.Today
                                End If
                            End If

                        Next
                    Else
                        ' -1 marks instruments that this EBT record does not name; the backward
                        ' pass below drops them.
                        fi.FoodinstrumentId = -1
                    End If
                Next
                ' Walking from the end keeps the indices of entries not yet visited valid, while
                ' RemoveAt shifts later entries down.
                For i As Integer = FoodInstrumentSet.FoodInstruments.Count - 1 To 0 Step -1
                    Dim inst As WIC.FoodInstruments.FoodInstrument = FoodInstrumentSet.FoodInstruments(i)
                    If inst.FoodinstrumentId = -1 Then
                        FoodInstrumentSet.FoodInstruments.RemoveAt(i)
                    End If
                Next
                FoodInstrumentSets.Add(FoodInstrumentSet)
            Next
            FoodInstrumentIssuance.FoodInstrumentSets = FoodInstrumentSets
            FoodInstrumentIssuances.Add(FoodInstrumentIssuance)
            FoodInstrumentIssuances = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(FoodInstrumentIssuances, False)
            Return True
        Catch ex As Exception
            Throw ex
        Finally
            FoodInstrumentSets = Nothing
            FoodInstrumentIssuances = Nothing
            FoodInstrumentIssuance = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sets OriginalValue to Nothing on every field value, leaving only the current values on the
    ''' object.
    ''' </summary>
    Private Shared Sub CopyObjectAsNew(ByRef bo As DRALENIA.BPDS.BusinessObject)
        For i As Int32 = 0 To bo.FieldValues.Count - 1
            bo.FieldValues(i).OriginalValue = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Loads the cached distribution items filtered to one id and returns the first. An empty
    ''' result makes fdis(0) fail. That failure, like any other, is rethrown as a plain Exception
    ''' whose message is the fixed text followed directly by the original message.
    ''' </summary>
    Private Shared Function GetDistributionItem(ByVal distributionitemid As Int32) As WIC.FoodInstruments.FoodDistributionItem
        Try

            Dim fdis As New WIC.FoodInstruments.FooddistributionItems
            Dim locref As New LocalCache.LocalReferenceData
            Dim fdiFilters As New Filters

            fdiFilters.Add(New Filter("DistributionItemId", OperatorType.All, distributionitemid), ComparerType.Equal)

            locref.GetData(LocalCache.LocalReferenceData.TableEnum.DistributionItem, WIC.FoodInstruments.Mapping.FoodDistributionItemMapping.GetMappings, fdis, fdiFilters, False)

            Return fdis(0)
        Catch ex As Exception
            Throw New Exception("An exception occured when trying to find FDI" & ex.Message)
        End Try
    End Function
#End Region

End Class
