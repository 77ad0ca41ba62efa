' Each public member sends one duplicate-participant or report request either to the remote
' participant service, when IsOnLine is true, or to a local ParticipantManager that is called in
' process. On the remote path, objects and datasets are turned into XML before sending. Replies
' are then either passed to an exception check or deserialized back into typed objects or
' DataSets. Most report methods pack their arguments into an object array and hand it to a
' BackgroundReportProgressWorker, whose ProcessData event runs a matching Proc handler; the caller
' reads the result back out of that same array after RunWorker returns, so the handler must write
' into the DataSet or slot the caller reads. The Excel form of the FNS798 report is the one that
' splits its work: it fetches a summary first and then requests detail in batches of grantees and
' agencies.
Imports Wic.Participant
Imports Wic.Common
Imports WIC.Common.DataSetTranslator

Partial Public Class ParticipantServicesAgent
    Inherits ServiceAgentBase


#Region "Duplicate Participant Detection"
    ''' <summary>
    ''' Saves a DuplicateParticipants object.
    ''' </summary>
    Public Sub SaveDuplicateParticipants(ByVal DPs As DuplicateParticipants)
        ' Online, the whole collection is serialized to XML and sent in one call, and the reply is
        ' used only for the exception check; offline the same collection goes straight to
        ' ParticipantManager.
        If Me.IsOnLine Then
            Dim strXML As String
            Dim strResponse As String
            strXML = ""
            strXML = Common.Utilities.FromObjectToXML(DPs)
            strResponse = Me.ServiceInstance.ParticipantServices.SaveDuplicateParticipants(strXML)
            ExceptionTranslator.CheckForException(strResponse)
        Else
            Dim pm As New Wic.Participant.ParticipantManager()
            pm.SaveDuplicateParticipants(DPs)
        End If
    End Sub
    ''' <summary>
    ''' returns a DuplicateParticipant object.  The object contains the Participant information.
    ''' </summary>
    ''' <param name="Key">String value of a key for retrieving the DuplicateParticipant object.</param>
    ''' <include file='Participant.Xml'  path='Participant/GetDuplicateParticipant/docs/*'/>
    Public Function GetDuplicateParticipant(ByVal Key As String) As DuplicateParticipant
        ' Created up front so that, on the online path, an empty reply from the service returns
        ' this empty, unpopulated object instead of Nothing.
        Dim retDP As New DuplicateParticipant()
        If Me.IsOnLine Then
            Dim strXML As String = String.Empty
            Dim strExcept As String = String.Empty
            strXML = Me.ServiceInstance.ParticipantServices.GetDuplicateParticipant(Key)
            ' An empty reply skips the translator entirely, leaving retDP as constructed.
            If strXML.Length > 0 Then
                Dim tz As New DRALENIA.BPDS.DataAccess.Translator()
                tz.ReadXMLResponse(strXML, CObj(retDP), strExcept, String.Empty)
                tz = Nothing
            End If
        Else
            Dim pm As New Wic.Participant.ParticipantManager()
            ' Offline, the object created above is discarded and the manager's result is returned
            ' as is.
            retDP = pm.GetDuplicateParticipant(Key)
            pm = Nothing
        End If
        Return retDP
    End Function

    ''' <summary>
    ''' Looks up potential duplicates for one state WIC ID. Online, the reply goes through the
    ''' exception check before ReadXml parses it, so the typed dataset is created only after that
    ''' check.
    ''' </summary>
    Public Function GetDuplicateParticipantsByStateWicID(ByVal StateWicID As String) As dsuspGetPotentialDupliateParticipants
        Dim dsuspPDParts As dsuspGetPotentialDupliateParticipants = Nothing

        If Me.IsOnLine Then
            Dim strXML As String
            strXML = Me.ServiceInstance.ParticipantServices.GetDuplicateParticipantsByStateWicID(StateWicID)
            ExceptionTranslator.CheckForException(strXML)
            dsuspPDParts = New dsuspGetPotentialDupliateParticipants()
            dsuspPDParts.ReadXml(New System.IO.StringReader(strXML))
        Else
            Dim bizPart As New ParticipantManager
            dsuspPDParts = bizPart.GetDuplicateParticipantsByStateWicID(StateWicID)
        End If
        Return dsuspPDParts
    End Function

    ''' <summary>
    ''' Single-record counterpart of SaveDuplicateParticipants, with the same serialize, send and
    ''' check sequence online and a direct manager call offline.
    ''' </summary>
    Public Sub SaveDuplicateParticipant(ByVal DP As DuplicateParticipant)
        If Me.IsOnLine Then
            Dim strXML As String
            Dim strResponse As String
            strXML = ""
            strXML = Common.Utilities.FromObjectToXML(DP)
            strResponse = Me.ServiceInstance.ParticipantServices.SaveDuplicateParticipant(strXML)
            ExceptionTranslator.CheckForException(strResponse)
        Else
            Dim pm As New Wic.Participant.ParticipantManager()
            pm.SaveDuplicateParticipant(DP)
        End If
    End Sub
    ''' <summary>
    ''' Saves duplicate-matching criteria held in a typed dataset; unlike the object save methods,
    ''' it uses a DataSetTranslator instance both to build the XML and to check the reply.
    ''' </summary>
    Public Sub SaveDuplicatePartCriteria(ByVal dsDPC As dsDuplicateParticipantConfiguration)
        Dim dt As New DataSetTranslator()
        If Me.IsOnLine Then
            Dim resp As String = String.Empty
            Dim strXML As String = Nothing
            ' strXML starts as Nothing and is handed to toXML, which fills it before it is sent to
            ' the service.
            dt.toXML(dsDPC, strXML)
            resp = Me.ServiceInstance.ParticipantServices.SaveDuplicatePartCriteria(strXML)
            dt.CheckForException(resp)
        Else
            Dim pm As New Wic.Participant.ParticipantManager()
            pm.SaveDuplicatePartCriteria(dsDPC)
        End If
    End Sub
    ''' <summary>
    ''' A process to search for participants with duplicate criteria.
    ''' </summary>
    Public Sub FindDuplicateParticipants()
        ' Takes no input and returns nothing; online, the only thing done with the reply is the
        ' exception check.
        If Me.IsOnLine Then
            Dim strResponse As String
            strResponse = Me.ServiceInstance.ParticipantServices.FindDuplicateParticipants()
            ExceptionTranslator.CheckForException(strResponse)
        Else
            Dim pm As New Wic.Participant.ParticipantManager()
            pm.FindDuplicateParticipants()
        End If
    End Sub
    ''' <summary>
    ''' returns a DuplicateParticipants object for the given state WIC IDs.
    ''' </summary>
    Public Function GetPotentialDuplicateParticipantsByStateWicIDs(ByVal StatewicIDs As String) As DuplicateParticipants
        ' pDP stays Nothing until a branch assigns it; online it is always a new collection, so an
        ' empty reply yields an empty collection rather than Nothing.
        Dim pDP As DuplicateParticipants = Nothing
        Dim tz As DRALENIA.BPDS.DataAccess.Translator
        If Me.IsOnLine Then
            pDP = New DuplicateParticipants
            Dim strXML As String = String.Empty
            strXML = Me.ServiceInstance.ParticipantServices.GetPotentialDuplicateParticipantsByStateWicIDs(StatewicIDs)
            ' The reply is checked before tz.fromXML fills pDP, and fromXML runs only when the
            ' reply is non-empty.
            ExceptionTranslator.CheckForException(strXML)
            tz = New DRALENIA.BPDS.DataAccess.Translator()
            If strXML <> "" Then
                tz.fromXML(strXML, pDP)
            End If
        Else
            Dim pm As New Wic.Participant.ParticipantManager()
            pDP = pm.GetPotentialDuplicateParticipantsByStateWicIDs(StatewicIDs)
        End If
        Return pDP
    End Function
    ''' <summary>
    ''' returns a dsuspGetPotentialDupliateParticipants typed dataset for the given agency.
    ''' </summary>
    Public Function GetPotentialDuplicateParticipants(ByVal AgencyID As String, ByVal Count As Integer) As dsuspGetPotentialDupliateParticipants
        Dim dsuspPDParts As dsuspGetPotentialDupliateParticipants = Nothing
        If Me.IsOnLine Then
            Dim strXML As String
            ' Count is passed through unchanged on both paths; this code puts no bounds on it.
            strXML = Me.ServiceInstance.ParticipantServices.GetPotentialDuplicateParticipants(AgencyID, Count)
            ExceptionTranslator.CheckForException(strXML)
            dsuspPDParts = New dsuspGetPotentialDupliateParticipants()
            dsuspPDParts.ReadXml(New System.IO.StringReader(strXML))
        Else
            Dim bizPart As New ParticipantManager
            dsuspPDParts = bizPart.GetPotentialDuplicateParticipants(AgencyID, Count)
        End If
        Return dsuspPDParts
    End Function
    ''' <summary>
    ''' Overload keyed by a single Key instead of agency and count; online it calls the ByKey
    ''' service operation, and offline it calls the manager's overload of the same name.
    ''' </summary>
    Public Function GetPotentialDuplicateParticipants(ByVal Key As String) As dsuspGetPotentialDupliateParticipants
        Dim dsuspPDParts As dsuspGetPotentialDupliateParticipants = Nothing
        If Me.IsOnLine Then
            Dim strXML As String
            strXML = Me.ServiceInstance.ParticipantServices.GetPotentialDuplicateParticipantsByKey(Key)
            ExceptionTranslator.CheckForException(strXML)
            dsuspPDParts = New dsuspGetPotentialDupliateParticipants()
            dsuspPDParts.ReadXml(New System.IO.StringReader(strXML))
        Else
            Dim bizPart As New ParticipantManager
            dsuspPDParts = bizPart.GetPotentialDuplicateParticipants(Key)
        End If
        Return dsuspPDParts
    End Function
