' Reads and saves a participant's material records, material contact records and adjunctive
' eligibility contact records, and also hands off a report load and decides whether a risk factor
' can be system-assigned. Most reads fill a typed dataset through a SqlDataAdapter bound to
' Me.SQLConnection. Some reads and deletes build SQL text and run it through DBHelper. The dataset
' saves hand the adapter one stored procedure per row action, so each row's RowState picks the
' command that runs. Nearly every method ends by closing DBHelper.DatabaseConnection, but only
' when DBHelper.inTransaction is false, so calls made inside a caller's transaction keep the
' connection open. GetMaterialContactByStatewicid also calls GetMaterialNameByID once per row it
' returns.
Imports Wic.Common

Partial Public Class ParticipantManager
    Inherits Wic.Common.BusinessManagerBase
#Region "Constants"
#End Region

#Region "Public Methods"
#Region "Save Adjunctive Eligibility Contact"

    ''' <summary>
    ''' Update runs the insert, update or delete command for each added, modified or deleted row of
    ''' the "IncomeContactAdjunctiveItem" table, and skips unchanged rows. It returns the same
    ''' dataset instance, whose saved rows are accepted by the adapter.
    ''' </summary>
    Public Function SaveAdjunctiveEligibilityContact(ByVal dsAdjEligibilityContact As dsAdjEligibilityContact) As dsAdjEligibilityContact
        Dim sqlcmd As SqlClient.SqlCommand = Nothing
        Dim sqlDa As New SqlClient.SqlDataAdapter
        Try
            With sqlDa
                sqlcmd = New SqlClient.SqlCommand
                With sqlcmd
                    .Connection = Me.SQLConnection
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "uspIncomeContactAdjunctiveItem_Select"
                    ' The fourth argument of Parameters.Add is the source column, so during Update
                    ' each parameter takes its value from that column of the row being saved.
                    ' Update itself never executes SelectCommand, and nothing here gives these two
                    ' parameters values.
                    .Parameters.Add("@STATEWICID", SqlDbType.VarChar, 8, "STATEWICID")
                    .Parameters.Add("@SCREENDATE", SqlDbType.DateTime, 8, "SCREENDATE")
                End With
                .SelectCommand = sqlcmd

                sqlcmd = New SqlClient.SqlCommand
                With sqlcmd
                    .Connection = Me.SQLConnection
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "uspIncomeContactAdjunctiveItem_Insert"
                    .Parameters.Add("@STATEWICID", SqlDbType.VarChar, 8, "STATEWICID")
                    .Parameters.Add("@SCREENDATE", SqlDbType.DateTime, 8, "SCREENDATE")
                    .Parameters.Add("@ADJUNCTIVEID", SqlDbType.Int, 4, "ADJUNCTIVEID")
                    .Parameters.Add("@PROOFCODE", SqlDbType.Char, 2, "PROOFCODE")
                    .Parameters.Add("@INDIVIDUALONLY", SqlDbType.Char, 1, "INDIVIDUALONLY")
                    .Parameters.Add("@CREATEUSERID", SqlDbType.VarChar, 20, "CREATEUSERID")
                    .Parameters.Add("@CREATEDTTM", SqlDbType.DateTime, 8, "CREATEDTTM")
                    .Parameters.Add("@MODIFYUSERID", SqlDbType.VarChar, 20, "MODIFYUSERID")
                    .Parameters.Add("@MODIFYDTTM", SqlDbType.DateTime, 8, "MODIFYDTTM")
                End With
                .InsertCommand = sqlcmd
                ' The insert, update and delete commands are enlisted in DBHelper.Transaction, so
                ' these row changes commit or roll back with whatever transaction the caller
                ' opened. The select command is not enlisted.
                sqlcmd.Transaction = DBHelper.Transaction

                sqlcmd = New SqlClient.SqlCommand
                With sqlcmd
                    .Connection = Me.SQLConnection
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "uspIncomeContactAdjunctiveItem_Update"
                    .Parameters.Add("@STATEWICID", SqlDbType.VarChar, 8, "STATEWICID")
                    .Parameters.Add("@SCREENDATE", SqlDbType.DateTime, 8, "SCREENDATE")
                    .Parameters.Add("@ADJUNCTIVEID", SqlDbType.Int, 4, "ADJUNCTIVEID")
                    .Parameters.Add("@PROOFCODE", SqlDbType.Char, 2, "PROOFCODE")
                    .Parameters.Add("@INDIVIDUALONLY", SqlDbType.Char, 1, "INDIVIDUALONLY")
                    .Parameters.Add("@CREATEUSERID", SqlDbType.VarChar, 20, "CREATEUSERID")
                    .Parameters.Add("@CREATEDTTM", SqlDbType.DateTime, 8, "CREATEDTTM")
                    .Parameters.Add("@MODIFYUSERID", SqlDbType.VarChar, 20, "MODIFYUSERID")
                    .Parameters.Add("@MODIFYDTTM", SqlDbType.DateTime, 8, "MODIFYDTTM")
                End With
                .UpdateCommand = sqlcmd
                sqlcmd.Transaction = DBHelper.Transaction

                sqlcmd = New SqlClient.SqlCommand
                With sqlcmd
                    .Connection = Me.SQLConnection
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "uspIncomeContactAdjunctiveItem_Delete"
                    .Parameters.Add("@STATEWICID", SqlDbType.VarChar, 8, "STATEWICID")
                    ' The delete keys a row by STATEWICID, ADJUNCTIVEID and SCREENDATE. The
                    ' parameters are added in a different order from the insert, but stored
                    ' procedure parameters are matched by name, not by position.
                    .Parameters.Add("@ADJUNCTIVEID", SqlDbType.Int, 4, "ADJUNCTIVEID")
                    .Parameters.Add("@SCREENDATE", SqlDbType.DateTime, 8, "SCREENDATE")
                End With
                .DeleteCommand = sqlcmd
                sqlcmd.Transaction = DBHelper.Transaction

                .Update(dsAdjEligibilityContact, "IncomeContactAdjunctiveItem")
            End With
            Return dsAdjEligibilityContact
        Catch ex As Exception
            Throw
        Finally
            ' While a transaction is open, the connection is left open for the caller's next
            ' command. Outside a transaction, every call leaves it closed.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If Not sqlcmd Is Nothing Then
                sqlcmd.Dispose()
            End If
            sqlDa.Dispose()
        End Try
    End Function
#End Region

#Region "Participant Materials"
    ''' <summary>
    ''' Loads every row that uspMaterial_Select returns into the "Material" table. No parameters are
    ''' sent.
    ''' </summary>
    Public Function GetMaterial() As dsMaterial
        Dim sqlDa As New SqlClient.SqlDataAdapter
        Dim sqlCmd As New SqlClient.SqlCommand

        Try
            Dim ds As New dsMaterial
            With sqlCmd
                .Connection = Me.SQLConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "uspMaterial_Select"
            End With

            With sqlDa
                .SelectCommand = sqlCmd
                .Fill(ds, "Material")
            End With

            ' Only the DefaultView is sorted, so controls bound to the view show materials by
            ' name. Code that walks Tables(0).Rows still sees them in database order.
            ds.Tables(0).DefaultView.Sort = "Name ASC"

            Return ds

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            sqlCmd.Dispose()
            sqlDa.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as the name. The id is an Integer, so only digits
    ''' and a sign can enter the concatenated SQL text.
    ''' </summary>
    Public Function GetMaterialNameByID(ByVal materialid As Integer) As String
        Dim result As String
        Dim sql As New System.Text.StringBuilder

        Try
            sql.Append(" SELECT Name ")
            sql.Append(" FROM Material ")
            sql.Append(" WHERE MaterialId = " & materialid)

            result = DBHelper.ExecuteScalar(sql.ToString)
            sql = Nothing

            Return result

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Single quotes are doubled before concatenation, so a name such as Kid's Book becomes WHERE
    ''' name = 'Kid''s Book'. A wicStatus that is empty or only spaces drops the status filter,
    ''' while Nothing would throw at .Trim. When several rows match, ExecuteScalar yields the first
    ''' one.
    ''' </summary>
    Public Function GetMaterialIDByName(ByVal materialname As String, ByVal wicStatus As String) As Integer
        Dim result As Integer
        Dim sql As New System.Text.StringBuilder

        result = 0

        Try
            sql.Append(" SELECT materialid ")
            sql.Append(" FROM Material ")
            sql.Append(" WHERE name = '" & Replace(materialname, "'", "''") & "'")
            If wicStatus.Trim.Length > 0 Then
                sql.Append(" AND WicStatus = '" & Replace(wicStatus, "'", "''") & "'")
            End If

            result = DBHelper.ExecuteScalar(sql.ToString)
            sql = Nothing

            Return result

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Follows the same adapter pattern as SaveAdjunctiveEligibilityContact, except that none of
    ''' these commands is given DBHelper.Transaction. Update dispatches each changed "Material" row
    ''' by its RowState.
    ''' </summary>
    Public Function SaveMaterial(ByVal dsMaterial As dsMaterial) As dsMaterial
        Dim sqlcmd As SqlClient.SqlCommand = Nothing
        Dim sqlDa As New SqlClient.SqlDataAdapter

        Try
            With sqlDa
                sqlcmd = New SqlClient.SqlCommand
                With sqlcmd
                    .Connection = Me.SQLConnection
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "uspMaterial_Select"
                    .Parameters.Add("@MATERIALID", SqlDbType.Int, 4, "MATERIALID")
                End With
                .SelectCommand = sqlcmd

                sqlcmd = New SqlClient.SqlCommand
                With sqlcmd
                    .Connection = Me.SQLConnection
                    .CommandType = CommandType.StoredProcedure
                    ' The insert sends no MATERIALID. A new row's key is never passed to
                    ' uspMaterial_Insert, while the update and delete commands both identify a row
                    ' by MATERIALID.
                    .CommandText = "uspMaterial_Insert"
                    .Parameters.Add("@WICSTATUS", SqlDbType.Char, 1, "WICSTATUS")
                    .Parameters.Add("@NAME", SqlDbType.VarChar, 50, "NAME")
                    .Parameters.Add("@ACTIVE", SqlDbType.Char, 1, "ACTIVE")
                    .Parameters.Add("@CREATEUSERID", SqlDbType.VarChar, 20, "CREATEUSERID")
                    .Parameters.Add("@CREATEDTTM", SqlDbType.DateTime, 8, "CREATEDTTM")
                    .Parameters.Add("@MODIFYUSERID", SqlDbType.VarChar, 20, "MODIFYUSERID")
                    .Parameters.Add("@MODIFYDTTM", SqlDbType.DateTime, 8, "MODIFYDTTM")
                End With
                .InsertCommand = sqlcmd

                sqlcmd = New SqlClient.SqlCommand
                With sqlcmd
                    .Connection = Me.SQLConnection
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "uspMaterial_Update"
                    .Parameters.Add("@MATERIALID", SqlDbType.Int, 4, "MATERIALID")
                    .Parameters.Add("@WICSTATUS", SqlDbType.Char, 1, "WICSTATUS")
                    .Parameters.Add("@NAME", SqlDbType.VarChar, 50, "NAME")
                    .Parameters.Add("@ACTIVE", SqlDbType.Char, 1, "ACTIVE")
                    .Parameters.Add("@CREATEUSERID", SqlDbType.VarChar, 20, "CREATEUSERID")
                    .Parameters.Add("@CREATEDTTM", SqlDbType.DateTime, 8, "CREATEDTTM")
                    .Parameters.Add("@MODIFYUSERID", SqlDbType.VarChar, 20, "MODIFYUSERID")
                    .Parameters.Add("@MODIFYDTTM", SqlDbType.DateTime, 8, "MODIFYDTTM")
                End With
                .UpdateCommand = sqlcmd

                sqlcmd = New SqlClient.SqlCommand
                With sqlcmd
                    .Connection = Me.SQLConnection
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "uspMaterial_Delete"
                    .Parameters.Add("@MATERIALID", SqlDbType.Int, 4, "MATERIALID")
                End With
                .DeleteCommand = sqlcmd

                .Update(dsMaterial, "Material")
            End With
            Return dsMaterial
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If Not sqlcmd Is Nothing Then
                sqlcmd.Dispose()
            End If
            sqlDa.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Fills "MaterialContact" with all rows from uspMaterialContact_Select, unfiltered.
    ''' </summary>
    Public Function GetMaterialContact() As dsMaterialContact
        Dim sqlDa As New SqlClient.SqlDataAdapter
        Dim sqlCmd As New SqlClient.SqlCommand

        Try
            Dim ds As New dsMaterialContact
            With sqlCmd
                .Connection = Me.SQLConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "uspMaterialContact_Select"
            End With

            With sqlDa
                .SelectCommand = sqlCmd
                .Fill(ds, "MaterialContact")
            End With

            Return ds

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            sqlCmd.Dispose()
            sqlDa.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Runs directly on DBHelper.DatabaseConnection and neither opens nor closes it, so that
    ''' connection must already be open, because ExecuteReader throws on a closed connection. Each
    ''' distinct materialid appears once, in ascending order of that column, and is converted to
    ''' String as it is added.
    ''' </summary>
    Public Function GetMaterialIDsInUse() As List(Of String)
        ' Creates list of the materials in use. 

        Dim listofMaterials As List(Of String)
        Dim selectsql = "select distinct materialid from materialcontact order by  1"

        listofMaterials = New List(Of String)()
        ' look for materials.
        Using DBCmd As New SqlClient.SqlCommand(selectsql, DBHelper.DatabaseConnection)
            Using dr As SqlClient.SqlDataReader = DBCmd.ExecuteReader
                While dr.Read()
                    listofMaterials.Add(dr.Item(0))
                End While
            End Using
        End Using

        Return listofMaterials
    End Function
    ''' <summary>
    ''' Builds one SELECT over MATERIALCONTACT, newest MATERIALDATE first. Example: statewicid A1,
    ''' materialdate blank and materialID 7 give WHERE STATEWICID = 'A1' AND MATERIALID = '7'. Each
    ''' result row is copied into a MaterialCont and added to the returned MaterialConts, which
    ''' stays empty when nothing matches.
    ''' </summary>
    Public Function GetMaterialContactByStatewicid(ByVal statewicid As String, ByVal materialdate As String, ByVal materialID As String) As MaterialConts
        Dim sqlDa As New SqlClient.SqlDataAdapter
        Dim sqlCmd As New SqlClient.SqlCommand

        Try
            Dim ds As New DataSet
            Dim MaterialConts As New MaterialConts
            Dim sql As New System.Text.StringBuilder

            sql.Append("SELECT * ")
            sql.Append("FROM MATERIALCONTACT ")
            sql.Append("WHERE STATEWICID = '" & Replace(statewicid, "'", "''") & "' ")
            ' An empty or all-space argument drops its filter, and a Nothing argument throws at
            ' .Trim. The date is compared as quoted text, so the database must be able to convert
            ' its format.
            If Not materialdate.Trim = String.Empty Then
                sql.Append(" AND MATERIALDATE = '" & Replace(materialdate, "'", "''") & "' ")
            End If
            If Not materialID.Trim = String.Empty Then
                sql.Append(" AND MATERIALID = '" & Replace(materialID, "'", "''") & "' ")
            End If
            sql.Append(" order by MATERIALDATE DESC ")

            ds = DBHelper.ExecuteDataSet(sql.ToString)

            Dim counter As Integer
            If Not ds Is Nothing Then
                If ds.Tables(0).Rows.Count > 0 Then
                    For counter = 0 To ds.Tables(0).Rows.Count - 1

                        Dim objMaterialCont As New MaterialCont()
                        ' IIf evaluates both branches, which is harmless here because the other
                        ' branch only reads the column. DBNull text columns become String.Empty,
                        ' DBNull dates become DateTime.MinValue, and a DBNull MaterialID becomes
                        ' 0.
                        objMaterialCont.StateWicId = IIf(ds.Tables(0).Rows(counter)("StateWicID") Is System.DBNull.Value, String.Empty, ds.Tables(0).Rows(counter)("StateWicID"))
                        objMaterialCont.MaterialDate = IIf(ds.Tables(0).Rows(counter)("MaterialDate") Is System.DBNull.Value, CDate(System.DateTime.MinValue), ds.Tables(0).Rows(counter)("MaterialDate"))
                        If Not ds.Tables(0).Rows(counter)("MaterialID") Is DBNull.Value Then
                            ' Looking up the name costs one extra scalar query per contact row.
                            ' When MaterialID is DBNull, the name is left empty instead.
                            objMaterialCont.MaterialName = GetMaterialNameByID(ds.Tables(0).Rows(counter)("MaterialID"))
                        Else
                            objMaterialCont.MaterialName = String.Empty
                        End If

                        objMaterialCont.MaterialID = IIf(ds.Tables(0).Rows(counter)("MaterialID") Is System.DBNull.Value, 0, ds.Tables(0).Rows(counter)("MaterialID"))
                        objMaterialCont.CreateUserId = IIf(ds.Tables(0).Rows(counter)("CreateUserId") Is System.DBNull.Value, String.Empty, ds.Tables(0).Rows(counter)("CreateUserId"))
                        objMaterialCont.CreateDate = IIf(ds.Tables(0).Rows(counter)("CREATEDTTM") Is System.DBNull.Value, CDate(System.DateTime.MinValue), ds.Tables(0).Rows(counter)("CREATEDTTM"))
                        objMaterialCont.ModifyUserId = IIf(ds.Tables(0).Rows(counter)("ModifyUserId") Is System.DBNull.Value, String.Empty, ds.Tables(0).Rows(counter)("ModifyUserId"))
                        objMaterialCont.ModifyDate = IIf(ds.Tables(0).Rows(counter)("MODIFYDTTM") Is System.DBNull.Value, CDate(System.DateTime.MinValue), ds.Tables(0).Rows(counter)("MODIFYDTTM"))
                        MaterialConts.Add(objMaterialCont)
                    Next
                End If
            End If

            Return MaterialConts

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            sqlCmd.Dispose()
            sqlDa.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Sends the whole dataset as one XML document to uspMaterialContactItemsSave. The row pattern
    ''' and the column list tell the procedure how to read that document. Any failure rolls back
    ''' through modSqlCommand and rethrows, and the Finally always closes through modSqlCommand.
    ''' </summary>
    Public Sub SaveMaterialContact(ByVal dsMaterialContact As DataSet)
        Try
            'remove the namespace
            dsMaterialContact.Namespace = Nothing

            Using cm As New SqlClient.SqlCommand("dbo.uspMaterialContactItemsSave")
                cm.CommandType = CommandType.StoredProcedure
                AddParameter(cm, "@pContactXml", dsMaterialContact.GetXml)
                ' The row path is built from the dataset and first table names. For example,
                ' DataSetName dsMaterialContact with table MaterialContact gives
                ' /dsMaterialContact/MaterialContact. Only Tables(0) is described.
                AddParameter(cm, "@pContactRowPattern", "/" & dsMaterialContact.DataSetName & "/" & dsMaterialContact.Tables(0).TableName)
                AddParameter(cm, "@pContactColumnPattern", "STATEWICID,MATERIALDATE,OLDMATERIALDATE,MATERIALID,MODIFYUSERID")
                ' The declaration lists the same five columns, in the same order as the pattern
                ' above, each with a SQL type. Adding or renaming a column means changing both
                ' strings together. Both MATERIALDATE and OLDMATERIALDATE reach the procedure.
                AddParameter(cm, "@pContactColumnDeclaration", "STATEWICID VARCHAR(8),MATERIALDATE DATETIME,OLDMATERIALDATE DATETIME,MATERIALID NUMERIC(10),MODIFYUSERID VARCHAR(20)")
                modSqlCommand.ExecuteNonQueryUpdate(cm, Me.DBHelper)
            End Using
        Catch ex As Exception
            modSqlCommand.Rollback(Me.DBHelper)
            Common.Utilities.Rethrow(ex)
        Finally
            modSqlCommand.Close(Me.DBHelper)
        End Try
    End Sub

    ''' <summary>
    ''' Runs in its own DBHelper transaction, committed after the single DELETE and rolled back on
    ''' any error before rethrowing. Blank filters widen the delete: with only statewicid A1 given,
    ''' every MATERIALCONTACT row for A1 is removed.
    ''' </summary>
    Public Sub DeleteMaterialContact(ByVal statewicid As String, ByVal materialdate As String, ByVal materialID As String)
        Dim sql As New System.Text.StringBuilder

        Try
            Me.DBHelper.BeginTrans()

            sql.Append(" DELETE FROM MATERIALCONTACT WHERE STATEWICID ='" & Replace(statewicid, "'", "''") & "'")
            If Not materialdate.Trim = "" Then
                sql.Append(" AND MATERIALDATE ='" & Replace(materialdate, "'", "''") & "'")
            End If

            If Not materialID.Trim = "" Then
                sql.Append(" AND MATERIALID ='" & Replace(materialID, "'", "''") & "'")
            End If

            Me.DBHelper.ExecuteNonQuery(sql.ToString)

            Me.DBHelper.CommitTrans()

        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
#End Region

#Region "Adjunctive Eligibility Contact"

    Public Function GetAdjEligContactByHouseHoldId(ByVal householdId As String, ByVal screenDate As Date) As dsAdjEligibilityContact
        Dim sqlDa As New SqlClient.SqlDataAdapter
        Dim sqlCmd As New SqlClient.SqlCommand

        Try
            Dim ds As New dsAdjEligibilityContact
            With sqlCmd
                .Connection = Me.SQLConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "uspIncomeContactAdjunctiveItem_SelectByHouseholdId"
                .Parameters.Add("@HouseholdId", SqlDbType.VarChar, 8).Value = householdId
                If screenDate.ToString.IndexOf("1/1/0001") = -1 Then
                    ' The date is sent as M/dd/yyyy text, with no leading zero on the month and a
                    ' two-digit day. It is then converted to the DateTime parameter type.
                    .Parameters.Add("@ScreenDate", SqlDbType.DateTime, 8).Value = screenDate.ToString("M/dd/yyyy")
                End If
            End With

            With sqlDa
                .SelectCommand = sqlCmd
                .Fill(ds, "IncomeContactAdjunctiveItem")
            End With

            Return ds

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            sqlCmd.Dispose()
            sqlDa.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Has the same parameters and unset-date rule as GetAdjEligContactByHouseHoldId but calls
    ''' uspGetAdjunctiveItemsForHousehold. It fills the same table name, so both results share one
    ''' dataset shape.
    ''' </summary>
    Public Function GetAdjEligContactForHousehold(ByVal householdId As String, ByVal screenDate As Date) As dsAdjEligibilityContact
        Dim sqlDa As New SqlClient.SqlDataAdapter
        Dim sqlCmd As New SqlClient.SqlCommand

        Try
            Dim ds As New dsAdjEligibilityContact
            With sqlCmd
                .Connection = Me.SQLConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "uspGetAdjunctiveItemsForHousehold"
                .Parameters.Add("@HouseholdId", SqlDbType.VarChar, 8).Value = householdId
                If screenDate.ToString.IndexOf("1/1/0001") = -1 Then
                    .Parameters.Add("@ScreenDate", SqlDbType.DateTime, 8).Value = screenDate.ToString("M/dd/yyyy")
                End If
            End With

            With sqlDa
                .SelectCommand = sqlCmd
                .Fill(ds, "IncomeContactAdjunctiveItem")
            End With

            Return ds

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            sqlCmd.Dispose()
            sqlDa.Dispose()
        End Try
    End Function

