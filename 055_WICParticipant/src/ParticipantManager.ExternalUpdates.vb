' Holds the ParticipantManager members that let an outside system read and change member records
' through DBHelper, mostly with SQL text built inline and passed through EscapeSqlText.
' GetExternalDupData and GetExternalUpdateData fill a caller's VelvirexDupData or
' VelvirexUpdateData by reference. The caller then passes that data to one of the Save or Reject
' methods. DcnChanges rows written by the dup and undup saves are read back by GetExternalDupData
' as the latest change code. RejectedUpdate rows written by RejectExternalUpdates are closed by
' SaveApprovalExternalUpdates, or by GetExternalUpdateData once the values match. Most methods
' close the connection in Finally only when no DBHelper transaction is open, so several calls can
' share one transaction.
Partial Public Class ParticipantManager
    Inherits Common.BusinessManagerBase

#Region "   Class level varable holds constants."

#End Region


#Region "   Update Member Manually by Applicant Services"

    ''' <summary>
    ''' Writes the member's name, birth date and gender and the household's address and municipality
    ''' codes through dbo.uspUpdateApplicant, with names and street address upper-cased first. If
    ''' DBHelper already has a transaction, the command joins it and leaves the commit to that
    ''' owner. Otherwise it opens one, executes and commits at once.
    ''' </summary>
    Public Sub UpdateApplicant(ByVal member As Member, ByVal household As Household)

        ' Declared outside the Try so Finally can dispose it even when building the command
        ' throws.
        Dim dbCmd As SqlClient.SqlCommand = Nothing

        Try
            dbCmd = New SqlClient.SqlCommand("dbo.uspUpdateApplicant")
            dbCmd.CommandType = CommandType.StoredProcedure

            dbCmd.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = member.StateWicId
            dbCmd.Parameters.Add("@pMemberFirstName", SqlDbType.VarChar, 20).Value = member.FirstName.ToUpper
            dbCmd.Parameters.Add("@pMemberLastName", SqlDbType.VarChar, 25).Value = member.LastName.ToUpper
            ' The date goes in as a short date string, so any time part is dropped. ADO.NET
            ' converts the string back to the DateTime parameter type.
            dbCmd.Parameters.Add("@pMemberDateOfBirth", SqlDbType.DateTime).Value = member.DateOfBirth.ToShortDateString
            dbCmd.Parameters.Add("@pMemberGenderCode", SqlDbType.Char, 1).Value = member.GenderCode

            dbCmd.Parameters.Add("@pHouseholdAddress", SqlDbType.VarChar, 50).Value = household.Address.ToUpper
            dbCmd.Parameters.Add("@pHouseholdState", SqlDbType.VarChar, 2).Value = household.State
            dbCmd.Parameters.Add("@pHouseholdZip", SqlDbType.VarChar, 9).Value = household.Zip
            dbCmd.Parameters.Add("@pHouseholdLegalMunicipalityCode", SqlDbType.VarChar, 4).Value = household.LegalMunicipalityCode
            dbCmd.Parameters.Add("@pHouseholdLocalMunicipalityCode", SqlDbType.VarChar, 4).Value = household.LocalMunicipalityCode
            dbCmd.Parameters.Add("@pHouseholdCountyCode", SqlDbType.VarChar, 3).Value = household.CountyCode

            ' Joining the open transaction keeps this write atomic with the caller's other writes.
            ' Beginning a new one here instead would not be possible while DBHelper already holds
            ' one.
            If DBHelper.inTransaction Then
                dbCmd.Transaction = DBHelper.Transaction
                Common.DBUtil.ExecuteNonQuery(dbCmd, DBHelper.DatabaseConnection)
            Else
                dbCmd.Transaction = DBHelper.BeginTrans
                Common.DBUtil.ExecuteNonQuery(dbCmd, DBHelper.DatabaseConnection)
                DBHelper.CommitTrans()
            End If

        Catch ex As Exception
            ' Any failure, including one inside a caller's transaction, goes through
            ' DBUtil.Rollback before the exception is rethrown.
            Common.DBUtil.Rollback(DBHelper)
            Throw ' preserve the original call stack of exception 
        Finally
            ' Close runs on every path, success or failure, whether or not a transaction was open.
            Common.DBUtil.Close(DBHelper)
            If dbCmd IsNot Nothing Then
                dbCmd.Dispose()
            End If
        End Try
    End Sub

#End Region