#End Region

#Region "ParticipationReports"

    ''' <summary>
    ''' Runs the participation list query on a background worker and returns its tables, or Nothing
    ''' when no table reached dOutData, for example after a cancelled run.
    ''' </summary>
    Public Function GetReportParticipationListData(
            Optional ByVal pParticipationCYM As String = Nothing,
            Optional ByVal pGranteeIDs As String = Nothing,
            Optional ByVal pAgencyIDs As String = Nothing,
            Optional ByVal pServiceSiteIDs As String = Nothing,
            Optional ByVal pReportBy As String = Nothing,
            Optional ByVal pExcelOutput As Boolean = False) As System.Data.DataSet

        ' dOutData travels in the last array slot, and the handler moves tables into this same
        ' object, which is how the result gets back here.
        Dim dOutData As New DataSet()
        ' True is passed to the worker constructor here, whereas the FNS798 and breastfeeding
        ' reports pass the caller's pUserInteractive.
        Dim bpw As New BackgroundReportProgressWorker(True)
        AddHandler bpw.ProcessData, New BackgroundWorker.ProcessDataEventHandler(AddressOf GetReportParticipationListDataProc)
        bpw.RunWorker(New Object() { _
            pParticipationCYM,
            pGranteeIDs,
            pAgencyIDs,
            pServiceSiteIDs,
            pReportBy,
            pExcelOutput,
            dOutData})

        If dOutData.Tables.Count > 0 Then
            Return dOutData
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' ProcessData handler for GetReportParticipationListData. Arguments are read by position, so
    ''' their order must match the array built there: five filters, then the Excel flag, then the
    ''' output DataSet at index 6.
    ''' </summary>
    Private Sub GetReportParticipationListDataProc(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim bpw As BackgroundReportProgressWorker = CType(sender, BackgroundReportProgressWorker)
        bpw.SetLabel(BackgroundReportProgressWorker.LabelTextEnum.ExecutingStoredProc)
        Dim pParticipationCYM As String = e.Argument(0)
        Dim pGranteeIDs As String = e.Argument(1)
        Dim pAgencyIDs As String = e.Argument(2)
        Dim pServiceSiteIDs As String = e.Argument(3)
        Dim pReportBy As String = e.Argument(4)
        Dim pExcelOutput As Boolean = e.Argument(5)
        Dim dOutData As DataSet = e.Argument(6)
        Dim ds As DataSet = Nothing
        If Me.IsOnLine Then
            Dim strEnvelopedData As String = ServiceInstance.ParticipantServices.GetReportParticipationListData( _
                pParticipationCYM,
                pGranteeIDs,
                pAgencyIDs,
                pServiceSiteIDs,
                pReportBy,
                pExcelOutput)
            ' Online, the enveloped XML reply is deserialized back into a plain DataSet.
            ds = CType(ObjectTranslator.fromXML(strEnvelopedData, GetType(DataSet)), DataSet)

        Else
            Dim bzpm As New ParticipantManager
            ds = bzpm.GetReportParticipationListData( _
                pParticipationCYM,
                pGranteeIDs,
                pAgencyIDs,
                pServiceSiteIDs,
                pReportBy,
                pExcelOutput)
        End If

        ' Tables move into the caller's DataSet only when the run was not cancelled. A cancelled
        ' run disposes the fetched data and leaves dOutData without tables, so the caller returns
        ' Nothing.
        If Not bpw.CancellationPending Then
            DBUtil.MoveTables(ds, dOutData)
        Else
            If Not ds Is Nothing Then ds.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Same worker pattern as the participation list, with a from/to CYM range and a WIC category
    ''' filter; index 8 of the argument array holds the output DataSet.
    ''' </summary>
    Public Function GetInitialContactsReportData( _
        Optional ByVal pFromCYM As String = Nothing,
        Optional ByVal pToCYM As String = Nothing,
        Optional ByVal pGranteeIDs As String = Nothing,
        Optional ByVal pAgencyIDs As String = Nothing,
        Optional ByVal pServiceSiteIDs As String = Nothing,
        Optional ByVal pWICCategoryIDs As String = Nothing,
        Optional ByVal pReportBy As String = Nothing,
        Optional ByVal pExcelOutput As Boolean = False) As System.Data.DataSet

        Dim dOutData As New DataSet()
        Dim bpw As New BackgroundReportProgressWorker(True)
        AddHandler bpw.ProcessData, New BackgroundWorker.ProcessDataEventHandler(AddressOf GetInitialContactsReportDataProc)
        bpw.RunWorker(New Object() { _
            pFromCYM,
            pToCYM,
            pGranteeIDs,
            pAgencyIDs,
            pServiceSiteIDs,
            pWICCategoryIDs,
            pReportBy,
            pExcelOutput,
            dOutData})

        If dOutData.Tables.Count > 0 Then
            Return dOutData
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' Reads its nine arguments in the order GetInitialContactsReportData packs them, so changing
    ''' one list without the other shifts every later index.
    ''' </summary>
    Private Sub GetInitialContactsReportDataProc(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim bpw As BackgroundReportProgressWorker = CType(sender, BackgroundReportProgressWorker)
        bpw.SetLabel(BackgroundReportProgressWorker.LabelTextEnum.ExecutingStoredProc)
        Dim pFromCYM As String = e.Argument(0)
        Dim pToCYM As String = e.Argument(1)
        Dim pGranteeIDs As String = e.Argument(2)
        Dim pAgencyIDs As String = e.Argument(3)
        Dim pServiceSiteIDs As String = e.Argument(4)
        Dim pWICCategoryIDs As String = e.Argument(5)
        Dim pReportBy As String = e.Argument(6)
        Dim pExcelOutput As Boolean = e.Argument(7)
        Dim dOutData As DataSet = e.Argument(8)
        Dim ds As DataSet = Nothing
        If Me.IsOnLine Then
            Dim strEnvelopedData As String = ServiceInstance.ParticipantServices.GetInitialContactsReportData( _
                pFromCYM,
                pToCYM,
                pGranteeIDs,
                pAgencyIDs,
                pServiceSiteIDs,
                pWICCategoryIDs,
                pReportBy,
                pExcelOutput)
            ds = CType(ObjectTranslator.fromXML(strEnvelopedData, GetType(DataSet)), DataSet)

        Else
            Dim bzpm As New ParticipantManager
            ds = bzpm.GetInitialContactsReportData( _
                pFromCYM,
                pToCYM,
                pGranteeIDs,
                pAgencyIDs,
                pServiceSiteIDs,
                pWICCategoryIDs,
                pReportBy,
                pExcelOutput)
        End If

        ' As in the participation list handler, a cancelled run discards its data instead of
        ' handing it to the caller.
        If Not bpw.CancellationPending Then
            DBUtil.MoveTables(ds, dOutData)
        Else
            If Not ds Is Nothing Then ds.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Unlike the neighbouring reports, this one runs synchronously on the calling thread with no
    ''' progress worker, and returns the deserialized or manager DataSet directly.
    ''' </summary>
    Public Function GetParticipationVsEnrollmentReport( _
            Optional ByVal pParticipationCYM As String = Nothing,
            Optional ByVal pGranteeIDs As String = Nothing,
            Optional ByVal pAgencyIDs As String = Nothing,
            Optional ByVal pServiceSiteIDs As String = Nothing,
            Optional ByVal pReportBy As String = Nothing,
            Optional ByVal pExcelOutput As Boolean = False) As System.Data.DataSet

        If Me.IsOnLine Then
            Dim strEnvelopedData As String = ServiceInstance.ParticipantServices.GetParticipationVsEnrollmentReport( _
                pParticipationCYM,
                pGranteeIDs,
                pAgencyIDs,
                pServiceSiteIDs,
                pReportBy,
                pExcelOutput)
            Return CType(ObjectTranslator.fromXML(strEnvelopedData, GetType(DataSet)), DataSet)

        Else
            Dim bzpm As New ParticipantManager
            Return bzpm.GetParticipationVsEnrollmentReport( _
                pParticipationCYM,
                pGranteeIDs,
                pAgencyIDs,
                pServiceSiteIDs,
                pReportBy,
                pExcelOutput)
        End If
    End Function


    ''' <summary>
    ''' The result comes back through the last element of oArgs, which starts as Nothing and is set
    ''' only by the handler; a cancelled Excel run therefore returns Nothing.
    ''' </summary>
    Public Function GetWicParticipationPerFNS798( _
        Optional ByVal pParticipationCYM As String = Nothing,
        Optional ByVal pGranteeIDs As String = Nothing,
        Optional ByVal pAgencyIDs As String = Nothing,
        Optional ByVal pServiceSiteIDs As String = Nothing,
        Optional ByVal pReportBy As String = Nothing,
        Optional ByVal pExcelOutput As Boolean = False,
        Optional ByVal pUserInteractive As Boolean = False
        ) As System.Data.DataSet

        Dim bpw As New BackgroundReportProgressWorker(pUserInteractive)
        AddHandler bpw.ProcessData, New BackgroundWorker.ProcessDataEventHandler(AddressOf GetWicParticipationPerFNS798DataProc)
        Dim oArgs() As Object = _
            New Object() { _
                pParticipationCYM,
                pGranteeIDs,
                pAgencyIDs,
                pServiceSiteIDs,
                pReportBy,
                pExcelOutput,
                Nothing}
        bpw.RunWorker(oArgs)
        ' oArgs.Length - 1 is index 6, the slot the handler writes.
        Return oArgs(oArgs.Length - 1)
    End Function

    ''' <summary>
    ''' Uses one of two strategies. For Excel output it first fetches a Summary view and then
    ''' requests detail in batches; otherwise it makes one detail call with the caller's filters.
    ''' </summary>
    Private Sub GetWicParticipationPerFNS798DataProc(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim bpw As BackgroundReportProgressWorker = CType(sender, BackgroundReportProgressWorker)
        Dim pParticipationCYM As String = e.Argument(0)
        Dim pGranteeIDs As String = e.Argument(1)
        Dim pAgencyIDs As String = e.Argument(2)
        Dim pServiceSiteIDs As String = e.Argument(3)
        Dim pReportBy As String = e.Argument(4)
        Dim pExcelOutput As Boolean = e.Argument(5)
        Dim dOutData As DataSet = Nothing
        If pExcelOutput Then
            bpw.SetLabel(BackgroundReportProgressWorker.LabelTextEnum.GeneratingReport)

            ' The summary call uses the caller's filters with report-by forced to Summary. Its
            ' first table is read below through its ParticipationCYM, GranteeId, AgencyId and
            ' Count columns.
            Dim dsT As DataSet = GetWicParticipationPerFNS798Part(pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, "Summary", pExcelOutput, 0)
            Try
                bpw.SetLabel(BackgroundReportProgressWorker.LabelTextEnum.ExecutingStoredProc)
                Dim CYMTable As DataTable = If(dsT.Tables.Count > 0, dsT.Tables(0), Nothing)
                If CYMTable IsNot Nothing AndAlso CYMTable.Rows.Count > 0 Then

                    ' TTP is the running progress total and ROP the row count of the batch being
                    ' built (before the loop, the grand total); FTL marks that the next row starts
                    ' a new batch.
                    Dim TTP As Integer = 0
                    Dim ROP As Integer = 0
                    Dim FTL As Boolean = True
                    ' Summing every Count first gives the progress bar its full range; for
                    ' example, counts 10000, 20000, 5000 and 3000 give a range of 0 to 38000.
                    For ixCYM As Integer = 0 To CYMTable.Rows.Count - 1
                        ROP += CLng(CYMTable.Rows(ixCYM)("Count"))
                    Next
                    bpw.SetProgressRange(0, ROP)

                    For ixDat As Integer = 0 To CYMTable.Rows.Count - 1
                        Dim rwT As DataRow = CYMTable.Rows(ixDat)
                        ' Cancellation returns before the output slot is written, so the caller
                        ' gets Nothing, while the Finally below still disposes the summary.
                        If bpw.CancellationPending Then
                            Return
                        End If
                        ' At the start of a batch the filters are rebuilt from scratch: the CYM
                        ' comes from the current row and the grantee and agency lists are emptied,
                        ' so the caller's ID filters no longer apply in this mode.
                        If FTL Then
                            ROP = 0
                            pParticipationCYM = String.Empty & rwT("ParticipationCYM")
                            pGranteeIDs = String.Empty
                            pAgencyIDs = String.Empty
                            pServiceSiteIDs = String.Empty
                            FTL = False
                        End If
                        ' Concatenating onto String.Empty turns a DBNull cell into an empty
                        ' string, so rows without a grantee add nothing to the comma list.
                        If Not String.IsNullOrEmpty(String.Empty & rwT("GranteeId")) Then
                            If pGranteeIDs.Length > 0 Then pGranteeIDs &= ","
                            pGranteeIDs &= CStr(rwT("GranteeId"))
                        End If
                        If Not String.IsNullOrEmpty(String.Empty & rwT("AgencyId")) Then
                            If pAgencyIDs.Length > 0 Then pAgencyIDs &= ","
                            pAgencyIDs &= CStr(rwT("AgencyId"))
                        End If

                        ' The limit is tested after the row's count is added, so a batch can
                        ' exceed 25000 by up to one row's count.
                        ROP += CYMTable.Rows(ixDat)("Count")
                        ' A batch closes when it passes 25000 rows, at the last row, or when the
                        ' next row has a different CYM, so rows of one CYM must be adjacent.
                        ' OrElse stops evaluation before Rows(ixDat + 1) is read on the last row.
                        ' With counts A:10000, A:20000, A:5000 and B:3000, the batches are rows
                        ' 0-1 (30000), row 2 (5000, because the CYM changes) and row 3 (3000, the
                        ' last row).
                        If ROP > 25000 OrElse ixDat = CYMTable.Rows.Count - 1 OrElse CYMTable.Rows(ixDat + 1)("ParticipationCYM") <> pParticipationCYM Then
                            ' The detail call gets the batch's CYM and ID lists, no service-site
                            ' filter, and the caller's report-by.
                            Dim dsP As DataSet = GetWicParticipationPerFNS798Part(pParticipationCYM, pGranteeIDs, pAgencyIDs, Nothing, pReportBy, pExcelOutput, ROP)
                            Try
                                If bpw.CancellationPending Then
                                    Return
                                End If
                                ' The first batch's table is merged into a new DataSet, which
                                ' creates its table. Later batches merge their rows into that
                                ' table, and AcceptChanges marks the merged rows unchanged.
                                If dOutData Is Nothing Then
                                    dOutData = New DataSet
                                    dOutData.Merge(dsP.Tables(0))
                                Else
                                    dOutData.Tables(0).Merge(dsP.Tables(0))
                                End If
                                dOutData.AcceptChanges()
                            Finally
                                If Not dsP Is Nothing Then dsP.Dispose()
                            End Try
                            ' TTP accumulates each batch's rows, so in the example progress moves
                            ' to 30000, 35000 and then 38000, matching the range set above.
                            TTP += ROP
                            bpw.SetProgress(TTP, 1)
                            FTL = True
                        End If


                    Next
                Else
                    ' With no summary rows, a single call is made with the original CYM, the
                    ' grantee list "-1" and no agencies or sites.
                    dOutData = GetWicParticipationPerFNS798Part(pParticipationCYM, "-1", Nothing, Nothing, pReportBy, pExcelOutput, 0)
                End If
            Finally
                If Not dsT Is Nothing Then dsT.Dispose()
            End Try

        Else
            ' Non-Excel path: one call with all of the caller's filters unchanged.
            bpw.SetLabel(BackgroundReportProgressWorker.LabelTextEnum.ExecutingStoredProc)
            dOutData = GetWicParticipationPerFNS798Part(pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput, 0)
        End If

        ' Excel output is renamed DATA_TTX and stored only when a DataSet exists; the other path
        ' always stores the result of DBUtil.TransformDataSet in the same slot.
        If pExcelOutput Then
            If dOutData IsNot Nothing Then
                dOutData.Tables(0).TableName = "DATA_TTX"
                e.Argument(6) = dOutData
            End If
        Else
            e.Argument(6) = DBUtil.TransformDataSet(dOutData, 0, True)
        End If
    End Sub
    ''' <summary>
    ''' Makes one FNS798 call, remotely or through ParticipantManager, and returns its DataSet; the
    ''' Excel handler above calls it once for the summary and once per batch.
    ''' </summary>
    Private Function GetWicParticipationPerFNS798Part( _
        Optional ByVal pParticipationCYM As String = Nothing,
        Optional ByVal pGranteeIDs As String = Nothing,
        Optional ByVal pAgencyIDs As String = Nothing,
        Optional ByVal pServiceSiteIDs As String = Nothing,
        Optional ByVal pReportBy As String = Nothing,
        Optional ByVal pExcelOutput As Boolean = False,
        Optional ByVal RowCount As Integer = 0) As System.Data.DataSet

        If Me.IsOnLine Then
            Dim strEnvelopedData As String = ServiceInstance.ParticipantServices.GetWicParticipationPerFNS798( _
                pParticipationCYM,
                pGranteeIDs,
                pAgencyIDs,
                pServiceSiteIDs,
                pReportBy,
                pExcelOutput)
            Return CType(ObjectTranslator.fromXML(strEnvelopedData, GetType(DataSet)), DataSet)

        Else
            Dim bzpm As New ParticipantManager
            Return bzpm.GetWicParticipationPerFNS798( _
                pParticipationCYM,
                pGranteeIDs,
                pAgencyIDs,
                pServiceSiteIDs,
                pReportBy,
                pExcelOutput)
        End If
    End Function


    ''' <summary>
    ''' Optional Date parameters default to Nothing, which in Visual Basic is Date.MinValue; the
    ''' handler adjusts both dates with GetTimeZoneSafeDate before use.
    ''' </summary>
    Public Function GetBreastfeedingInitiationReportData( _
        Optional ByVal pStartDate As Date = Nothing, _
        Optional ByVal pEndDate As Date = Nothing, _
        Optional ByVal pGranteeIDs As String = Nothing, _
        Optional ByVal pAgencyIDs As String = Nothing, _
        Optional ByVal pServiceSiteIDs As String = Nothing, _
        Optional ByVal pReportBy As String = Nothing, _
        Optional ByVal pIsSummary As Boolean = False, _
        Optional ByVal pExcelOutput As Boolean = False, _
        Optional ByVal pUserInteractive As Boolean = False _
        ) As System.Data.DataSet

        Dim dOutData As New DataSet
        Dim bpw As New BackgroundReportProgressWorker(pUserInteractive)
        AddHandler bpw.ProcessData, New BackgroundWorker.ProcessDataEventHandler(AddressOf Me.GetBreastfeedingInitiationReportDataProc)
        bpw.RunWorker(New Object() { _
            pStartDate, _
            pEndDate, _
            pGranteeIDs, _
            pAgencyIDs, _
            pServiceSiteIDs, _
            pReportBy, _
            pIsSummary, _
            pExcelOutput, _
            dOutData})

        If dOutData.Tables.Count > 0 Then
            Return dOutData
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Unpacks nine arguments by position, with the two dates first and the output DataSet at index
    ''' 8.
    ''' </summary>
    Private Sub GetBreastfeedingInitiationReportDataProc(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim bpw As BackgroundReportProgressWorker = CType(sender, BackgroundReportProgressWorker)
        Dim pStartDate As Date = e.Argument(0)
        Dim pEndDate As Date = e.Argument(1)
        Dim pGranteeIDs As String = e.Argument(2)
        Dim pAgencyIDs As String = e.Argument(3)
        Dim pServiceSiteIDs As String = e.Argument(4)
        Dim pReportBy As String = e.Argument(5)
        Dim pIsSummary As Boolean = e.Argument(6)
        Dim pExcelOutput As Boolean = e.Argument(7)
        Dim dOutData As DataSet = e.Argument(8)
        Dim ds As DataSet
        Dim dt As DataTable

        bpw.SetLabel(BackgroundReportProgressWorker.LabelTextEnum.ExecutingStoredProc)

        ' Both dates are adjusted before either path sees them, so the online and offline calls
        ' receive the same values.
        pStartDate = Common.Utilities.GetTimeZoneSafeDate(pStartDate)
        pEndDate = Common.Utilities.GetTimeZoneSafeDate(pEndDate)

        ds = Nothing
        If Me.IsOnLine Then
            Dim strEnvelopedData As String = ServiceInstance.ParticipantServices.GetBreastfeedingInitiationReportData( _
            pStartDate, _
            pEndDate, _
            pGranteeIDs, _
            pAgencyIDs, _
            pServiceSiteIDs, _
            pReportBy, _
            pIsSummary, _
            pExcelOutput)
            ds = CType(ObjectTranslator.fromXML(strEnvelopedData, GetType(DataSet)), DataSet)

        Else
            Dim pm As New ParticipantManager
            ds = pm.GetBreastfeedingInitiationReportData( _
            pStartDate, _
            pEndDate, _
            pGranteeIDs, _
            pAgencyIDs, _
            pServiceSiteIDs, _
            pReportBy, _
            pIsSummary, _
            pExcelOutput)
        End If

        ' A null result is replaced so that the table handling below never dereferences Nothing.
        If ds Is Nothing Then
            ' return an empty dataset
            ds = New dsBFInitiationReport
        End If
        ' Only the first table is passed on. It is removed from ds first because a DataTable can
        ' belong to only one DataSet, and adding it to dOutData while still attached would throw.
        dt = If(ds.Tables.Count > 0, ds.Tables(0), Nothing)
        If dt IsNot Nothing Then
            ds.Tables.Remove(dt)
            ds.AcceptChanges()
            dOutData.Tables.Add(dt)
            dOutData.AcceptChanges()
        End If

    End Sub

#End Region
    Public Function GetNutritionAssessmentMismatchesCertification(ByVal pStateWicID As String, ByVal pCertStartDate As Date _
                                                    , ByVal pWicStatus As String, ByVal pAgeCategoryID As String _
                                                    , ByVal pAmountBreastfeeding As String, ByVal pAmountBreastfeeding2 As String) As Boolean

        ' The start date is made time-zone safe before either path uses it, as the breastfeeding
        ' report does with its dates.
        pCertStartDate = Common.Utilities.GetTimeZoneSafeDate(pCertStartDate)
        If Me.IsOnLine Then
            Dim strXML As String = ServiceInstance.ParticipantServices.GetNutritionAssessmentMismatchesCertification(pStateWicID, pCertStartDate, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pAmountBreastfeeding2)
            ' The raw value extracted from the reply is converted with CBool, which throws if the
            ' value cannot be read as a Boolean.
            Return CBool(ObjectTranslator.fromXMLtoRawValue(strXML))
        Else
            Dim pm As New ParticipantManager
            Return pm.GetNutritionAssessmentMismatchesCertification(pStateWicID, pCertStartDate, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pAmountBreastfeeding2)
        End If
    End Function

End Class
