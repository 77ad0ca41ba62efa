' Each public method here branches on IsOnLine(): when online it calls the remote
' ParticipantServices through ServiceInstance, and otherwise it builds a new ParticipantManager
' and calls a local manager (InterviewAgencyManager, NutritionAssessmentManager or the
' ParticipantManager itself) with that manager's DBHelper. Object inputs travel as XML strings
' online and as objects offline. Replies come back as XML, and ObjectTranslator turns them into
' DataTables, DataSets or raw values; tabular results are then mapped into typed business-object
' collections. Most date parameters go through GetTimeZoneSafeDate before the branch, so both
' paths get the same adjusted value. Some mid-certification calls read the agency and clinic from
' the current thread principal.
Imports System.Data
Imports System.Data.Common
Imports WIC.Common
Imports WIC.Participant
Imports WIC.ServiceAgents.ParticipantServices
Imports WIC.CaseloadMgmt
Imports WIC.Security


Partial Public Class ParticipantServicesAgent
    Inherits ServiceAgentBase

#Region "Interview Agency Methods"
#Region "Interview Agency"

    ''' <summary>
    ''' Returns the first edit point for the agency and interview type, or Nothing. Nothing is
    ''' returned both when no rows come back and when the first row's EditData is null or empty, so
    ''' callers cannot tell those two cases apart.
    ''' </summary>
    Public Function GetInterviewAgencyPackageEditPoint(Optional ByVal pAgencyID As String = Nothing, _
         Optional ByVal pInterviewType As String = Nothing) As InterviewAgencyEditPoint

        Dim dt As DataTable = Nothing

        ' There is no Catch, so service or database errors reach the caller. The Finally block
        ' only makes sure the DataTable is disposed on every exit path.
        Try
            If IsOnLine() Then
                ' The online reply is an XML string that is deserialized into a DataTable, so that
                ' both branches share the same mapping code below.
                dt = DirectCast(Common.ObjectTranslator.fromXML( _
                    ServiceInstance.ParticipantServices().GetInterviewAgencyPackageEditPoint( _
                    pAgencyID, pInterviewType), _
                            GetType(DataTable)), DataTable)
            Else
                Dim mgr As New ParticipantManager
                dt = InterviewAgencyManager.GetInterviewAgencyPackageEditPoint(pAgencyID, pInterviewType, mgr.DBHelper)
            End If

            If Not (dt Is Nothing) AndAlso (dt.Rows.Count > 0) Then

                ' Each row becomes one InterviewAgencyEditPoint, mapped by column through
                ' ObjectTranslator.
                Dim editDatas As InterviewAgencyEditPoints = _
                    DirectCast(Common.ObjectTranslator.toBusinessObjectCollection( _
                    dt, _
                    GetType(InterviewAgencyEditPoints), _
                    GetType(InterviewAgencyEditPoint)), InterviewAgencyEditPoints)

                ' Only index 0 is looked at; any further rows are ignored. A first row with blank
                ' EditData makes the method fall through to Return Nothing.
                If Not (editDatas Is Nothing) AndAlso (editDatas.Count > 0) AndAlso _
                    Not (String.IsNullOrEmpty(editDatas(0).EditData)) Then
                    'Only 1 Edit Point will be returned per Agency
                    Return editDatas(0)
                End If
            End If

        Finally
            ' The edit point picked above was already copied out of the table, so disposing the
            ' table here does not affect the returned object.
            If Not (dt Is Nothing) Then
                dt.Dispose()
            End If
        End Try
        Return Nothing

    End Function

    ''' <summary>
    ''' No separate delete call exists. This routes to the save method with DateTime.MinValue as the
    ''' modify date and no edit data, so sEditData stays Nothing. What the store does with that
    ''' combination is up to the service or manager.
    ''' </summary>
    Public Sub DeleteInterviewAgencyPackageEditPoint(Optional ByVal pAgencyID As String = Nothing, _
         Optional ByVal pInterviewType As String = Nothing, _
         Optional ByVal pModifyUserID As String = Nothing)

        SaveInterviewAgencyPackageEditPoint(pAgencyID, pInterviewType, pModifyUserID, DateTime.MinValue)

    End Sub

    ''' <summary>
    ''' Because an omitted Optional DateTime defaults to DateTime.MinValue, calling this with no
    ''' date and no package sends exactly what DeleteInterviewAgencyPackageEditPoint sends. Unlike
    ''' the nutrition assessment methods, pModifyDate is not passed through GetTimeZoneSafeDate.
    ''' </summary>
    Public Sub SaveInterviewAgencyPackageEditPoint(Optional ByVal pAgencyID As String = Nothing, _
             Optional ByVal pInterviewType As String = Nothing, _
             Optional ByVal pModifyUserID As String = Nothing, _
             Optional ByVal pModifyDate As DateTime = Nothing, _
             Optional ByVal pEditData As InterviewAgencyPackage = Nothing)

        Dim sEditData As String = Nothing
        ' The package is serialized before the branch, so the online and offline paths both
        ' receive the same XML string rather than the object.
        If Not pEditData Is Nothing Then sEditData = Common.ObjectTranslator.toXML(pEditData, True)

        If IsOnLine() Then
            ' The service returns a string rather than throwing. That string is handed to
            ' CheckForException, and nothing else is done with it.
            Common.ObjectTranslator.CheckForException( _
            ServiceInstance.ParticipantServices().SaveInterviewAgencyPackageEditPoint( _
            pAgencyID, pInterviewType, pModifyUserID, pModifyDate, sEditData))
        Else
            Dim mgr As New ParticipantManager
            InterviewAgencyManager.SaveInterviewAgencyPackageEditPoint( _
            pAgencyID, pInterviewType, pModifyUserID, pModifyDate, sEditData, mgr.DBHelper)
        End If

    End Sub

    ''' <summary>
    ''' This differs from the edit-point save: XML serialization happens only online, while the
    ''' offline manager receives the InterviewAgencyPackage object itself. A Nothing package is sent
    ''' online as a Nothing string.
    ''' </summary>
    Public Sub SaveInterviewAgencyPackage(ByVal pPackage As InterviewAgencyPackage, _
             ByVal pModifyUserID As String)

        If IsOnLine() Then
            Dim sPackage As String = Nothing
            If Not pPackage Is Nothing Then sPackage = Common.ObjectTranslator.toXML(pPackage, True)
            Common.ObjectTranslator.CheckForException( _
                ServiceInstance.ParticipantServices().SaveInterviewAgencyPackageData(sPackage, pModifyUserID))
        Else
            Dim mgr As New ParticipantManager
            InterviewAgencyManager.SaveInterviewAgencyPackage(pPackage, pModifyUserID, mgr.DBHelper)
        End If

    End Sub

    ''' <summary>
    ''' Gets the next key value for a table. The machine ID defaults to "WebService" when the caller
    ''' omits it. Online, the raw XML value goes through CInt, so a non-numeric reply throws instead
    ''' of returning a number.
    ''' </summary>
    Public Function GetNextInterviewAgencyValue(ByVal pTableName As String, Optional ByVal pMachineID As String = "WebService") As Integer

        If IsOnLine() Then
            Return CInt(Common.ObjectTranslator.fromXMLtoRawValue( _
                ServiceInstance.ParticipantServices().GetNextInterviewAgencyValue(pTableName, pMachineID)))
        Else
            Dim mgr As New ParticipantManager
            Return InterviewAgencyManager.GetNextValue(pTableName, pMachineID, mgr.DBHelper)
        End If

    End Function

#End Region 'Interview Agency
#End Region 'Interview Agency Methods


#Region "NutritionAssessment"

    ''' <summary>
    ''' The contact date is normalized before branching, so the online and offline deletes match on
    ''' the same adjusted date.
    ''' </summary>
    Public Sub DeleteNutritionAssessmentContact(Optional ByVal pStateWicID As String = Nothing, _
        Optional ByVal pContactDate As Date = Nothing)

        pContactDate = Common.Utilities.GetTimeZoneSafeDate(pContactDate)

        ' IsOnLine without parentheses is the same call as IsOnLine() elsewhere in this class.
        If IsOnLine Then
            Common.ObjectTranslator.CheckForException( _
            ServiceInstance.ParticipantServices().DeleteNutritionAssessmentContact(pStateWicID, pContactDate))
        Else
            Dim mgr As New ParticipantManager
            NutritionAssessmentManager.DeleteContact(pStateWicID, pContactDate, mgr.DBHelper)
        End If

    End Sub

    ''' <summary>
    ''' Works like GetNextInterviewAgencyValue, but without a machine ID. The result is converted
    ''' with CInt online, and taken directly from NutritionAssessmentManager.GetNextValue offline.
    ''' </summary>
    Public Function GetNextNutritionAssessmentValue(Optional ByVal pTableName As String = Nothing) As Integer

        If IsOnLine() Then
            Return CInt(Common.ObjectTranslator.fromXMLtoRawValue( _
                ServiceInstance.ParticipantServices().GetNextNutritionAssessmentValue(pTableName)))
        Else
            Dim mgr As New ParticipantManager
            Return NutritionAssessmentManager.GetNextValue(pTableName, mgr.DBHelper)
        End If

    End Function

    ''' <summary>
    ''' Loads earlier short answers for a household, participant, contact date and interview text.
    ''' pInterviewTextID defaults to 0 when omitted. Whichever branch ran, the table is then mapped
    ''' into an InterviewShortAnswers collection.
    ''' </summary>
    Public Function GetPreviousNutritionAssessmentAnswers(Optional ByVal pHouseholdID As String = Nothing, _
        Optional ByVal pStateWicID As String = Nothing, _
        Optional ByVal pContactDate As Date = Nothing, _
        Optional ByVal pInterviewTextID As Integer = 0) As InterviewShortAnswers

        Dim tbl As DataTable = Nothing

        pContactDate = Common.Utilities.GetTimeZoneSafeDate(pContactDate)

        If IsOnLine() Then
            tbl = CType(Common.ObjectTranslator.fromXML( _
                ServiceInstance.ParticipantServices().GetPreviousNutritionAssessmentAnswers( _
                pHouseholdID, pStateWicID, pContactDate, pInterviewTextID), _
                GetType(DataTable)), DataTable)
        Else
            Dim mgr As New ParticipantManager
            tbl = NutritionAssessmentManager.GetPreviousAnswers(pHouseholdID, pStateWicID, pContactDate, pInterviewTextID, mgr.DBHelper)
        End If

        ' Both branches end here. The online table comes from XML deserialization and the offline
        ' table comes straight from the manager, so the mapping sees the same shape either way.
        Return CType(ObjectTranslator.toBusinessObjectCollection( _
            tbl, _
            GetType(InterviewShortAnswers), _
            GetType(InterviewShortAnswer)), _
        InterviewShortAnswers)

    End Function

    ''' <summary>
    ''' The whole contact package is saved in one call. Online it is sent as XML, and offline the
    ''' manager gets the object itself.
    ''' </summary>
    Public Function SaveNutritionAssessmentContact(ByVal pPackage As NutritionAssessmentContactPackage, _
        ByVal pModifyUserID As String) As Participant.Participant

        If IsOnLine() Then
            Dim package As String = Nothing
            If pPackage IsNot Nothing Then package = Common.ObjectTranslator.toXML(pPackage, True)
            Common.ObjectTranslator.CheckForException( _
                ServiceInstance.ParticipantServices().SaveNutritionAssessmentContact(package, pModifyUserID))
        Else
            Dim mgr As New ParticipantManager
            NutritionAssessmentManager.SaveNutritionAssessmentContact(pPackage, pModifyUserID, mgr.DBHelper)
        End If

        'Since there is no way to programmatically access the datastore from the servicesagent we are returning 
        'nothing here and relying on calling routine to retrieve participantdata if necessary. 
        Return Nothing
    End Function

    ''' <summary>
    ''' Assembles a NutritionAssessmentContactPackage from a DataSet whose tables are read by
    ''' position: 0 contacts, 1 contact items, 2 risk factors, 3 comments, 4 short answers. Both
    ''' dates are normalized first.
    ''' </summary>
    Public Function GetNutritionAssessmentContacts(Optional ByVal pStateWicID As String = Nothing, _
        Optional ByVal pCertStartDate As Date = Nothing, _
        Optional ByVal pContactDate As Date = Nothing) As NutritionAssessmentContactPackage

        pCertStartDate = Common.Utilities.GetTimeZoneSafeDate(pCertStartDate)
        pContactDate = Common.Utilities.GetTimeZoneSafeDate(pContactDate)

        Dim tbls As DataSet = Nothing
        ' The package is created before any data is fetched. A Nothing or empty DataSet therefore
        ' still yields a package object, with its collections left as the constructor set them.
        Dim package As New NutritionAssessmentContactPackage

        If IsOnLine() Then
            tbls = CType(Common.ObjectTranslator.fromXML( _
                ServiceInstance.ParticipantServices().GetNutritionAssessmentContacts( _
                pStateWicID, pCertStartDate, pContactDate), _
                GetType(DataSet)), DataSet)
        Else
            Dim mgr As New ParticipantManager
            tbls = NutritionAssessmentManager.GetContacts(pStateWicID, pCertStartDate, pContactDate, mgr.DBHelper)
        End If
        ' Each table is mapped only if it exists. Any tables beyond index 4 are ignored.
        If Not (tbls Is Nothing) AndAlso (tbls.Tables.Count > 0) Then

            If (tbls.Tables.Count > 0) Then
                package.Contacts = CType(ObjectTranslator.toBusinessObjectCollection(
                    tbls.Tables(0),
                    GetType(NutritionAssessmentContacts),
                    GetType(NutritionAssessmentContact)),
                NutritionAssessmentContacts)
            End If

            ' Worked example: a DataSet with three tables fills Contacts, ContactItems and
            ' RiskFactors, and leaves Comments and ShortAnswers untouched. Reordering the tables
            ' on the data side would map rows into the wrong collection types.
            If (tbls.Tables.Count > 1) Then
                package.ContactItems = CType(ObjectTranslator.toBusinessObjectCollection( _
                    tbls.Tables(1),
                    GetType(NutritionAssessmentContactItems), _
                    GetType(NutritionAssessmentContactItem)),
                NutritionAssessmentContactItems)
            End If

            If (tbls.Tables.Count > 2) Then
                package.RiskFactors = CType(ObjectTranslator.toBusinessObjectCollection( _
                    tbls.Tables(2), _
                    GetType(NutritionAssessmentContactItemRiskFactors), _
                    GetType(NutritionAssessmentContactItemRiskFactor)),
                NutritionAssessmentContactItemRiskFactors)
            End If

            If (tbls.Tables.Count > 3) Then
                package.Comments = CType(ObjectTranslator.toBusinessObjectCollection( _
                    tbls.Tables(3), _
                    GetType(InterviewComments), _
                    GetType(InterviewComment)),
                InterviewComments)
            End If

            If (tbls.Tables.Count > 4) Then
                package.ShortAnswers = CType(ObjectTranslator.toBusinessObjectCollection( _
                    tbls.Tables(4), _
                    GetType(InterviewShortAnswers), _
                    GetType(InterviewShortAnswer)),
                InterviewShortAnswers)
            End If

        End If

        Return package
    End Function

    ''' <summary>
    ''' Both dates are normalized, then the existence check runs. Online the XML raw value is
    ''' converted with CBool; offline the manager's Boolean is returned as is.
    ''' </summary>
    Public Function GetNutritionAssessmentExists(Optional ByVal pStateWicID As String = Nothing, _
       Optional ByVal pCertStartDate As Date = Nothing, _
       Optional ByVal pContactDate As Date = Nothing) As Boolean

        pCertStartDate = Common.Utilities.GetTimeZoneSafeDate(pCertStartDate)
        pContactDate = Common.Utilities.GetTimeZoneSafeDate(pContactDate)

        If IsOnLine() Then
            Return CBool(Common.ObjectTranslator.fromXMLtoRawValue( _
                ServiceInstance.ParticipantServices().GetNutritionAssessmentExists(pStateWicID, pCertStartDate, pContactDate)))
        Else
            Dim mgr As New ParticipantManager
            Return NutritionAssessmentManager.GetExists(pStateWicID, pCertStartDate, pContactDate, mgr.DBHelper)
        End If

    End Function

    ''' <summary>
    ''' Same pattern as GetNutritionAssessmentExists, but asks whether any risk factors are recorded
    ''' for the participant, certification start and contact date.
    ''' </summary>
    Public Function GetNutritionAssessmentHasRiskFactors(Optional ByVal pStateWicID As String = Nothing, _
       Optional ByVal pCertStartDate As Date = Nothing, _
       Optional ByVal pContactDate As Date = Nothing) As Boolean

        pCertStartDate = Common.Utilities.GetTimeZoneSafeDate(pCertStartDate)
        pContactDate = Common.Utilities.GetTimeZoneSafeDate(pContactDate)

        If IsOnLine() Then
            Return CBool(Common.ObjectTranslator.fromXMLtoRawValue( _
                ServiceInstance.ParticipantServices().GetNutritionAssessmentHasRiskFactors( _
                pStateWicID, pCertStartDate, pContactDate)))
        Else
            Dim mgr As New ParticipantManager
            Return NutritionAssessmentManager.GetHasRiskFactors(pStateWicID, pCertStartDate, pContactDate, mgr.DBHelper)
        End If

    End Function

    ''' <summary>
    ''' Unlike the other getters, this one returns the raw DataSet without mapping it to business
    ''' objects. The DataSet is not disposed here, so the caller owns it.
    ''' </summary>
    Public Function GetNutritionAssessmentQuickView(Optional ByVal pStateWicID As String = Nothing, _
       Optional ByVal pCertStartDate As Date = Nothing, _
       Optional ByVal pContactDate As Date = Nothing) As DataSet

        pCertStartDate = Common.Utilities.GetTimeZoneSafeDate(pCertStartDate)
        pContactDate = Common.Utilities.GetTimeZoneSafeDate(pContactDate)

        If IsOnLine() Then
            Return CType(Common.ObjectTranslator.fromXML( _
                ServiceInstance.ParticipantServices().GetNutritionAssessmentQuickView( _
                pStateWicID, pCertStartDate, pContactDate), _
                GetType(DataSet)), DataSet)
        Else
            Dim mgr As New ParticipantManager
            Return NutritionAssessmentManager.GetQuickView(pStateWicID, pCertStartDate, pContactDate, mgr.DBHelper)
        End If

    End Function

    ''' <summary>
    ''' An omitted pNutritionAssessmentContactID is 0, because Nothing for an Integer is its default
    ''' value. That 0 is forwarded as-is to the duplicate check, along with the normalized contact
    ''' date.
    ''' </summary>
    Public Function CheckForDuplicateNutritionAssessmentContact(Optional ByVal pStateWicID As String = Nothing, _
        Optional ByVal pContactDate As Date = Nothing, _
        Optional ByVal pNutritionAssessmentContactID As Integer = Nothing) As Boolean

        pContactDate = Common.Utilities.GetTimeZoneSafeDate(pContactDate)

        If IsOnLine() Then
            Return CBool(Common.ObjectTranslator.fromXMLtoRawValue( _
                  ServiceInstance.ParticipantServices().CheckForDuplicateNutritionAssessmentContact( _
                  pStateWicID, pContactDate, pNutritionAssessmentContactID)))
        Else
            Dim mgr As New ParticipantManager
            Return NutritionAssessmentManager.CheckForDuplicateContact( _
                pStateWicID, pContactDate, pNutritionAssessmentContactID, mgr.DBHelper)
        End If

    End Function