#Region "   Get Velvirex (External) Dup Data"
    ''' <summary>
    ''' Looks up the member that already carries ExternalID, along with that member's most recent
    ''' DcnChanges row and the name of the original service site. ByRef lets the caller's DupData
    ''' receive the values even if VelvirexDupData is a structure.
    ''' </summary>
    Public Sub GetExternalDupData(ByVal ExternalID As String, _
                                    ByRef DupData As VelvirexDupData)


        Dim c_Sql As String


        Try

            ' A blank ID is replaced by "0", so the query looks for ExternalID '0' and not for an
            ' empty string.
            If (ExternalID.Trim.Length = 0) Then ExternalID = "0"

            ' The correlated subquery keeps only the DcnChanges row with the latest dcnChangeDate
            ' for each member. Both joins are left joins, so a member with no changes or no
            ' matching site still returns a row, with nulls in those columns.
            c_Sql = "Select Member.StateWicID, Member.ExternalID, LowDCN, HighDCN, DcnChangeCode, " & _
                "LastName, FirstName, OriginalAgencyID, OriginalServiceSiteID, ServiceSiteName " & _
                " From member left join DcnChanges on member.statewicid = DcnChanges.StateWicID and " & _
                "dcnchangedate = (Select max(dcnChangeDate) From DcnChanges insideChanges " & _
                "Where DcnChanges.statewicid = insideChanges.statewicid) " & _
                "left join servicesite on servicesite.AgencyID = OriginalAgencyID and " & _
                "servicesite.ServiceSiteID = OriginalServiceSiteID " & _
                "Where Member.ExternalID = '" & EscapeSqlText(ExternalID) & "'"

            ' Only these two fields are reset. Every other DupData field keeps whatever the caller
            ' passed when no row is found or a column is null.
            DupData.IsDcnInSpirit = False
            DupData.LowName = ""

            Dim dsExistDcn As DataSet = DBHelper.ExecuteDataSet(c_Sql)

            ' Only the first row is read if several members share the ExternalID.
            If (dsExistDcn IsNot Nothing AndAlso dsExistDcn.Tables(0).Rows.Count > 0) Then
                DupData.IsDcnInSpirit = True

                If Not dsExistDcn.Tables(0).Rows(0).IsNull("StateWicID") Then
                    DupData.StateWicID = CStr(dsExistDcn.Tables(0).Rows(0)("StateWicID"))
                End If

                ' The name is built as "Last, First". For example, LastName "SMITH  " and
                ' FirstName "ANN" give "SMITH, ANN". A null LastName with FirstName "ANN" gives ",
                ' ANN", because the comma is added along with the first name.
                If Not dsExistDcn.Tables(0).Rows(0).IsNull("LastName") Then
                    DupData.LowName = CStr(dsExistDcn.Tables(0).Rows(0)("LastName"))
                    DupData.LowName = DupData.LowName.Trim
                End If
                If Not dsExistDcn.Tables(0).Rows(0).IsNull("FirstName") Then
                    DupData.LowName &= ", " & dsExistDcn.Tables(0).Rows(0)("FirstName")
                    DupData.LowName = DupData.LowName.Trim
                End If


                If Not dsExistDcn.Tables(0).Rows(0).IsNull("OriginalAgencyID") Then
                    DupData.RestoreToAgencyID = CStr(dsExistDcn.Tables(0).Rows(0)("OriginalAgencyID"))
                End If

                If Not dsExistDcn.Tables(0).Rows(0).IsNull("OriginalServiceSiteID") Then
                    DupData.RestoreToServiceSiteID = CStr(dsExistDcn.Tables(0).Rows(0)("OriginalServiceSiteID"))
                End If


                If Not dsExistDcn.Tables(0).Rows(0).IsNull("ServiceSiteName") Then
                    DupData.RestoreToClinic = CStr(dsExistDcn.Tables(0).Rows(0)("ServiceSiteName"))
                End If


                ' The flags reflect only the latest change. A code matching State sets archived,
                ' and "U" sets unarchived. Any other code, or a null, leaves both flags as the
                ' caller passed them.
                If Not dsExistDcn.Tables(0).Rows(0).IsNull("DcnChangeCode") Then
                    Select Case CStr(dsExistDcn.Tables(0).Rows(0)("DcnChangeCode"))
                        Case State
                            DupData.IsDcnCurrentlyArchived = True
                            DupData.IsDcnCurrentlyUnArchived = False
                        Case "U"
                            DupData.IsDcnCurrentlyArchived = False
                            DupData.IsDcnCurrentlyUnArchived = True

                    End Select

                End If


            End If

        Finally
            ' This connection handling appears in every method below. The connection is closed
            ' only when no transaction is open, so a caller's transaction keeps its connection.
            ' There is no Catch, so errors reach the caller unchanged.
            If DBHelper.inTransaction = False AndAlso
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try


    End Sub
#End Region

#Region "   Get Data (Spirit Data) Needed for Common Update"
    ''' <summary>
    ''' Loads the stored member values into the Spirit fields of UpdateData. The caller must already
    ''' have set CommonRaceCode, CommonDOB and CommonGender, because this method compares against
    ''' them and never assigns them. It then closes pending rejections that no longer apply and
    ''' reports whether any rejection is still open.
    ''' </summary>
    Public Sub GetExternalUpdateData(ByVal ExternalID As String, _
                                    ByRef UpdateData As VelvirexUpdateData)


        Dim c_Sql As String


        Try

            ' The left join to RaceEthnicity keeps the member row even when its RaceEthnicity code
            ' has no description.
            c_Sql = "Select StateWicID, ExternalID, LastName, FirstName, MiddleInitial, DateOfBirth, " & _
                "SSN, Gender, RaceEthnicity, RaceDescription, EthnicityDescription " & _
                " From member left join RaceEthnicity on RaceEthnicity = WicRaceEthnicityCD " & _
                 "Where Member.ExternalID = '" & EscapeSqlText(ExternalID) & "'"

            Dim dsExistDcn As DataSet = DBHelper.ExecuteDataSet(c_Sql)

            If (dsExistDcn IsNot Nothing AndAlso dsExistDcn.Tables(0).Rows.Count > 0) Then

                UpdateData.ExternalID = ExternalID

                If Not dsExistDcn.Tables(0).Rows(0).IsNull("StateWicID") Then
                    UpdateData.StateWicID = CStr(dsExistDcn.Tables(0).Rows(0)("StateWicID"))
                End If

                If Not dsExistDcn.Tables(0).Rows(0).IsNull("LastName") Then
                    UpdateData.SpiritLastName = CStr(dsExistDcn.Tables(0).Rows(0)("LastName"))
                    ' Names, middle initial and gender are trimmed and upper-cased, so the later
                    ' comparisons with the Common values are not defeated by case or padding.
                    UpdateData.SpiritLastName = UpdateData.SpiritLastName.Trim.ToUpper
                End If
                If Not dsExistDcn.Tables(0).Rows(0).IsNull("FirstName") Then
                    UpdateData.SpiritFirstName = CStr(dsExistDcn.Tables(0).Rows(0)("FirstName"))
                    UpdateData.SpiritFirstName = UpdateData.SpiritFirstName.Trim.ToUpper
                End If
                If Not dsExistDcn.Tables(0).Rows(0).IsNull("MiddleInitial") Then
                    UpdateData.SpiritMI = CStr(dsExistDcn.Tables(0).Rows(0)("MiddleInitial"))
                    UpdateData.SpiritMI = UpdateData.SpiritMI.Trim.ToUpper
                End If

                If Not dsExistDcn.Tables(0).Rows(0).IsNull("SSN") Then
                    UpdateData.SpiritSSN = CStr(dsExistDcn.Tables(0).Rows(0)("SSN"))
                End If

                If Not dsExistDcn.Tables(0).Rows(0).IsNull("DateOfBirth") Then
                    ' A date is copied only if IsDate accepts it. Otherwise SpiritDOB keeps its
                    ' incoming value.
                    If IsDate(dsExistDcn.Tables(0).Rows(0)("DateOfBirth")) Then
                        UpdateData.SpiritDOB = CDate(dsExistDcn.Tables(0).Rows(0)("DateOfBirth"))


                    End If
                End If

                If Not dsExistDcn.Tables(0).Rows(0).IsNull("Gender") Then
                    UpdateData.SpiritGender = CStr(dsExistDcn.Tables(0).Rows(0)("Gender"))
                    UpdateData.SpiritGender = UpdateData.SpiritGender.Trim.ToUpper
                End If

                If Not dsExistDcn.Tables(0).Rows(0).IsNull("RaceEthnicity") Then
                    UpdateData.SpiritRaceCode = CStr(dsExistDcn.Tables(0).Rows(0)("RaceEthnicity"))

                End If

                If Not dsExistDcn.Tables(0).Rows(0).IsNull("RaceDescription") Then
                    UpdateData.SpiritRace = CStr(dsExistDcn.Tables(0).Rows(0)("RaceDescription"))

                End If

                If Not dsExistDcn.Tables(0).Rows(0).IsNull("EthnicityDescription") Then
                    ' SpiritRace becomes race description, a space, then ethnicity description. If
                    ' RaceDescription is null, the ethnicity text is appended to whatever
                    ' SpiritRace already held.
                    UpdateData.SpiritRace &= " " & CStr(dsExistDcn.Tables(0).Rows(0)("EthnicityDescription"))
                End If


            End If


            ' Looks up the description for the incoming CommonRaceCode. No match leaves CommonRace
            ' unchanged.
            c_Sql = "Select RaceDescription, EthnicityDescription From RaceEthnicity " & _
                    "Where WicRaceEthnicityCD = '" & EscapeSqlText(UpdateData.CommonRaceCode) & "'"

            Dim dsRace As DataSet = DBHelper.ExecuteDataSet(c_Sql)

            If (dsRace IsNot Nothing AndAlso dsRace.Tables(0).Rows.Count > 0) Then
                If Not dsRace.Tables(0).Rows(0).IsNull("RaceDescription") Then
                    UpdateData.CommonRace = CStr(dsRace.Tables(0).Rows(0)("RaceDescription"))

                End If

            End If

            ' Dates are compared as short date strings, so only the calendar day counts. When the
            ' stored DOB already equals the incoming one, any open DOB rejection is closed as
            ' accepted by 'system'.
            If UpdateData.SpiritDOB.ToShortDateString = UpdateData.CommonDOB.ToShortDateString Then
                c_Sql = "Update RejectedUpdate Set AcceptedUserID = 'system', AcceptedDate = getdate() Where acceptedDate is null and DataElement = 'DOB' and statewicid = '" & EscapeSqlText(UpdateData.StateWicID) & "'"
                DBHelper.ExecuteNonQuery(c_Sql)
            End If

            ' Same rule for gender. The open GENDER rejection is closed because the values now
            ' agree.
            If UpdateData.SpiritGender = UpdateData.CommonGender Then
                c_Sql = "Update RejectedUpdate Set AcceptedUserID = 'system', " & _
                        "AcceptedDate = getdate() Where acceptedDate is null and " & _
                        "DataElement = 'GENDER' and statewicid = '" & EscapeSqlText(UpdateData.StateWicID) & "'"
                DBHelper.ExecuteNonQuery(c_Sql)
            End If

            ' These updates run before this query, so a rejection that was just resolved by
            ' matching values no longer counts. MAX without GROUP BY always yields one row, so the
            ' null check on RejectedDate decides RejectedBefore. Each MAX is taken over its own
            ' column.
            c_Sql = "Select max(RejectedDate) as RejectedDate, max(RejectedUserID) as RejectedUserID From rejectedupdate Where AcceptedDate is null and StateWicID = '" & EscapeSqlText(UpdateData.StateWicID) & "'"
            Dim dsReject As DataSet = DBHelper.ExecuteDataSet(c_Sql)

            UpdateData.RejectedBefore = False
            If (dsReject IsNot Nothing AndAlso dsReject.Tables(0).Rows.Count > 0) Then

                If Not dsReject.Tables(0).Rows(0).IsNull("RejectedDate") Then
                    UpdateData.RejectedBefore = True
                    UpdateData.RejectedDate = CDate(dsReject.Tables(0).Rows(0)("RejectedDate"))
                    UpdateData.RejectedUserID = CStr(dsReject.Tables(0).Rows(0)("RejectedUserID"))
                End If

            End If

        Finally
            If DBHelper.inTransaction = False AndAlso
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try


    End Sub
#End Region

#Region "   Save Dup Scenerio 1 Actions"

    ''' <summary>
    ''' Moves the member onto the low DCN by setting its ExternalID to LowDCN, then logs an 'S'
    ''' change with no restore agency or site. Returns True on every path that does not throw.
    ''' </summary>
    Public Function SaveDupScenerio1(ByVal DupData As VelvirexDupData) As Boolean

        Dim c_Sql As String

        Try

            c_Sql = "Update Member Set ExternalID = '" & EscapeSqlText(DupData.LowDCN) & "' Where StateWicID = '" & EscapeSqlText(DupData.StateWicID) & "'"
            DBHelper.ExecuteNonQuery(c_Sql)

            ' The insert lists no columns, so the eight values must follow the DcnChanges column
            ' order. The change code 'S' written here is what GetExternalDupData later reads as
            ' the latest DcnChangeCode.
            c_Sql = "insert into DcnChanges values ('" & EscapeSqlText(DupData.StateWicID) & "', 'S', '" & EscapeSqlText(DupData.LowDCN) & "', '" & EscapeSqlText(DupData.HighDCN) & "', null, null, '" & EscapeSqlText(DBHelper.User) & "', getdate() )"
            DBHelper.ExecuteNonQuery(c_Sql)


        Finally
            If DBHelper.inTransaction = False AndAlso
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

        Return True

    End Function

#End Region

#Region "   Save Dup Scenerio 2 Actions"

    ''' <summary>
    ''' Ends the member's current certifications and moves the member to agency and site '88'. The
    ''' DcnChanges row records the original agency and site, so an undup can restore them.
    ''' </summary>
    Public Function SaveDupScenerio2(ByVal DupData As VelvirexDupData) As Boolean

        Dim c_Sql As String


        Try

            ' Only certifications with certenddate still in the future are ended. They get today's
            ' date and reason 'Y', the marker SaveUnDupScenerio1 looks for when reversing.
            c_Sql = "Update CertContact Set CertTermDate = '" & Today.ToShortDateString & _
                "', CertTermReason = 'Y' where statewicid = '" & EscapeSqlText(DupData.StateWicID) & "' And certenddate > getdate()"
            DBHelper.ExecuteNonQuery(c_Sql)

            c_Sql = "Update Member Set AgencyID = '88', ServiceSiteID = '88' Where StateWicID = '" & EscapeSqlText(DupData.StateWicID) & "'"

            DBHelper.ExecuteNonQuery(c_Sql)

            c_Sql = "insert into DcnChanges values ('" & EscapeSqlText(DupData.StateWicID) & "', 'S', '" & EscapeSqlText(DupData.LowDCN) & "', '" & EscapeSqlText(DupData.HighDCN) & "', '" & EscapeSqlText(DupData.RestoreToAgencyID) & "', '" & EscapeSqlText(DupData.RestoreToServiceSiteID) & "', '" & EscapeSqlText(DBHelper.User) & "', getdate() )"
            DBHelper.ExecuteNonQuery(c_Sql)

            Return True

        Finally
            If DBHelper.inTransaction = False AndAlso
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try


    End Function

#End Region

#Region "   Save UnDup Scenerio 1 Actions"

    ''' <summary>
    ''' Reverses the scenario 2 actions. It reopens the still-active certifications that were ended
    ''' with reason 'Y', returns the member to RestoreToAgencyID and RestoreToServiceSiteID, and
    ''' logs a 'U' change.
    ''' </summary>
    Public Function SaveUnDupScenerio1(ByVal DupData As VelvirexDupData) As Boolean

        Dim c_Sql As String


        Try

            ' Limiting this to CertTermReason 'Y' leaves certifications ended for other reasons
            ' terminated.
            c_Sql = "Update CertContact Set CertTermDate = null, CertTermReason = null where statewicid = '" & EscapeSqlText(DupData.StateWicID) & "' And certenddate > getdate() and CertTermReason = 'Y'"
            DBHelper.ExecuteNonQuery(c_Sql)

            c_Sql = "Update Member Set AgencyID = '" & EscapeSqlText(DupData.RestoreToAgencyID) & "', ServiceSiteID = '" & EscapeSqlText(DupData.RestoreToServiceSiteID) & "' Where StateWicID = '" & EscapeSqlText(DupData.StateWicID) & "'"
            DBHelper.ExecuteNonQuery(c_Sql)

            c_Sql = "insert into DcnChanges values ('" & EscapeSqlText(DupData.StateWicID) & "', 'U', '" & EscapeSqlText(DupData.LowDCN) & "', '" & EscapeSqlText(DupData.HighDCN) & "', null, null, '" & EscapeSqlText(DBHelper.User) & "', getdate() )"
            DBHelper.ExecuteNonQuery(c_Sql)


            Return True

        Finally
            If DBHelper.inTransaction = False AndAlso
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try


    End Function

