' Sends participant demographic changes to an external system chosen by a state code from local
' business rules. For "AR" that system is a remote SQL Server database, and for "MO" it is a web
' service agent. When the external side is unreachable or refuses an update, the participant is
' written to a local QueuedParticipant table instead. CommunicateChange handles one participant at
' a time, and CommunicateQueue later replays unsent queued rows, stamping CommunicatedDate on each
' one that succeeds. ConnectToExternalSystem must run before the other paths because it sets
' mExternalStateCode and, for AR, builds mRemoteDbHelper, which the AR search, update and lookup
' helpers all use. AR updates either create a new remote party through a chain of stored
' procedures or compare the current remote values and rewrite only the fields that differ.
Imports WIC.Common
Imports WIC.LocalCache
Imports DRALENIA.BPDS.DataAccess
Imports WIC.PrineTix

Public Class QueuedCommunicationOfParticipants
    Inherits BusinessManagerBase
    ''' <summary>
    ''' Remote connection helper, built only by the AR branch of ConnectToExternalSystem. The MO
    ''' path never sets it, and the AR search, update and GetEvneniaInfo all run their remote
    ''' queries through it.
    ''' </summary>
    Private mRemoteDbHelper As DBHelper
    ''' <summary>
    ''' Reloaded on every ConnectToExternalSystem call. Every branch matches only "AR"/"ar" or
    ''' "MO"/"mo" exactly, so a mixed-case value such as "Ar" falls through each Select Case.
    ''' PlaceIntoLocalQueue reads it without reconnecting, so it depends on an earlier connect call
    ''' having set it.
    ''' </summary>
    Private mExternalStateCode As String

    ''' <summary>
    ''' Participant fields translated into the remote system's ids and formats. GetEvneniaInfo fills
    ''' it, and the AR create and update paths read it.
    ''' </summary>
    Private Structure EvneniaPartInfo
        Public EvneniaGenderID As Integer
        Public EvneniaRaceID As Integer
        Public EvneniaEthnicityID As Integer
        Public City As String
        Public EvneniaStateID As Integer
        Public EvneniaCountyCode As String
        Public EvneniaCountyID As Integer
        Public EvneniaCountryID As Integer
        Public EvneniaZip As String
        Public EvneniaZipEx As String
        Public EvneniaPhone As String
    End Structure

#Region "Enumerations"
    ''' <summary>
    ''' Outcome of CommunicateQueue. Success is reported once queued rows are found, even if some of
    ''' those rows fail and remain unsent.
    ''' </summary>
    Public Enum QueuedCommunicationResult
        Success
        UnableToConnectToExternalDatabase
        NothingInQueue
        ErrorResult
    End Enum
#End Region

#Region "Public Methods"

    ''' <summary>
    ''' The connection attempt decides the route: a live connection sends directly, otherwise the
    ''' participant is queued. For MO, ConnectToExternalSystem rethrows its exceptions, so a failing
    ''' MO check reaches this caller as an exception rather than a queued row.
    ''' </summary>
    Public Sub CommunicateChange(ByVal Participant As Participant)
        If ConnectToExternalSystem() Then
            CommunicateToExternalSystem(Participant)
        Else
            ' An empty reject code is stored as NULL, which keeps the row eligible for the MO
            ' replay query in CommunicateQueue.
            PlaceIntoLocalQueue(Participant, "")
        End If
    End Sub

    ''' <summary>
    ''' Replays queued participants in QueuedParticipantID order through the same update routines
    ''' used for live changes. A row is marked communicated only when its update returns True, so
    ''' failed rows stay queued for the next call.
    ''' </summary>
    Public Function CommunicateQueue() As QueuedCommunicationResult
        Dim lReturn As QueuedCommunicationResult
        Dim lDS As DataSet
        Dim SQL As String
        Dim lDR As DataRow

        If ConnectToExternalSystem() Then
            SQL = String.Empty
            ' The AR query takes every row not yet communicated. The MO query also skips rows that
            ' carry a RejectCode, so rows rejected by the web service are never retried here.
            Select Case mExternalStateCode
                Case "AR", "ar"
                    SQL = "Select QueuedParticipantID, StateWicID, FirstName, LastName, DateofBirth, Gender, " & _
                    "RaceEthnicity, MaritalStatus, ExternalID, Address, City, CountyFipsCode, ZipCode, State, " & _
                    "Telephone from QueuedParticipant Where CommunicatedDate is NULL Order by QueuedParticipantID"

                Case "MO", "mo"
                    SQL = "Select QueuedParticipantID, StateWicID, FirstName, LastName, DateofBirth, Gender, RaceEthnicity, ExternalID, Language, SSN From QueuedParticipant Where CommunicatedDate is NULL and RejectCode is NULL Order by QueuedParticipantID"
            End Select

            lDS = New DataSet
            ' The queue lives in the local database, so this runs through the local DBHelper and
            ' not through mRemoteDbHelper.
            lDS = DBHelper.ExecuteDataSet(SQL)
            ' If no table comes back, lReturn keeps its default enum value 0, which is Success.
            If lDS.Tables.Count > 0 Then
                If lDS.Tables(0).Rows.Count <= 0 Then
                    lReturn = QueuedCommunicationResult.NothingInQueue
                Else
                    lReturn = QueuedCommunicationResult.Success

                    For Each lDR In lDS.Tables(0).Rows
                        Select Case mExternalStateCode
                            Case "AR", "ar"
                                ' Column values are passed as Objects into String parameters. The
                                ' update routine then escapes and converts them itself.
                                If UpdateParticipantInObrodorCommonCustomer(lDR("StateWicID"), lDR("FirstName"), lDR("LastName"), lDR("DateOfBirth"), lDR("Gender"), lDR("RaceEthnicity"), lDR("MaritalStatus"), lDR("ExternalID"), lDR("Address"), lDR("City"), lDR("CountyFipsCode"), lDR("ZipCode"), lDR("State"), lDR("Telephone")) Then
                                    ' Stamping happens only after a successful update. A failed
                                    ' row keeps a NULL CommunicatedDate and is selected again on
                                    ' the next run.
                                    SQL = "Update QueuedParticipant Set CommunicatedDate = getdate() Where QueuedParticipantID = " & lDR("QueuedParticipantID")
                                    DBHelper.ExecuteNonQuery(SQL)
                                End If

                            Case "MO", "mo"
                                ' The literal "" is passed to the ByRef RejectCode parameter, so
                                ' any code returned by the web service is discarded here. A row
                                ' that fails during replay keeps its NULL RejectCode and stays
                                ' eligible for retry.
                                If UpdateParticipantInVelvirexCommonArea(lDR("StateWicID"), lDR("FirstName"), lDR("LastName"), lDR("DateOfBirth"), lDR("Gender"), lDR("RaceEthnicity"), lDR("ExternalID"), lDR("Language"), lDR("SSN"), "") Then
                                    SQL = "Update QueuedParticipant Set CommunicatedDate = getdate() Where QueuedParticipantID = " & lDR("QueuedParticipantID")
                                    DBHelper.ExecuteNonQuery(SQL)
                                End If

                        End Select

                    Next
                End If
            End If
        Else
            ' Reached only when the AR connection fails, or when the state code is neither AR nor
            ' MO. An MO failure raises an exception instead.
            lReturn = QueuedCommunicationResult.UnableToConnectToExternalDatabase
        End If

        Return lReturn
    End Function

    ''' <summary>
    ''' Returns True only when the rule value, trimmed and upper-cased, is "Y". For example " y "
    ''' gives True. A NULL Value becomes 'N' through isnull, and a missing rule row, where
    ''' ExecuteScalar gives Nothing, is set to "N" below.
    ''' </summary>
    Public Function IsCommunicationTurnedOnBasedOnBusinessRule() As Boolean
        Dim lValue As String = ""

        lValue = Me.DBHelper.ExecuteScalar("SELECT isnull(Value, 'N') FROM StateBusinessRules WHERE CategoryId='CommunicateParticipantsExternally'")
        If lValue Is Nothing Then lValue = "N"

        Return (lValue.Trim().ToUpper() = "Y")

    End Function

    ''' <summary>
    ''' Loads the external state code and then checks reachability. AR decrypts its connection
    ''' settings and verifies a database connection. MO asks the web service agent whether it is
    ''' available. Any other code leaves the Select without a Return, so the function yields the
    ''' Boolean default, False.
    ''' </summary>
    Public Function ConnectToExternalSystem() As Boolean
        Dim lSettings As SessionSettings
        Dim lCrypto As DRALENIA.BPDS.Security.CryptographicProvider
        Dim Credential1 As String
        Dim Credential2 As String
        Dim MOServicesAgent As VelvirexServicesAgent
        Dim WebServiceURL As String
        Dim lParticipantManager As ParticipantManager

        Try
            mExternalStateCode = LocalCache.BusinessRules.GetExternalSystemState()

            Select Case mExternalStateCode
                Case "AR", "ar"
                    ' AR knows how to load them self.
                    lSettings = SessionSettings.Load
                    lCrypto = New DRALENIA.BPDS.Security.CryptographicProvider

                    Credential1 = String.Empty
                    Credential2 = String.Empty
                    Common.Utilities.GetParts(Credential1, Credential2)

                    mRemoteDbHelper = New DRALENIA.BPDS.DataAccess.SQLServer.SQLServerHelper( _
                                    (lCrypto.Decrypt(lSettings.ExternalClientT1, Credential1, Credential2) & ";"), _
                                    System.Threading.Thread.CurrentPrincipal.Identity.Name(), _
                                    lCrypto.Decrypt(lSettings.ExternalClientT2, Credential1, Credential2), _
                                    lCrypto.Decrypt(lSettings.ExternalClientT3, Credential1, Credential2), _
                                    lCrypto.Decrypt(lSettings.ExternalClientT4, Credential1, Credential2))

                    ' The short limit applies only to VerifyConnection. The limit is raised back
                    ' to 180 before the helper is used for real updates and searches.
                    mRemoteDbHelper.ExecutionTimeOut = 5
                    mRemoteDbHelper.VerifyConnection()
                    mRemoteDbHelper.ExecutionTimeOut = 180
                    Return True

                Case "MO", "mo"
                    lParticipantManager = New ParticipantManager()
                    ' Each check builds a fresh agent from the URL that ParticipantManager
                    ' supplies. No connection object is kept for MO.
                    WebServiceURL = lParticipantManager.GetVelvirexWebServiceURL()

                    MOServicesAgent = New VelvirexServicesAgent(WebServiceURL)
                    Return MOServicesAgent.IsExternalWebServiceAvailable()
            End Select

        Catch ex As Exception
            ' For AR any failure, such as a decrypt error or an unreachable server, becomes False
            ' so callers fall back to the local queue. For MO the exception is rethrown to the
            ' caller.
            Select Case mExternalStateCode
                Case "MO", "mo"
                    Throw
            End Select

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Looks up remote customers with the same first name, last name and birth date and builds a
    ''' ParticipantListItem for each one. Race, ethnicity, gender, clinic and home address come from
    ''' follow-up queries keyed by PartyIdentifier. The list comes back empty when the connection
    ''' fails, for non-AR codes, or when nothing matches.
    ''' </summary>
    Public Function SearchDorDuplicateInExternalSystem(ByVal FirstName As String, _
            ByVal LastName As String, ByVal DOB As Date) As ParticipantListItems
        Dim lReturn As New ParticipantListItems
        Dim lDS As DataSet
        Dim SQL As String
        Dim lWicId As Integer
        Dim lExternalId As String
        Dim lRaceId As Integer
        Dim lEthnicId As Integer
        Dim lParticipantManager As ParticipantManager
        Dim lGenderTypeId As Integer
        Dim lDR As DataRow
        Dim lPLI As ParticipantListItem
        Dim lDV As DataView

        If ConnectToExternalSystem() Then

            ' The names are trimmed and their single quotes doubled before being placed inside
            ' quoted SQL literals.
            ProtectAgainstSQLErrors(FirstName)
            ProtectAgainstSQLErrors(LastName)

            Select Case mExternalStateCode
                Case "AR", "ar"

                    ' The birth date is formatted with the current culture's short date pattern,
                    ' so the remote procedure receives it in that format.
                    SQL = "sp_SearchPatient_FNameLNameBDate '" & FirstName & "', '" & LastName & "', '" & DOB.ToShortDateString() & "'"
                    lDS = mRemoteDbHelper.ExecuteDataSet(SQL)

                    If lDS IsNot Nothing Then
                        If lDS.Tables(0).Rows.Count > 0 Then
                            ' A PartyIdentifier of 0 in the first row is treated as the
                            ' procedure's "no match" marker, and the whole result is then ignored.
                            If lDS.Tables(0).Rows(0)("PartyIdentifier") <> 0 Then
                                ' We found something
                                For Each lDR In lDS.Tables(0).Rows
                                    lPLI = New ParticipantListItem()
                                    ' Populate our out going items.
                                    If lDR.IsNull("IndividualName") Then
                                        lPLI.FirstName = ""
                                    Else
                                        lPLI.FirstName = lDR("IndividualName")
                                    End If
                                    If lDR.IsNull("FamilyName") Then
                                        lPLI.LastName = ""
                                    Else
                                        lPLI.LastName = lDR("FamilyName")
                                    End If
                                    If lDR.IsNull("BirthDate") Then
                                        lPLI.DateOfBirth = Nothing
                                    Else
                                        lPLI.DateOfBirth = CType(lDR("BirthDate"), Date)
                                    End If
                                    ' PartyIdentifier is the key for every follow-up lookup below.
                                    ' It is also stored as the item's StateWicId, while
                                    ' CustomerNumber becomes ExternalID.
                                    lWicId = CInt(lDR("PartyIdentifier"))
                                    lPLI.StateWicId = lWicId
                                    lPLI.ExternalID = lDR("CustomerNumber")

                                    SQL = "sp_GetCustomerRace " & lWicId
                                    ' Reassigning lDS inside the loop is harmless because For Each
                                    ' already holds the original table's Rows collection.
                                    lDS = mRemoteDbHelper.ExecuteDataSet(SQL)
                                    lRaceId = 0
                                    If lDS IsNot Nothing Then
                                        If lDS.Tables(0).Rows.Count > 0 Then
                                            ' Column 1 of the race result is the race id. It stays
                                            ' 0 when the customer has no race row, and ethnicity
                                            ' is read the same way below.
                                            lRaceId = CInt(lDS.Tables(0).Rows(0)(1))
                                        End If
                                    End If
                                    SQL = "sp_GetCustomerEthnic " & lWicId
                                    lDS = mRemoteDbHelper.ExecuteDataSet(SQL)
                                    lEthnicId = 0
                                    If lDS IsNot Nothing Then
                                        If lDS.Tables(0).Rows.Count > 0 Then
                                            lEthnicId = CInt(lDS.Tables(0).Rows(0)(1))
                                        End If
                                    End If
                                    lParticipantManager = New ParticipantManager()
                                    lPLI.RaceEthnicity = lParticipantManager.DetermineRacialCodeFromRaceIdEthnicID(lRaceId, lEthnicId)

                                    ' Sex
                                    lGenderTypeId = CInt(mRemoteDbHelper.ExecuteScalar("select isnull(GenderTypeID, 0) from person Where PartyIdentifier = " & lWicId))
                                    lPLI.Gender = lParticipantManager.DetermineGenderFromEvneniaGenderID(lGenderTypeId)

                                    ' Only the open customer record, the one with a NULL EndDate,
                                    ' supplies the clinic number. That number is then mapped to
                                    ' the item's agency and clinic.
                                    SQL = "Select isnull(ClinicNo, '') from Customer Where EndDate is null and PartyIdentifier = " & lWicId
                                    lExternalId = mRemoteDbHelper.ExecuteScalar(SQL)
                                    lParticipantManager.DetermineAgencyServiceSiteFromObrodorClinicID(lExternalId, lPLI.AgencyId, lPLI.ClinicId)

                                    ' Now get the address information
                                    SQL = "sp_GetCustomerAddresses " & lWicId
                                    lDS = mRemoteDbHelper.ExecuteDataSet(SQL)
                                    If lDS IsNot Nothing Then
                                        If lDS.Tables(0).Rows.Count > 0 Then
                                            ' Find the home address
                                            lDV = New DataView(lDS.Tables(0))
                                            ' Only the first row whose PostalTypeDefinition is
                                            ' exactly 'Home' is used, and its column 1 is copied
                                            ' as the address. No address is set when there is no
                                            ' home row.
                                            lDV.RowFilter = "PostalTypeDefinition = 'Home'"
                                            If lDV.Count > 0 Then
                                                lPLI.Address = lDV(0)(1)
                                            End If
                                        End If
                                    End If
                                    ' Add the item
                                    lReturn.Add(lPLI)
                                Next ' lDR In DT
                            End If ' lDS.Tables(0).Rows(0)("PartyIdentifier") <> 0
                        End If '  lDS.Tables(0).Rows.Count > 0
                    End If ' lDS IsNot Nothing

                Case "MO", "mo"

            End Select

        End If ' ConnectedToExternalSystem

        Return lReturn
    End Function

    ''' <summary>
    ''' Writes one participant into the local queue, using the column set of the current state code.
    ''' The new id is computed in the same SQL batch as max(QueuedParticipantID) + 1, with 1 for an
    ''' empty table. The row starts with the current date as QueuedDate and a NULL CommunicatedDate.
    ''' Any other state code inserts nothing.
    ''' </summary>
    Public Sub PlaceIntoLocalQueue(ByVal P As Participant, ByVal RejectCode As String)
        Dim SQL As String

        ' These arguments are ByRef, so the trimmed, quote-doubled text is written back into the
        ' participant's properties. Any caller that uses P afterwards sees the escaped values.
        ProtectAgainstSQLErrors(P.Member.FirstName)
        ProtectAgainstSQLErrors(P.Member.LastName)
        ProtectAgainstSQLErrors(P.Household.Address)

        Select Case mExternalStateCode
            Case "AR", "ar"
                ' The AR row stores the local codes as they are. Translation into remote ids
                ' happens only when the row is replayed through
                ' UpdateParticipantInObrodorCommonCustomer.
                SQL = "declare @id int set @id = (Select coalesce( max(QueuedParticipantID) , 0) + 1 From QueuedParticipant ) " & _
                        "Insert Into QueuedParticipant (QueuedParticipantID, StateWicID, FirstName, lastname, DateOfBirth, " & _
                        "Gender, RaceEthnicity, MaritalStatus, ExternalID, Address, City, CountyFipsCode, ZipCode, State, " & _
                        "Telephone, QueuedDate, CommunicatedDate) Values (@id, '" & EscapeSqlText(P.StateWicId) & "', '" & P.Member.FirstName & "', '" & P.Member.LastName & "', '" & _
                        P.Member.DateOfBirth.ToShortDateString() & "', '" & EscapeSqlText(P.Member.GenderCode) & "', '" & EscapeSqlText(P.Member.RaceEthnicityCode) & "', '" & _
                        EscapeSqlText(P.Household.AuthRepMaritalStatus) & "', '" & EscapeSqlText(P.Member.ExternalID) & "', '" & P.Household.Address & "', '" & EscapeSqlText(P.Household.LocalMunicipalityCode) & _
                        "', '" & EscapeSqlText(P.Household.CountyCode) & "', '" & EscapeSqlText(P.Household.Zip) & "', '" & EscapeSqlText(P.Household.State) & "', '" & EscapeSqlText(P.Household.Telephone1) & "', getdate(), NULL)"

                DBHelper.ExecuteNonQuery(SQL)

            Case "MO", "mo"
                SQL = "declare @id int set @id = (Select coalesce( max(QueuedParticipantID) , 0) + 1 From QueuedParticipant ) " & _
                        "Insert Into QueuedParticipant (QueuedParticipantID, StateWicID, FirstName, LastName, DateOfBirth, " & _
                        "Gender, RaceEthnicity, ExternalID, Language, SSN, RejectCode, QueuedDate, CommunicatedDate) Values (" & _
                        "@id, '" & EscapeSqlText(P.StateWicId) & "', '" & P.Member.FirstName & "', '" & P.Member.LastName & "', '" & _
                        P.Member.DateOfBirth.ToShortDateString() & "', '" & EscapeSqlText(P.Member.GenderCode) & "', '" & EscapeSqlText(P.Member.RaceEthnicityCode) & "', '" & _
                        EscapeSqlText(P.Member.ExternalID) & "', '" & EscapeSqlText(P.Household.Language1Code) & "', '" & EscapeSqlText(P.Member.SocialSecurityNumber) & "', "

                ' An empty code is stored as NULL so the row is retried. A longer code is cut to
                ' four characters, for example "ERR123" becomes "ERR1". Rows with a code are
                ' skipped by CommunicateQueue.
                If RejectCode.Length = 0 Then
                    SQL = SQL & "NULL"
                Else
                    If RejectCode.Length > 4 Then RejectCode = RejectCode.Substring(0, 4)
                    SQL = SQL & "'" & EscapeSqlText(RejectCode) & "'"
                End If
                SQL = SQL & ", getdate(), NULL)"

                DBHelper.ExecuteNonQuery(SQL)
        End Select

    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Sends one participant directly and queues it when the update returns False. It relies on
    ''' ConnectToExternalSystem having already set mExternalStateCode and, for AR, mRemoteDbHelper.
    ''' </summary>
    Private Sub CommunicateToExternalSystem(ByVal P As Participant)

        Select Case mExternalStateCode
            Case "AR", "ar"
                If Not UpdateParticipantInObrodorCommonCustomer(P.StateWicId, P.Member.FirstName, P.Member.LastName, P.Member.DateOfBirth, P.Member.GenderCode, _
                     P.Member.RaceEthnicityCode, P.Household.AuthRepMaritalStatus, P.Member.ExternalID, P.Household.Address, P.Household.LocalMunicipalityCode, _
                     P.Household.CountyCode, P.Household.Zip, P.Household.State, P.Household.Telephone1) Then
                    PlaceIntoLocalQueue(P, "")
                End If

            Case "MO", "mo"
                ' Filled through ByRef by the MO update, so the queued row records why the web
                ' service refused the change.
                Dim rejectCode As String = String.Empty

                If Not UpdateParticipantInVelvirexCommonArea(P.StateWicId, P.Member.FirstName, P.Member.LastName, P.Member.DateOfBirth, P.Member.GenderCode, _
                     P.Member.RaceEthnicityCode, P.Member.ExternalID, P.Household.Language1Code, P.Member.SocialSecurityNumber, rejectCode) Then
                    PlaceIntoLocalQueue(P, rejectCode)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Pushes one participant into the remote AR database. An empty ExternalID creates a new party,
    ''' customer, person, name, ids, race, ethnicity, birth, address and phone, then saves the new
    ''' customer number into the local Member row. Otherwise it finds the party by customer number
    ''' and updates only the values that differ. Any exception is logged and returns False, which
    ''' leads callers to keep or place the participant in the queue.
    ''' </summary>
    Private Function UpdateParticipantInObrodorCommonCustomer(ByVal StateWicID As String, ByVal FirstName As String, _
            ByVal LastName As String, ByVal DateOfBirth As String, ByVal Gender As String, _
            ByVal RaceEthnicity As String, ByVal MaritalStatus As String, _
            ByVal ExternalID As String, ByVal Address As String, _
            ByVal LocalMuniCode As String, ByVal CountyFipsCode As String, ByVal ZipCode As String, ByVal State As String, _
            ByVal Telephone As String) As Boolean
        Dim lEvneniaInfo As EvneniaPartInfo
        Dim EVNENIAId As Integer
        Dim SQL As String
        Dim NEWADHId As Integer
        Dim lDS As DataSet
        Dim lLastName As String
        Dim lFirstName As String
        Dim lMidInitial As String
        Dim lSuffix As String
        Dim lPrefix As String
        Dim lPartyIdentifier As Integer
        Dim lRaceId As Integer
        Dim lEthnicID As Integer
        Dim lDOB As Date
        Dim lBirthId As Integer
        Dim lDV As DataView
        Dim lAddressTypeId As Integer
        Dim lStreet As String
        Dim lCity As String
        Dim lZip As String
        Dim lState As String
        Dim lDV2 As DataView
        Dim lPhone As String
        Dim lPhoneSeq As Integer

        Try

            ' Escaped here once because these three values go straight into quoted SQL in both
            ' paths below.
            ProtectAgainstSQLErrors(FirstName)
            ProtectAgainstSQLErrors(LastName)
            ProtectAgainstSQLErrors(Address)

            lEvneniaInfo = GetEvneniaInfo(StateWicID, FirstName, LastName, DateOfBirth, Gender, _
                RaceEthnicity, MaritalStatus, ExternalID, Address, LocalMuniCode, CountyFipsCode, _
                ZipCode, State, Telephone)


            ' An empty ExternalID means the participant has no remote customer yet. A non-empty
            ' one selects the update path.
            If ExternalID.Length = 0 Then
                ' Create new one.
                SQL = "sp_insert_party '" & "SPIRIT" & "'"
                NEWADHId = mRemoteDbHelper.ExecuteScalar(SQL)

                ' Get our new CustomerNumber
                SQL = "sp_GetNewCustomerNumber"
                ' The generated customer number replaces the ExternalID parameter. It is then used
                ' for the customer record and for the local Member update at the end of this
                ' branch.
                ExternalID = mRemoteDbHelper.ExecuteScalar(SQL)

                ' Create the new Customer Record
                SQL = "sp_NewCustomer " & NEWADHId & ", 'SPIRIT', 102, '" & EscapeSqlText(ExternalID) & "'"
                mRemoteDbHelper.ExecuteNonQuery(SQL)


                '   Create the Person
                SQL = "SET ARITHABORT ON"
                mRemoteDbHelper.ExecuteNonQuery(SQL)

                SQL = "sp_CC_DUI_Person 'i', " & NEWADHId & ", 0, " & lEvneniaInfo.EvneniaGenderID & ", null, 'SPIRIT', 0, ''"
                mRemoteDbHelper.ExecuteNonQuery(SQL)

                '   Now add the Name

                SQL = "sp_CC_DUI_PersonName 'i', " & NEWADHId & ", '" & LastName & "', '" & FirstName & "', '', '', '', 'SPIRIT', 0, 1"
                mRemoteDbHelper.ExecuteNonQuery(SQL)

                '   Now add the PartyIDsRecord
                SQL = "sp_CC_DUI_PartyIDs 'i', " & NEWADHId & ", 1, '', 'SPIRIT', 'N', 0"
                mRemoteDbHelper.ExecuteNonQuery(SQL)

                ' Now, the Race
                SQL = "sp_CC_DUI_Race 'i', " & NEWADHId & ", " & lEvneniaInfo.EvneniaRaceID & ", 'SPIRIT', 0"
                mRemoteDbHelper.ExecuteNonQuery(SQL)

                ' Ethnicity
                SQL = "sp_CC_DUI_Ethnic 'i', " & NEWADHId & ", " & lEvneniaInfo.EvneniaEthnicityID & ", 'SPIRIT', 0"
                mRemoteDbHelper.ExecuteNonQuery(SQL)

                ' The birth record.
                SQL = "sp_CC_DUI_Birth 'i', " & NEWADHId & ", 0, 'SPIRIT', '" & CDate(DateOfBirth).ToShortDateString() & "'"
                mRemoteDbHelper.ExecuteNonQuery(SQL)
                ' Marks the open birth record as the primary date of birth for the new party.
                SQL = "Update birth set PrimaryDOB = 1 Where PartyIdentifier = " & NEWADHId & " and EndDate is null"
                mRemoteDbHelper.ExecuteNonQuery(SQL)

                ' Postal Address
                SQL = "sp_CC_DUI_PostalAddress 'i', " & NEWADHId & ", 1, '" & Address & "', '', '" & _
                        EscapeSqlText(lEvneniaInfo.City) & "', '" & EscapeSqlText(State) & "', '" & EscapeSqlText(lEvneniaInfo.EvneniaZip) & "', '" & EscapeSqlText(lEvneniaInfo.EvneniaZipEx) & _
                        "', '" & EscapeSqlText(lEvneniaInfo.EvneniaCountyCode) & "', 'Y', 'SPIRIT', 0, ''"
                mRemoteDbHelper.ExecuteNonQuery(SQL)

                ' Phone
                SQL = "sp_CC_DUI_Phone 'i', " & NEWADHId & ", 5, '" & EscapeSqlText(lEvneniaInfo.EvneniaPhone) & "', '', 'SPIRIT', 0"
                mRemoteDbHelper.ExecuteNonQuery(SQL)

                ' Update the state wicid's external id to the new customer id.
                SQL = "Update Member Set ExternalID = '" & EscapeSqlText(ExternalID) & "' Where StateWicID = '" & EscapeSqlText(StateWicID) & "'"
                mDBHelper.ExecuteNonQuery(SQL)

            Else

                ' Update
                ' Lets get the EVNENIA ID
                SQL = "select IsNull(max(PartyIdentifier), 0) from Customer where CustomerNumber = '" & EscapeSqlText(ExternalID) & "'"
                EVNENIAId = mRemoteDbHelper.ExecuteScalar(SQL)
                If EVNENIAId = Nothing Then EVNENIAId = 0

                ' An unknown customer number changes nothing remotely, and the method still
                ' reaches Return True.
                If EVNENIAId > 0 Then

                    ' Name
                    SQL = "sp_GetCustomerName " & EVNENIAId

                    lDS = mRemoteDbHelper.ExecuteDataSet(SQL)

                    If lDS IsNot Nothing Then
                        If lDS.Tables(0).Rows.Count > 0 Then
                            ' The name row is read by position: column 0 is the name record id,
                            ' and columns 3 to 7 are prefix, last, first, middle and suffix. A
                            ' NULL column leaves its value as "".
                            If lDS.Tables(0).Columns.Count > 2 Then

                                lPartyIdentifier = CInt(lDS.Tables(0).Rows(0)(0))
                                lPrefix = ""
                                lLastName = ""
                                lFirstName = ""
                                lMidInitial = ""
                                lSuffix = ""

                                If lDS.Tables(0).Rows(0).IsNull(3) = False Then
                                    lPrefix = lDS.Tables(0).Rows(0)(3)
                                End If
                                If lDS.Tables(0).Rows(0).IsNull(4) = False Then
                                    lLastName = lDS.Tables(0).Rows(0)(4)
                                End If
                                If lDS.Tables(0).Rows(0).IsNull(5) = False Then
                                    lFirstName = lDS.Tables(0).Rows(0)(5)
                                End If
                                If lDS.Tables(0).Rows(0).IsNull(6) = False Then
                                    lMidInitial = lDS.Tables(0).Rows(0)(6)
                                End If
                                If lDS.Tables(0).Rows(0).IsNull(7) = False Then
                                    lSuffix = lDS.Tables(0).Rows(0)(7)
                                End If
                                ' The name is rewritten only when the first or last name differs.
                                ' The current middle initial, prefix and suffix are escaped and
                                ' sent back unchanged, for example remote "Ann"/"Lee" against
                                ' local "Anne"/"Lee" triggers one update.
                                If (lLastName <> LastName) Or (lFirstName <> FirstName) Then
                                    ' Update lastname firstname.
                                    ProtectAgainstSQLErrors(lMidInitial)
                                    ProtectAgainstSQLErrors(lPrefix)
                                    ProtectAgainstSQLErrors(lSuffix)

                                    SQL = "SET ARITHABORT ON"
                                    mRemoteDbHelper.ExecuteNonQuery(SQL)
                                    SQL = "sp_CC_DUI_PersonName 'u', " & EVNENIAId & ", '" & LastName & "', '" & FirstName & "', '" & lMidInitial & "', '" & lPrefix & "', '" & lSuffix & "', 'SPIRIT', " & lPartyIdentifier & ", 1"
                                    mRemoteDbHelper.ExecuteNonQuery(SQL)
                                End If

                            End If
                        End If
                    End If

                    ' RACE
                    SQL = "sp_GetCustomerRace " & EVNENIAId
                    lDS = mRemoteDbHelper.ExecuteDataSet(SQL)
                    If lDS IsNot Nothing Then
                        If lDS.Tables(0).Rows.Count > 0 Then
                            ' Column 0 of the race row is passed as the record id for the update
                            ' and column 1 is the race id. An update is sent only when the race id
                            ' differs from the translated value. Ethnicity below follows the same
                            ' pattern.
                            lBirthId = CInt(lDS.Tables(0).Rows(0)(0))
                            lRaceId = CInt(lDS.Tables(0).Rows(0)(1))

                            If lRaceId <> lEvneniaInfo.EvneniaRaceID Then
                                SQL = "sp_CC_DUI_Race 'u', " & EVNENIAId & ", " & lEvneniaInfo.EvneniaRaceID & ", 'SPIRIT', " & lBirthId
                                mRemoteDbHelper.ExecuteNonQuery(SQL)
                            End If
                        End If
                    End If

                    ' ETHNICITY
                    SQL = "sp_GetCustomerEthnic " & EVNENIAId
                    lDS = mRemoteDbHelper.ExecuteDataSet(SQL)
                    If lDS IsNot Nothing Then
                        If lDS.Tables(0).Rows.Count > 0 Then
                            lBirthId = CInt(lDS.Tables(0).Rows(0)(0))
                            lEthnicID = CInt(lDS.Tables(0).Rows(0)(1))

                            If lEthnicID <> lEvneniaInfo.EvneniaEthnicityID Then
                                SQL = "sp_CC_DUI_Ethnic 'u', " & EVNENIAId & ", " & lEvneniaInfo.EvneniaEthnicityID & ", 'SPIRIT', " & lBirthId
                                mRemoteDbHelper.ExecuteNonQuery(SQL)
                            End If
                        End If
                    End If

                    ' DOB
                    SQL = "Select BirthIdentifier, BirthDate from Birth Where enddate is null and partyidentifier = " & EVNENIAId
                    lDS = mRemoteDbHelper.ExecuteDataSet(SQL)
                    If lDS IsNot Nothing Then
                        If lDS.Tables(0).Rows.Count > 0 Then
                            lBirthId = CInt(lDS.Tables(0).Rows(0)(0))
                            lDOB = CDate(lDS.Tables(0).Rows(0)(1))
                            ' Both dates are compared as short date strings, so time portions are
                            ' ignored. A stored 3/4/2019 00:00 matches an input of "3/4/2019", and
                            ' no update is sent.
                            If lDOB.ToShortDateString() <> CDate(DateOfBirth).ToShortDateString() Then
                                SQL = "sp_CC_DUI_Birth 'u', " & EVNENIAId & ", " & lBirthId & ", 'SPIRIT', '" & CDate(DateOfBirth).ToShortDateString() & "'"
                                mRemoteDbHelper.ExecuteNonQuery(SQL)
                                SQL = "Update birth set PrimaryDOB = 1 Where PartyIdentifier = " & EVNENIAId & " and EndDate is null"
                                mRemoteDbHelper.ExecuteNonQuery(SQL)
                            End If
                        End If
                    End If

                    ' SEX
                    SQL = "sp_UpdateGender " & EVNENIAId & ", " & lEvneniaInfo.EvneniaGenderID
                    lDS = mRemoteDbHelper.ExecuteDataSet(SQL)

                    ' Postal Address  Get all the address for party
                    SQL = "sp_GetCustomerAddresses " & EVNENIAId
                    lDS = mRemoteDbHelper.ExecuteDataSet(SQL)
                    If lDS IsNot Nothing Then
                        If lDS.Tables(0).Rows.Count > 0 Then
                            ' Find the home address
                            lDV = New DataView(lDS.Tables(0))
                            ' Only the first 'Home' row is checked. Column 0 is the address record
                            ' id, and columns 1, 3, 4 and 5 are street, city, state and zip, with
                            ' NULL read as "".
                            lDV.RowFilter = "PostalTypeDefinition = 'Home'"
                            If lDV.Count > 0 Then
                                ' Check the address
                                lAddressTypeId = CInt(lDV(0)(0))
                                lStreet = ""
                                lCity = ""
                                lState = ""
                                lZip = ""
                                If lDV(0)(1) Is DBNull.Value Then
                                Else
                                    lStreet = lDV(0)(1)
                                End If
                                If lDV(0)(3) Is DBNull.Value Then
                                Else
                                    lCity = lDV(0)(3)
                                End If
                                If lDV(0)(4) Is DBNull.Value Then
                                Else
                                    lState = lDV(0)(4)
                                End If
                                If lDV(0)(5) Is DBNull.Value Then
                                Else
                                    lZip = lDV(0)(5)
                                End If
                                ' State is not part of the comparison, so a change of state alone
                                ' does not trigger an update. A different street, city or
                                ' five-digit zip does.
                                If (lStreet <> Address) Or (lCity <> lEvneniaInfo.City) Or (lZip <> lEvneniaInfo.EvneniaZip) Then
                                    ' Update
                                    SQL = "sp_CC_DUI_PostalAddress 'u', " & EVNENIAId & ", 1, '" & Address & "', '', '" & _
                                       EscapeSqlText(lEvneniaInfo.City) & "', '" & EscapeSqlText(State) & "', '" & EscapeSqlText(lEvneniaInfo.EvneniaZip) & "', '" & EscapeSqlText(lEvneniaInfo.EvneniaZipEx) & _
                                       "', '" & EscapeSqlText(lEvneniaInfo.EvneniaCountyCode) & "', 'Y', 'SPIRIT', " & lAddressTypeId & ", ''"
                                    mRemoteDbHelper.ExecuteNonQuery(SQL)
                                End If
                            End If
                        End If
                    End If

                    ' Home Phone
                    SQL = "sp_GetCustomerPhoneNumbers " & EVNENIAId
                    lDS = mRemoteDbHelper.ExecuteDataSet(SQL)
                    If lDS IsNot Nothing Then
                        If lDS.Tables(0).Rows.Count > 0 Then
                            ' Find the home phone
                            lDV2 = New DataView(lDS.Tables(0))
                            lDV2.RowFilter = "PhoneTypeDefinition = 'Home'"
                            If lDV2.Count > 0 Then
                                ' Column 0 of the home phone row is the number and column 1 its
                                ' sequence, which the update passes back. The stored number is
                                ' compared with the raw Telephone value.
                                lPhone = CStr(lDV2(0)(0))
                                lPhoneSeq = CInt(lDV2(0)(1))
                                ' Check Phone Number.
                                If lPhone <> lEvneniaInfo.EvneniaPhone Then
                                    SQL = "sp_CC_DUI_Phone 'u', " & EVNENIAId & ", 5, '" & EscapeSqlText(lEvneniaInfo.EvneniaPhone) & "', '', 'SPIRIT', " & lPhoneSeq
                                    mRemoteDbHelper.ExecuteNonQuery(SQL)
                                End If
                            End If
                        End If
                    End If

                End If ' ADHID > 0
            End If

            ' True also covers the case where ExternalID was given but no matching remote customer
            ' was found.
            Return True

        Catch ex As Exception
            ' Logging with the StateWicID and returning False lets the caller queue the
            ' participant instead of losing the change.
            WIC.Common.Logger.Error("UpdateParticipantInObrodorCommonCustomer failed for StateWicID " & StateWicID & ": " & ex.ToString())
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Sends one participant to the MO web service through a new agent built from the configured
    ''' URL. An empty result string means success. Any other text is treated as a rejection and
    ''' returned through RejectCode, which PlaceIntoLocalQueue later cuts to four characters.
    ''' </summary>
    Private Function UpdateParticipantInVelvirexCommonArea(ByVal StateWicID As String, ByVal FirstName As String, _
                                                           ByVal LastName As String, ByVal DateOfBirth As String, _
                                                           ByVal Gender As String, ByVal RaceEthnicity As String, _
                                                           ByVal ExternalID As String, ByVal Language As String, _
                                                           ByVal SSN As String, ByRef RejectCode As String) As Boolean
        Try
            ' Cleared first so that an exception returns False with an empty code. The queued row
            ' then gets a NULL RejectCode and stays eligible for replay.
            RejectCode = ""

            'Protect against SQL Errors
            ProtectAgainstSQLErrors(FirstName)
            ProtectAgainstSQLErrors(LastName)

            'Get a VelvirexServicesAgent object
            Dim lParticipantManager As New ParticipantManager()
            Dim lWebServiceURL As String = lParticipantManager.GetVelvirexWebServiceURL()
            Dim lMOServicesAgent As VelvirexServicesAgent = New VelvirexServicesAgent(lWebServiceURL)

            Dim lResult As String

            ' Arguments go in the agent's order: external id, last name, first name, an empty
            ' string, SSN, gender, birth date, race/ethnicity code and language.
            lResult = lMOServicesAgent.UpdateParticipant(ExternalID, LastName, FirstName, _
                                                  "", SSN, Gender, _
                                                  DateOfBirth, RaceEthnicity, Language)

            If lResult.Length > 0 Then
                'There was an error, so set it into the Reason code and return false
                RejectCode = lResult
                Return False
            End If

            Return True

        Catch ex As Exception
            WIC.Common.Logger.Error("UpdateParticipantInVelvirexCommonArea failed for StateWicID " & StateWicID & ": " & ex.ToString())
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Doubles single quotes, trims, and writes the result back through ByRef. Nothing becomes "",
    ''' and "O'Neil " becomes "O''Neil".
    ''' </summary>
    Private Sub ProtectAgainstSQLErrors(ByRef aString As String)
        If aString Is Nothing Then
            aString = ""
        End If

        aString = aString.Replace("'", "''").Trim()
    End Sub

    ''' <summary>
    ''' Doubles single quotes without trimming, so "O'Neil " becomes "O''Neil ". Nothing becomes "".
    ''' </summary>
    Private Function EscapeSqlText(ByVal aString As String) As String
        If aString Is Nothing Then
            Return ""
        End If

        Return aString.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Decrypts the T2 session setting with the same two key parts that ConnectToExternalSystem
    ''' uses.
    ''' </summary>
    Private Function LocalDatabaseName() As String
        Dim lDBName As String
        Dim lSetting As SessionSettings
        Dim lCrypto As DRALENIA.BPDS.Security.CryptographicProvider

        lSetting = SessionSettings.Load

        Dim Credential1 As String = String.Empty
        Dim Credential2 As String = String.Empty
        lCrypto = New DRALENIA.BPDS.Security.CryptographicProvider
        Common.Utilities.GetParts(Credential1, Credential2)
        lDBName = lCrypto.Decrypt(lSetting.T2, Credential1, Credential2)

        Return lDBName
    End Function

    ''' <summary>
    ''' Translates local codes into remote ids. Gender and ethnicity come from the first character
    ''' of their codes, race from ParticipantManager, city from the local database, and state and
    ''' county from the remote database. The zip is split into base and extension.
    ''' </summary>
    Private Function GetEvneniaInfo(ByVal StateWicID As String, ByVal FirstName As String, _
                        ByVal LastName As String, ByVal DateOfBirth As String, _
                        ByVal Gender As String, ByVal RaceEthnicity As String, _
                        ByVal MaritalStatus As String, _
                        ByVal ExternalID As String, ByVal Address As String, _
                        ByVal LocalMuniCode As String, ByVal CountyFipsCode As String, ByVal ZipCode As String, ByVal State As String, _
                        ByVal Telephone As String) As EvneniaPartInfo
        Dim lReturn As EvneniaPartInfo
        Dim lDS As DataSet
        Dim lParticipantManager As New ParticipantManager()
        Dim SQL As String

        lReturn = New EvneniaPartInfo

        ' gender
        lReturn.EvneniaGenderID = ConvertGenderToEvneniaGender(Gender)

        ' race
        lReturn.EvneniaRaceID = lParticipantManager.DetermineEvneniaRacialIDFromRacialCode(RaceEthnicity)

        ' ethnic
        lReturn.EvneniaEthnicityID = ConvertEthnicityToEvneniaEthnicity(RaceEthnicity)

        ' City
        lReturn.City = GetCityName(LocalMuniCode)

        ' State
        SQL = "select StateID from StateCode where StateCode = '" & EscapeSqlText(State) & "'"
        ' A state code with no match makes ExecuteScalar return Nothing, which converts to 0 for
        ' this Integer field.
        lReturn.EvneniaStateID = mRemoteDbHelper.ExecuteScalar(SQL)

        ' County
        SQL = "select CountyID, CountyCode from county where StateFips = '" & EscapeSqlText(CountyFipsCode) & "'"
        lDS = New DataSet
        lDS = mRemoteDbHelper.ExecuteDataSet(SQL)
        If lDS.Tables.Count > 0 Then
            If lDS.Tables(0).Rows.Count > 0 Then
                lReturn.EvneniaCountyCode = lDS.Tables(0).Rows(0)("CountyCode")
                lReturn.EvneniaCountyID = lDS.Tables(0).Rows(0)("CountyID")
            End If
        End If

        'Country
        lReturn.EvneniaCountryID = 1

        ' Zips
        If ZipCode.Trim.Length > 5 Then
            lReturn.EvneniaZip = ZipCode.Trim.Substring(0, 5)
            lReturn.EvneniaZipEx = ZipCode.Trim.Substring(5)
        Else
            lReturn.EvneniaZip = ZipCode
            lReturn.EvneniaZipEx = ""
        End If

        ' Phone
        lReturn.EvneniaPhone = Telephone

        Return lReturn
    End Function

    ''' <summary>
    ''' Returns the name for the code from the local LocalMunicipality table, or Nothing when no row
    ''' matches.
    ''' </summary>
    Private Function GetCityName(ByVal LocalMuniCode As String) As String
        Dim lCity As String
        Dim SQL As String

        SQL = "select [Name] from LocalMunicipality Where LocalMunicipalityID = '" & EscapeSqlText(LocalMuniCode) & "'"
        lCity = mDBHelper.ExecuteScalar(SQL)

        Return lCity
    End Function

    ''' <summary>
    ''' Maps the first character: "F" gives 2, "M" gives 1, and anything else, including lower case,
    ''' gives 0. An empty string makes Substring throw, and the update's Try turns that into False.
    ''' </summary>
    Private Function ConvertGenderToEvneniaGender(ByVal SpiritGender As String) As Integer
        Select Case SpiritGender.Substring(0, 1)
            Case "F"
                Return 2
            Case "M"
                Return 1
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Maps the first character of the race/ethnicity code: "1" gives 2, "2" gives 1, and anything
    ''' else gives 3. An empty string throws, just as in the gender conversion.
    ''' </summary>
    Private Function ConvertEthnicityToEvneniaEthnicity(ByVal SpiritRaceEthnicity As String) As Integer
        Select Case SpiritRaceEthnicity.Substring(0, 1)
            Case "1"
                Return 2
            Case "2"
                Return 1
            Case Else
                Return 3
        End Select
    End Function

    ''' <summary>
    ''' Matches the whole value, case-sensitively: "S" gives 1, "M" gives 2, and anything else,
    ''' including Nothing, gives 0.
    ''' </summary>
    Private Function ConvertMaritalStatusToEvneniaMaritalStatus(ByVal SpiritMaritalStatus As String) As Integer
        Select Case SpiritMaritalStatus
            Case "S"
                Return 1
            Case "M"
                Return 2
            Case Else
                Return 0
        End Select
    End Function


#End Region

End Class