#End Region 'NutritionAssessment


    ''' <summary>
    ''' Forwards six filter values to ask whether an interview agency record is referenced. The
    ''' Integer question and answer IDs become 0 when omitted. Online, the XML raw value is
    ''' converted with CBool.
    ''' </summary>
    Public Function CheckInterviewAgencyRecordInUse(Optional ByVal pAgencyID As String = Nothing, _
           Optional ByVal pWicStatus As String = Nothing, _
           Optional ByVal pAgeCategoryID As String = Nothing, _
           Optional ByVal pAmountBreastfeeding As String = Nothing, _
           Optional ByVal pQuestionID As Integer = Nothing, _
           Optional ByVal pAnswerID As Integer = Nothing) As Boolean

        If IsOnLine() Then
            Return CBool(Common.ObjectTranslator.fromXMLtoRawValue(ServiceInstance.ParticipantServices().CheckInterviewAgencyRecordInUse(pAgencyID, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pQuestionID, pAnswerID)))
        Else
            Dim mgr As New ParticipantManager
            Return InterviewAgencyManager.RecordInUse(pAgencyID, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pQuestionID, pAnswerID, mgr.DBHelper)
        End If

    End Function

    ''' <summary>
    ''' The timestamp is passed as a String, unchanged. Offline, this calls an instance method on
    ''' ParticipantManager rather than a shared manager class.
    ''' </summary>
    Public Sub CreateCertStepsInCertHistory(ByVal CertID As Integer, ByVal CertType As String, ByVal EBTEnabled As Boolean, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String)

        If IsOnLine() Then
            Common.ObjectTranslator.CheckForException(ServiceInstance.ParticipantServices().CreateCertStepsInCertHistory(CertID, CertType, EBTEnabled, UserID, Timestamp, MachineID))
        Else
            Dim mgr As New ParticipantManager
            mgr.CreateCertStepsInCertHistory(CertID, CertType, EBTEnabled, UserID, Timestamp, MachineID)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same online/offline split as CreateCertStepsInCertHistory. The step ID and
    ''' acknowledgement flag are both forwarded as strings.
    ''' </summary>
    Public Sub UpdateCertStepInCertHistory(ByVal CertID As Integer, ByVal CertType As String, ByVal CertStepID As String, ByVal CertStepAcknowledged As String, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String)
        If IsOnLine() Then
            Common.ObjectTranslator.CheckForException(ServiceInstance.ParticipantServices().UpdateCertStepInCertHistory(CertID, CertType, CertStepID, CertStepAcknowledged, UserID, Timestamp, MachineID))
        Else
            Dim mgr As New ParticipantManager
            mgr.UpdateCertStepInCertHistory(CertID, CertType, CertStepID, CertStepAcknowledged, UserID, Timestamp, MachineID)
        End If
    End Sub

    ''' <summary>
    ''' Returns a CertHistoryControl that is never Nothing on the online path. It starts as a new,
    ''' empty object and is filled from the service XML only if a reply arrives. Offline, the object
    ''' is replaced by whatever the manager returns.
    ''' </summary>
    Public Function GetCertHistoryControl(ByVal CertID As Integer, ByVal CertType As String) As CertHistoryControl
        Dim oCertHistoryControl As New CertHistoryControl
        Try
            If IsOnLine() Then
                Dim result As String = String.Empty
                Dim errorList As String = String.Empty
                Dim errorMessages As String = String.Empty
                result = ServiceInstance.ParticipantServices().GetCertHistoryControl(CertID, CertType)
                ' Not applies to the whole comparison. In VB a Nothing string equals String.Empty,
                ' so both an empty reply and a Nothing reply skip parsing and leave the empty
                ' control in place.
                If Not result = String.Empty Then
                    Dim tr As New DRALENIA.BPDS.DataAccess.Translator
                    ' ReadXMLResponse fills the existing oCertHistoryControl instance, and is also
                    ' given errorMessages and errorList to fill.
                    tr.ReadXMLResponse(result, CObj(oCertHistoryControl), errorMessages, errorList)
                    tr = Nothing
                End If
            Else
                Dim mgr As New ParticipantManager
                oCertHistoryControl = mgr.GetCertHistoryControl(CertID, CertType)
                mgr = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return oCertHistoryControl

    End Function

    ''' <summary>
    ''' Year and month are passed as strings, and the grantee, agency and site IDs as single
    ''' strings, all forwarded unchanged. Only the first table of the result is used.
    ''' </summary>
    Public Function GetMedicalPrescriptionsReportData(Optional ByVal pYear As String = Nothing, _
            Optional ByVal pMonth As String = Nothing, _
            Optional ByVal pGranteeIDs As String = Nothing, _
            Optional ByVal pAgencyIDs As String = Nothing, _
            Optional ByVal pServiceSiteIDs As String = Nothing, _
            Optional ByVal pReturnSpecialFormulaItems As Boolean = False, _
            Optional ByVal pReturnFoodItems As Boolean = False) As MedicalPrescriptionListItems
        Dim ds As DataSet = Nothing
        Try
            If IsOnLine() Then
                Dim result As String = ServiceInstance.ParticipantServices().GetMedicalPrescriptionsReportData( _
                    pYear, pMonth, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems)

                ' The online reply is deserialized into a DataSet so that the offline and online
                ' results follow the same mapping path.
                ds = CType(Common.ObjectTranslator.fromXML(result, GetType(DataSet)), DataSet)
            Else
                Dim mgr As New ParticipantManager
                ds = mgr.GetMedicalPrescriptionsReportData( _
                    pYear, pMonth, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems)
            End If

            If Not (ds Is Nothing) AndAlso (ds.Tables.Count > 0) Then
                Return CType(ObjectTranslator.toBusinessObjectCollection( _
                    ds.Tables(0), _
                    GetType(MedicalPrescriptionListItems), _
                    GetType(MedicalPrescriptionListItem)), _
                MedicalPrescriptionListItems)
            End If
        Finally
            ' The DataSet is disposed after the collection has been built from it. This also
            ' covers the early Return inside the Try.
            If Not ds Is Nothing Then
                ds.Dispose()
            End If
        End Try

        ' Reached when no DataSet or no tables came back, so the caller gets an empty collection
        ' rather than Nothing in that case.
        Return New MedicalPrescriptionListItems

    End Function

    ''' <summary>
    ''' Both dates are normalized before branching. pExcelOutput is only forwarded to the service or
    ''' manager; this method does not act on it itself.
    ''' </summary>
    Public Function GetMedicalPrescriptionsRxExpirationReportData(Optional ByVal pStartDate As Date = Nothing, _
           Optional ByVal pEndDate As Date = Nothing, _
           Optional ByVal pGranteeIDs As String = Nothing, _
           Optional ByVal pAgencyIDs As String = Nothing, _
           Optional ByVal pServiceSiteIDs As String = Nothing, _
           Optional ByVal pReturnSpecialFormulaItems As Boolean = False, _
           Optional ByVal pReturnFoodItems As Boolean = False, _
           Optional ByVal pExcelOutput As Boolean = False) As MedicalPrescriptionRxExpirationListItems

        pStartDate = Common.Utilities.GetTimeZoneSafeDate(pStartDate)
        pEndDate = Common.Utilities.GetTimeZoneSafeDate(pEndDate)

        Dim ds As DataSet = Nothing
        Try
            If IsOnLine() Then
                Dim result As String = ServiceInstance.ParticipantServices().GetMedicalPrescriptionsRxExpirationReportData( _
                    pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, _
                    pReturnSpecialFormulaItems, pReturnFoodItems, pExcelOutput)

                ds = CType(Common.ObjectTranslator.fromXML(result, GetType(DataSet)), DataSet)
            Else
                Dim mgr As New ParticipantManager
                ds = mgr.GetMedicalPrescriptionsRxExpirationReportData( _
                    pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, _
                        pReturnSpecialFormulaItems, pReturnFoodItems, pExcelOutput)
            End If

            ' Only table 0 is mapped into MedicalPrescriptionRxExpirationListItems, and the
            ' DataSet is disposed in the Finally block as in the other report methods.
            If Not (ds Is Nothing) AndAlso (ds.Tables.Count > 0) Then
                Return CType( _
                    ObjectTranslator.toBusinessObjectCollection(ds.Tables(0), GetType(MedicalPrescriptionRxExpirationListItems), _
                    GetType(MedicalPrescriptionRxExpirationListItem)), MedicalPrescriptionRxExpirationListItems)
            End If
        Finally
            If Not ds Is Nothing Then
                ds.Dispose()
            End If
        End Try

        Return New MedicalPrescriptionRxExpirationListItems

    End Function


    ''' <summary>
    ''' The agency and clinic are taken from the current thread principal, which must implement
    ''' IStaffMember or the CType cast throws. They are sent with the other arguments on both paths.
    ''' </summary>
    Public Sub CreateMidCertificationRecord(ByVal certID As Integer, ByVal mcaDueInMonths As Integer, ByVal userID As String, ByVal timestamp As String, ByVal machineID As String, Optional ByVal infantRecert30Days As Boolean = False)
        Dim agencyId As String = CType((Threading.Thread.CurrentPrincipal), IStaffMember).Location.AgencyId
        Dim clinicId As String = CType((Threading.Thread.CurrentPrincipal), IStaffMember).Location.ClinicId

        If IsOnLine() Then
            ' Online, the infant flag is passed to the service only when it is True; otherwise the
            ' call is made without it. The offline manager always receives the flag.
            If infantRecert30Days Then
                Common.ObjectTranslator.CheckForException(ServiceInstance.ParticipantServices().CreateMidCertificationRecord(certID, mcaDueInMonths, userID, timestamp, machineID, agencyId, clinicId, infantRecert30Days))
            Else
                Common.ObjectTranslator.CheckForException(ServiceInstance.ParticipantServices().CreateMidCertificationRecord(certID, mcaDueInMonths, userID, timestamp, machineID, agencyId, clinicId))
            End If
        Else
            Dim mgr As New ParticipantManager
            mgr.CreateMidCertificationRecord(certID, mcaDueInMonths, userID, timestamp, machineID, agencyId, clinicId, infantRecert30Days)
        End If
    End Sub

    ''' <summary>
    ''' pFilterMode defaults to 0 and, like the status ID list, is only forwarded. Dates are
    ''' normalized, only table 0 is mapped, and an empty collection is returned when there is no
    ''' data.
    ''' </summary>
    Public Function GetMidCertAssessmentReportData( _
        Optional ByVal pStartDate As Date = Nothing, _
        Optional ByVal pEndDate As Date = Nothing, _
        Optional ByVal pGranteeIDs As String = Nothing, _
        Optional ByVal pAgencyIDs As String = Nothing, _
        Optional ByVal pServiceSiteIDs As String = Nothing, _
        Optional ByVal pWicStatusIDs As String = Nothing, _
        Optional ByVal pFilterMode As Integer = 0) As MidCertAssessmentReportListItems

        pStartDate = Common.Utilities.GetTimeZoneSafeDate(pStartDate)
        pEndDate = Common.Utilities.GetTimeZoneSafeDate(pEndDate)

        Dim ds As DataSet = Nothing
        Try
            If IsOnLine() Then
                Dim result As String = ServiceInstance.ParticipantServices().GetMidCertAssessmentReportData( _
                    pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWicStatusIDs, pFilterMode)

                ds = CType(Common.ObjectTranslator.fromXML(result, GetType(DataSet)), DataSet)
            Else
                Dim mgr As New ParticipantManager
                ds = mgr.GetMidCertAssessmentReportData( _
                    pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWicStatusIDs, pFilterMode)
            End If

            If Not (ds Is Nothing) AndAlso (ds.Tables.Count > 0) Then
                Return CType(ObjectTranslator.toBusinessObjectCollection( _
                    ds.Tables(0), _
                    GetType(MidCertAssessmentReportListItems), _
                    GetType(MidCertAssessmentReportListItem)), _
                MidCertAssessmentReportListItems)
            End If
        Finally
            If Not ds Is Nothing Then
                ds.Dispose()
            End If
        End Try

        Return New MidCertAssessmentReportListItems

    End Function

    ''' <summary>
    ''' Online, the XML reply is deserialized straight into a MidCertificationAssessment object
    ''' rather than through a DataTable. An omitted MidCertificationId is 0.
    ''' </summary>
    Public Function GetMidCertificationAssessment(Optional ByVal StateWicId As String = Nothing, _
        Optional ByVal MidCertificationId As Integer = Nothing) As MidCertificationAssessment

        If IsOnLine() Then
            Dim MidCertAssessmentXML As String = ServiceInstance.ParticipantServices().GetMidCertificationAssessment(StateWicId, MidCertificationId)
            Return CType(Common.ObjectTranslator.fromXML(MidCertAssessmentXML, GetType(MidCertificationAssessment)), MidCertificationAssessment)

        Else
            Dim mgr As New ParticipantManager
            Return mgr.GetMidCertificationAssessment(StateWicId, MidCertificationId)
        End If

    End Function

    ''' <summary>
    ''' Online, the service returns a DataSet directly, with no XML translation step. The empty
    ''' DataSet created at the start is replaced by whichever branch runs.
    ''' </summary>
    Public Function GetGetHouseholdMembersWithMidCertDueDateWithinPeriod(ByVal StateWicId As String) As DataSet
        Dim results As New DataSet
        Try

            If IsOnLine() Then
                results = ServiceInstance.ParticipantServices().GetGetHouseholdMembersWithMidCertDueDateWithinPeriod(StateWicId)
            Else
                Dim mgr As New ParticipantManager
                results = mgr.GetGetHouseholdMembersWithMidCertDueDateWithinPeriod(StateWicId)
                mgr = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return results

    End Function

    ''' <summary>
    ''' Like CreateMidCertificationRecord, the agency and clinic come from the current IStaffMember
    ''' principal. They are forwarded with the update mode and the string timestamp.
    ''' </summary>
    Public Sub UpdateMidCertificationAssessment(ByVal MidCertificationID As Integer, ByVal UpdateMode As String, ByVal UserID As String, ByVal Timestamp As String)
        Dim agencyId As String = CType((Threading.Thread.CurrentPrincipal), IStaffMember).Location.AgencyId
        Dim clinicId As String = CType((Threading.Thread.CurrentPrincipal), IStaffMember).Location.ClinicId

        If IsOnLine() Then
            Common.ObjectTranslator.CheckForException(ServiceInstance.ParticipantServices().UpdateMidCertificationAssessment(MidCertificationID, UpdateMode, UserID, Timestamp, agencyId, clinicId))
        Else
            Dim mgr As New ParticipantManager
            mgr.UpdateMidCertificationAssessment(MidCertificationID, UpdateMode, UserID, Timestamp, agencyId, clinicId)
        End If
    End Sub

    ''' <summary>
    ''' Online, the XML string is first passed to ExceptionTranslator.CheckForException. It is then
    ''' loaded into a new typed DataSet through ReadXml over a StringReader, so the schema comes
    ''' from the typed DataSet class.
    ''' </summary>
    Public Function GetDuplicatePartCriteria() As Participant.dsDuplicateParticipantConfiguration
        Dim ds As participant.dsDuplicateParticipantConfiguration = Nothing

        If IsOnLine Then
            Dim xmlds As String = ServiceInstance.ParticipantServices.GetDuplicatePartCriteria
            Common.ExceptionTranslator.CheckForException(xmlds)
            ds = New participant.dsDuplicateParticipantConfiguration
            ds.ReadXml(New System.IO.StringReader(xmlds))
        Else
            Dim mgr As New ParticipantManager
            ds = mgr.GetDuplicatePartCriteria()
        End If

        Return ds

    End Function

    ''' <summary>
    ''' Uses the same pattern as GetDuplicatePartCriteria. StateWicIDs is a single string forwarded
    ''' unchanged, and the result is a typed DataSet filled either from the service XML or by the
    ''' manager.
    ''' </summary>
    Public Function GetDuplicateParticipantData(StateWicIDs As String) As Participant.dsuspGetDuplicateParticipantData
        Dim ds As participant.dsuspGetDuplicateParticipantData = Nothing

        If IsOnLine Then
            Dim xmlds As String = ServiceInstance.ParticipantServices.GetDuplicateParticipantData(StateWicIDs)
            Common.ExceptionTranslator.CheckForException(xmlds)
            ds = New participant.dsuspGetDuplicateParticipantData
            ds.ReadXml(New System.IO.StringReader(xmlds))
        Else
            Dim mgr As New ParticipantManager
            ds = mgr.GetDuplicateParticipantData(StateWicIDs)
        End If

        Return ds

    End Function

End Class