#End Region

#Region "   Save UnDup Scenerio 2 Actions"

    ''' <summary>
    ''' Restores the member's agency and service site and logs a 'U' change. Unlike scenario 1, it
    ''' leaves certification rows alone.
    ''' </summary>
    Public Function SaveUnDupScenerio2(ByVal DupData As VelvirexDupData) As Boolean

        Dim c_Sql As String


        Try

            c_Sql = "Update Member Set AgencyID = '" & EscapeSqlText(DupData.RestoreToAgencyID) & "', ServiceSiteID = '" & EscapeSqlText(DupData.RestoreToServiceSiteID) & "' Where StateWicID = '" & EscapeSqlText(DupData.StateWicID) & "'"
            DBHelper.ExecuteNonQuery(c_Sql)

            c_Sql = "insert into DcnChanges values ('" & EscapeSqlText(DupData.StateWicID) & "', 'U', '" & EscapeSqlText(DupData.LowDCN) & "', '" & EscapeSqlText(DupData.HighDCN) & "', null, null, '" & EscapeSqlText(DBHelper.User) & "', getdate() )"
            DBHelper.ExecuteNonQuery(c_Sql)


            Return True

        Finally
            If DBHelper.inTransaction = False AndAlso
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try


    End Function

#End Region

#Region "   Save Automatic External Update Actions"
    ''' <summary>
    ''' Copies SSN, names, middle initial and race code from the Common values into Member, but only
    ''' for fields that differ. Gender and date of birth are not handled here; they go through
    ''' SaveApprovalExternalUpdates or RejectExternalUpdates.
    ''' </summary>
    Public Function SaveAutomaticExternalUpdates(ByVal UpdateData As VelvirexUpdateData) As Boolean

        Dim c_Sql As String


        Try
            c_Sql = "Update Member Set "

            ' VB string comparison treats Nothing and "" as equal, so an unset field and an empty
            ' one do not trigger an update. For example, if only FirstName "ANN" and MI "B"
            ' differ, the text ends "FirstName = 'ANN' , MiddleInitial = 'B' , " before the cut
            ' below.
            If UpdateData.SpiritSSN <> UpdateData.CommonSSN Then
                c_Sql &= "SSN = '" & EscapeSqlText(UpdateData.CommonSSN) & "' , "
            End If

            If UpdateData.SpiritFirstName <> UpdateData.CommonFirstName Then
                c_Sql = c_Sql & "FirstName = '" & EscapeSqlText(UpdateData.CommonFirstName) & "' , "
            End If

            If UpdateData.SpiritLastName <> UpdateData.CommonLastName Then
                c_Sql = c_Sql & "LastName = '" & EscapeSqlText(UpdateData.CommonLastName) & "' , "
            End If

            If UpdateData.SpiritMI <> UpdateData.CommonMI Then
                c_Sql = c_Sql & "MiddleInitial = '" & EscapeSqlText(UpdateData.CommonMI) & "' , "
            End If
            If UpdateData.SpiritRaceCode <> UpdateData.CommonRaceCode Then
                c_Sql = c_Sql & "RaceEthnicity = '" & EscapeSqlText(UpdateData.CommonRaceCode) & "' , "
            End If


            ' Each appended assignment ends in " , ", so cutting the last two characters drops
            ' only the final comma and space. When no field differs from the common value,
            ' nothing is updated.
            If c_Sql = "Update Member Set " Then Return True

            c_Sql = c_Sql.Substring(0, c_Sql.Length - 2) & " Where StateWicID = '" & EscapeSqlText(UpdateData.StateWicID) & "'"

            DBHelper.ExecuteNonQuery(c_Sql)

            Return True

        Finally
            If DBHelper.inTransaction = False AndAlso
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try


    End Function
#End Region

#Region "Save Approval External Update Actions"
    ''' <summary>
    ''' Applies the gender and date of birth changes the user approved. It then closes every open
    ''' RejectedUpdate row for the member, of any data element, as accepted by DBHelper.User, even
    ''' when neither value changed.
    ''' </summary>
    Public Function SaveApprovalExternalUpdates(ByVal UpdateData As VelvirexUpdateData) As Boolean

        Dim c_Sql As String


        Try

            c_Sql = "Update Member Set "

            If UpdateData.SpiritGender <> UpdateData.CommonGender Then
                c_Sql &= "Gender = '" & EscapeSqlText(UpdateData.CommonGender) & "' , "
            End If

            If UpdateData.SpiritDOB.ToShortDateString <> UpdateData.CommonDOB.ToShortDateString Then
                ' The date part alone is written in an invariant ISO-style format, so the SQL text
                ' does not depend on the current culture.
                c_Sql &= "DateOfBirth = '" & UpdateData.CommonDOB.Date.ToString("yyyy-MM-dd'T'HH:mm:ss.fff", System.Globalization.CultureInfo.InvariantCulture) & "' , "
            End If

            ' The same trailing-separator cut as the automatic update. When neither gender nor
            ' date of birth differs, the member is not updated.
            If c_Sql <> "Update Member Set " Then
                c_Sql = c_Sql.Substring(0, c_Sql.Length - 2) & " Where StateWicID = '" & EscapeSqlText(UpdateData.StateWicID) & "'"

                DBHelper.ExecuteNonQuery(c_Sql)
            End If


            c_Sql = "Update RejectedUpdate Set AcceptedUserID = '" & EscapeSqlText(DBHelper.User) & "', " & _
                    "AcceptedDate = getdate() Where acceptedDate is null and " & _
                    "statewicid = '" & EscapeSqlText(UpdateData.StateWicID) & "'"
            DBHelper.ExecuteNonQuery(c_Sql)

            Return True

        Finally
            If DBHelper.inTransaction = False AndAlso
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try


    End Function