#End Region

#Region "Load Unduplicated Data Report"
    ''' <summary>
    ''' Only delegates to UnduplicatedReportedParticipants.LoadData and returns its dataset. This
    ''' method does no connection handling of its own.
    ''' </summary>
    Public Function LoadUnduplicatedReportedParticipantData(ByVal ReportBy As UnduplicatedReportedParticipants.ReportByEnum, ByVal CYM As String, ByVal GranteeID As String, ByVal AgencyID As String, ByVal Clinics As String) As dsUnduplicatedParticipantReportData

        'create the child classes to hold the data.
        Dim UnduplicatedReportedParticipants As New UnduplicatedReportedParticipants
        Dim dsUnduplicatedParticipantReportData As dsUnduplicatedParticipantReportData = Nothing

        ' populate the data.
        dsUnduplicatedParticipantReportData = UnduplicatedReportedParticipants.LoadData(ReportBy, CYM, GranteeID, AgencyID, Clinics)

        Return dsUnduplicatedParticipantReportData
    End Function
#End Region


#Region "Risk Factor Processing"
    ''' <summary>
    ''' First derives one amount-breastfeeding code from the participant, chosen by WicStatusCode,
    ''' with "4" as the default. It then returns True at the first reference row that has that exact
    ''' code, an AssignmentMethod other than "C", and today between EffectiveDate and ExpirationDate
    ''' inclusive. A Nothing participant returns False without querying.
    ''' </summary>
    Public Function RiskFactorCanBeSystemAssigned(ByVal RiskFactorID As String, ByRef Participant As Participant) As Boolean
        Dim ReturnValue As Boolean = False
        Dim AmtBreastfeeding As String
        Dim arRiskFactorReference As RiskFactorReferences
        Dim arPostPartumInfantAmtBreastfed As String
        Dim oPostPartumInfant As PostPartumInfant
        Dim riskFactorRef As RiskFactorReference

        Try

            ' check to see if we have a valid passed in variable.
            If Not Participant Is Nothing Then

                ' we look at various part of the participant data to get the 
                ' amount breastfed information.
                AmtBreastfeeding = String.Empty

                ' now we need to see if the risk factor can be system assigned.
                ' we need to look into the db here.
                arRiskFactorReference = GetRiskFactorReferences(Participant.Member.WicStatusCode, RiskFactorID, String.Empty, Participant.Member.DateOfBirth)

                ' check the participant type.
                Select Case Participant.Member.WicStatusCode
                    ' for pregnant women
                    Case "P"
                        ' just to assure that an initial value is there.
                        AmtBreastfeeding = "4"

                        ' use these criteria by order of priority.
                        If Not Participant.Pregnancy Is Nothing Then
                            ' When a Pregnancy exists, its BFAmtDuringPreg replaces the "4"
                            ' default as-is, even if it matches no reference row.
                            AmtBreastfeeding = Participant.Pregnancy.BFAmtDuringPreg

                        End If

                        ' for a fully or partially breastfeeding; we look at all the infants information.
                    Case "B", "N"

                        ' we need to check for not null here.                
                        If Not Participant.PostPartumInfants Is Nothing AndAlso Participant.PostPartumInfants.Count > 0 Then
                            arPostPartumInfantAmtBreastfed = "4"
                            ' so, we need to determine the criteria regarding the amount breastfed
                            ' for all the infants under a postpartum mother.
                            ' if one of amt breastfed data is 1; the return value for all infant should be 1;
                            ' if none of amt breastfed data is 1; and one of the amt breastfed data is 5; the return value 
                            ' for all infant should be 5
                            ' if none of amt breastfed data is 1 or 5; and one of them is 2; the return value for all infant should be 2
                            ' after foreach processing, if nothing is assigned to the function return value; pass the N/A report
                            For Each oPostPartumInfant In Participant.PostPartumInfants

                                ' Priority across infants: "1" wins and ends the loop, "5"
                                ' overrides "2", and "2" cannot replace "5". Example: codes 2, 5,
                                ' 3 give 2, then 5, then stay 5. Codes 5, 2 stay 5. Infants with
                                ' only other codes leave "4".
                                If oPostPartumInfant.AmountBreastfeedingCode = "1" Then
                                    arPostPartumInfantAmtBreastfed = "1"
                                    Exit For
                                Else
                                    If oPostPartumInfant.AmountBreastfeedingCode = "5" Then
                                        arPostPartumInfantAmtBreastfed = "5"
                                    ElseIf oPostPartumInfant.AmountBreastfeedingCode = "2" And Not arPostPartumInfantAmtBreastfed = "5" Then
                                        arPostPartumInfantAmtBreastfed = "2"
                                    End If
                                End If
                            Next
                            AmtBreastfeeding = arPostPartumInfantAmtBreastfed
                        Else
                            AmtBreastfeeding = "4"
                        End If

                        ' for children we assign the not applicable value.
                    Case "C"
                        AmtBreastfeeding = "4"

                    Case Else

                        If Not Participant.Child Is Nothing Then
                            ' Any other status code takes the child's AmountBreastfeedingCode
                            ' unchanged. Without a Child record, it falls back to "4".
                            AmtBreastfeeding = Participant.Child.AmountBreastfeedingCode
                        Else
                            AmtBreastfeeding = "4"
                        End If

                End Select

                ' now we need to find a match on breast feeding to decide the validity.
                For Each riskFactorRef In arRiskFactorReference
                    ' Matching is exact string equality on the code, and the dates are compared
                    ' against Date.Today. A reference row that expires today still qualifies.
                    If riskFactorRef.AmountBreastfeeding = AmtBreastfeeding _
                       AndAlso riskFactorRef.AssignmentMethod <> "C" _
                       AndAlso riskFactorRef.EffectiveDate <= Date.Today _
                       AndAlso riskFactorRef.ExpirationDate >= Date.Today Then
                        ReturnValue = True
                        Exit For
                    End If
                Next


            End If

        Catch ex As Exception
            Throw

        End Try

        Return ReturnValue
    End Function
#End Region
#End Region
End Class
