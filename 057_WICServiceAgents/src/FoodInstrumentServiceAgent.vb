' Gives client code one entry point for food instrument work: reading, voiding and reprinting
' instruments and sets, EBT issuances and their cross references, food prescriptions, food items,
' UPCs and limits, benefit batches, redemptions and a fiscal redemption report. Most methods test
' IsOnline first. When online, they call the remote FoodInstrumentServices, turning business
' objects into XML strings with Translator or DataSetTranslator and reading the reply back.
' Otherwise they call a local FoodInstrumentsManager, EbtIssuance or EbtCategories object that
' returns the same types directly. Each catch block rethrows, so errors reach the caller. The
' report method alone runs its loading step through a BackgroundReportProgressWorker handler that
' fills a DataSet passed to it.
Imports DRALENIA.BPDS.DataAccess
Imports BO = WIC.FoodInstruments
Imports WIC.FoodInstruments
Imports WIC.Participant
Imports WIC.Common

''' <summary>
''' IsOnline, ServiceInstance and Instance are used throughout but not declared in this class, so
''' they come from ServiceAgentBase or its surroundings. IsOnline is evaluated at each call rather
''' than stored here, so the path chosen can differ from one call to the next if its value changes.
''' </summary>
Public Class FoodInstrumentServiceAgent
    Inherits ServiceAgentBase

    ''' <summary>The void status a benefit batch history search asks for (the voidStatus argument of
    ''' GetBatchIssueHistory, 1 by default).</summary>
    Public Enum VoidedCheckStatusEnum
        ''' <summary>
        ''' GetBatchIssueHistory takes voidStatus as a plain Integer, so a caller converts one of
        ''' these members with CInt before passing it; leaving the argument out gives 1, the value
        ''' of All.
        ''' </summary>
        All = 1
        NotVoided = 2
        Voided = 3
    End Enum


    ' **********************************************************************
    '
    '  Constructor
    '
    ' **********************************************************************
    Friend Sub New()
        MyBase.New()
    End Sub


    ' local members
    Private Const mAllIssuances As String = "000000000000000"


#Region " Methods and Functions "
    Private mServiceSites As WIC.Utilities.ServiceSites

    ''' <summary> 
    ''' Returns a FoodInstrumentSet object by serial number.
    ''' </summary>
    Public Function GetFoodInstrumentSet(ByVal serialNumber As String) As BO.FoodInstrumentSet

        ' create the object
        Dim fi As New BO.FoodInstrumentSet

        ' The methods below share this shape. Online, a Translator reads the service's XML reply
        ' into the object created just above. Offline, the manager's return value replaces that
        ' object outright, so whatever the manager hands back is what the caller receives.
        If IsOnLine Then
            Try
                ' load from the DataBase
                Dim trans As New Translator
                Dim strSetInfo As String
                ' The serial number goes to the service exactly as given; neither path trims or
                ' checks it in this method.
                strSetInfo = ServiceInstance.FoodInstrumentServices().GetFoodInstrumentSet(serialNumber)
                trans.fromXML(strSetInfo, fi)
                ' Setting trans to Nothing only drops this local reference; the same step ends
                ' most online branches in this class.
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            ' Offline path: there is no XML step, and the local manager reads the store directly
            ' and returns the business object.
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                fi = mgr.GetFoodInstrumentSet(serialNumber)

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return fi
    End Function

    ''' <summary> 
    ''' VoidFoodInstrument voids a food instrument and returns a bunch of FoodInstrumentIssuance object s that have void information populated.
    ''' </summary>
    Public Function VoidFoodInstrument(ByVal serialNumber As String, _
                                       ByVal voidDate As Date, _
                                       ByVal reasonCode As String, _
                                       ByVal toReprint As Boolean, _
                                       ByVal fisets As BO.FoodInstrumentSets, _
                                       ByVal modeEnum As WIC.Common.ModeEnum, _
                                       ByVal reprintReason As WIC.Common.ReprintReasonEnum, _
                                       Optional ByVal benefitsRePrintReasonEnum As WIC.Common.BenefitsRePrintReasonEnum = 0 _
                                       ) As BO.FoodInstrumentIssuanceList

        ' create the object
        Dim fiil As New BO.FoodInstrumentIssuanceList

        ' Voiding and the optional reprint happen in one call on both paths. toReprint, modeEnum
        ' and both reprint reasons pass through unchanged, and benefitsRePrintReasonEnum is 0 when
        ' the caller leaves it out.
        If IsOnLine Then
            Try
                Dim trans As New Translator
                Dim strVoid As String

                ' Starts empty so that, when fisets is Nothing, the service receives an empty
                ' string instead of serialized sets.
                Dim strClientSets As String = String.Empty
                If fisets IsNot Nothing Then
                    trans.toXML(fisets, strClientSets)
                End If
                ' The argument order here matches the offline manager call below, so a new
                ' parameter has to be added to both calls in the same position.
                strVoid = ServiceInstance.FoodInstrumentServices().VoidFoodInstrument(serialNumber, voidDate, reasonCode, toReprint, strClientSets, modeEnum, reprintReason, benefitsRePrintReasonEnum)
                ' An empty reply is not deserialized, so the method then returns the empty list
                ' created above rather than Nothing.
                If strVoid <> String.Empty Then
                    trans.fromXML(strVoid, fiil)
                End If
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                'create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                fiil = mgr.VoidFoodInstrument(serialNumber, voidDate, reasonCode, toReprint, fisets, modeEnum, reprintReason, benefitsRePrintReasonEnum)

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw
            End Try
        End If

        ' return the object
        Return fiil
    End Function

    ''' <summary>
    ''' Returns a collection of FoodInstrumentListItem objects for a household
    ''' that are suitable for display on the search results.
    ''' </summary>
    Public Function GetFisByLastUseDate(ByVal householdId As String, ByVal stateWicId As String, ByVal DT As DateTime, ByVal agencyId As String) As BO.FoodInstrumentListItems
        ' create the object
        Dim fis As New BO.FoodInstrumentListItems

        ' Both paths receive the same four arguments. DT keeps its time of day, because no code in
        ' this method strips it.
        If IsOnLine Then
            Try
                ' load from the DataBase
                Dim trans As New Translator
                Dim strFis As String
                strFis = ServiceInstance.FoodInstrumentServices().GetFisByLastUseDate(householdId, stateWicId, DT, agencyId)
                trans.fromXML(strFis, fis)
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                fis = mgr.GetFisByLastUseDate(householdId, stateWicId, DT, agencyId)

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return fis
    End Function

    ''' <summary>
    ''' Reads the history of food instrument sets for one state id. The result is the collection
    ''' read from the service reply, or the one the manager returns, with no filtering added here.
    ''' </summary>
    Public Function GetFISetHistory(ByVal stateWicId As String) As BO.FISetHistoryItems
        ' create the object
        Dim fshis As New BO.FISetHistoryItems

        ' IsOnline and IsOnLine name the same member, because Visual Basic identifiers are not
        ' case sensitive; the same holds for type names such as BO.fihistoryitems below.
        If IsOnline Then
            Try
                ' load from the DataBase
                Dim trans As New Translator
                Dim strFisHistItems As String
                strFisHistItems = ServiceInstance.FoodInstrumentServices().GetFISetHistory(stateWicId)
                trans.fromXML(strFisHistItems, fshis)
                trans = Nothing

            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                fshis = mgr.GetFISetHistory(stateWicId)

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return fshis
    End Function

    ''' <summary>
    ''' Same shape as GetFISetHistory, but for individual food instruments; New BO.fihistoryitems
    ''' creates the FIHistoryItems type named in the signature.
    ''' </summary>
    Public Function GetFIHistory(ByVal stateWicId As String) As BO.FIHistoryItems
        ' create the object
        Dim fihis As New BO.fihistoryitems

        If IsOnLine Then
            Try
                ' load from the DataBase
                Dim trans As New Translator
                Dim strFiHistItems As String
                strFiHistItems = ServiceInstance.FoodInstrumentServices().GetFIHistory(stateWicId)
                trans.fromXML(strFiHistItems, fihis)
                trans = Nothing

            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                fihis = mgr.GetFIHistory(stateWicId)

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If


        ' return the object
        Return fihis
    End Function

    ''' <summary>
    ''' Looks up EBT food sets for one state id, base food category and as-of date. All three values
    ''' reach the service or the manager unchanged, and online the reply is read into the collection
    ''' made above.
    ''' </summary>
    Public Function GetEBTFoodSets(ByVal stateWicId As String, _
                                   ByVal BaseFoodCategoryID As String, _
                                   ByVal AsOfDate As DateTime) As BO.EBTFoodSets

        ' create the object
        Dim EBTFoodSets As New BO.EBTFoodSets

        If IsOnline Then
            Try
                ' load from the DataBase
                Dim trans As New Translator
                Dim strPendingFoodSets As String
                strPendingFoodSets = ServiceInstance.FoodInstrumentServices().GetEBTFoodSets(stateWicId, BaseFoodCategoryID, AsOfDate)
                trans.fromXML(strPendingFoodSets, EBTFoodSets)
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                EBTFoodSets = mgr.GetEBTFoodSets(stateWicId, BaseFoodCategoryID, AsOfDate)

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return EBTFoodSets
    End Function

    ''' <summary>
    ''' Takes an array of issuance numbers and sends the whole array in a single call on either
    ''' path. GetEBTFoodSetsByIssuanceNumber reuses this method for a single number.
    ''' </summary>
    Public Function GetEBTFoodSetsByIssuanceNumbers(ByVal EBTIssuanceNumbers As Integer()) As BO.EBTFoodSets

        ' create the object
        Dim EBTFoodSets As New BO.EBTFoodSets

        If IsOnline Then
            Try
                ' load from the DataBase
                Dim trans As New Translator
                Dim strPendingFoodSets As String
                ' The array goes into the service call as it is; an empty array is forwarded
                ' without a check.
                strPendingFoodSets = ServiceInstance.FoodInstrumentServices().GetEBTFoodSetsByIssuanceNumbers(EBTIssuanceNumbers)
                trans.fromXML(strPendingFoodSets, EBTFoodSets)
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase

                EBTFoodSets = mgr.GetEBTFoodSetsByIssuanceNumbers(EBTIssuanceNumbers)

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return EBTFoodSets
    End Function

    ''' <summary>
    ''' Returns EBT Food Sets
    ''' </summary>
    Public Function GetEBTFoodSetsByIssuanceNumber(ByVal EBTIssuanceNumber As Integer) As BO.EBTFoodSets
        ' Dim intAr(0) declares an upper bound of 0, so the array has exactly one slot. Issuance
        ' 42, for example, becomes {42} and then goes through the array version on either path.
        Dim intAr(0) As Integer
        intAr(0) = EBTIssuanceNumber

        Return Me.GetEBTFoodSetsByIssuanceNumbers(intAr)

    End Function

    ''' <summary>
    ''' Fetches the EBT cross reference for one food instrument set id, with an empty online reply
    ''' handled as no result.
    ''' </summary>
    Public Function GetEBTIssuanceCrossRef(ByVal foodInstrumentSetId As Int32) As BO.EBTIssuanceCrossRef
        ' create the object
        Dim EBTIssuanceCrossRef As New BO.EBTIssuanceCrossRef

        If IsOnline Then
            Try
                ' load from the DataBase
                Dim trans As New Translator
                Dim strInfo As String
                strInfo = ServiceInstance.FoodInstrumentServices().GetEBTIssuanceCrossRef(foodInstrumentSetId)
                ' An empty reply means no cross reference. Online, the method then returns Nothing
                ' instead of the empty object, so callers must test for Nothing; offline, the
                ' manager's own result is returned.
                If strInfo = "" Then
                    EBTIssuanceCrossRef = Nothing
                Else
                    trans.fromXML(strInfo, EBTIssuanceCrossRef)
                End If
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                EBTIssuanceCrossRef = mgr.GetEBTIssuanceCrossRef(foodInstrumentSetId)

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return EBTIssuanceCrossRef
    End Function


    ''' <summary>
    ''' The issuance numbers arrive as one string and are passed on untouched; this method does no
    ''' splitting or checking of them.
    ''' </summary>
    Public Function GetEBTIssuanceCrossRefs(ByVal issuanceNumbers As String) As BO.EBTIssuanceCrossRefs
        ' create the object
        Dim EBTIssuanceCrossRefs As New BO.EBTIssuanceCrossRefs

        If IsOnline Then
            Try
                ' load from the DataBase
                Dim trans As New Translator
                Dim strInfo As String
                strInfo = ServiceInstance.FoodInstrumentServices().GetEBTIssuanceCrossRefs(issuanceNumbers)
                ' Empty reply: the result becomes Nothing, not an empty collection.
                If strInfo = "" Then
                    EBTIssuanceCrossRefs = Nothing
                Else
                    trans.fromXML(strInfo, EBTIssuanceCrossRefs)
                End If
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                EBTIssuanceCrossRefs = mgr.GetEBTIssuanceCrossrefs(issuanceNumbers)
                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return EBTIssuanceCrossRefs
    End Function

    ''' <summary>
    ''' Same flow as GetEBTIssuanceCrossRefs, but both paths call the incomplete cross reference
    ''' query; an empty online reply again gives Nothing.
    ''' </summary>
    Public Function GetIncompleteEBTIssuanceCrossrefs(ByVal issuanceNumbers As String) As BO.EBTIssuanceCrossRefs
        ' create the object
        Dim EBTIssuanceCrossRefs As New BO.EBTIssuanceCrossRefs

        If IsOnline Then
            Try
                ' load from the DataBase
                Dim trans As New Translator
                Dim strInfo As String
                strInfo = ServiceInstance.FoodInstrumentServices().GetIncompleteEBTIssuanceCrossrefs(issuanceNumbers)
                If strInfo = "" Then
                    EBTIssuanceCrossRefs = Nothing
                Else
                    trans.fromXML(strInfo, EBTIssuanceCrossRefs)
                End If
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                EBTIssuanceCrossRefs = mgr.GetIncompleteEBTIssuanceCrossrefs(issuanceNumbers)
                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return EBTIssuanceCrossRefs
    End Function


    ''' <summary>
    ''' Save the data to the database
    ''' </summary>
    Public Function SaveEBTIssuanceCrossrefs(ByVal ebtIssuanceCrossRefs As BO.EBTIssuanceCrossRefs) As BO.EBTIssuanceCrossRefs
        ' Online, the argument is only serialized and never written to. Callers must use the
        ' returned collection, which is filled from the reply, or Nothing when the reply is empty.
        ' Offline, the manager's return value is passed back.
        Dim updatedEBTIssuanceCrossRefs As New BO.EBTIssuanceCrossRefs
        If IsOnline Then
            Try
                Dim trans As New Translator
                Dim strCrossRefs As String = ""
                ' Serialization comes before the call so the whole collection travels to the
                ' service as one XML string.
                trans.toXML(ebtIssuanceCrossRefs, strCrossRefs)

                Dim objectXml As String
                objectXml = ServiceInstance.FoodInstrumentServices().SaveEBTIssuanceCrossrefs(strCrossRefs)
                If objectXml = "" Then
                    updatedEBTIssuanceCrossRefs = Nothing
                Else
                    trans.fromXML(objectXml, updatedEBTIssuanceCrossRefs)
                End If
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try

        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' save from the DataBase
                updatedEBTIssuanceCrossRefs = mgr.SaveEBTIssuanceCrossrefs(ebtIssuanceCrossRefs)

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return updatedEBTIssuanceCrossRefs

    End Function

    ''' <summary>
    ''' Calling GetFoodInstrumentItemsWithLinkedItems with the same id and isEbt left False gives
    ''' the same result as this method on both paths.
    ''' </summary>
    Public Function GetFoodInstrumentItems(ByVal foodInstrumentId As Int32) As BO.FoodInstrumentItems

        ' create the object
        Dim fiis As New BO.FoodInstrumentItems

        If IsOnline Then
            Try
                ' load from the DataBase
                Dim trans As New Translator
                Dim strItems As String
                ' Uses the same linked-items service call as
                ' GetFoodInstrumentItemsWithLinkedItems, with the isEbt flag False, and the same
                ' manager call offline.
                strItems = ServiceInstance.FoodInstrumentServices().GetFoodInstrumentItemsWithLinkedItems(foodInstrumentId, False)
                trans.fromXML(strItems, fiis)
                trans = Nothing

            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                fiis = mgr.GetFoodInstrumentItemsWithLinkedItems(foodInstrumentId)

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return fiis
    End Function

    ''' <summary>
    ''' isEbt reaches only the service; offline, the manager call receives the id alone.
    ''' </summary>
    Public Function GetFoodInstrumentItemsWithLinkedItems(ByVal foodInstrumentId As Int32, Optional ByVal isEbt As Boolean = False) As BO.FoodInstrumentItems

        ' create the object
        Dim fiis As New BO.FoodInstrumentItems

        If IsOnline Then
            Try
                ' load from the DataBase
                Dim trans As New Translator
                Dim strItems As String
                ' Online, the isEbt flag travels with the id; it is False unless the caller sets
                ' it.
                strItems = ServiceInstance.FoodInstrumentServices().GetFoodInstrumentItemsWithLinkedItems(foodInstrumentId, isEbt)
                trans.fromXML(strItems, fiis)
                trans = Nothing

            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                fiis = mgr.GetFoodInstrumentItemsWithLinkedItems(foodInstrumentId)

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return fiis
    End Function

    ''' <summary>
    ''' Reads item details for one food instrument, narrowed to one distribution item. Both ids
    ''' reach the service or the manager unchanged.
    ''' </summary>
    Public Function GetFoodInstrumentItemDetailsByDistributionItemId(ByVal foodInstrumentId As Int32, ByVal distributionItemId As Int32 _
                                                                     ) As BO.FoodInstrumentItemDetails

        ' create the object
        Dim fiitems As New BO.FoodInstrumentItemDetails

        If IsOnline Then
            Try
                ' load from the DataBase
                Dim trans As New Translator
                Dim strItems As String
                strItems = ServiceInstance.FoodInstrumentServices().GetFoodInstrumentItemDetailsByDistributionItemId(foodInstrumentId, distributionItemId)
                trans.fromXML(strItems, fiitems)
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                fiitems = mgr.GetFoodInstrumentItemDetailsByDistributionItemId(foodInstrumentId, distributionItemId)

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return fiitems
    End Function

    ''' <summary>
    ''' Finds a single food instrument by serial number; the empty reply case is handled just below.
    ''' </summary>
    Public Function GetFoodInstrument(ByVal serialNum As String) As BO.FoodInstrument

        ' create the object
        Dim fi As New BO.FoodInstrument

        If IsOnline Then
            Try
                ' load from the DB
                Dim trans As New Translator
                Dim xmlFI As String
                xmlFI = ServiceInstance.FoodInstrumentServices().GetFoodInstrument(serialNum)
                ' Empty online reply: the method returns Nothing rather than the new object, so
                ' callers must check for Nothing before use.
                If xmlFI = "" Then
                    fi = Nothing
                Else
                    trans.fromXML(xmlFI, fi)
                End If
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DB
                fi = mgr.GetFoodInstrument(serialNum)

                'clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return fi
    End Function

    ''' <summary>
    ''' Same lookup as GetFoodInstrument, but by id. The id is a String here and is passed on as
    ''' text.
    ''' </summary>
    Public Function GetFoodInstrumentByID(ByVal FoodInstrumentID As String) As BO.FoodInstrument

        ' create the object
        Dim fi As New BO.FoodInstrument

        If IsOnline Then
            Try
                ' load from DB
                Dim trans As New Translator
                Dim xmlFI As String
                xmlFI = ServiceInstance.FoodInstrumentServices().GetFoodInstrumentByID(FoodInstrumentID)
                If xmlFI = "" Then
                    fi = Nothing
                Else
                    trans.fromXML(xmlFI, fi)
                End If
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DB
                fi = mgr.GetFoodInstrumentByID(FoodInstrumentID)

                'clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return fi
    End Function

    ''' <summary>
    ''' Lists the food instruments of one set. An empty online reply returns Nothing instead of an
    ''' empty collection.
    ''' </summary>
    Public Function GetFoodInstrumentsByFoodInstrumentSetID(ByVal FoodInstrumentSetID As String) As BO.FoodInstruments

        ' create the object
        Dim fiList As New BO.FoodInstruments

        If IsOnline Then
            Try
                'load from DB
                Dim trans As New Translator
                Dim xmlFIList As String
                xmlFIList = ServiceInstance.FoodInstrumentServices().GetFoodInstrumentsByFoodInstrumentSetID(FoodInstrumentSetID)
                If xmlFIList = "" Then
                    fiList = Nothing
                Else
                    trans.fromXML(xmlFIList, fiList)
                End If
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                'create the object
                Dim mgr As New BO.FoodInstrumentsManager

                'load from DB
                fiList = mgr.GetFoodInstrumentsByFoodInstrumentSetID(FoodInstrumentSetID)

                'clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        'return the object
        Return fiList
    End Function

    ''' <summary>
    ''' Returns a dataset with the household's ebt eligibility information
    ''' based on the issuances that are pending and fid/fiset history.
    ''' </summary>
    Public Function GetRemainingEbtBenefits(ByVal StateWicID As String, _
                                            ByVal clinicId As String, _
                                            ByVal agencyId As String _
                                            ) As dsEBTAccountBalance
        'Get the household for the current member.  If we have no id at this point, we can't view benefits
        Dim mem As Member
        ' GetMember supplies the member's household id. The overload below then runs with its
        ' defaults, MinimalLoad True and mAllIssuances for benefitIssuanceNum.
        mem = Instance.ParticipantServicesAgent().GetMember(StateWicID)
        Return Me.GetRemainingEbtBenefits(mem.HouseholdId, StateWicID, clinicId, agencyId)
    End Function

    ''' <summary>
    ''' Returns a dataset with the household's ebt eligibility information
    ''' based on the issuances that are pending and fid/fiset history.
    ''' </summary>
    ''' <param name="MinimalLoad">If true, only returns information for the current benefit period.  Otherwise, returns information for PA and CO as well</param>
    Public Function GetRemainingEbtBenefits(ByVal HouseholdID As String, _
                                            ByVal StateWicID As String, _
                                            ByVal clinicId As String, _
                                            ByVal agencyId As String, _
                                            Optional ByVal MinimalLoad As Boolean = True, _
                                            Optional ByVal benefitIssuanceNum As String = mAllIssuances _
                                            ) As dsEBTAccountBalance
        'Load the information
        Dim ds As New dsEBTAccountBalance
        ' Unlike most methods here, this overload has no IsOnline test: it calls the participant
        ' service on every call, so it depends on that service being reachable.
        Try

            Dim trans As New DataSetTranslator
            Dim strDataset As String

            ' benefitIssuanceNum is cut to at most 15 characters, the length of mAllIssuances. For
            ' a longer value, leading zeros are ignored when judging its length. If it is still
            ' too long, the default replaces it; otherwise only the excess leading zeros are
            ' dropped, which keeps the number's value.
            If benefitIssuanceNum.Length > 15 Then
                ' The trimmed length alone decides here. A 20-character value with 17 significant
                ' digits, say, is replaced by mAllIssuances.
                If benefitIssuanceNum.TrimStart("0"c).Length > 15 Then
                    benefitIssuanceNum = mAllIssuances
                Else
                    ' Example: 18 characters made of five zeros and 13 digits trim to 13, so
                    ' Remove(0, 3) keeps the last 15, two zeros and the 13 digits. The removed
                    ' characters are always zeros, because the check above found at most 15
                    ' characters after the leading zeros.
                    benefitIssuanceNum = benefitIssuanceNum.Remove(0, benefitIssuanceNum.Length - 15)
                End If
            End If
            ' Sends this computer's machine name along with the household, issuance number, state
            ' id, MinimalLoad flag and clinic and agency ids; the other literal arguments are
            ' fixed.
            strDataset = ServiceInstance.ParticipantServices().LoadEBTAccountBalance(HouseholdID, benefitIssuanceNum, "00000", "00000", StateWicID, System.Environment.MachineName, "", "", MinimalLoad, clinicId, agencyId)

            ' The reply is handed to CheckForException before ReadXml loads it into the typed
            ' dataset created above.
            trans.CheckForException(strDataset)
            Dim xreader As New System.IO.StringReader(strDataset)
            ds.ReadXml(xreader)

        Catch ex As Exception
            Throw ex
        End Try

        ' return the object
        Return ds
    End Function

    ''' <summary>
    ''' Returns true if member is mother of multiples
    ''' </summary>
    ''' <returns>boolean</returns>
    Public Function GetIsMotherOfMultiples(ByVal StateWicID As String, ByVal WicStatus As String, ByVal PregnancyID As Integer) As Boolean
        ' Returns the service's Boolean directly, with no XML step; offline, a manager answers the
        ' same three inputs.
        Try
            If IsOnLine Then
                Return ServiceInstance.FoodInstrumentServices().GetIsMotherOfMultiples(StateWicID, WicStatus, PregnancyID)
            Else
                ' A new manager is made for each offline call, so no state carries over between
                ' calls.
                Dim fim As New BO.FoodInstrumentsManager
                Return fim.GetIsMotherOfMultiples(StateWicID, WicStatus, PregnancyID)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns a list of all members' issuances
    ''' </summary>
    Public Function GetMemberIssuances(ByVal householdId As String) As BO.MemberIssuanceList
        Dim microList As New BO.MemberIssuanceList

        Try

            ' A blank or all-space id such as "   " trims to length 0 and stops the call before
            ' any lookup. The catch passes the resulting exception on to the caller.
            If householdId.Trim.Length = 0 Then
                Throw New Exception("HouseholdId is required. Operation cancelled.")
            End If

            If IsOnLine Then
                Dim trans As New Translator
                Dim xmlList As String
                xmlList = ServiceInstance.FoodInstrumentServices().GetMemberIssuances(householdId)
                trans.fromXML(xmlList, microList)
                trans = Nothing
            Else
                Dim fis As New BO.FoodInstrumentsManager
                microList = fis.GetMemberIssuances(householdId)
                fis = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return microList
    End Function

    ''' <summary>
    ''' Marks one instrument as lost as of dt and reports the outcome as a Boolean.
    ''' </summary>
    Public Function MarkFoodInstrumentLost(ByVal serialNumber As String, ByVal dt As Date) As Boolean

        ' A Boolean starts as False; online, fromXML reads the service reply into it.
        Dim MarkFIasLost As Boolean

        If IsOnline Then
            Try
                ' load from the DataBase
                Dim trans As New Translator
                Dim strFi As String
                ' The outcome comes back as XML text, which fromXML then turns into the Boolean.
                strFi = ServiceInstance.FoodInstrumentServices().MarkFoodInstrumentLost(serialNumber, dt)
                trans.fromXML(strFi, MarkFIasLost)
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                MarkFIasLost = mgr.MarkFoodInstrumentLost(serialNumber, dt)

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return MarkFIasLost

    End Function

    ''' <summary>
    ''' Same flow as MarkFoodInstrumentLost, but both paths call the stolen variant.
    ''' </summary>
    Public Function MarkFoodInstrumentStolen(ByVal serialNumber As String, ByVal dt As Date) As Boolean

        Dim markFIasStolen As Boolean

        If IsOnline Then
            Try
                ' load from the DataBase
                Dim trans As New Translator
                Dim strFi As String
                strFi = ServiceInstance.FoodInstrumentServices().MarkFoodInstrumentStolen(serialNumber, dt)
                trans.fromXML(strFi, markFIasStolen)
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                markFIasStolen = mgr.MarkFoodInstrumentStolen(serialNumber, dt)

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return markFIasStolen

    End Function

    ''' <summary>
    ''' For a Date, the default Nothing means DateTime.MinValue, and that value is what the test
    ''' below catches. A caller therefore cannot ask for MinValue itself.
    ''' </summary>
    Public Function GetOutstandingSets(ByVal stateWicId As String, Optional ByVal asOfDate As DateTime = Nothing, Optional ByVal includeVoidStolen As Boolean = False) As BO.FoodInstrumentSetListItems
        ' use the current date if a date isn't given
        If asOfDate = DateTime.MinValue Then
            ' Now() includes the time of day, so the search runs as of this moment, not as of
            ' midnight.
            asOfDate = Now()
        End If

        ' create the object
        Dim fisls As New BO.FoodInstrumentSetListItems

        Try
            If IsOnline Then
                Dim strBlank As String = String.Empty
                Dim strResults As String = String.Empty
                Dim strXmlData As String = ServiceInstance.FoodInstrumentServices().GetOutStandingSets(stateWicId, asOfDate, includeVoidStolen)
                ' A zero-length reply skips deserializing and leaves the empty list created above
                ' as the result.
                If strXmlData.Length > 0 Then
                    Dim trans As New Translator
                    ' ReadXMLResponse gets two string variables for its extra outputs; neither is
                    ' read afterwards.
                    trans.ReadXMLResponse(strXmlData, fisls, strBlank, strResults)
                    trans = Nothing
                End If
            Else
                Dim fis As New BO.FoodInstrumentsManager
                fisls = fis.GetOutStandingSets(stateWicId, asOfDate, includeVoidStolen)
                fis = Nothing
            End If


        Catch ex As Exception
            Throw ex
        End Try

        ' return the object
        Return fisls
    End Function

    ''' <summary>
    ''' Saves a collection of food instruments and returns the saved form from the service or the
    ''' manager.
    ''' </summary>
    Public Function SaveFoodInstruments(ByVal foodInstruments As BO.FoodInstruments) As BO.FoodInstruments

        Try
            If IsOnline Then
                Dim trans As New Translator
                Dim foodInstrumentsXML As String = String.Empty
                ' The whole collection is serialized into one string before the call.
                trans.toXML(foodInstruments, foodInstrumentsXML)
                'Save and collapse the businessObjects
                Dim savedXML As String = CStr(ServiceInstance.FoodInstrumentServices().SaveFoodInstruments(foodInstrumentsXML))
                ' Online, the parameter is pointed at a new collection filled from the reply. The
                ' caller's own collection object is not refilled, so callers should use the return
                ' value.
                foodInstruments = New BO.FoodInstruments
                trans.fromXML(savedXML, foodInstruments)
                trans = Nothing
            Else
                'Save these food instruments and confirm they are in the database
                Dim mgr As New BO.FoodInstrumentsManager
                foodInstruments = mgr.SaveFoodInstruments(foodInstruments)
                mgr = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return foodInstruments

    End Function

    ''' <summary>
    ''' Save and collapse the distributionlist
    ''' </summary>
    Public Function SaveFoodInstrumentIssuances(ByVal foodInstrumentIssuances As BO.FoodInstrumentIssuanceList, ByVal IsTempEBTSave As Boolean) As BO.FoodInstrumentIssuanceList

        ' IsTempEBTSave passes unchanged to the service or the manager. Online, the list sent is
        ' serialized and the list returned is a separate object.
        Dim fiilSave As New BO.FoodInstrumentIssuanceList
        Try
            If IsOnline Then
                Dim trans As New Translator
                Dim foodInstrumentIssuancesXML As String = String.Empty
                trans.toXML(foodInstrumentIssuances, foodInstrumentIssuancesXML)
                ' The reply overwrites the request string in the same variable before it is read
                ' into fiilSave.
                foodInstrumentIssuancesXML = ServiceInstance.FoodInstrumentServices().SaveFoodInstrumentIssuances(foodInstrumentIssuancesXML, IsTempEBTSave)

                'Save and collapse the businessObjects
                trans.fromXML(foodInstrumentIssuancesXML, fiilSave)
                trans = Nothing

            Else
                Dim mgr As New BO.FoodInstrumentsManager
                fiilSave = mgr.SaveFoodInstrumentIssuances(foodInstrumentIssuances, IsTempEBTSave)
                mgr = Nothing
            End If
        Catch ex As Exception
            Throw
        End Try

        Return fiilSave

    End Function

    ''' <summary>
    ''' Searches redemptions by household, issuance number, state, agency, service site and a begin
    ''' and end date. All seven filters are forwarded unchanged on both paths.
    ''' </summary>
    Public Function GetServiceSiteRedemptions(ByVal HouseholdId As String, _
                                                ByVal IssuanceNumber As Integer, _
                                                ByVal StateWicId As String, _
                                                ByVal AgencyId As String, _
                                                ByVal ServiceSiteId As String, _
                                                ByVal BeginDate As Date, _
                                                ByVal EndDate As Date _
                                                ) As BO.ServiceSiteRedemptionItems

        Dim ssri As New BO.ServiceSiteRedemptionItems
        Try
            If IsOnline() Then

                Dim trans As New Translator

                Dim strRedemptionItems As String = String.Empty
                strRedemptionItems = ServiceInstance.FoodInstrumentServices().GetServiceSiteRedemptions(HouseholdId, IssuanceNumber, StateWicId, AgencyId, ServiceSiteId, BeginDate, EndDate)

                ' A Nothing or empty reply makes the method return Nothing, not an empty
                ' collection.
                If String.IsNullOrEmpty(strRedemptionItems) Then
                    ssri = Nothing
                Else
                    trans.fromXML(strRedemptionItems, ssri)
                    trans = Nothing
                End If

            Else
                Dim fis As New BO.FoodInstrumentsManager
                ssri = fis.GetServiceSiteRedemptions(HouseholdId, IssuanceNumber, StateWicId, AgencyId, ServiceSiteId, BeginDate, EndDate)
                fis = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return ssri

    End Function

    ''' <summary>
    ''' Redemptions for a single food instrument; an empty online reply gives Nothing.
    ''' </summary>
    Public Function GetServiceSiteRedemptionsByFoodInstrumentId(ByVal FoodInstrumentId As String) As BO.ServiceSiteRedemptionItems

        Dim ssri As New BO.ServiceSiteRedemptionItems
        Try
            If IsOnline() Then

                Dim trans As New Translator
                Dim strRedemptionItems As String = String.Empty
                strRedemptionItems = ServiceInstance.FoodInstrumentServices().GetServiceSiteRedemptionsByFoodInstrumentId(FoodInstrumentId)

                If String.IsNullOrEmpty(strRedemptionItems) Then
                    ssri = Nothing
                Else
                    trans.fromXML(strRedemptionItems, ssri)
                    trans = Nothing
                End If

            Else
                Dim fis As New BO.FoodInstrumentsManager
                ssri = fis.GetServiceSiteRedemptionsByFoodInstrumentId(FoodInstrumentId)
                fis = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return ssri

    End Function

    ''' <summary>
    ''' Redemptions for a whole set; an empty online reply gives Nothing.
    ''' </summary>
    Public Function GetServiceSiteRedemptionsByFoodInstrumentSetId(ByVal FoodInstrumentSetId As String) As BO.ServiceSiteRedemptionItems

        Dim ssri As New BO.ServiceSiteRedemptionItems
        Try
            If IsOnline() Then

                Dim trans As New Translator
                Dim strRedemptionItems As String = String.Empty
                strRedemptionItems = ServiceInstance.FoodInstrumentServices().GetServiceSiteRedemptionsByFoodInstrumentSetId(FoodInstrumentSetId)

                If String.IsNullOrEmpty(strRedemptionItems) Then
                    ssri = Nothing
                Else
                    trans.fromXML(strRedemptionItems, ssri)
                    trans = Nothing
                End If

            Else
                Dim fis As New BO.FoodInstrumentsManager
                ssri = fis.GetServiceSiteRedemptionsByFoodInstrumentSetId(FoodInstrumentSetId)
                fis = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return ssri

    End Function

    ''' <summary>
    ''' Records one redemption transaction from its eleven fields. Nothing is returned, so success
    ''' shows only as the absence of an exception.
    ''' </summary>
    Public Sub SaveServiceSiteRedemption(ByVal IssuanceNumber As Long, _
                                        ByVal FoodItemId As Long, _
                                        ByVal DistributionItemId As Long, _
                                        ByVal AgencyId As String, _
                                        ByVal ServiceSiteId As String, _
                                        ByVal Quantity As Decimal, _
                                        ByVal ClaimAmount As Decimal, _
                                        ByVal UserId As String, _
                                        ByVal StateWicId As String, _
                                        ByVal TransactionTypeId As Int16, _
                                        ByVal Note As String)
        Try
            If IsOnline Then
                ' The service's return value, if it has one, is not read.
                ServiceInstance.FoodInstrumentServices.SaveServiceSiteRedemption(IssuanceNumber, FoodItemId, DistributionItemId, AgencyId, ServiceSiteId, _
                                                                                    Quantity, ClaimAmount, UserId, StateWicId, TransactionTypeId, Note)
            Else
                Dim mngr As New BO.FoodInstrumentsManager
                mngr.SaveServiceSiteRedemption(IssuanceNumber, FoodItemId, DistributionItemId, AgencyId, ServiceSiteId, _
                                                Quantity, ClaimAmount, UserId, StateWicId, TransactionTypeId, Note)
                mngr = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Save and collapse the distributionlist
    ''' </summary>
    Public Function SaveReprintData(ByVal selectedFISets As BO.FoodInstrumentSets, _
                                    ByVal reprintFoodInstruments As BO.FoodInstruments, _
                                    ByVal replaceSet As Boolean, _
                                    Optional ByVal benefitsRePrintReasonEnum As WIC.Common.BenefitsRePrintReasonEnum = 0) As BO.FoodInstrumentIssuanceList

        ' fiil has no New here. Online, it is created just before the reply is read; offline, the
        ' manager's result is returned.
        Dim fiil As BO.FoodInstrumentIssuanceList
        Try
            If IsOnline Then
                Dim trans As New Translator
                Dim FoodInstrumentSetsXML As String = String.Empty
                ' Only selectedFISets is serialized for the service.
                trans.toXML(selectedFISets, FoodInstrumentSetsXML)
                ' Both paths pass Nothing as the second argument and put the reprint reason before
                ' replaceSet; the manager call also takes a trailing False.
                FoodInstrumentSetsXML = ServiceInstance.FoodInstrumentServices().SaveReprintData(FoodInstrumentSetsXML, Nothing, benefitsRePrintReasonEnum, replaceSet)

                'Save and collapse the businessObjects
                fiil = New BO.FoodInstrumentIssuanceList
                trans.fromXML(FoodInstrumentSetsXML, fiil)
                trans = Nothing

            Else
                Dim mgr As New BO.FoodInstrumentsManager
                fiil = mgr.SaveReprintData(selectedFISets, Nothing, benefitsRePrintReasonEnum, replaceSet, False)
                mgr = Nothing
            End If

        Catch ex As Exception
            Throw
        End Try

        Return fiil

    End Function

    ''' <summary>
    ''' Saves a signature for a food instrument set and returns the saved signature.
    ''' </summary>
    Public Function SaveFoodInstrumentSignature(ByVal foodInstrumentSetId As Int32, ByVal signature As BO.FoodInstrumentSignature) As BO.FoodInstrumentSignature

        Dim fis As BO.FoodInstrumentSignature

        Try

            fis = New BO.FoodInstrumentSignature

            If IsOnline Then

                Dim trans As New Translator
                Dim xml As String = String.Empty

                trans.toXML(signature, xml)
                ' The reply is read into the fresh fis object, so online the signature passed in
                ' is not the object returned.
                xml = ServiceInstance.FoodInstrumentServices().SaveFoodInstrumentSignature(foodInstrumentSetId, xml)
                trans.fromXML(xml, fis)
                trans = Nothing

            Else
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager
                fis = mgr.SaveFoodInstrumentSignature(foodInstrumentSetId, signature)

                ' clean up
                mgr = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return fis

    End Function

    ''' <summary>
    ''' The sets passed in act as the request. They are serialized and sent, and the reply, read
    ''' into a new collection, is returned in their place.
    ''' </summary>
    Public Function GetFoodInstrumentSets(ByVal foodInstrumentSets As BO.FoodInstrumentSets) As BO.FoodInstrumentSets

        Try
            If IsOnline Then
                Dim trans As New Translator
                Dim foodInstrumentSetsXML As String = String.Empty
                trans.toXML(foodInstrumentSets, foodInstrumentSetsXML)
                foodInstrumentSetsXML = ServiceInstance.FoodInstrumentServices().GetFoodInstrumentSets(foodInstrumentSetsXML)
                'Collapse the businessObjects
                foodInstrumentSets = New BO.FoodInstrumentSets
                trans.fromXML(foodInstrumentSetsXML, foodInstrumentSets)
                trans = Nothing
            Else
                Dim mgr As New BO.FoodInstrumentsManager
                foodInstrumentSets = mgr.GetFoodInstrumentSets(foodInstrumentSets)
                mgr = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return foodInstrumentSets

    End Function

    ''' <summary>
    ''' Reads all sets for one member. Online, the reply fills a new collection.
    ''' </summary>
    Public Function GetFoodInstrumentSetsForMember(ByVal stateWicId As String) As BO.FoodInstrumentSets

        Dim fisets As BO.FoodInstrumentSets
        Try

            ' The Translator is made before the branch but used only on the online path.
            fisets = New BO.FoodInstrumentSets
            Dim trans As New Translator
            If IsOnline Then

                Dim xml As String
                xml = ServiceInstance.FoodInstrumentServices().GetFoodInstrumentSetsForMember(stateWicId)
                fisets = New BO.FoodInstrumentSets
                trans.fromXML(xml, fisets)
                trans = Nothing

            Else
                Dim mgr As New BO.FoodInstrumentsManager
                fisets = mgr.GetFoodInstrumentSetsForMember(stateWicId)
                mgr = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return fisets

    End Function

    ''' <summary>
    ''' Reads the food instrument print list for one state id from the service or the manager.
    ''' </summary>
    Public Function GetFoodInstrumentPrints(ByVal statewicid As String, ByVal asOfDate As Date) As BO.FoodInstrumentPrintListItems
        ' create the object
        Dim fip As New BO.FoodInstrumentPrintListItems
        Dim xml As String

        Try
            If IsOnline Then

                Dim trans As New Translator
                xml = ServiceInstance.FoodInstrumentServices().GetFoodInstrumentPrints(statewicid)
                trans.fromXML(xml, fip)
                trans = Nothing

            Else
                Dim fis As New BO.FoodInstrumentsManager
                fip = fis.GetFoodInstrumentPrints(statewicid)
                fis = Nothing
            End If


        Catch ex As Exception
            Throw ex
        End Try

        ' return the object
        Return fip
    End Function

    ''' <summary>
    ''' Saves multiples foodPrescriptions to database
    ''' </summary>
    Public Function SaveFoodPrescriptions(ByVal foodPrescriptions As BO.FoodPrescriptions) As BO.FoodPrescriptions

        ' Online, the prescriptions are serialized and ReadXMLResponse reads the service reply
        ' into a new collection. Offline, the manager saves and returns the collection.
        Dim clientXml As String = String.Empty
        Dim transManager As New Translator
        Dim noOK As String = String.Empty
        Dim result As String = String.Empty
        Dim foodPres As New BO.FoodPrescriptions

        If IsOnline Then

            Try
                transManager.toXML(foodPrescriptions, clientXml)
                Dim serverXml As String
                serverXml = ServiceInstance.FoodInstrumentServices().SaveFoodPrescriptions(clientXml)
                ' result and noOK receive the response's extra outputs and are not read
                ' afterwards; only foodPres is returned.
                transManager.ReadXMLResponse(serverXml, foodPres, result, noOK)
                transManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try

        Else

            Try
                Dim mgr As New BO.FoodInstrumentsManager
                foodPres = mgr.SaveFoodPrescriptions(foodPrescriptions)
                mgr = Nothing

            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return foodPres

    End Function

    ''' <summary>
    ''' Saves single foodPrescriptions to database
    ''' </summary>
    Public Function SaveFoodPrescription(ByVal foodPrescription As BO.FoodPrescription) As BO.FoodPrescription

        ' Single-prescription form of SaveFoodPrescriptions, with the same steps and the same
        ' return rules.
        Dim clientXml As String = String.Empty
        Dim transManager As New Translator
        Dim noOK As String = String.Empty
        Dim result As String = String.Empty
        Dim foodPres As New BO.FoodPrescription

        If IsOnline Then

            Try
                transManager.toXML(foodPrescription, clientXml)
                Dim serverXml As String
                serverXml = ServiceInstance.FoodInstrumentServices().SaveFoodPrescription(clientXml)
                transManager.ReadXMLResponse(serverXml, foodPres, result, noOK)
                transManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try

        Else

            Try
                Dim mgr As New BO.FoodInstrumentsManager
                foodPres = mgr.SaveFoodPrescription(foodPrescription)
                mgr = Nothing

            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return foodPres

    End Function

    ''' <summary>
    ''' Returns all foodPrescriptions with effective dates after given dt argument
    ''' where dt is a full date with time from turn grid control.
    ''' </summary>
    Public Function GetFoodPrescriptions(ByVal stateWicId As String, _
                                         ByVal asOfDate As Date, _
                                         ByVal dateOfBirth As Date _
                                         ) As BO.FoodPrescriptions

        ' asOfDate and dateOfBirth travel as Date values on both paths.
        Dim fPres As New BO.FoodPrescriptions
        Dim noOK As String = String.Empty
        Dim result As String = String.Empty
        Dim serverXml As String = String.Empty

        Try
            If IsOnline Then

                serverXml = ServiceInstance.FoodInstrumentServices().GetFoodPrescriptions(stateWicId, asOfDate, dateOfBirth)
                ' An empty reply leaves the empty collection created above as the result.
                If serverXml.Length > 0 Then
                    Dim trans As New Translator
                    trans.ReadXMLResponse(serverXml, fPres, result, noOK)
                    trans = Nothing
                End If


            Else
                Dim mgr As New BO.FoodInstrumentsManager
                fPres = mgr.GetFoodPrescriptions(stateWicId, asOfDate, dateOfBirth)
                mgr = Nothing
            End If


        Catch ex As Exception
            Throw ex
        End Try

        Return fPres
    End Function

    ''' <summary>
    ''' Returns a single foodprescription from database
    ''' </summary>
    Public Function GetFoodPrescription(ByVal stateWicId As String, _
                                        ByVal prescriptionDate As Date) As BO.FoodPrescription

        ' Finds one prescription by state id and prescription date.
        Dim fPres As New BO.FoodPrescription
        Dim noOK As String = String.Empty
        Dim result As String = String.Empty
        Dim serverXml As String = String.Empty
        Try
            If IsOnline Then

                serverXml = ServiceInstance.FoodInstrumentServices().GetFoodPrescription(stateWicId, prescriptionDate)
                If serverXml.Length > 0 Then
                    Dim trans As New Translator
                    trans.ReadXMLResponse(serverXml, fPres, result, noOK)
                    trans = Nothing
                End If


            Else
                Dim mgr As New BO.FoodInstrumentsManager
                ' Offline, the date reaches the manager as text made by CStr, so it follows the
                ' current culture's date format; online, it travels as a Date.
                fPres = mgr.GetFoodPrecription(stateWicId, CStr(prescriptionDate))
                mgr = Nothing
            End If


        Catch ex As Exception
            Throw ex
        End Try

        Return fPres
    End Function


    ''' <summary>
    ''' Returns the default foodPrescription.
    ''' </summary>
    Public Function GetDefaultFoodPrescription(ByVal stateWicId As String) As BO.FoodPrescription
        ' Reads the default prescription for a state id. The manager made here is replaced on the
        ' offline path, and both helpers are released in Finally.
        Dim mgr As New BO.FoodInstrumentsManager
        Dim fPres As New BO.FoodPrescription

        Dim trans As New Translator
        Dim result As String = String.Empty
        Dim noOK As String = String.Empty
        Dim serverXml As String
        Try
            If IsOnline Then

                serverXml = ServiceInstance.FoodInstrumentServices().GetDefaultFoodPrescription(stateWicId)

                ' Empty reply: the blank prescription made at the top is returned.
                If serverXml.Length > 0 Then
                    fPres = New BO.FoodPrescription
                    trans.ReadXMLResponse(serverXml, fPres, result, noOK)
                End If

            Else
                mgr = New BO.FoodInstrumentsManager
                fPres = mgr.GetDefaultFoodPrescription(stateWicId)

            End If
        Catch ex As Exception
            Throw ex
        Finally
            trans = Nothing
            If Not mgr Is Nothing Then
                mgr = Nothing
            End If
        End Try

        Return fPres
    End Function

    ''' <summary>
    ''' Gets a bunch of formulas
    ''' </summary>
    Public Function GetFormulaItems() As BO.FormulaItems
        ' Reads the full list of formula items, with the same manager and Finally handling as
        ' GetDefaultFoodPrescription.
        Dim mgr As New BO.FoodInstrumentsManager
        Dim foundFpres As New BO.FormulaItems


        Dim trans As New Translator
        Dim result As String = String.Empty
        Dim noOK As String = String.Empty
        Dim serverXml As String
        Try

            If IsOnline Then

                ' Unlike GetDefaultFoodPrescription, this method reads the reply without a length
                ' test.
                serverXml = ServiceInstance.FoodInstrumentServices().GetFormulaItems()
                trans.ReadXMLResponse(serverXml, foundFpres, result, noOK)

            Else
                mgr = New BO.FoodInstrumentsManager
                foundFpres = mgr.GetFormulaItems
            End If

        Catch ex As Exception
            Throw ex
        Finally
            trans = Nothing
            If Not mgr Is Nothing Then
                mgr = Nothing
            End If
        End Try

        Return foundFpres
    End Function

    ''' <summary>
    ''' Gets the average participants and food types
    ''' </summary>
    ''' <returns> DataSet</returns>
    Public Function GetAverageParticipantsPerFormulaType( _
                                 ByVal FirstMonth As Integer, ByVal FirstYear As Integer, _
                                 ByVal SecondMonth As Integer, ByVal SecondYear As Integer, _
                                 ByVal ThirdMonth As Integer, ByVal ThirdYear As Integer, _
                                 ByVal FourthMonth As Integer, ByVal FourthYear As Integer, _
                                 ByVal FifthMonth As Integer, ByVal FifthYear As Integer, _
                                 ByVal SixthMonth As Integer, ByVal SixYear As Integer, _
                                 ByVal SeventhMonth As Integer, ByVal SeventhYear As Integer, _
                                 ByVal EighthMonth As Integer, ByVal EightthYear As Integer, _
                                 ByVal NinethMonth As Integer, ByVal NinethYear As Integer, _
                                 ByVal TenthMonth As Integer, ByVal TenthYear As Integer, _
                                 ByVal EleventhMonth As Integer, ByVal EleventhYear As Integer, _
                                 ByVal TwelvenMonth As Integer, ByVal TwelvenYear As Integer, _
                                 ByVal StartDate As Date, ByVal EndDateofMonth As Date, _
                                 ByVal numberOfMonths As Integer, _
                                 ByVal rBy As Common.StateOfficeReportEnum, _
                                 ByVal mClinicID As String, ByVal mAgencyID As String _
                                 ) As DataSet

        ' Takes twelve month and year pairs, a date range, a month count, a report grouping and
        ' clinic and agency ids. All 30 arguments go out in the same order on both paths.
        Dim rMgr As New BO.FoodInstrumentsManager
        Dim trans As New translator
        Dim dsResult As New DataSet

        Try
            If IsOnline Then
                ' The service returns a DataSet directly, so no Translator is used on this path.
                dsResult = ServiceInstance.FoodInstrumentServices().GetAverageParticipantsPerFormulaType(FirstMonth, FirstYear, SecondMonth, SecondYear, ThirdMonth, ThirdYear, FourthMonth, FourthYear, FifthMonth, FifthYear, SixthMonth, SixYear, SeventhMonth, SeventhYear, EighthMonth, EightthYear, NinethMonth, NinethYear, TenthMonth, TenthYear, EleventhMonth, EleventhYear, TwelvenMonth, TwelvenYear, StartDate, EndDateofMonth, numberOfMonths, rBy, mClinicID, mAgencyID)
            Else
                dsResult = rMgr.GetAverageParticipantsPerFormulaType(FirstMonth, FirstYear, SecondMonth, SecondYear, ThirdMonth, ThirdYear, FourthMonth, FourthYear, FifthMonth, FifthYear, SixthMonth, SixYear, SeventhMonth, SeventhYear, EighthMonth, EightthYear, NinethMonth, NinethYear, TenthMonth, TenthYear, EleventhMonth, EleventhYear, TwelvenMonth, TwelvenYear, StartDate, EndDateofMonth, numberOfMonths, rBy, mClinicID, mAgencyID)
            End If

        Catch ex As Exception
            Throw
        Finally
            trans = Nothing
            If Not rMgr Is Nothing Then
                rMgr = Nothing
            End If
        End Try


        Return dsResult
    End Function

    ''' <summary>
    ''' Removes a given foodPrescription from database
    ''' </summary>
    Public Sub DeleteFoodPrescription(ByVal stateWicId As String, ByVal prescriptionDate As Date)
        ' Deletes the prescription for one state id and date, through the service or the manager.
        If IsOnline Then

            Dim xml As String
            Try
                xml = ServiceInstance.FoodInstrumentServices().DeleteFoodPrescription(stateWicId, prescriptionDate)
                ' AndAlso stops a Nothing reply before Trim is reached, and an all-space reply
                ' counts as empty.
                If Not xml Is Nothing AndAlso xml.Trim.Length > 0 Then
                    Dim ex As New Exception
                    Dim trans As New Translator
                    trans.fromXML(xml, ex)
                    trans = Nothing
                End If

            Catch myex As Exception
                Throw myex
            End Try

        Else
            Try
                Dim mgr As New BO.FoodInstrumentsManager
                mgr.DeleteFoodPrescription(stateWicId, prescriptionDate)
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the staff member id recorded on an instrument. It starts as an empty string and is
    ''' replaced by the service or manager result.
    ''' </summary>
    Public Function GetStaffMemberIDOnFoodInstrument(ByVal serialNo As String) As String
        Dim staffMemberID As String = ""

        Try
            If IsOnline Then
                staffMemberID = ServiceInstance.FoodInstrumentServices().GetStaffMemberIDOnFoodInstrument(serialNo)
            Else
                Dim mgr As New BO.FoodInstrumentsManager
                staffMemberID = mgr.GetStaffMemberIDOnFoodInstrument(serialNo)
                mgr = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return staffMemberID
    End Function

    ''' <summary>
    ''' Reads every food item. Online, the reply fills the collection made above.
    ''' </summary>
    Public Function GetAllFoodItems() As BO.FoodItems

        Dim foodItems As New BO.FoodItems

        Try
            If IsOnline Then
                Dim foodItemXML As String
                foodItemXML = ServiceInstance.FoodInstrumentServices().GetAllFoodItems()
                Dim trans As New Translator
                trans.fromXML(foodItemXML, foodItems)
            Else
                Dim fis As New BO.FoodInstrumentsManager
                foodItems = fis.GetAllFoodItems()
                fis = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return foodItems

    End Function

    ''' <summary>
    ''' This method has no Try block, so any error reaches the caller directly. Otherwise it follows
    ''' the same two paths as GetAllFoodItems.
    ''' </summary>
    Public Function GetAllMappedUPCs() As BO.UPCs

        Dim UpCs As New BO.UPCs

        If IsOnline Then
            Dim UpCsXML As String
            UpCsXML = ServiceInstance.FoodInstrumentServices().GetAllMappedUPCs()
            Dim trans As New Translator
            trans.fromXML(UpCsXML, UpCs)
        Else
            Dim upcMgr As New BO.FoodInstrumentsManager
            UpCs = upcMgr.GetAllMappedUPCs()
        End If
        Return UpCs

    End Function

    ''' <summary>
    ''' Online, the reply goes through CheckForException and is read into the typed dsUPCs; offline,
    ''' the manager returns the dataset.
    ''' </summary>
    Public Function GetAllUPCsDataset() As WIC.FoodInstruments.dsUPCs
        Dim ds As New dsUPCs
        Try
            If IsOnline Then
                Dim upcXml As String
                upcXml = ServiceInstance.FoodInstrumentServices().GetAllUPCsDataset()
                Dim trans As New DataSetTranslator
                trans.CheckForException(upcXml)
                ' The XmlTextReader wraps the StringReader so that ReadXml reads the reply as XML
                ' text.
                ds.ReadXml(New System.Xml.XmlTextReader(New System.IO.StringReader(upcXml)))
            Else
                Dim fis As New FoodInstruments.FoodInstrumentsManager
                ds = fis.GetAllUPCsDataset()
                fis = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Food items for one category id, which is forwarded unchanged.
    ''' </summary>
    Public Function GetAllFoodItemsPerCategory(ByVal CategoryID As String) As BO.FoodItems

        Dim foodItems As New BO.FoodItems

        Try
            If IsOnline Then
                Dim foodItemXML As String
                foodItemXML = ServiceInstance.FoodInstrumentServices().GetAllFoodItemsPerCategory(CategoryID)
                Dim trans As New Translator
                trans.fromXML(foodItemXML, foodItems)
            Else
                Dim fis As New BO.FoodInstrumentsManager
                foodItems = fis.GetAllFoodItemsPerCategory(CategoryID)
                fis = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return foodItems

    End Function

    ''' <summary>
    ''' Distribution items for one category id, forwarded unchanged on both paths.
    ''' </summary>
    Public Function GetAllFoodDistributionItemsPerCategory(ByVal CategoryID As String) As BO.FooddistributionItems

        Dim foodDistItm As New BO.FooddistributionItems

        Try
            If IsOnline Then
                Dim foodDistItmXML As String
                foodDistItmXML = ServiceInstance.FoodInstrumentServices().GetAllFoodDistributionItemsPerCategory(CategoryID)
                Dim trans As New Translator
                trans.fromXML(foodDistItmXML, foodDistItm)
            Else
                Dim fis As New BO.FoodInstrumentsManager
                foodDistItm = fis.GetAllFoodDistributionItemsPerCategory(CategoryID)
                fis = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return foodDistItm

    End Function

    ''' <summary>
    ''' Active distribution items only; the service or the manager does the selecting, not this
    ''' method.
    ''' </summary>
    Public Function GetAllActiveFoodDistributionItems() As BO.FooddistributionItems

        Dim foodDistItm As New BO.FooddistributionItems

        Try
            If IsOnline Then
                Dim foodDistItmXML As String
                foodDistItmXML = ServiceInstance.FoodInstrumentServices().GetAllActiveFoodDistributionItems()
                Dim trans As New Translator
                trans.fromXML(foodDistItmXML, foodDistItm)
            Else
                Dim fis As New BO.FoodInstrumentsManager
                foodDistItm = fis.GetAllActiveFoodDistributionItems()
                fis = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return foodDistItm

    End Function

    ''' <summary>
    ''' Online, the typed dataset is filled from the checked reply and returned at once. Offline, an
    ''' EbtCategories object is built over a fresh dsFoodInstruments, LoadCatSubcats fills it, and
    ''' its DataSet is returned. LoadOnlyUnused is passed on both paths.
    ''' </summary>
    Public Function GetEbtCatSubcatDataset(Optional ByVal LoadOnlyUnused As Boolean = False) As dsFoodInstruments
        Dim ebtDs As New dsFoodInstruments
        Dim ds As dsFoodInstruments
        Try

            ' Me.IsOnline is the same member that IsOnline names elsewhere.
            If Me.IsOnline Then

                Dim dsXml As String
                dsXml = Me.ServiceInstance.FoodInstrumentServices.GetEbtCatSubcats(LoadOnlyUnused)
                Dim trans As New DataSetTranslator
                trans.CheckForException(dsXml)
                Dim xreader As New System.IO.StringReader(dsXml)
                ebtDs.ReadXml(xreader)
                ' The StringReader is disposed once ReadXml has finished with it.
                If Not xreader Is Nothing Then xreader.Dispose()
                ds = ebtDs
                Return ds

            Else

                Dim ebtCats As New BO.EbtCategories(New dsFoodInstruments)
                ebtCats.LoadCatSubcats(LoadOnlyUnused)
                ebtDs = ebtCats.DataSet
                ebtCats = Nothing

            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return ebtDs
    End Function

    ''' <summary>
    ''' Fetches distribution items for a food item and then filters them here. inactiveOk is never
    ''' sent to the service or the manager, so both return every item and the loop below removes
    ''' inactive ones.
    ''' </summary>
    Public Function GetFoodDistributionItemsForFoodItem(ByVal FoodItemID As String, _
                                                        Optional ByVal inactiveOk As Boolean = False _
                                                        ) As BO.FooddistributionItems

        Dim foodDistItm As New BO.FooddistributionItems

        Try
            If IsOnline Then
                Dim foodDistItmXML As String
                foodDistItmXML = ServiceInstance.FoodInstrumentServices().GetFoodDistributionItemsForFoodItem(FoodItemID)
                Dim trans As New Translator
                trans.fromXML(foodDistItmXML, foodDistItm)
            Else
                Dim fis As New BO.FoodInstrumentsManager
                foodDistItm = fis.GetFoodDistributionItemsForFoodItem(FoodItemID)
            End If

            ' The filter runs after either path, so when inactiveOk is False both paths return
            ' only active items.
            If Not inactiveOk Then

                ' Walks from the last index down so that RemoveAt does not shift entries not yet
                ' checked. With [active, inactive, inactive], indexes 2 and then 1 are removed and
                ' index 0 stays.
                For i As Integer = foodDistItm.Count - 1 To 0 Step -1

                    If Not foodDistItm.Item(i).IsActive Then
                        foodDistItm.RemoveAt(i)
                    End If

                Next i

            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return foodDistItm

    End Function

    ''' <summary>
    ''' Returns the limit as a string from the service or the manager, with all five inputs
    ''' forwarded.
    ''' </summary>
    Public Function GetMaximumBaseFoodLimit(ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BFAmount As String, ByVal basefoodcategoryid As String, ByVal postpartumId As Integer) As String
        Dim strMaximumBaseFoodLimit As String
        Try
            If IsOnline Then
                strMaximumBaseFoodLimit = ServiceInstance.FoodInstrumentServices().GetMaximumBaseFoodLimit(wicStatusCode, ageCategoryId, BFAmount, basefoodcategoryid, postpartumId)
            Else
                Dim fis As New BO.FoodInstrumentsManager
                strMaximumBaseFoodLimit = fis.GetMaximumBaseFoodLimit(wicStatusCode, ageCategoryId, BFAmount, basefoodcategoryid, postpartumId)
                fis = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return strMaximumBaseFoodLimit
    End Function

    ''' <summary>
    ''' Gets a new EBT issuance id for a set and machine. Both paths hold the value as a string, and
    ''' CInt turns it into an Integer at the end, so an empty or non-numeric value makes CInt raise
    ''' an error.
    ''' </summary>
    Public Function EBTIssuanceGetNewIssuanceID(ByVal FISetID As Integer, ByVal MachineName As String) As Integer
        Dim intIssuanceID As String = String.Empty
        Try
            If IsOnline Then
                Dim IssuanceID As String = ServiceInstance.FoodInstrumentServices().EBTIssuanceGetNewIssuanceID(FISetID, MachineName)
                Dim trans As New Translator
                trans.fromXML(IssuanceID, intIssuanceID)

            Else
                Dim EBov As New BO.EbtIssuance
                ' CStr gives the offline result the same string form as the online reply before
                ' the shared CInt.
                intIssuanceID = CStr(EBov.GetNewIssuanceID(FISetID, MachineName))
                EBov = Nothing

            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return CInt(intIssuanceID)

    End Function

    ''' <summary>
    ''' Same string-then-CInt flow as EBTIssuanceGetNewIssuanceID, but looks up the issuance id
    ''' already sent for a set.
    ''' </summary>
    Public Function EBTIssuanceFindSentIssuanceID(ByVal FISetID As Integer) As Integer
        Dim intIssuanceID As String = String.Empty
        Try
            If IsOnline Then
                Dim IssuanceID As String = ServiceInstance.FoodInstrumentServices().EBTIssuanceFindSentIssuanceID(FISetID)
                Dim trans As New Translator
                trans.fromXML(IssuanceID, intIssuanceID)

            Else
                Dim EBov As New BO.EbtIssuance
                intIssuanceID = CStr(EBov.FindSentIssuanceID(FISetID))
                EBov = Nothing

            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return CInt(intIssuanceID)

    End Function

    ''' <summary>
    ''' The issuance list and the typed dataset need different translators: Translator serializes
    ''' the business list and DataSetTranslator serializes the dataset. Both XML strings go out in a
    ''' single call.
    ''' </summary>
    Public Sub EBTIssuanceUpdateEBTIssuanceCrossRef(ByVal FIIssuanceList As BO.FoodInstrumentIssuanceList, ByVal dsEbtIss As WIC.FoodInstruments.dsEBTIssuance)

        Try
            If IsOnline Then
                Dim trans As New Translator
                Dim FIIssuanceListXML As String = String.Empty
                trans.toXML(FIIssuanceList, FIIssuanceListXML)

                Dim dsEbtIssTrans As New DataSetTranslator
                Dim dsEbtIssXML As String = String.Empty
                dsEbtIssTrans.toXML(dsEbtIss, dsEbtIssXML)

                ' No reply is read, so success shows only as the absence of an exception.
                ServiceInstance.FoodInstrumentServices().EBTIssuanceUpdateEBTIssuanceCrossRef(FIIssuanceListXML, dsEbtIssXML)

            Else
                Dim EBov As New BO.EbtIssuance
                EBov.UpdateEBTIssuanceCrossRef(FIIssuanceList, dsEbtIss)
                EBov = Nothing

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Like EBTIssuanceUpdateEBTIssuanceCrossRef, but the error code is sent first; nothing is
    ''' returned.
    ''' </summary>
    Public Sub EBTIssuanceLogAsEBTPending(ByVal ErrorCode As String, ByVal FIIssuanceList As BO.FoodInstrumentIssuanceList, ByVal dsEbtIss As WIC.FoodInstruments.dsEBTIssuance)

        Try
            If IsOnline Then
                Dim trans As New Translator
                Dim FIIssuanceListXML As String = String.Empty
                trans.toXML(FIIssuanceList, FIIssuanceListXML)

                Dim dsEbtIssTrans As New DataSetTranslator
                Dim dsEbtIssXML As String = String.Empty
                dsEbtIssTrans.toXML(dsEbtIss, dsEbtIssXML)

                ServiceInstance.FoodInstrumentServices().EBTIssuanceLogAsEBTPending(ErrorCode, FIIssuanceListXML, dsEbtIssXML)
            Else

                Dim EBov As New BO.EbtIssuance
                EBov.LogAsEBTPending(ErrorCode, FIIssuanceList, dsEbtIss)
                EBov = Nothing

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Only the issuance list is sent, and no reply is read.
    ''' </summary>
    Public Sub EBTIssuanceClearAsEBTPending(ByVal FIIssuanceList As BO.FoodInstrumentIssuanceList)

        Try
            If IsOnline Then
                Dim trans As New Translator
                Dim FIIssuanceListXML As String = String.Empty
                trans.toXML(FIIssuanceList, FIIssuanceListXML)
                ServiceInstance.FoodInstrumentServices().EBTIssuanceClearAsEBTPending(FIIssuanceListXML)
            Else
                Dim EBov As New BO.EbtIssuance
                EBov.ClearAsEBTPending(FIIssuanceList)
                EBov = Nothing

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Returns the household's pending state as an EBTBenefitMessageMode. Both paths produce text,
    ''' and CType converts that text to the enumeration by reading it as a number, so "2" gives the
    ''' member whose value is 2.
    ''' </summary>
    Public Function EBTIssuanceIsHouseholdPendingByHHID(ByVal HHid As String) As WIC.Common.Utilities.EBTBenefitMessageMode
        Dim strValue As String = String.Empty
        Try
            If IsOnline Then
                Dim xml As String = ServiceInstance.FoodInstrumentServices().EBTIssuanceIsHouseholdPendingByHHID(HHid)
                Dim trans As New Translator
                trans.fromXML(xml, strValue)

            Else
                Dim EBov As New BO.EbtIssuance
                strValue = CStr(EBov.IsHouseholdPendingByHHID(HHid))
                EBov = Nothing

            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return CType(strValue, WIC.Common.Utilities.EBTBenefitMessageMode)
    End Function

    ''' <summary>
    ''' Same as EBTIssuanceIsHouseholdPendingByHHID, but keyed by state id.
    ''' </summary>
    Public Function EBTIssuanceIsHouseholdPendingByStateWICID(ByVal StateWICID As String) As WIC.Common.Utilities.EBTBenefitMessageMode
        Dim strValue As String = String.Empty

        Try
            If IsOnline Then
                Dim xml As String = ServiceInstance.FoodInstrumentServices().EBTIssuanceIsHouseholdPendingByStateWICID(StateWICID)
                Dim trans As New Translator
                trans.fromXML(xml, strValue)

            Else
                Dim EBov As New BO.EbtIssuance
                strValue = CStr(EBov.IsHouseholdPendingByStateWICID(StateWICID))
                EBov = Nothing

            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return CType(strValue, WIC.Common.Utilities.EBTBenefitMessageMode)
    End Function


    ''' <summary>
    ''' Returns an Integer for a state id and the two dates FDTU and LDTU, which are forwarded
    ''' unchanged. CType converts the text result, so that text must read as a whole number.
    ''' </summary>
    Public Function EBTIssuancePending(ByVal StateWICID As String, ByVal FDTU As Date, ByVal LDTU As Date) As Integer
        Dim strValue As String = String.Empty
        Try
            If IsOnline Then
                Dim xml As String = ServiceInstance.FoodInstrumentServices().EBTIssuancePending(StateWICID, FDTU, LDTU)
                Dim trans As New Translator
                trans.fromXML(xml, strValue)

            Else
                Dim EBov As New BO.EbtIssuance
                strValue = CStr(EBov.IssuancePending(StateWICID, FDTU, LDTU))
                EBov = Nothing

            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return CType(strValue, Integer)
    End Function

    ''' <summary>
    ''' Reads one food item by id. Online, the reply fills the item made above.
    ''' </summary>
    Public Function GetFoodItem(ByVal foodItemId As Int32) As BO.FoodItem

        ' create the object
        Dim fi As New BO.FoodItem

        Try
            If IsOnline Then
                Dim foodItemXML As String
                foodItemXML = ServiceInstance.FoodInstrumentServices().GetFoodItem(foodItemId)
                Dim trans As New Translator
                trans.fromXML(foodItemXML, fi)
            Else
                Dim fis As New BO.FoodInstrumentsManager
                fi = fis.GetFoodItem(foodItemId)
                fis = Nothing
            End If


        Catch ex As Exception
            Throw ex
        End Try

        ' return the object
        Return fi

    End Function

    ''' <summary>
    ''' Online, foodItem is serialized and saved, then filled from the reply unless the reply is
    ''' empty; an empty reply returns the object as it was passed in. Offline, the manager's return
    ''' value replaces it.
    ''' </summary>
    Public Function SaveFoodItem(ByVal foodItem As BO.FoodItem) As BO.FoodItem

        Try
            If IsOnline Then
                Dim clientXml As String = ""
                Dim objectXml As String = ""

                ' convert the business object to XML
                Dim trans As New Translator
                trans.toXML(foodItem, clientXml)

                ' have the web service save the object and refresh
                objectXml = ServiceInstance.FoodInstrumentServices().SavefoodItem(clientXml)

                ' convert the XML back into the business object
                If objectXml <> "" Then trans.fromXML(objectXml, foodItem)

                trans = Nothing
            Else
                Dim fis As New BO.FoodInstrumentsManager
                foodItem = fis.SaveFoodItem(foodItem)
                fis = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return foodItem

    End Function

    ''' <summary>
    ''' Reads all item purchase sizes. The manager made at the top is replaced on the offline path
    ''' and released in Finally.
    ''' </summary>
    Public Function GetAllItemPurchaseSizes() As BO.ItemPurchaseSizes
        Dim mgr As New BO.FoodInstrumentsManager
        Dim purchaseSizes As New BO.ItemPurchaseSizes

        Dim trans As New Translator
        Dim result As String = String.Empty
        Dim noOK As String = String.Empty
        Dim serverXml As String

        Try
            If IsOnline Then
                serverXml = ServiceInstance.FoodInstrumentServices().GetAllItemPurchaseSizes()
                trans.ReadXMLResponse(serverXml, purchaseSizes, result, noOK)
            Else
                mgr = New BO.FoodInstrumentsManager
                purchaseSizes = mgr.GetAllItemPurchaseSizes
            End If

        Catch ex As Exception
            Throw ex
        Finally
            trans = Nothing
            If Not mgr Is Nothing Then
                mgr = Nothing
            End If
        End Try

        Return purchaseSizes
    End Function

    ''' <summary>
    ''' Looks for a current household signature. Offline, it uses the manager created at the top;
    ''' online, the reply fills a blank signature.
    ''' </summary>
    Public Function CheckForCurrentHouseholdSignature(ByVal stateWicId As String) As BO.FoodInstrumentSignature
        Dim mgr As New BO.FoodInstrumentsManager
        Dim foundsignature As New BO.FoodInstrumentSignature

        Dim trans As New Translator
        Dim result As String = String.Empty
        Dim noOK As String = String.Empty
        Dim serverXml As String
        Try
            If IsOnline Then

                serverXml = ServiceInstance.FoodInstrumentServices().CheckForCurrentHouseholdSignature(stateWicId)
                trans.ReadXMLResponse(serverXml, foundsignature, result, noOK)


            Else
                ' The offline path reuses the manager made at the top rather than creating a new
                ' one.
                foundsignature = mgr.CheckForCurrentHouseholdSignature(stateWicId)
                mgr = Nothing

            End If
        Catch ex As Exception
            Throw ex
        Finally
            trans = Nothing
            If Not mgr Is Nothing Then
                mgr = Nothing
            End If
        End Try

        Return foundsignature
    End Function

    ''' <summary>
    ''' All four filters are Optional. The state codes string and the three Object flags pass to the
    ''' service or the manager as given, Nothing included.
    ''' </summary>
    Public Function GetMultipliers(Optional ByVal pStateCodes As String = Nothing, Optional ByVal pUsePriceSurveyByDistributionItem As Object = Nothing, Optional ByVal pUsePriceSurveyByUPC As Object = Nothing, Optional ByVal pUseSingleTableView As Object = Nothing) As DataSet
        Dim trans As Translator = Nothing
        Dim dst As DataSetTranslator = Nothing
        Dim mgr As FoodInstruments.FoodInstrumentsManager = Nothing
        Dim FoodIntXml As String = Nothing
        Dim ds As DataSet = Nothing

        Try
            If IsOnline Then
                FoodIntXml = Me.ServiceInstance.FoodInstrumentServices.GetMultipliers(pStateCodes, pUsePriceSurveyByDistributionItem, pUsePriceSurveyByUPC, pUseSingleTableView)
                ' CheckForException runs only when the reply is not empty.
                If Not String.IsNullOrEmpty(FoodIntXml) Then
                    dst = New DataSetTranslator
                    dst.CheckForException(FoodIntXml)
                End If
                ' The reply is read into a plain DataSet first, and DBUtil.SyncWithTypedDataSet
                ' then builds the result against the dsFoodPriceMultipliers layout. Both temporary
                ' sets are disposed when their Using blocks end.
                Using tempDs As New DataSet
                    Using strReader As New System.IO.StringReader(FoodIntXml)
                        tempDs.ReadXml(strReader)
                    End Using
                    Using typeDs As New dsFoodPriceMultipliers
                        ds = Common.DBUtil.SyncWithTypedDataSet(tempDs, typeDs)
                    End Using
                End Using
            Else
                mgr = New FoodInstruments.FoodInstrumentsManager
                ds = mgr.GetMultipliers(pStateCodes, pUsePriceSurveyByDistributionItem, pUsePriceSurveyByUPC, pUseSingleTableView)
            End If
        Catch ex As Exception
            ' The result is cleared before the error is passed on.
            ds = Nothing
            Throw ex
        Finally
            dst = Nothing
            trans = Nothing
            FoodIntXml = Nothing
            mgr = Nothing
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Online, the typed dataset is merged into a plain DataSet and that copy is sent; the reply is
    ''' checked and read into a new typed dsDistFoodPriceMultiplier. Offline, the manager's
    ''' SaveVendorDistPriceMultiplier does the save.
    ''' </summary>
    Public Function SaveVendorFoodPriceMultiplier(ByVal dsPriceMultiplier As WIC.FoodInstruments.dsDistFoodPriceMultiplier) As WIC.FoodInstruments.dsDistFoodPriceMultiplier
        Dim ds As New dsDistFoodPriceMultiplier

        Try
            If IsOnline Then
                Dim trans As New DataSetTranslator
                Dim xml As String
                Dim dstemp As New DataSet
                ' Merge copies the typed set's tables and rows into the plain DataSet that travels
                ' to the service.
                dstemp.Merge(dsPriceMultiplier)
                ' The service takes a DataSet object rather than XML; only its reply is XML.
                xml = ServiceInstance.FoodInstrumentServices().SaveVendorFoodPriceMultiplier(dstemp)
                trans.CheckForException(xml)
                Dim xreader As New System.IO.StringReader(xml)
                ds.ReadXml(xreader)
                dstemp = Nothing

                Return ds
            Else

                Dim zmgr As New WIC.FoodInstruments.FoodInstrumentsManager
                ds = zmgr.SaveVendorDistPriceMultiplier(dsPriceMultiplier)
                zmgr = Nothing

            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Updates one UPC. The 23 data fields all travel as text, together with six update flags and
    ''' aplTypes. The same 30 arguments reach the manager offline in the same order, and online the
    ''' reply fills a new UPC object.
    ''' </summary>
    Public Function UpdateUpc(ByVal upcCD As String, _
        ByVal upcDescription As String, _
        ByVal unitOfMeasureCd As String, _
        ByVal upcPackageSizeUnits As String, _
        ByVal quantity As String, _
        ByVal allowable As String, _
        ByVal startDate As String, _
        ByVal endDate As String, _
        ByVal pluInd As String, _
        ByVal distributionItemId As String, _
        ByVal foodCategoryCd As String, _
        ByVal foodSubCategoryCd As String, _
        ByVal benefitUnit As String, _
        ByVal itemPrice As String, _
        ByVal priceType As String, _
        ByVal cardAcceptorIdentificationCode As String, _
        ByVal purchaseIndicator As String, _
        ByVal upcPluDataLength As String, _
        ByVal rebateItem As String, _
        ByVal shortProductDescription As String, _
        ByVal productStatus As String, _
        ByVal prescriptionRequired As String, _
        ByVal manualAuthorizationFlag As String, _
        ByVal updateAllowable As Boolean, _
        ByVal updateBroadband As Boolean, _
        ByVal updateManualAuth As Boolean, _
        ByVal updatePLU As Boolean, _
        ByVal updatePrescriptionRequired As Boolean, _
        ByVal updateRebateItems As Boolean, _
        ByVal aplTypes As String _
        ) As BO.UPC

        Dim mgr As New BO.FoodInstrumentsManager

        Dim Response As String = String.Empty
        Dim NoOK As String = String.Empty
        Dim trans As New Translator
        ' Declare variables
        Dim foodInstrumentUPC As New BO.UPC
        'Call the WEB service or just call the manager depending on what's available
        Try
            If IsOnline Then

                Dim xmlResponse As String
                xmlResponse = ServiceInstance.FoodInstrumentServices.UpdateUpc(upcCD, upcDescription, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable, startDate, endDate, pluInd, distributionItemId, foodCategoryCd, foodSubCategoryCd, benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode, purchaseIndicator, upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired, manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU, updatePrescriptionRequired, updateRebateItems, aplTypes)
                trans.ReadXMLResponse(xmlResponse, foodInstrumentUPC, NoOK, Response)

            Else

                foodInstrumentUPC = mgr.UpdateUpc(upcCD, upcDescription, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable, startDate, endDate, pluInd, distributionItemId, foodCategoryCd, foodSubCategoryCd, benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode, purchaseIndicator, upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired, manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU, updatePrescriptionRequired, updateRebateItems, aplTypes)
                mgr = Nothing

            End If
        Catch ex As Exception
            Throw ex
        Finally
            trans = Nothing
            If Not mgr Is Nothing Then
                mgr = Nothing
            End If
        End Try
        Return foodInstrumentUPC
    End Function

    ''' <summary>
    ''' Multi-UPC version of UpdateUpc: upcNumbers takes the place of the single code and there is
    ''' no description, so 29 arguments go out and a UPCs collection comes back.
    ''' </summary>
    Public Function UpdateMultipleUpc(ByVal upcNumbers As String, _
                  ByVal unitOfMeasureCd As String, _
                  ByVal upcPackageSizeUnits As String, _
                  ByVal quantity As String, _
                  ByVal allowable As String, _
                  ByVal startDate As String, _
                  ByVal endDate As String, _
                  ByVal pluInd As String, _
                  ByVal distributionItemId As String, _
                  ByVal foodCategoryCd As String, _
                  ByVal foodSubCategoryCd As String, _
                  ByVal benefitUnit As String, _
                  ByVal itemPrice As String, _
                  ByVal priceType As String, _
                  ByVal cardAcceptorIdentificationCode As String, _
                  ByVal purchaseIndicator As String, _
                  ByVal upcPluDataLength As String, _
                  ByVal rebateItem As String, _
                  ByVal shortProductDescription As String, _
                  ByVal productStatus As String, _
                  ByVal prescriptionRequired As String, _
                  ByVal manualAuthorizationFlag As String, _
                  ByVal updateAllowable As Boolean, _
                  ByVal updateBroadband As Boolean, _
                  ByVal updateManualAuth As Boolean, _
                  ByVal updatePLU As Boolean, _
                  ByVal updatePrescriptionRequired As Boolean, _
                  ByVal updateRebateItems As Boolean, _
                  ByVal aplTypes As String _
        ) As BO.UPCs

        Dim mgr As New BO.FoodInstrumentsManager
        Dim Response As String = String.Empty
        Dim NoOK As String = String.Empty
        Dim trans As New Translator
        ' Declare variables
        Dim foodInstrumentUpcs As New BO.UPCs
        'Call the WEB service or just call the manager depending on what's available
        Try
            If IsOnline Then

                Dim xmlResponse As String
                xmlResponse = ServiceInstance.FoodInstrumentServices.UpdateMultipleUpc(upcNumbers, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable, startDate, endDate, pluInd, distributionItemId, foodCategoryCd, foodSubCategoryCd, benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode, purchaseIndicator, upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired, manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU, updatePrescriptionRequired, updateRebateItems, aplTypes)
                trans.ReadXMLResponse(xmlResponse, foodInstrumentUpcs, NoOK, Response)

            Else

                foodInstrumentUpcs = mgr.UpdateMultipleUpc(upcNumbers, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable, startDate, endDate, pluInd, distributionItemId, foodCategoryCd, foodSubCategoryCd, benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode, purchaseIndicator, upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired, manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU, updatePrescriptionRequired, updateRebateItems, aplTypes)
                mgr = Nothing

            End If


        Catch ex As Exception
            Throw ex
        Finally
            trans = Nothing
            If Not mgr Is Nothing Then
                mgr = Nothing
            End If
        End Try
        Return foodInstrumentUpcs

    End Function

    ''' <summary>
    ''' Saves a UPC collection. Online, a non-empty reply is read into a local string, so nothing
    ''' comes back to the caller.
    ''' </summary>
    Public Sub SaveUPCs(ByVal UPCs As BO.UPCs)
        Try
            If IsOnline Then
                Dim ClientXml As String = ""
                Dim serverXML As String = ""

                'Convert the client XML to a businessObject
                Dim trans As New Translator
                trans.toXML(UPCs, ClientXml)

                'Save the serialized object
                serverXML = ServiceInstance.FoodInstrumentServices().SaveUPCs(ClientXml)

                'Collapse the serialized object
                If serverXML <> "" Then
                    Dim strOK As String = ""
                    trans.fromXML(serverXML, strOK)
                End If
                trans = Nothing
            Else
                Dim mgr As New BO.FoodInstrumentsManager
                'Store the object and refresh
                mgr.SaveUPCs(UPCs)
                mgr = Nothing

            End If

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as SaveUPCs, but for distribution items.
    ''' </summary>
    Public Sub SaveFoodDistributionItems(ByVal FoodDistributionItems As BO.FooddistributionItems)
        Try
            If IsOnline Then
                Dim ClientXml As String = ""
                Dim serverXML As String = ""

                'Convert the client XML to a businessObject
                Dim trans As New Translator
                trans.toXML(FoodDistributionItems, ClientXml)

                'Save the serialized object
                serverXML = ServiceInstance.FoodInstrumentServices().SaveFoodDistributionItems(ClientXml)

                'Collapse the serialized object
                If serverXML <> "" Then
                    Dim strOK As String = ""
                    trans.fromXML(serverXML, strOK)
                End If
                trans = Nothing
            Else
                Dim mgr As New BO.FoodInstrumentsManager
                'Store the object and refresh
                mgr.SaveFoodDistributionItems(FoodDistributionItems)
                mgr = Nothing

            End If

        Catch ex As Exception
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Builds a DataSet named Results with one table, Result, holding SUCCESS and MESSAGE text
    ''' columns. CheckVendorFoodPriceMultipliers and GetValidBaseFoodCategoryLimits each create one
    ''' inside a Using block and pass its type to ObjectTranslator.fromXML.
    ''' </summary>
    Private Function GetCheckResultsTypedDataSet() As DataSet
        Dim ds As New DataSet("Results")
        ds.Tables.Add("Result")
        ds.Tables(0).Columns.Add("SUCCESS", GetType(String))
        ds.Tables(0).Columns.Add("MESSAGE", GetType(String))

        Return ds

    End Function

    ''' <summary>
    ''' Sends both id lists as strings. Online, ObjectTranslator.fromXML turns the reply into a
    ''' DataSet; offline, the manager returns one.
    ''' </summary>
    Public Function CheckVendorFoodPriceMultipliers(ByVal pPrimaryDistributionItemIDs As String, _
                  ByVal pSecondaryDistributionItemIDs As String) As DataSet
        Dim mgr As BO.FoodInstrumentsManager = Nothing
        Dim sxml As String = Nothing
        Dim ds As DataSet = Nothing
        Try
            If IsOnline Then
                sxml = ServiceInstance.FoodInstrumentServices().CheckVendorFoodPriceMultipliers(pPrimaryDistributionItemIDs, pSecondaryDistributionItemIDs)
                Using typeDs As DataSet = GetCheckResultsTypedDataSet()
                    ' Only the helper dataset's type is handed over, and the helper is disposed
                    ' when the Using block ends.
                    ds = Common.ObjectTranslator.fromXML(sxml, typeDs.GetType)
                End Using
            Else
                mgr = New BO.FoodInstrumentsManager
                ds = mgr.CheckVendorFoodPriceMultipliers(pPrimaryDistributionItemIDs, pSecondaryDistributionItemIDs)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            mgr = Nothing
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' BaseCatID defaults to an empty string and FoodItemID to Nothing, which is 0 for an Integer;
    ''' both defaults are forwarded as they are on both paths. Online, the checked reply is read
    ''' into the typed dsuspGetFoodItemLimitInfo and returned at once.
    ''' </summary>
    Public Function GetFoodItemLimitInfo(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal StateWicID As String, Optional ByVal BaseCatID As String = "", Optional ByVal FoodItemID As Integer = Nothing) As WIC.FoodInstruments.dsuspGetFoodItemLimitInfo
        Dim ds As New dsuspGetFoodItemLimitInfo
        Try
            If IsOnline Then
                Dim trans As New DataSetTranslator
                Dim xml As String
                xml = ServiceInstance.FoodInstrumentServices().GetFoodItemLimitInfo(WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, StateWicID, BaseCatID, FoodItemID)
                trans.CheckForException(xml)
                Dim xreader As New System.IO.StringReader(xml)
                ds.ReadXml(xreader)
                Return ds
            Else
                Dim fis As New BO.FoodInstrumentsManager
                ds = fis.GetFoodItemLimitInfo(WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, StateWicID, BaseCatID, FoodItemID)
                fis = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Limits for one food item, optionally narrowed by base category. An omitted category is sent
    ''' as an empty string.
    ''' </summary>
    Public Function GetFoodItemLimits(ByVal foodItemID As Integer, Optional ByVal BasefoodCategoryID As String = "") As WIC.FoodInstruments.dsFoodItemLimits
        Dim ds As New dsFoodItemLimits
        Try
            If IsOnline Then
                Dim trans As New DataSetTranslator
                Dim xml As String
                xml = ServiceInstance.FoodInstrumentServices().GetFoodItemLimits(foodItemID, BasefoodCategoryID)
                trans.CheckForException(xml)
                Dim xreader As New System.IO.StringReader(xml)
                ds.ReadXml(xreader)
                Return ds
            Else
                Dim fis As New BO.FoodInstrumentsManager
                ds = fis.GetFoodItemLimits(foodItemID, BasefoodCategoryID)
                fis = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' This save flow is shared with SaveBaseFoodCategoryLimits and SaveRiskFactorAssociations. The
    ''' typed input is merged into a plain DataSet that is sent, the reply is checked and read into
    ''' a new typed dataset, and that new set is returned. Offline, the manager's result is
    ''' returned.
    ''' </summary>
    Public Function SaveFoodItemLimits(ByVal dsInput As WIC.FoodInstruments.dsFoodItemLimits) As WIC.FoodInstruments.dsFoodItemLimits
        Dim ds As New WIC.FoodInstruments.dsFoodItemLimits
        Try
            If IsOnline Then
                Dim trans As New DataSetTranslator
                Dim xml As String
                Dim temp As New DataSet
                ' Merging into a plain DataSet sends the rows without the typed dataset class.
                temp.Merge(dsInput)
                xml = ServiceInstance.FoodInstrumentServices().SaveFoodItemLimits(temp)
                trans.CheckForException(xml)

                Dim xreader As New System.IO.StringReader(xml)
                ds.ReadXml(xreader)
                temp = Nothing
                Return ds
            Else
                Dim fis As New BO.FoodInstrumentsManager
                ds = fis.SaveFoodItemLimits(dsInput)
                fis = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Same flow as SaveFoodItemLimits, but for base food category limits.
    ''' </summary>
    Public Function SaveBaseFoodCategoryLimits(ByVal dsInput As WIC.FoodInstruments.dsBASEFOODCATEGORYLIMITS) As WIC.FoodInstruments.dsBASEFOODCATEGORYLIMITS
        Dim ds As New WIC.FoodInstruments.dsBASEFOODCATEGORYLIMITS
        Try
            If IsOnline Then
                Dim trans As New DataSetTranslator
                Dim xml As String
                Dim temp As New DataSet
                temp.Merge(dsInput)
                xml = ServiceInstance.FoodInstrumentServices().SaveBaseFoodCategoryLimits(temp)
                trans.CheckForException(xml)

                Dim xreader As New System.IO.StringReader(xml)
                ds.ReadXml(xreader)
                temp = Nothing
                Return ds
            Else
                Dim fis As New BO.FoodInstrumentsManager
                ds = fis.SaveBaseFoodCategoryLimits(dsInput)
                fis = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Reads base category limits for the category given in categoryToDisplay.
    ''' </summary>
    Public Function GetBaseFoodCategoryLimits(ByVal categoryToDisplay As String) As WIC.FoodInstruments.dsBASEFOODCATEGORYLIMITS
        Dim ds As New WIC.FoodInstruments.dsBASEFOODCATEGORYLIMITS
        Try

            If IsOnline Then
                Dim trans As New DataSetTranslator
                Dim xml As String
                xml = ServiceInstance.FoodInstrumentServices().GetBaseFoodCategoryLimits(categoryToDisplay)
                trans.CheckForException(xml)

                Dim xreader As New System.IO.StringReader(xml)
                ds.ReadXml(xreader)
                Return ds
            Else
                Dim fis As New BO.FoodInstrumentsManager
                ds = fis.GetBaseFoodCategoryLimits(categoryToDisplay)
                fis = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Both paths fill a dsuspGetBaseCatLimitInfo, and one shared step, bqLimits.Load, turns it
    ''' into the BaseQtyLimits returned. ActiveOnly defaults to True.
    ''' </summary>
    Public Function GetBaseCatLimitInfo(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, Optional ByVal ActiveOnly As Boolean = True) As BO.BaseQtyLimits
        Dim ds As dsuspGetBaseCatLimitInfo
        Dim bqLimits As New BO.BaseQtyLimits
        Try
            ds = New dsuspGetBaseCatLimitInfo
            If IsOnline Then
                Dim trans As New DataSetTranslator
                Dim xml As String
                xml = ServiceInstance.FoodInstrumentServices().GetBaseCatLimitInfo(WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, ActiveOnly)
                trans.CheckForException(xml)

                Dim xreader As New System.IO.StringReader(xml)
                ds.ReadXml(xreader)
            Else
                Dim fis As New BO.FoodInstrumentsManager
                ds = fis.GetBaseCatLimitInfo(WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, ActiveOnly)
                fis = Nothing
            End If
            ' Shared final step: the dataset from whichever branch ran is loaded into the business
            ' object.
            bqLimits.Load(ds)
        Catch ex As Exception
            Throw
        End Try
        Return bqLimits
    End Function


    ''' <summary>
    ''' Reads the food package information object. Online, the reply fills the object made here.
    ''' </summary>
    Public Function GetFoodPackageInfo() As BO.FoodPackageInfo
        ' create the object
        Dim fpo As New BO.FoodPackageInfo

        If IsOnline Then
            Dim FPOXML As String
            Try
                Dim trans As New Translator
                FPOXML = ServiceInstance.FoodInstrumentServices().GetFoodPackageInfo()
                trans.fromXML(FPOXML, fpo)
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                fpo = mgr.GetFoodPackageInfo()

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return fpo
    End Function

    ''' <summary>
    ''' Same save flow as SaveFoodItemLimits, but for risk factor associations.
    ''' </summary>
    Public Function SaveRiskFactorAssociations(ByVal dsInput As WIC.FoodInstruments.dsRiskFactorAssociations) As WIC.FoodInstruments.dsRiskFactorAssociations
        Dim ds As New WIC.FoodInstruments.dsRiskFactorAssociations
        Try
            If IsOnline Then
                Dim trans As New DataSetTranslator
                Dim xml As String
                Dim temp As New DataSet
                temp.Merge(dsInput)
                xml = ServiceInstance.FoodInstrumentServices().SaveRiskFactorAssociations(temp)
                trans.CheckForException(xml)

                Dim xreader As New System.IO.StringReader(xml)
                ds.ReadXml(xreader)
                temp = Nothing
                Return ds
            Else
                Dim fis As New BO.FoodInstrumentsManager
                ds = fis.SaveRiskFactorAssociations(dsInput)
                fis = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Risk factor associations for one food item id, read into a typed dataset online.
    ''' </summary>
    Public Function GetRiskFactorAssociations(ByVal fooditemID As Integer) As WIC.FoodInstruments.dsRiskFactorAssociations
        Dim ds As New WIC.FoodInstruments.dsRiskFactorAssociations
        Try
            If IsOnline Then
                Dim trans As New DataSetTranslator
                Dim xml As String
                xml = ServiceInstance.FoodInstrumentServices().GetRiskFactorAssociations(fooditemID)
                trans.CheckForException(xml)

                Dim xreader As New System.IO.StringReader(xml)
                ds.ReadXml(xreader)
                Return ds
            Else
                Dim fis As New BO.FoodInstrumentsManager
                ds = fis.GetRiskFactorAssociations(fooditemID)
                fis = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Returns the system-added associations for a set of certification risk factors, a status, an
    ''' age category, a breastfeeding amount and a mother-of-multiples flag. All five inputs go
    ''' through unchanged.
    ''' </summary>
    Public Function GetRiskFactorAssociationsSystemAdded(ByVal CertRiskFactors As String, ByVal WicStatusCode As String, ByVal AgeCat As String, ByVal BFAmount As String, ByVal MotherOfMultiples As Boolean) As WIC.FoodInstruments.dsRiskFactorAssociations
        Dim ds As New WIC.FoodInstruments.dsRiskFactorAssociations
        Try
            If IsOnline Then
                Dim trans As New DataSetTranslator
                Dim xml As String
                xml = ServiceInstance.FoodInstrumentServices().GetRiskFactorAssociationsSystemAdded(CertRiskFactors, WicStatusCode, AgeCat, BFAmount, MotherOfMultiples)
                trans.CheckForException(xml)
                Dim xreader As New System.IO.StringReader(xml)
                ds.ReadXml(xreader)
                Return ds
            Else
                Dim fis As New BO.FoodInstrumentsManager
                ds = fis.GetRiskFactorAssociationsSystemAdded(CertRiskFactors, WicStatusCode, AgeCat, BFAmount, MotherOfMultiples)
                fis = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Same flow as CheckVendorFoodPriceMultipliers, but with no inputs.
    ''' </summary>
    Public Function GetValidBaseFoodCategoryLimits() As DataSet
        Dim mgr As BO.FoodInstrumentsManager = Nothing
        Dim sxml As String = Nothing
        Dim ds As DataSet = Nothing
        Try

            If IsOnline Then
                sxml = ServiceInstance.FoodInstrumentServices().GetValidBaseFoodCategoryLimits()
                Using typeDs As DataSet = GetCheckResultsTypedDataSet()
                    ds = Common.ObjectTranslator.fromXML(sxml, typeDs.GetType)
                End Using

            Else
                mgr = New BO.FoodInstrumentsManager
                ds = mgr.GetValidBaseFoodCategoryLimits()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            mgr = Nothing
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' The Translator is replaced after toXML, so a fresh instance reads the reply. The reply goes
    ''' into a new FoodItemInfo, so online the object passed in is not the one returned.
    ''' </summary>
    Public Function SaveFoodItemInfo(ByVal FIIIn As WIC.FoodInstruments.FoodItemInfo) As WIC.FoodInstruments.FoodItemInfo
        Dim mgr As New BO.FoodInstrumentsManager

        Dim trans As New Translator
        Dim FIIOut As New BO.FoodItemInfo
        Try
            If IsOnline Then
                Dim FoodItemInfoXML As String = String.Empty
                trans.toXML(FIIIn, FoodItemInfoXML)

                trans = New Translator
                FoodItemInfoXML = ServiceInstance.FoodInstrumentServices().SaveFoodItemInfo(FoodItemInfoXML)
                trans.ReadXMLResponse(FoodItemInfoXML, FIIOut, "", "")
            Else
                FIIOut = mgr.SaveFoodItemInfo(FIIIn)
                mgr = Nothing
            End If


        Catch ex As Exception
            Throw ex
        Finally
            trans = Nothing
            mgr = Nothing
        End Try

        Return FIIOut
    End Function

    ''' <summary>
    ''' Returns the Boolean straight from the service or the manager, with no XML step.
    ''' </summary>
    Public Function HasChecksIssuedToday(ByVal StateWicID As String) As Boolean
        Try

            If IsOnline Then
                Return ServiceInstance.FoodInstrumentServices().HasChecksIssuedToday(StateWicID)
            Else
                Dim fis As New BO.FoodInstrumentsManager
                Return fis.HasChecksIssuedToday(StateWicID)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' This method has no Try block, so errors reach the caller unchanged. C2Key is forwarded as
    ''' given.
    ''' </summary>
    Public Function GetFoodItemLimitsByKey(ByVal C2Key As String) As BO.FoodItemLimits
        ' create the object
        Dim foodList As New BO.FoodItemLimits

        If IsOnline Then
            Dim xml As String
            Dim trans As New Translator
            xml = ServiceInstance.FoodInstrumentServices.GetFoodItemLimitsByKey(C2Key)
            trans.fromXML(xml, foodList)
            trans = Nothing
        Else
            Dim mgr As New BO.FoodInstrumentsManager
            foodList = mgr.GetFoodItemLimitsByKey(C2Key)
        End If

        ' return the object
        Return foodList
    End Function

    ''' <summary>
    ''' Ten filters, including issue and paid date ranges and two flags, go through unchanged. An
    ''' empty online reply returns the empty collection made above.
    ''' </summary>
    Public Function SearchDirectShippedItems(ByVal stateWICID As String, _
                              ByVal householdID As String, _
                              ByVal benefitNumber As String, _
                              ByVal issueFrom As Date, _
                              ByVal issueTo As Date, _
                              ByVal paidFrom As Date, _
                              ByVal paidTo As Date, _
                              ByVal foodDistributionItemID As Int32, _
                              ByVal onlyShowZeroPaidAmount As Boolean, _
                              ByVal includeNullPaidDate As Boolean _
                              ) As BO.DirectShippedItems

        Dim fiis As New BO.DirectShippedItems
        Try
            If IsOnline Then
                Dim trans As Translator
                Dim strSuccess As String = String.Empty
                Dim strResult As String = String.Empty

                Dim strDSItems As String = String.Empty
                strDSItems = ServiceInstance.FoodInstrumentServices().SearchDirectShippedItems(stateWICID, householdID, benefitNumber, issueFrom, issueTo, paidFrom, paidTo, foodDistributionItemID, onlyShowZeroPaidAmount, includeNullPaidDate)

                If strDSItems.Length > 0 Then
                    trans = New Translator
                    trans.ReadXMLResponse(strDSItems, fiis, strSuccess, strResult)
                    trans = Nothing
                End If
            Else
                Dim fis As New BO.FoodInstrumentsManager
                fiis = fis.SearchDirectShippedItems(stateWICID, householdID, benefitNumber, issueFrom, issueTo, paidFrom, paidTo, foodDistributionItemID, onlyShowZeroPaidAmount, includeNullPaidDate)
                fis = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return fiis
    End Function

    ''' <summary>
    ''' This method has no Catch, so errors pass to the caller, while Finally disposes the
    ''' intermediate DataSet. Leaving out pSerialNumber sends Nothing.
    ''' </summary>
    Public Function GetDirectShipmentOrderNotifications(Optional ByVal pSerialNumber As String = Nothing) As WIC.FoodInstruments.DirectShipmentNotificationItems
        Dim ds As DataSet = Nothing
        Dim list As DirectShipmentNotificationItems = Nothing
        Dim zInfo As DirectShipmentNotificationItem = Nothing

        Try
            If IsOnline Then
                ' Online, the reply is converted straight into a plain DataSet; offline, the
                ' manager returns one.
                ds = Common.ObjectTranslator.fromXML(ServiceInstance.FoodInstrumentServices.GetDirectShipmentOrderNotifications(pSerialNumber), GetType(DataSet))
            Else
                Dim fmgr As New FoodInstruments.FoodInstrumentsManager
                ds = fmgr.GetDirectShipmentOrderNotifications(pSerialNumber)
            End If

            list = Nothing
            ' When there is no DataSet or it has no tables, the method builds an empty list rather
            ' than returning Nothing.
            If ds Is Nothing OrElse ds.Tables.Count = 0 Then
                list = New DirectShipmentNotificationItems
            Else
                ' The first table's rows become DirectShipmentNotificationItem objects inside the
                ' collection type named here.
                list = CType(Common.ObjectTranslator.toBusinessObjectCollection(ds.Tables(0), GetType(FoodInstruments.DirectShipmentNotificationItems), GetType(FoodInstruments.DirectShipmentNotificationItem)), FoodInstruments.DirectShipmentNotificationItems)
            End If

            ' Entries that are Nothing are skipped; the rest have their phone number and ZIP code
            ' normalized in place.
            For z As Integer = 0 To list.Count - 1
                zInfo = list.Item(z)
                If zInfo IsNot Nothing Then
                    ' Concatenating with "" turns a Nothing phone into an empty string before
                    ' Replace is called on it.
                    zInfo.ParticipantPhone = "" & zInfo.ParticipantPhone
                    ' Separators are stripped before formatting, so "(123) 456-7890" reaches
                    ' FormatPhone as "1234567890".
                    zInfo.ParticipantPhone = WIC.Common.Utilities.FormatPhone(zInfo.ParticipantPhone.Replace("-", "").Replace("(", "").Replace(")", "").Replace(" ", ""))
                    zInfo.ShipToZIPCode = "" & zInfo.ShipToZIPCode
                    ' Only dashes are removed, so "12345-6789" reaches FormatZip as "123456789".
                    zInfo.ShipToZIPCode = WIC.Common.Utilities.FormatZip(zInfo.ShipToZIPCode.Replace("-", ""))
                End If
            Next

            Return list

        Finally
            If ds IsNot Nothing Then
                ds.Dispose()
                ds = Nothing
            End If

        End Try

    End Function

    ''' <summary>
    ''' Gets a set by its numeric id, unlike GetFoodInstrumentSet, which takes a serial number.
    ''' </summary>
    Public Function GetFISet(ByVal foodinstrumentsetid As Int32) As BO.FoodInstrumentSet

        ' create the object
        Dim fi As New BO.FoodInstrumentSet

        If IsOnline Then
            Try
                ' load from the DB
                Dim trans As New Translator
                Dim xmlFI As String
                xmlFI = ServiceInstance.FoodInstrumentServices().GetFISet(foodinstrumentsetid)
                trans.fromXML(xmlFI, fi)
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DB
                fi = mgr.GetFISet(foodinstrumentsetid)

                'clean up
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' return the object
        Return fi

    End Function

    ''' <summary>
    ''' Void the foodInstruments
    ''' </summary>
    Public Sub VoidFoodInstruments(ByVal foodInstrumentIDs As String, ByVal voidDate As Date, ByVal reasonCode As String)
        ' This method has no Try block. Online, the reply is passed to
        ' ExceptionTranslator.CheckForException; offline, the manager voids directly.
        ' foodInstrumentIDs is a single string forwarded unchanged.
        If IsOnline Then
            'Void the FI
            Dim xml As String = ""
            xml = ServiceInstance.FoodInstrumentServices().VoidFoodInstruments(foodInstrumentIDs, voidDate, reasonCode)
            Common.ExceptionTranslator.CheckForException(xml)

        Else

            Dim mgr As New BO.FoodInstrumentsManager
            mgr.VoidFoodInstruments(foodInstrumentIDs, voidDate, reasonCode)

        End If


    End Sub

    ''' <summary>
    ''' Both paths call a save operation on the details. Online, the serialized details are sent and
    ''' the reply is passed to CheckForException.
    ''' </summary>
    Public Sub InsertFoodInstrumentItemDetails(ByVal fIIDs As BO.FoodInstrumentItemDetails)
        If IsOnline Then
            Dim trans As New Translator
            Dim fiid As String = ""
            trans.toXML(fIIDs, fiid)
            Dim serverXml As String = ""
            serverXml = ServiceInstance.FoodInstrumentServices().SaveFoodInstrumentItemDetails(fiid)
            Common.ExceptionTranslator.CheckForException(serverXml)
        Else
            Dim mgr As New BO.FoodInstrumentsManager
            mgr.SaveFoodInstrumentItemDetails(fIIDs)
        End If
    End Sub

    ''' <summary>
    ''' Get the FI redemption report data
    ''' </summary>
    ''' <returns>DataSet</returns>
    Public Function GetFoodInstrumentFiscalRedemptionsReportData(Optional ByVal pStartDate As Date = Nothing, _
                                        Optional ByVal pEndDate As Date = Nothing, _
                                        Optional ByVal pUserInteractive As Boolean = False _
                                        ) As DataSet

        ' Both dates go through GetTimeZoneSafeDate before the worker sees them. An omitted date
        ' is Nothing, which for a Date is MinValue, and is converted the same way.
        pStartDate = Common.Utilities.GetTimeZoneSafeDate(pStartDate)
        pEndDate = Common.Utilities.GetTimeZoneSafeDate(pEndDate)

        ' create the object
        Dim ds As DataSet = New DataSet
        Dim worker As Common.BackgroundReportProgressWorker = New Common.BackgroundReportProgressWorker(pUserInteractive)
        ' The handler is attached before RunWorker so that the worker has its processing step when
        ' it runs.
        AddHandler worker.ProcessData, AddressOf GetFoodInstrumentFiscalRedemptionsReportDataProc

        ' The array order (start, end, interactive flag, DataSet) must match the e.Argument
        ' indexes 0 to 3 read in the handler.
        worker.RunWorker(New Object() {pStartDate, pEndDate, pUserInteractive, ds})

        ' The handler adds its table to this same ds. If ds holds no table at this check, callers
        ' get Nothing.
        If ds.Tables.Count > 0 Then
            Return ds
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Builds the fiscal redemption report. A summary query gives a count per PaidDate, the rows
    ''' are grouped into chunks of just over 25000 records, and details are fetched chunk by chunk.
    ''' Each fiscal year gets a subtotal row and a grand total row ends the report. The finished
    ''' table is added to the DataSet passed in unless the user cancels.
    ''' </summary>
    Private Sub GetFoodInstrumentFiscalRedemptionsReportDataProc(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim LocalDS As DataSet
        Dim ds As DataSet
        Dim redemptions As DataTable
        Dim tblRedemptions As DataTable
        Dim fiH As FoodInstruments.FoodInstrumentFiscalRedemption
        Dim fiHists As FoodInstruments.FoodInstrumentFiscalRedemptions
        Dim pStartDate As Date
        Dim pEndDate As Date
        Dim pUserInteractive As Boolean

        ' The sender is the worker that raised the event; it supplies the labels, the progress
        ' display and the cancellation flag.
        Dim worker As Common.BackgroundReportProgressWorker = CType(sender, Common.BackgroundReportProgressWorker)
        ' The label shows the loading stage until the summary has arrived.
        worker.SetLabel(Common.BackgroundReportProgressWorker.LabelTextEnum.LoadingDataFromDatabase)

        'get the input parameters
        pStartDate = e.Argument(0)
        pEndDate = e.Argument(1)
        pUserInteractive = e.Argument(2)
        ds = CType(e.Argument(3), DataSet)

        fiHists = New FoodInstruments.FoodInstrumentFiscalRedemptions
        fiH = New FoodInstruments.FoodInstrumentFiscalRedemption
        ' The empty redemptions table takes its columns from the FoodInstrumentFiscalRedemptions
        ' type. Clearing LocalDS detaches the table, because a DataTable can belong to only one
        ' DataSet and this one is later added to ds.
        LocalDS = Common.ObjectTranslator.toDataSet(GetType(FoodInstruments.FoodInstrumentFiscalRedemptions))
        redemptions = LocalDS.Tables.Item(0)
        LocalDS.Tables.Clear()

        Dim liveDs As DataSet = Nothing
        Dim liveTable As DataTable = Nothing
        Dim strData As String
        Dim liveMgr As FoodInstrumentsManager
        ' Summary query: each row carries a PaidDate and a Count, used to size the progress bar
        ' and to cut the detail queries into chunks. It runs before the Try, so an error here
        ' skips the Finally and ds gets no table.
        If IsOnline Then
            strData = ServiceInstance.FoodInstrumentServices().GetFoodInstrumentFiscalRedemptionsReportDataSummary(pStartDate, pEndDate)
            liveDs = Common.ObjectTranslator.fromXML(strData, GetType(DataSet))
        Else
            liveMgr = New FoodInstruments.FoodInstrumentsManager
            liveDs = liveMgr.GetFoodInstrumentFiscalRedemptionsReportData(pStartDate, pEndDate)
        End If

        If liveDs IsNot Nothing AndAlso liveDs.Tables.Count > 0 Then
            liveTable = liveDs.Tables(0)
        End If

        Try
            If liveTable IsNot Nothing AndAlso liveTable.Rows.Count > 0 Then

                Dim startDate As Date = Date.MinValue
                Dim endDate As Date = Date.MaxValue
                Dim progressCount As Integer = 0
                Dim totalRecords As Integer = 0
                Dim callResultLoadCount As Integer = 0
                Dim totalCount As Long = 0
                Dim totalSum As Double = 0
                Dim grandTotalCount As Long = 0
                Dim grandTotalsum As Double = 0

                ' The Count column is summed over all rows, giving both the progress range and the
                ' total used in the size check.
                For x As Integer = 0 To liveTable.Rows.Count - 1
                    totalRecords += CLng(liveTable.Rows(x).Item("Count"))
                Next

                ' Only an interactive run is limited. Above 1,000,000 records, a standard message
                ' stating the limit in lowercase words is raised instead of building the report.
                If pUserInteractive AndAlso totalRecords > 1000000 Then
                    Common.ResourceManager.ThrowStandardMessage(10710, New String() {Common.Utilities.ConvertNumberToWords(1000000).ToLower})
                End If

                ' Once the size is known, the label and the progress range switch to the build
                ' stage.
                worker.SetLabel(Common.BackgroundReportProgressWorker.LabelTextEnum.BuildingReportData)
                worker.SetProgressRange(0, totalRecords)

                ' totalRecords is reused from here on as the running count of the current chunk.
                totalRecords = 0
                For x As Integer = 0 To liveTable.Rows.Count - 1

                    Dim row As DataRow = liveTable.Rows(x)
                    endDate = CDate(row("PaidDate"))
                    ' startDate is Nothing at the start of each chunk, so the chunk's first row
                    ' sets it, while endDate follows every row. Each chunk's range therefore runs
                    ' from its first row's PaidDate to its last.
                    If startDate = Nothing Then startDate = CDate(row("PaidDate"))
                    totalRecords += CLng(row("Count"))

                    ' A chunk closes once its count passes 25000, or at the last row. With counts
                    ' 10000, 10000, 10000 and 3000, the third row brings the total to 30000, so
                    ' the first three dates are fetched together; the fourth row is the last, so
                    ' its date is fetched alone.
                    If totalRecords > 25000 OrElse x = liveTable.Rows.Count - 1 Then

                        'dig deep to check for a cancel click by the user.
                        If worker.CancellationPending Then Exit Sub

                        ' The chunk boundaries get the same time zone adjustment as the method's
                        ' own dates.
                        startDate = Common.Utilities.GetTimeZoneSafeDate(startDate)
                        endDate = Common.Utilities.GetTimeZoneSafeDate(endDate)

                        Dim strlocalData As String
                        Dim localMgr As FoodInstrumentsManager
                        ' Detail query for the chunk's date range, sent to the service or a
                        ' manager as IsOnline decides.
                        If IsOnline Then
                            strlocalData = ServiceInstance.FoodInstrumentServices().GetFoodInstrumentFiscalRedemptionsReportData(startDate, endDate)
                            LocalDS = Common.ObjectTranslator.fromXML(strlocalData, GetType(DataSet))
                        Else
                            localMgr = New FoodInstrumentsManager
                            LocalDS = localMgr.GetFoodInstrumentFiscalRedemptionsReportData(startDate, endDate)
                        End If

                        'dig deep to check for a cancel click by the user.
                        If worker.CancellationPending Then Exit Sub

                        If LocalDS IsNot Nothing Then

                            If LocalDS.Tables.Count > 0 Then

                                tblRedemptions = LocalDS.Tables(0)
                                ' The fetched table is accepted before merging so its rows
                                ' arrive unchanged. insertRowIndex records where the new rows
                                ' start in redemptions, moving down one for each subtotal
                                ' inserted, and the subtotal positions below are counted from it.
                                tblRedemptions.AcceptChanges()
                                Dim insertRowIndex As Integer = redemptions.Rows.Count

                                redemptions.Merge(tblRedemptions)
                                redemptions.AcceptChanges()

                                ' callResultLoadCount holds the fiscal year being totalled and is
                                ' 0 until the first row. When the year changes, a subtotal is
                                ' inserted at insertRowIndex + zz, just before the new year's
                                ' first row. Example: rows for years A, A, B merged at indexes 0
                                ' to 2. At zz = 2, A's subtotal goes in at index 2 with count 2, B
                                ' moves to index 3, and insertRowIndex becomes 1.
                                For zz As Integer = 0 To tblRedemptions.Rows.Count - 1
                                    If callResultLoadCount = 0 Then
                                        callResultLoadCount = CInt(tblRedemptions.Rows(zz).Item("FiscalYear"))
                                    Else
                                        If callResultLoadCount <> tblRedemptions.Rows(zz).Item("FiscalYear") Then
                                            'add the sub group total row
                                            Dim newRow As DataRow = redemptions.NewRow()
                                            newRow.Item("FiscalYear") = callResultLoadCount
                                            newRow.Item("Grouping") = "Fiscal Year"
                                            newRow.Item("GroupingCount") = totalCount
                                            newRow.Item("GroupingPaidAmount") = totalSum
                                            redemptions.Rows.InsertAt(newRow, insertRowIndex + zz)
                                            insertRowIndex += 1
                                            redemptions.AcceptChanges()
                                            'increment the grand totals and reset the sub groups.
                                            grandTotalCount += totalCount
                                            grandTotalsum += totalSum
                                            totalCount = 0
                                            totalSum = 0
                                            callResultLoadCount = CInt(tblRedemptions.Rows(zz).Item("FiscalYear"))
                                        End If
                                    End If

                                    ' GroupingCount counts detail rows, one per row, not the
                                    ' summary Count column; the paid amounts are summed as a
                                    ' Double.
                                    totalCount += 1
                                    totalSum += tblRedemptions.Rows(zz).Item("PaidAmount")
                                Next

                                ' Progress moves by the chunk's summary count, which matches the
                                ' range set from the same counts.
                                progressCount += totalRecords
                                worker.SetProgress(progressCount, 1)

                            End If

                            'find and kill the garbage here.
                            LocalDS.Dispose()
                            LocalDS = Nothing

                        End If

                        totalRecords = 0
                        ' Resetting startDate to Nothing lets the next row open a new chunk.
                        startDate = Nothing
                    End If
                Next

                ' Runs only if at least one detail row was seen. It appends the last fiscal year's
                ' subtotal and then a Total row, with no FiscalYear, holding the grand count and
                ' amount.
                If callResultLoadCount > 0 Then
                    'add the last sub group total row
                    Dim newRow As DataRow = redemptions.NewRow()
                    newRow.Item("FiscalYear") = callResultLoadCount
                    newRow.Item("Grouping") = "Fiscal Year"
                    newRow.Item("GroupingCount") = totalCount
                    newRow.Item("GroupingPaidAmount") = totalSum
                    ' The last subtotal is appended at the end because no later year follows it.
                    redemptions.Rows.Add(newRow)
                    'increment the grand totals and add the last total row
                    grandTotalCount += totalCount
                    grandTotalsum += totalSum
                    newRow = redemptions.NewRow()
                    newRow.Item("Grouping") = "Total"
                    newRow.Item("GroupingCount") = grandTotalCount
                    newRow.Item("GroupingPaidAmount") = grandTotalsum
                    redemptions.Rows.Add(newRow)
                    redemptions.AcceptChanges()
                End If
            End If

        Finally
            ' Also runs on errors and when the summary has no rows. In that empty case the empty
            ' table is still added, so the caller gets a DataSet with one empty table rather than
            ' Nothing. On cancel, the table is disposed and ds stays without tables.
            If Not worker.CancellationPending Then
                ds.Tables.Add(redemptions)
            Else
                If redemptions IsNot Nothing Then redemptions.Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Serializes the layout and saves it. Online, a non-blank reply is passed to fromXML; offline,
    ''' the manager saves the layout object directly.
    ''' </summary>
    Public Sub SaveCheckLayout(ByVal checkLayout As BO.CheckLayout)
        Dim response As Object
        Dim clientXml As String
        Try
            If IsOnline Then
                Dim trans As New Translator
                clientXml = String.Empty
                trans.toXML(CObj(checkLayout), clientXml)

                Dim serverXML As String
                serverXML = ServiceInstance.FoodInstrumentServices().SaveCheckLayout(clientXml)

                'Use translator to collapse the object
                If serverXML.Trim.Length > 0 Then
                    trans.fromXML(serverXML, response)
                    trans = Nothing
                End If

            Else
                Dim mgr As New BO.FoodInstrumentsManager
                mgr.SaveCheckLayout(checkLayout)
                mgr = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the Boolean from the service or the manager, with no XML step.
    ''' </summary>
    Public Function DoesStateUseCustomLayout() As Boolean
        Dim useCustLayout As Boolean

        Try
            If IsOnline Then
                useCustLayout = ServiceInstance.FoodInstrumentServices().DoesStateUseCustomLayout()
            Else
                Dim mgr As New BO.FoodInstrumentsManager
                useCustLayout = mgr.DoesStateUseCustomLayout()
                mgr = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return useCustLayout
    End Function

    ''' <summary>
    ''' Every filter is Optional: the text filters default to empty strings, batchID to Nothing,
    ''' which is 0 for an Integer, and voidStatus to 1. Issue dates travel as text. Online, the
    ''' checked reply is read into a typed dsBatchIssueHistory and returned at once.
    ''' </summary>
    Public Function GetBatchIssueHistory(Optional ByVal StateWicID As String = "", _
                                            Optional ByVal HouseHoldID As String = "", _
                                            Optional ByVal AgencyID As String = "", _
                                            Optional ByVal ClinicID As String = "", _
                                            Optional ByVal IssuedDateBeg As String = "", _
                                            Optional ByVal IssuedDateEnd As String = "", _
                                            Optional ByVal batchID As Integer = Nothing, _
                                            Optional ByVal voidStatus As Integer = 1 _
                                        ) As dsBatchIssueHistory
        Dim ds As New dsBatchIssueHistory
        Try
            If IsOnline Then
                Dim trans As New DataSetTranslator
                Dim xml As String
                xml = ServiceInstance.FoodInstrumentServices().GetBatchIssueHistory(StateWicID, HouseHoldID, AgencyID, ClinicID, IssuedDateBeg, IssuedDateEnd, batchID, voidStatus)
                trans.CheckForException(xml)
                Dim xreader As New System.IO.StringReader(xml)
                ds.ReadXml(xreader)
                Return ds
            Else
                Dim fis As New BO.FoodInstrumentsManager
                ds = fis.GetBatchIssueHistory(StateWicID, HouseHoldID, AgencyID, ClinicID, IssuedDateBeg, IssuedDateEnd, batchID, voidStatus)
                fis = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ds
    End Function


    ''' <summary>
    ''' Details for one batch, read into a typed dsBatchIssueHistoryDetails on the online path.
    ''' </summary>
    Public Function GetBatchIssueHistoryDetail(ByVal BatchIssueID As Integer) As dsBatchIssueHistoryDetails
        Dim ds As New dsBatchIssueHistoryDetails
        Try
            If IsOnline Then
                Dim trans As New DataSetTranslator
                Dim xml As String
                xml = ServiceInstance.FoodInstrumentServices().GetBatchIssueHistoryDetail(BatchIssueID)
                trans.CheckForException(xml)
                Dim xreader As New System.IO.StringReader(xml)
                ds.ReadXml(xreader)
                Return ds
            Else
                Dim fis As New BO.FoodInstrumentsManager
                ds = fis.GetBatchIssueHistoryDetail(BatchIssueID)
                fis = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' The batch id, the state id and the array of food instrument ids go unchanged to the service
    ''' or the manager.
    ''' </summary>
    Public Function GetFoodInstrumentsInBatch(ByVal BatchIssueId As Integer, ByVal stateWicId As String, ByVal foodInstrumentIds As Int32()) As BO.FoodInstrumentBatchListItems


        Dim fi As New BO.FoodInstrumentBatchListItems

        If IsOnline Then
            Try
                Dim trans As New Translator
                Dim fis As String
                fis = ServiceInstance.FoodInstrumentServices().GetFoodInstrumentsInBatch(BatchIssueId, stateWicId, foodInstrumentIds)
                trans.fromXML(fis, fi)
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim mgr As New BO.FoodInstrumentsManager
                fi = mgr.GetFoodInstrumentsInBatch(BatchIssueId, stateWicId, foodInstrumentIds)
                mgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return fi
    End Function


    ''' <summary>
    ''' Records a void on a batch. A non-empty online reply is read into a local string that is not
    ''' returned.
    ''' </summary>
    Public Sub UpdateBatchIssue(ByVal BatchIssueID As Integer, ByVal VoidedDate As Date, ByVal VoidedUser As String, ByVal VoidedReason As String, ByVal ModifyUserId As String, ByVal ModifyDttm As Date)
        If IsOnline Then
            Dim xml As String
            xml = ServiceInstance.FoodInstrumentServices().UpdateBatchIssue(BatchIssueID, VoidedDate, VoidedUser, VoidedReason, ModifyUserId, ModifyDttm)
            If xml <> "" Then
                Dim trans As New Translator
                Dim resultxml As String = ""
                trans.fromXML(xml, resultxml)
                trans = Nothing
            End If
        Else
            Dim mgr As New BO.FoodInstrumentsManager
            mgr.UpdateBatchIssue(BatchIssueID, VoidedDate, VoidedUser, VoidedReason, ModifyUserId, ModifyDttm)
            mgr = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same flow as VoidFoodInstrument without the void step. Online, Nothing sets become an empty
    ''' string, and an empty reply returns the empty list made above.
    ''' </summary>
    Public Function ReprintFoodInstrumentsInBatch(ByVal serialNumber As String, ByVal fisets As BO.FoodInstrumentSets, ByVal benefitsRePrintReasonEnum As WIC.Common.BenefitsRePrintReasonEnum) As BO.FoodInstrumentIssuanceList
        ' create the object
        Dim fiil As New BO.FoodInstrumentIssuanceList

        If IsOnline Then
            Try
                Dim trans As New Translator
                Dim strVoid As String

                Dim strClientSets As String = String.Empty
                If fisets IsNot Nothing Then
                    trans.toXML(fisets, strClientSets)
                End If
                strVoid = ServiceInstance.FoodInstrumentServices().ReprintFoodInstrumentsInBatch(serialNumber, strClientSets, benefitsRePrintReasonEnum)
                If strVoid <> String.Empty Then
                    trans.fromXML(strVoid, fiil)
                End If
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                'create the object
                Dim mgr As New BO.FoodInstrumentsManager

                ' load from the DataBase
                fiil = mgr.ReprintFoodInstrumentsInBatch(serialNumber, fisets, benefitsRePrintReasonEnum)

                ' clean up
                mgr = Nothing
            Catch ex As Exception
                Throw
            End Try
        End If

        ' return the object
        Return fiil
    End Function

    ''' <summary>
    ''' Online, the reply is read back into BI, which is then returned; offline, the manager's
    ''' result replaces it. The two empty strings fill ReadXMLResponse's extra arguments.
    ''' </summary>
    Public Function SaveBatchIssue(ByVal BI As BO.BatchIssue) As BO.BatchIssue

        Try
            If IsOnline Then
                Dim clientXml As String = ""
                Dim objectXml As String
                Dim trans As New Translator
                trans.toXML(BI, clientXml)
                objectXml = ServiceInstance.FoodInstrumentServices().SaveBatchIssue(clientXml)
                trans.ReadXMLResponse(objectXml, BI, "", "")
                trans = Nothing
            Else
                Dim mgr As New BO.FoodInstrumentsManager
                BI = mgr.SaveBatchIssue(BI)
                mgr = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return BI

    End Function

    ''' <summary>
    ''' Same flow as SaveBatchIssue, but for one detail record.
    ''' </summary>
    Public Function SaveBatchIssueDetail(ByVal BID As BO.BatchIssueDetail) As BO.BatchIssueDetail

        Try
            If IsOnline Then
                Dim clientXml As String = ""
                Dim objectXml As String
                Dim trans As New Translator
                trans.toXML(BID, clientXml)
                objectXml = ServiceInstance.FoodInstrumentServices().SaveBatchIssueDetail(clientXml)
                trans.ReadXMLResponse(objectXml, BID, "", "")
                trans = Nothing
            Else
                Dim mgr As New BO.FoodInstrumentsManager
                BID = mgr.SaveBatchIssueDetail(BID)
                mgr = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return BID

    End Function

    ''' <summary>
    ''' Same flow as SaveBatchIssue, but for a collection of errors and with no Try block.
    ''' </summary>
    Public Function SaveBatchIssueErrors(ByVal BIEs As BO.BatchIssueErrors) As BO.BatchIssueErrors

        If IsOnline Then
            Dim clientXml As String = ""
            Dim objectXml As String
            Dim trans As New Translator
            trans.toXML(BIEs, clientXml)
            objectXml = ServiceInstance.FoodInstrumentServices().SaveBatchIssueErrors(clientXml)
            trans.ReadXMLResponse(objectXml, BIEs, "", "")
            trans = Nothing
        Else
            Dim mgr As New BO.FoodInstrumentsManager
            BIEs = mgr.SaveBatchIssueErrors(BIEs)
            mgr = Nothing
        End If

        Return BIEs

    End Function

    ''' <summary>
    ''' Forwards the batch id to the SetBatchIssueNumberOfChecksMailAddress operation on the service
    ''' or the manager. A non-empty online reply is read into a local string.
    ''' </summary>
    Public Sub SetBatchIssueNumberOfChecksAndMailingAddresses(ByVal BatchIssueID As Integer)
        If IsOnline Then
            Dim xml As String
            xml = ServiceInstance.FoodInstrumentServices().SetBatchIssueNumberOfChecksMailAddress(BatchIssueID)
            If xml <> "" Then
                Dim trans As New Translator
                Dim resultxml As String = ""
                trans.fromXML(xml, resultxml)
                trans = Nothing
            End If
        Else
            Dim mgr As New BO.FoodInstrumentsManager
            mgr.SetBatchIssueNumberOfChecksMailAddress(BatchIssueID)
            mgr = Nothing
        End If
    End Sub

    ''' <summary>
    ''' An empty online reply returns the empty collection made above. clientXml and resultXml only
    ''' receive ReadXMLResponse's extra outputs.
    ''' </summary>
    Public Function GetBatchIssueLetters(ByVal BatchIssueID As Integer) As BO.BatchIssueLetters

        Dim letters As New BO.BatchIssueLetters
        Dim clientXml As String
        Dim resultXml As String
        Dim serverXML As String
        If IsOnline Then
            clientXml = String.Empty
            resultXml = String.Empty

            serverXML = ServiceInstance.FoodInstrumentServices().GetBatchIssueLetters(BatchIssueID)
            If serverXML.Length > 0 Then
                Dim trans As New Translator
                trans.ReadXMLResponse(serverXML, letters, resultXml, clientXml)
                trans = Nothing
            End If
        Else
            Dim mgr As New BO.FoodInstrumentsManager
            letters = mgr.GetBatchIssueLetters(BatchIssueID)
            mgr = Nothing
        End If
        Return letters
    End Function

    ''' <summary>
    ''' Online, the two optional dates travel as CStr text, so an omitted date, which is
    ''' Date.MinValue, arrives as that value's text form. Offline, the Date values are passed as
    ''' they are.
    ''' </summary>
    Public Sub UpdateBatchIssueDetail(ByVal BatchIssueId As Integer, ByVal FoodInstrumentSetId As Integer, ByVal ModifyUserId As String, ByVal UpdateMode As String, Optional ByVal ReceivedDate As Date = Nothing, Optional ByVal AddedDttm As Date = Nothing)
        If IsOnline Then
            Dim xml As String
            xml = ServiceInstance.FoodInstrumentServices().UpdateBatchIssueDetail(BatchIssueId, FoodInstrumentSetId, ModifyUserId, UpdateMode, CStr(ReceivedDate), CStr(AddedDttm))
            If xml <> "" Then
                Dim trans As New Translator
                Dim resultxml As String = ""
                trans.fromXML(xml, resultxml)
                trans = Nothing
            End If
        Else
            Dim mgr As New BO.FoodInstrumentsManager
            mgr.UpdateBatchIssueDetail(BatchIssueId, FoodInstrumentSetId, ModifyUserId, UpdateMode, ReceivedDate, AddedDttm)
            mgr = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Gets a BatchIssueDetail Information object by batchIssueId and foodInstrumentSetId
    ''' </summary>
    Public Function GetBatchIssueDetail(ByVal batchIssueId As Int32, ByVal foodInstrumentSetId As Int32) As BO.BatchIssueDetail

        ' create the object
        Dim batchIssueDetail As New BO.BatchIssueDetail

        ' Online, ReadXMLResponse fills the object made above from the reply. The offline branch
        ' has no Try, so its errors pass straight out.
        If IsOnline Then
            Dim xml As String
            Dim strServerXML As String
            Dim strResult As String
            Try
                Dim trans As New Translator
                strResult = String.Empty
                strServerXML = String.Empty
                xml = ServiceInstance.FoodInstrumentServices.GetBatchIssueDetail(batchIssueId, foodInstrumentSetId)
                trans.ReadXMLResponse(xml, batchIssueDetail, strServerXML, strResult)
                trans = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Dim mgr As New BO.FoodInstrumentsManager
            batchIssueDetail = mgr.GetBatchIssueDetail(batchIssueId, foodInstrumentSetId)
            mgr = Nothing
        End If

        ' return the object
        Return batchIssueDetail

    End Function

    ''' <summary>
    ''' Gets a BatchIssueDetail from its food instrument set id
    ''' </summary>
    Public Function GetBatchIssueDetailByFISet(ByVal FoodInstrumentSetId As Integer) As WIC.FoodInstruments.BatchIssueDetail
        ' An empty online reply returns the blank BatchIssueDetail made here.
        Dim batchIssueDetail As New BO.BatchIssueDetail

        Try

            If IsOnline Then

                Dim strResult As String = String.Empty
                Dim strServerXML As String = String.Empty

                Dim xml As String = ServiceInstance.FoodInstrumentServices.GetBatchIssueDetailByFISet(FoodInstrumentSetId)
                If xml.Length > 0 Then
                    Dim trans As Translator
                    trans = New Translator
                    trans.ReadXMLResponse(xml, batchIssueDetail, strServerXML, strResult)
                    trans = Nothing
                End If

            Else
                Dim mgr As New BO.FoodInstrumentsManager
                batchIssueDetail = mgr.GetBatchIssueDetailByFISet(FoodInstrumentSetId)
                mgr = Nothing
            End If

        Catch ex As Exception

            Throw ex

        End Try

        Return batchIssueDetail

    End Function

#End Region

    ''' <summary>
    ''' The list is wrapped in GenericListOfString so that the Translator can serialize it.
    ''' zSererXml holds the outgoing XML and zclientXML holds the reply. Any non-empty reply is
    ''' treated as an error and rethrown through ExceptionTranslator with its stack trace.
    ''' </summary>
    Public Sub UpdateLastCheckLDTUForList(ByVal lstStateWicIDs As System.Collections.Generic.List(Of String), ByVal userid As String)
        Dim zclientXml As String = String.Empty
        If IsOnline Then
            Dim zTrans As New Translator
            Dim lstObj As Common.GenericListOfString = New Common.GenericListOfString(lstStateWicIDs)
            Dim zSererXml As String = ""
            zTrans.toXML(lstObj, zSererXml)
            zclientXML = ServiceInstance.FoodInstrumentServices().UpdateLastCheckLDTUForList(zSererXml, userid)
            If zclientXML <> "" Then
                Using zerr As New Common.ExceptionTranslator(zclientXML)
                    zerr.ThrowWithStackTrace()
                End Using
            End If
        Else
            Dim zmgr As New FoodInstruments.FoodInstrumentsManager
            zmgr.UpdateLastCheckLDTUForList(lstStateWicIDs, userid)
        End If
    End Sub

End Class