#End Region

#Region "   Save Rejected External Update Actions"
    ''' <summary>
    ''' Records, for each of gender and date of birth that differs, a pending RejectedUpdate row
    ''' with the stored value, the proposed value and the rejecting user. If neither differs,
    ''' nothing is written and True is still returned.
    ''' </summary>
    Public Function RejectExternalUpdates(ByVal UpdateData As VelvirexUpdateData) As Boolean

        Dim c_Sql As String


        Try

            c_Sql = ""

            If UpdateData.SpiritGender <> UpdateData.CommonGender Then

                c_Sql = " Insert Into RejectedUpdate (StateWICID, DataElement, ExistingValue, " & _
                    "ReplacementValue, RejectedUserID, RejectedDate, AcceptedUserID, AcceptedDate) " & _
                    "values ('" & EscapeSqlText(UpdateData.StateWicID) & "', 'GENDER', '" & EscapeSqlText(UpdateData.SpiritGender) & "', '" & EscapeSqlText(UpdateData.CommonGender) & "', '" & EscapeSqlText(DBHelper.User) & "', getdate(), NULL, NULL)"
                DBHelper.ExecuteNonQuery(c_Sql)

            End If

            If UpdateData.SpiritDOB.ToShortDateString <> UpdateData.CommonDOB.ToShortDateString Then
                ' DOB values are stored as short date strings in the current culture. The pending
                ' row stays open until GetExternalUpdateData finds the dates equal or
                ' SaveApprovalExternalUpdates accepts it.
                c_Sql = " Insert Into RejectedUpdate (StateWICID, DataElement, ExistingValue, " & _
    "ReplacementValue, RejectedUserID, RejectedDate, AcceptedUserID, AcceptedDate) " & _
    "values ('" & EscapeSqlText(UpdateData.StateWicID) & "', 'DOB', '" & UpdateData.SpiritDOB.ToShortDateString & "', '" & UpdateData.CommonDOB.ToShortDateString & "', '" & EscapeSqlText(DBHelper.User) & "', getdate(), NULL, NULL)"
                DBHelper.ExecuteNonQuery(c_Sql)
            End If

            Return True

        Finally
            If DBHelper.inTransaction = False AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try


    End Function
#End Region

#Region "   Get Velvirex Webservice URL functions"
    ''' <summary>
    ''' Returns the DestinationURL from the COMMREQUEST row for system CLINIC and process
    ''' EXTERNALUPDATES, converted with CStr.
    ''' </summary>
    Public Function GetVelvirexWebServiceURL() As String

        Dim sSql As String

        sSql = "SELECT DestinationURL FROM COMMREQUEST WHERE SYSTEMNAME = 'CLINIC' AND PROCESSNAME = 'EXTERNALUPDATES'"

        Return CStr(DBHelper.ExecuteScalar(sSql))

    End Function

#End Region

#Region "   Obrodor reformat of ClinicID functions"
    ''' <summary>
    ''' Translates an Obrodor clinic ID into agency and service site IDs through servicesite_xref,
    ''' using the first match. With no match it falls back to agency "00" and site "88", so it
    ''' returns True in both cases.
    ''' </summary>
    Public Function DetermineAgencyServiceSiteFromObrodorClinicID(ByVal ClinicID As String, ByRef Agency As String, ByRef ServiceSite As String) As Boolean

        Dim c_Sql As String
        Try
            c_Sql = "select Spirit_AgencyID, Spirit_ClinicID from servicesite_xref where Obrodor_ClinicID = '" & EscapeSqlText(ClinicID) & "'"
            Dim ds As DataSet = DBHelper.ExecuteDataSet(c_Sql)

            If (ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count <> 0) Then
                Agency = CStr(ds.Tables(0).Rows(0)("Spirit_AgencyID"))
                ServiceSite = CStr(ds.Tables(0).Rows(0)("Spirit_ClinicID"))
                Return True
            Else
                Agency = "00"
                ServiceSite = "88"

                Return True

            End If

        Finally
            If DBHelper.inTransaction = False AndAlso
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function
#End Region

#Region "   City Code reterival functions"
    ''' <summary>
    ''' Finds the local and legal municipality IDs and county code for a city by its upper-cased
    ''' name, using the first row if several match. With no match, all three outputs become empty
    ''' strings rather than keeping their prior values.
    ''' </summary>
    Public Sub DetermineCityCodeFromCityName(ByVal City As String, ByRef LocalMuniCode As String, ByRef LegalMuniCode As String, ByRef CountyCode As String)

        Dim c_Sql As String

        Try

            c_Sql = "select LocalMunicipalityID, LegalMunicipalityID, CountyCd from LocalMunicipality " & _
                "Where [name] = '" & EscapeSqlText(City.ToUpper) & "'"
            Dim ds As DataSet = DBHelper.ExecuteDataSet(c_Sql)

            If (ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count <> 0) Then
                LocalMuniCode = CStr(ds.Tables(0).Rows(0)("LocalMunicipalityID"))
                LegalMuniCode = CStr(ds.Tables(0).Rows(0)("LegalMunicipalityID"))
                CountyCode = CStr(ds.Tables(0).Rows(0)("CountyCd"))

            Else

                LocalMuniCode = ""
                LegalMuniCode = ""
                CountyCode = ""

            End If

        Finally
            If DBHelper.inTransaction = False AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try


    End Sub

    ''' <summary>
    ''' Returns the CountyCd for a state and upper-cased FIPS code, or an empty string when the
    ''' scalar comes back as Nothing.
    ''' </summary>
    Public Function DetermineCountyCodeFromCountyFipsCode(ByVal State As String, _
                                                          ByVal CountyFipsCode As String) As String

        Dim sSql As String

        Try

            sSql = "select CountyCd from County where statecd = '" & EscapeSqlText(State) & _
                "' and FipsCode = '" & EscapeSqlText(CountyFipsCode.ToUpper) & "'"

            ' The function name is used as the result variable so the empty-string substitution
            ' below can test and change it before returning.
            DetermineCountyCodeFromCountyFipsCode = CStr(DBHelper.ExecuteScalar(sSql))

            If DetermineCountyCodeFromCountyFipsCode Is Nothing Then
                DetermineCountyCodeFromCountyFipsCode = ""
            End If

        Finally
            If DBHelper.inTransaction = False AndAlso
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try


    End Function
#End Region

#Region "   Race Code reteival function"

    ''' <summary>
    ''' Maps a race letter code to a racial code by exact, case-sensitive match. For example, "AN"
    ''' gives RiskFactorCode201 and "H" gives "105". Any unlisted value, including an empty string,
    ''' falls to "202".
    ''' </summary>
    Public Function DetermineRacialCodeFromRaceString(ByVal Race As String) As String


        Select Case Race
            Case "B"
                Return "203"
            Case "W"
                Return "205"
            Case "I", "AI", "AN"
                Return RiskFactorCode201
            Case "P", "OPI"
                Return "204"
            Case "H"
                Return "105"
            Case "O", "U"
                Return "999"
            Case Else
                Return "202"
        End Select

    End Function

    ''' <summary>
    ''' Gives the same code set as the string version, keyed by number. For example, RaceID 1 gives
    ''' "203" as "B" does, 3 gives "105" as "H" does, and unlisted IDs give "202".
    ''' </summary>
    Public Function DetermineRacialCodeFromRaceIdEthnicID(ByVal RaceID As Integer, ByVal EthnicID As Integer) As String

        Select Case RaceID
            Case 1
                Return "203"
            Case 2
                Return "205"
            Case 4, 61, 62
                Return RiskFactorCode201
            Case 9, 60
                Return "204"
            Case 3
                Return "105"
            Case 6, 7
                Return "999"
            Case Else
                Return "202"
        End Select
    End Function


#End Region

#Region "  Gender Code reteival function"
    ''' <summary>
    ''' Maps Evnenia gender IDs to a single letter: 1 gives "M", 2 gives "F", and every other value
    ''' gives "U".
    ''' </summary>
    Public Function DetermineGenderFromEvneniaGenderID(ByVal GenderID As Integer) As String

        Select Case GenderID
            Case 1
                Return "M"
            Case 2
                Return "F"
            Case Else
                Return "U"
        End Select
    End Function
#End Region

#Region "   SQL text helper"
    ''' <summary>
    ''' Doubles each single quote so a value fits inside a quoted SQL literal. For example, O'NEIL
    ''' becomes O''NEIL. Every string concatenated into SQL text in this class passes through here,
    ''' except values produced locally from dates.
    ''' </summary>
    Private Shared Function EscapeSqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
#End Region

End Class
