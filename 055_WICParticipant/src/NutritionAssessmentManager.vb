' Wraps stored procedures that read, check, number, save and delete nutrition assessment contacts
' along with their items, risk factors, comments and short answers. Every public method has the
' same shape. It builds one SqlCommand, adds only the parameters whose values differ from their
' defaults, and runs it through DBUtil on the caller's DbHelper; on any failure it rolls back and
' rethrows. The DbHelper is handed to DBUtil.Close in a Finally block at the end of every method,
' even when the work ran inside a transaction the caller opened. Saving flattens a whole package
' into one XML string whose element names come from XmlNodes, while GetContacts returns a DataSet
' whose tables are renamed after the same entity types.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Globalization
Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
''' <summary>
''' Provides Nutrition Assessment management capabilities.
''' </summary>
Public Class NutritionAssessmentManager

#Region "Private Structures"
    ''' <summary>
    ''' Single-letter XML element names used by SaveNutritionAssessmentContact: the package root
    ''' plus one element per row type. The values must stay distinct because each one names a table
    ''' in the generated XML and also ends a row pattern such as "/P/N". ContactPackage must also
    ''' equal the literal name given to the temporary DataSet in the save method.
    ''' </summary>
    Private Class XmlNodes
        Public Const ContactPackage As String = "P"
        Public Const Contact As String = "N"
        Public Const ContactItem As String = "I"
        Public Const ContactItemRiskFactor As String = "R"
        Public Const ContactItemComment As String = "C"
        Public Const CommentItemShortAnswer As String = "S"
    End Class
#End Region

#Region "Nutrition Assessment Contact Methods"

    ''' <summary>
    ''' Delete a Contact Package including: comments, items and risk factors.
    ''' </summary>
    ''' <param name="pStateWicID"></param>
    ''' <param name="pContactDate"></param>
    ''' <param name="DbHelper"></param>
    ''' <remarks></remarks>
    Public Shared Sub DeleteContact(Optional ByVal pStateWicID As String = Nothing, _
                                     Optional ByVal pContactDate As Date = Nothing, _
                                     Optional ByVal DbHelper As BPDS.DataAccess.DBHelper = Nothing)

        Try
            Using command As New SqlCommand("[dbo].[uspNutritionAssessmentDeleteContact]")
                command.CommandType = CommandType.StoredProcedure

                ' Every filter is optional: an ID that is Nothing or empty is not sent, so the
                ' procedure receives only the filters the caller actually supplied.
                If Not String.IsNullOrEmpty(pStateWicID) Then
                    command.Parameters.Add("@pStateWicID", SqlDbType.VarChar).Value = pStateWicID
                End If

                ' For a Date, Nothing means Date.MinValue, so the date is sent only when the
                ' caller gave a real one.
                If pContactDate <> Nothing Then
                    command.Parameters.Add("@pContactDate", SqlDbType.DateTime).Value = pContactDate
                End If

                ' DbHelper must be supplied despite its optional default, since inTransaction is
                ' called on it directly. When the caller already has a transaction open, the
                ' delete joins it and the caller commits. Otherwise the method opens its own
                ' transaction and commits right after the delete.
                If DbHelper.inTransaction() Then
                    command.Transaction = DbHelper.Transaction
                    DBUtil.ExecuteNonQuery(command, DbHelper.DatabaseConnection)
                Else
                    command.Transaction = DbHelper.BeginTrans()
                    DBUtil.ExecuteNonQuery(command, DbHelper.DatabaseConnection)
                    DbHelper.CommitTrans()
                End If
            End Using
        Catch ex As Exception
            ' Rollback runs for any exception, including one raised before a transaction was
            ' opened, and the original exception is then rethrown.
            DBUtil.Rollback(DbHelper)
            Throw
        Finally
            DBUtil.Close(DbHelper)
        End Try
    End Sub

    ''' <summary>
    ''' Get Contacts. Version for Detail Screen or Quick View.
    ''' No medical risk factor and no remarks, only nutrition assessment contact screen
    ''' </summary>
    ''' <param name="pStateWicID"></param>
    ''' <param name="pCertStartDate"></param>
    ''' <param name="pContactDate"></param>
    ''' <param name="DbHelper"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>         
    Public Shared Function GetContacts(Optional ByVal pStateWicID As String = Nothing, _
                                              Optional ByVal pCertStartDate As Date = Nothing, _
                                              Optional ByVal pContactDate As Date = Nothing, _
                                              Optional ByVal DbHelper As BPDS.DataAccess.DBHelper = Nothing) As DataSet
        ' Nothing is returned only if DBUtil.ExecuteDataSet itself returns Nothing, because a
        ' failed execution rethrows instead of reaching the Return.
        Dim moDataSet As DataSet = Nothing
        Try
            Using command As New SqlCommand("[dbo].[uspNutritionAssessmentGetContacts]")
                command.CommandType = CommandType.StoredProcedure

                If Not String.IsNullOrEmpty(pStateWicID) Then
                    command.Parameters.Add("@pStateWicID", SqlDbType.VarChar).Value = pStateWicID
                End If

                ' The "> Nothing" test sends only dates later than Date.MinValue, so an omitted
                ' certification start date is not sent.
                If pCertStartDate > Nothing Then
                    command.Parameters.Add("@pCertStartDate", SqlDbType.DateTime).Value = pCertStartDate
                End If

                If pContactDate > Nothing Then
                    command.Parameters.Add("@pContactDate", SqlDbType.DateTime).Value = pContactDate
                End If

                ' Each select-columns argument is a column list that DBUtil builds from an entity
                ' type. There is one list per result set: contact, item, risk factor, comment and
                ' short answer.
                command.Parameters.Add("@pContactSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetXmlSelectColumns(GetType(NutritionAssessmentContact), Nothing, "", "")
                command.Parameters.Add("@pContactItemSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetXmlSelectColumns(GetType(NutritionAssessmentContactItem), Nothing, "", "")
                command.Parameters.Add("@pContactItemRiskFactorSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetXmlSelectColumns(GetType(NutritionAssessmentContactItemRiskFactor), Nothing, "", "")
                command.Parameters.Add("@pContactCommentSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetXmlSelectColumns(GetType(InterviewComment), Nothing, "", "")
                command.Parameters.Add("@pContactShortAnswerSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetXmlSelectColumns(GetType(InterviewShortAnswer), Nothing, "", "")

                ' Unlike the existence checks below, this read opens and commits its own
                ' transaction when the caller has none.
                If DbHelper.inTransaction() Then
                    command.Transaction = DbHelper.Transaction
                    moDataSet = DBUtil.ExecuteDataSet(command, DbHelper.DatabaseConnection)
                Else
                    command.Transaction = DbHelper.BeginTrans()
                    moDataSet = DBUtil.ExecuteDataSet(command, DbHelper.DatabaseConnection)
                    DbHelper.CommitTrans()
                End If

                ' Result sets are identified only by position: table 0 becomes the contact, 1 the
                ' items, 2 the risk factors, 3 the comments and 4 the short answers, and the
                ' DataSet takes the package type's name. If the procedure returns its sets in
                ' another order, the tables get the wrong names. Tables that are not returned are
                ' simply skipped, and extra ones keep whatever names DBUtil gave them.
                If Not moDataSet Is Nothing Then
                    moDataSet.DataSetName = GetType(NutritionAssessmentContactPackage).Name
                    If moDataSet.Tables.Count > 0 Then
                        moDataSet.Tables(0).TableName = GetType(NutritionAssessmentContact).Name
                    End If
                    If moDataSet.Tables.Count > 1 Then
                        moDataSet.Tables(1).TableName = GetType(NutritionAssessmentContactItem).Name
                    End If
                    If moDataSet.Tables.Count > 2 Then
                        moDataSet.Tables(2).TableName = GetType(NutritionAssessmentContactItemRiskFactor).Name
                    End If
                    If moDataSet.Tables.Count > 3 Then
                        moDataSet.Tables(3).TableName = GetType(InterviewComment).Name
                    End If
                    If moDataSet.Tables.Count > 4 Then
                        moDataSet.Tables(4).TableName = GetType(InterviewShortAnswer).Name
                    End If
                End If

            End Using
        Catch ex As Exception
            DBUtil.Rollback(DbHelper)
            Throw
        Finally
            DBUtil.Close(DbHelper)
        End Try

        Return moDataSet

    End Function

    ''' <summary>
    ''' does a nutrition assessment exist for the participant
    ''' </summary>
    ''' <param name="pStateWicID"></param>
    ''' <param name="pCertStartDate"></param>
    ''' <param name="pContactDate"></param>
    ''' <param name="DbHelper"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetExists(Optional ByVal pStateWicID As String = Nothing, _
                                              Optional ByVal pCertStartDate As Date = Nothing, _
                                              Optional ByVal pContactDate As Date = Nothing, _
                                              Optional ByVal DbHelper As BPDS.DataAccess.DBHelper = Nothing) As Boolean
        ' Stays False unless the procedure's scalar converts to True. CType maps a Nothing scalar
        ' to False and any non-zero number to True.
        Dim bExists As Boolean = False

        Try
            Using command As New SqlCommand("[dbo].[uspNutritionAssessmentExists]")
                command.CommandType = CommandType.StoredProcedure

                If Not String.IsNullOrEmpty(pStateWicID) Then
                    command.Parameters.Add("@pStateWicID", SqlDbType.VarChar).Value = pStateWicID
                End If

                If pCertStartDate > Nothing Then
                    command.Parameters.Add("@pCertStartDate", SqlDbType.DateTime).Value = pCertStartDate
                End If

                If pContactDate > Nothing Then
                    command.Parameters.Add("@pContactDate", SqlDbType.DateTime).Value = pContactDate
                End If

                ' Both branches run the same query and differ only in attaching the caller's
                ' transaction. No transaction is started or committed when the caller has none.
                If DbHelper.inTransaction() Then
                    command.Transaction = DbHelper.Transaction
                    bExists = CType(DBUtil.ExecuteScalar(command, DbHelper.DatabaseConnection), Boolean)
                Else
                    bExists = CType(DBUtil.ExecuteScalar(command, DbHelper.DatabaseConnection), Boolean)
                End If
            End Using
        Catch ex As Exception
            DBUtil.Rollback(DbHelper)
            Throw
        Finally
            DBUtil.Close(DbHelper)
        End Try

        Return bExists

    End Function

    ''' <summary>
    ''' Does contact have risk factors?
    ''' </summary>
    ''' <param name="pStateWicID"></param>
    ''' <param name="pCertStartDate"></param>
    ''' <param name="pContactDate"></param>
    ''' <param name="DbHelper"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetHasRiskFactors(Optional ByVal pStateWicID As String = Nothing, _
                                              Optional ByVal pCertStartDate As Date = Nothing, _
                                              Optional ByVal pContactDate As Date = Nothing, _
                                              Optional ByVal DbHelper As BPDS.DataAccess.DBHelper = Nothing) As Boolean
        ' Same shape as GetExists but against the risk-factor procedure: the scalar it returns is
        ' converted to Boolean in the same way.
        Dim bExists As Boolean = False

        Try
            Using command As New SqlCommand("[dbo].[uspNutritionAssessmentHasRiskFactors]")
                command.CommandType = CommandType.StoredProcedure

                If Not String.IsNullOrEmpty(pStateWicID) Then
                    command.Parameters.Add("@pStateWicID", SqlDbType.VarChar).Value = pStateWicID
                End If

                If pCertStartDate > Nothing Then
                    command.Parameters.Add("@pCertStartDate", SqlDbType.DateTime).Value = pCertStartDate
                End If

                If pContactDate > Nothing Then
                    command.Parameters.Add("@pContactDate", SqlDbType.DateTime).Value = pContactDate
                End If

                ' As in GetExists, the transaction is attached only if the caller already has one.
                If DbHelper.inTransaction() Then
                    command.Transaction = DbHelper.Transaction
                    bExists = CType(DBUtil.ExecuteScalar(command, DbHelper.DatabaseConnection), Boolean)
                Else
                    bExists = CType(DBUtil.ExecuteScalar(command, DbHelper.DatabaseConnection), Boolean)
                End If
            End Using
        Catch ex As Exception
            DBUtil.Rollback(DbHelper)
            Throw
        Finally
            DBUtil.Close(DbHelper)
        End Try

        Return bExists

    End Function

    ''' <summary>
    ''' Update the next key value for pTableName.
    ''' </summary>
    ''' <param name="pTableName"></param>
    ''' <param name="DbHelper"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetNextValue(ByVal pTableName As String, _
                                        Optional ByVal DbHelper As BPDS.DataAccess.DBHelper = Nothing) As Integer
        ' Receives the negated value of the procedure's output parameter.
        Dim nextValue As Integer
        Dim sOutputParameter As String
        Try
            ' sOutputParameter stays Nothing only on the NotSupportedException path, which throws
            ' before the name is read.
            sOutputParameter = Nothing
            Using command As SqlCommand = New SqlCommand()
                command.CommandType = CommandType.StoredProcedure

                ' Concatenating with String.Empty turns a Nothing table name into "", so ToUpper
                ' cannot fail, and the empty name falls through to Case Else. Matching is
                ' case-insensitive: "nutritionassessmentcontactitem" selects the item procedure.
                Select Case (String.Empty & pTableName).ToUpper()
                    Case GetType(NutritionAssessmentContact).Name.ToUpper()
                        command.CommandText = "[dbo].[GetNextNutritionAssessmentContactID]"
                        ' Each key procedure receives the machine ID and the current modify user.
                        ' It returns the new key through an Int output parameter that starts as
                        ' DBNull.
                        command.Parameters.Add("@MachineID", SqlDbType.VarChar).Value = Common.Utilities.GetMachineId()
                        command.Parameters.Add("@ModifyUserID", SqlDbType.VarChar).Value = Common.Utilities.GetModifyUserID()

                        sOutputParameter = "@NutritionAssessmentContactID"
                        command.Parameters.Add(sOutputParameter, SqlDbType.Int).Value = DBNull.Value
                        command.Parameters(sOutputParameter).Direction = System.Data.ParameterDirection.Output
                        Exit Select

                    Case GetType(NutritionAssessmentContactItem).Name.ToUpper()
                        ' Same inputs as the contact case; only the procedure name and the output
                        ' parameter name differ.
                        command.CommandText = "[dbo].[GetNextNutritionAssessmentContactItemID]"
                        command.Parameters.Add("@MachineID", SqlDbType.VarChar).Value = Common.Utilities.GetMachineId()
                        command.Parameters.Add("@ModifyUserID", SqlDbType.VarChar).Value = Common.Utilities.GetModifyUserID()

                        sOutputParameter = "@NutritionAssessmentContactItemID"
                        command.Parameters.Add(sOutputParameter, SqlDbType.Int).Value = DBNull.Value
                        command.Parameters(sOutputParameter).Direction = System.Data.ParameterDirection.Output
                        Exit Select

                    Case GetType(NutritionAssessmentContactItemRiskFactor).Name.ToUpper()
                        ' Same inputs again, for the risk-factor key procedure.
                        command.CommandText = "[dbo].[GetNextNutritionAssessmentContactItemRiskFactorID]"
                        command.Parameters.Add("@MachineID", SqlDbType.VarChar).Value = Common.Utilities.GetMachineId()
                        command.Parameters.Add("@ModifyUserID", SqlDbType.VarChar).Value = Common.Utilities.GetModifyUserID()

                        sOutputParameter = "@NutritionAssessmentContactItemRiskFactorID"
                        command.Parameters.Add(sOutputParameter, SqlDbType.Int).Value = DBNull.Value
                        command.Parameters(sOutputParameter).Direction = System.Data.ParameterDirection.Output
                        Exit Select

                    ' Any name other than the three contact type names is rejected with
                    ' NotSupportedException. The Catch block then runs Rollback and rethrows it.
                    Case Else
                        Throw (New NotSupportedException())
                End Select

                ' The key is generated inside the caller's transaction when there is one,
                ' otherwise inside a transaction of its own that is committed at once.
                If DbHelper.inTransaction() Then
                    command.Transaction = DbHelper.Transaction
                    DBUtil.ExecuteNonQuery(command, DbHelper.DatabaseConnection)
                Else
                    command.Transaction = DbHelper.BeginTrans()
                    DBUtil.ExecuteNonQuery(command, DbHelper.DatabaseConnection)
                    DbHelper.CommitTrans()
                End If
                ' The generated key is returned negated, so an output of 42 gives -42. CInt on a
                ' DBNull output throws, so the procedure has to set the parameter.
                ' CheckForDuplicateContact sends only positive IDs, so a key taken from here is
                ' never sent there.
                nextValue = (-1 * CInt(command.Parameters(sOutputParameter).Value))
            End Using
        Catch ex As Exception
            DBUtil.Rollback(DbHelper)
            Throw
        Finally
            DBUtil.Close(DbHelper)
        End Try
        Return nextValue
    End Function

    ''' <summary>
    ''' gets the answer for the question from the prior contact
    ''' </summary>
    ''' <param name="pHouseholdID"></param>
    ''' <param name="pStateWicID"></param>
    ''' <param name="pContactDate"></param>
    ''' <param name="pInterviewTextID"></param>
    ''' <param name="DbHelper"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetPreviousAnswers(Optional ByVal pHouseholdID As String = Nothing, _
                                              Optional ByVal pStateWicID As String = Nothing, _
                                              Optional ByVal pContactDate As Date = Nothing, _
                                              Optional ByVal pInterviewTextID As Integer = 0, _
                                              Optional ByVal DbHelper As BPDS.DataAccess.DBHelper = Nothing) As DataTable

        ' Returned as DBUtil.ExecuteDataTable gives it, with no renaming.
        Dim moDataTable As DataTable = Nothing
        Try
            Using command As New SqlCommand("[dbo].[uspNutritionAssessmentGetPreviousAnswers]")
                command.CommandType = CommandType.StoredProcedure

                ' The household and participant filters are independent; either, both or neither
                ' may be sent.
                If Not String.IsNullOrEmpty(pHouseholdID) Then
                    command.Parameters.Add("@pHouseholdID", SqlDbType.VarChar).Value = pHouseholdID
                End If

                If Not String.IsNullOrEmpty(pStateWicID) Then
                    command.Parameters.Add("@pStateWicID", SqlDbType.VarChar).Value = pStateWicID
                End If

                If pContactDate > Nothing Then
                    ' Unlike the other methods, the contact date is sent as SqlDbType.Date, so any
                    ' time-of-day part is dropped before the procedure sees it.
                    command.Parameters.Add("@pContactDate", SqlDbType.Date).Value = pContactDate
                End If

                ' Zero, which is the default, and negative IDs both mean that no question filter
                ' is sent.
                If pInterviewTextID > 0 Then
                    command.Parameters.Add("@pInterviewTextID", SqlDbType.Int).Value = pInterviewTextID
                End If

                ' No transaction is started here either; the read only joins the caller's
                ' transaction if one is open.
                If DbHelper.inTransaction() Then
                    command.Transaction = DbHelper.Transaction
                    moDataTable = DBUtil.ExecuteDataTable(command, DbHelper.DatabaseConnection)
                Else
                    moDataTable = DBUtil.ExecuteDataTable(command, DbHelper.DatabaseConnection)
                End If
            End Using
        Catch e As Exception
            DBUtil.Rollback(DbHelper)
            Throw
        Finally
            DBUtil.Close(DbHelper)
        End Try

        Return moDataTable

    End Function

    ''' <summary>
    ''' Save the Nutrition Assessment Contact package to the database
    ''' </summary>
    ''' <param name="pPackage"></param>
    ''' <param name="pModifyUserID"></param>
    ''' <param name="DbHelper"></param>
    ''' <remarks></remarks>
    Public Shared Sub SaveNutritionAssessmentContact(ByVal pPackage As NutritionAssessmentContactPackage, _
                                                     ByVal pModifyUserID As String,
                                                     Optional ByVal DbHelper As BPDS.DataAccess.DBHelper = Nothing)
        ' A Nothing package makes the method do nothing except run the Finally block's
        ' DBUtil.Close.
        Try
            If (Not pPackage Is Nothing) Then
                Dim sXml As String = String.Empty
                Using command As New SqlCommand("[dbo].[uspNutritionAssessmentSaveContact]")
                    command.CommandType = CommandType.StoredProcedure
                    ' Allows up to 360 seconds for the single call that saves the whole package.
                    command.CommandTimeout = 360

                    'create a temp. dataset to make storing process effective
                    Using ds As New DataSet("P")
                        ' The dataset name "P" must match XmlNodes.ContactPackage, because it
                        ' becomes the XML root and the row patterns below begin with "/P/". The
                        ' invariant culture keeps the dataset's culture-sensitive behaviour
                        ' independent of the machine's regional settings.
                        ds.Locale = CultureInfo.InvariantCulture
                        ' The single contact is wrapped in a one-element collection so it is
                        ' converted to a table the same way as the item, risk factor, comment and
                        ' short answer lists.
                        Dim nACs As New NutritionAssessmentContacts()
                        '(Contact)
                        nACs.Add(pPackage.Contact)
                        ' The second argument is the XmlNodes letter that the matching row pattern
                        ' below expects as the element name.
                        ds.Tables.Add(DBUtil.toXmlDataTable(nACs, XmlNodes.Contact))

                        '(ContactItem)
                        ds.Tables.Add(DBUtil.toXmlDataTable(pPackage.ContactItems, XmlNodes.ContactItem))

                        '(ContactRiskFactors)
                        ds.Tables.Add(DBUtil.toXmlDataTable(pPackage.RiskFactors, XmlNodes.ContactItemRiskFactor))

                        '(ItemComments)
                        ds.Tables.Add(DBUtil.toXmlDataTable(pPackage.Comments, XmlNodes.ContactItemComment))

                        '(Questions)
                        ds.Tables.Add(DBUtil.toXmlDataTable(pPackage.ShortAnswers, XmlNodes.CommentItemShortAnswer))

                        ' The whole package becomes one string, so all five row types reach the
                        ' procedure in a single parameter.
                        sXml = ds.GetXml()
                    End Using

                    ' Unlike pModifyUserID, the machine ID is always sent and comes from
                    ' Common.Utilities rather than from the caller.
                    command.Parameters.Add("@pMachineID", SqlDbType.VarChar).Value = Common.Utilities.GetMachineId()

                    ' An empty pModifyUserID leaves the parameter out, whereas GetNextValue always
                    ' sends Common.Utilities.GetModifyUserID().
                    If Not String.IsNullOrEmpty(pModifyUserID) Then
                        command.Parameters.Add("@pModifyUserID", SqlDbType.VarChar).Value = pModifyUserID
                    End If

                    ' The XML is sent only when the dataset produced text.
                    If Not String.IsNullOrEmpty(sXml) Then
                        command.Parameters.Add("@pXml", SqlDbType.VarChar).Value = sXml
                    End If
                    ' With ContactPackage "P" and Contact "N", sPrefix is "/P/" and the contact
                    ' row pattern is "/P/N".
                    Dim sPrefix As String = "/" & XmlNodes.ContactPackage & "/"

                    ' For each of the five row types the procedure gets three strings: the row
                    ' pattern, the column list, and the column type declarations. DBUtil builds
                    ' both lists from the same entity type whose objects were converted into that
                    ' table above, so each row type's lists and XML rows come from one source.
                    command.Parameters.Add("@pContactRowPattern", SqlDbType.VarChar).Value = sPrefix & XmlNodes.Contact
                    command.Parameters.Add("@pContactColumnPattern", SqlDbType.VarChar).Value = DBUtil.GetXmlColumnList(GetType(NutritionAssessmentContact), Nothing, "", "")
                    command.Parameters.Add("@pContactColumnDeclaration", SqlDbType.VarChar).Value = DBUtil.GetXmlColumnTypes(GetType(NutritionAssessmentContact), Nothing, "", "")

                    ' The item rows use "/P/I" with lists built from
                    ' NutritionAssessmentContactItem.
                    command.Parameters.Add("@pContactItemRowPattern", SqlDbType.VarChar).Value = sPrefix & XmlNodes.ContactItem
                    command.Parameters.Add("@pContactItemColumnPattern", SqlDbType.VarChar).Value = DBUtil.GetXmlColumnList(GetType(NutritionAssessmentContactItem), Nothing, "", "")
                    command.Parameters.Add("@pContactItemColumnDeclaration", SqlDbType.VarChar).Value = DBUtil.GetXmlColumnTypes(GetType(NutritionAssessmentContactItem), Nothing, "", "")

                    ' The risk factor rows use "/P/R".
                    command.Parameters.Add("@pContactItemRiskFactorRowPattern", SqlDbType.VarChar).Value = sPrefix & XmlNodes.ContactItemRiskFactor
                    command.Parameters.Add("@pContactItemRiskFactorColumnPattern", SqlDbType.VarChar).Value = DBUtil.GetXmlColumnList(GetType(NutritionAssessmentContactItemRiskFactor), Nothing, "", "")
                    command.Parameters.Add("@pContactItemRiskFactorColumnDeclaration", SqlDbType.VarChar).Value = DBUtil.GetXmlColumnTypes(GetType(NutritionAssessmentContactItemRiskFactor), Nothing, "", "")

                    ' The comments and short answers use "/P/C" and "/P/S" with lists built from
                    ' InterviewComment and InterviewShortAnswer, the same types GetContacts uses
                    ' for its fourth and fifth tables.
                    command.Parameters.Add("@pContactItemCommentRowPattern", SqlDbType.VarChar).Value = sPrefix & XmlNodes.ContactItemComment
                    command.Parameters.Add("@pContactItemCommentColumnPattern", SqlDbType.VarChar).Value = DBUtil.GetXmlColumnList(GetType(InterviewComment), Nothing, "", "")
                    command.Parameters.Add("@pContactItemCommentColumnDeclaration", SqlDbType.VarChar).Value = DBUtil.GetXmlColumnTypes(GetType(InterviewComment), Nothing, "", "")

                    command.Parameters.Add("@pContactItemShortAnswerRowPattern", SqlDbType.VarChar).Value = sPrefix & XmlNodes.CommentItemShortAnswer
                    command.Parameters.Add("@pContactItemShortAnswerColumnPattern", SqlDbType.VarChar).Value = DBUtil.GetXmlColumnList(GetType(InterviewShortAnswer), Nothing, "", "")
                    command.Parameters.Add("@pContactItemShortAnswerColumnDeclaration", SqlDbType.VarChar).Value = DBUtil.GetXmlColumnTypes(GetType(InterviewShortAnswer), Nothing, "", "")

                    ' The save joins the caller's transaction if one is open; otherwise it is
                    ' wrapped in its own transaction and committed.
                    If DbHelper.inTransaction() Then
                        command.Transaction = DbHelper.Transaction
                        DBUtil.ExecuteNonQuery(command, DbHelper.DatabaseConnection)
                    Else
                        command.Transaction = DbHelper.BeginTrans()
                        DBUtil.ExecuteNonQuery(command, DbHelper.DatabaseConnection)
                        DbHelper.CommitTrans()
                    End If

                End Using
            End If

        Catch ex As Exception
            ' Any failure, including one in building the XML, reaches Rollback before the
            ' exception is rethrown.
            DBUtil.Rollback(DbHelper)
            Throw
        Finally
            DBUtil.Close(DbHelper)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the procedure's DataSet as it comes back, without the table renaming that
    ''' GetContacts performs.
    ''' </summary>
    Public Shared Function GetQuickView(Optional ByVal pStateWicID As String = Nothing, _
                                              Optional ByVal pCertStartDate As Date = Nothing, _
                                              Optional ByVal pContactDate As Date = Nothing, _
                                              Optional ByVal DbHelper As BPDS.DataAccess.DBHelper = Nothing) As DataSet
        Dim moDataSet As DataSet = Nothing
        Try
            Using command As New SqlCommand("[dbo].[uspNutritionAssessmentGetQuickView]")
                command.CommandType = CommandType.StoredProcedure

                If Not String.IsNullOrEmpty(pStateWicID) Then
                    command.Parameters.Add("@pStateWicID", SqlDbType.VarChar).Value = pStateWicID
                End If

                ' The contact date is sent only when it is later than Date.MinValue, as in the
                ' other reads.
                If pContactDate > Nothing Then
                    command.Parameters.Add("@pContactDate", SqlDbType.DateTime).Value = pContactDate
                End If

                ' No transaction is started here; the read joins the caller's transaction only if
                ' one is open.
                If DbHelper.inTransaction() Then
                    command.Transaction = DbHelper.Transaction
                    moDataSet = DBUtil.ExecuteDataSet(command, DbHelper.DatabaseConnection)
                Else
                    moDataSet = DBUtil.ExecuteDataSet(command, DbHelper.DatabaseConnection)
                End If
            End Using
        Catch ex As Exception
            DBUtil.Rollback(DbHelper)
            Throw
        Finally
            DBUtil.Close(DbHelper)
        End Try

        Return moDataSet

    End Function

    ''' <summary>
    ''' check to see that a cd with the same combination does not already exist 
    ''' basically the contact date cannot repeat for the same participant
    ''' Possibly with the table definition we could have made it a primary key.
    ''' </summary>
    ''' <param name="pStateWicID"></param>
    ''' <param name="pContactDate"></param>
    ''' <param name="pNutritionAssessmentContactID"></param>
    ''' <param name="DbHelper"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function CheckForDuplicateContact(Optional ByVal pStateWicID As String = Nothing, _
                                                              Optional ByVal pContactDate As Date = Nothing, _
                                                              Optional ByVal pNutritionAssessmentContactID As Integer = Nothing, _
                                                              Optional ByVal DbHelper As BPDS.DataAccess.DBHelper = Nothing) As Boolean

        ' Starts as False and is overwritten by the procedure's scalar converted to Boolean.
        Dim isDuplicate As Boolean
        Dim moDataSet As DataSet = Nothing
        Try
            Using command As New SqlCommand("[dbo].[uspNutritionAssessmentCheckForDuplicateContact]")
                command.CommandType = CommandType.StoredProcedure

                If Not String.IsNullOrEmpty(pStateWicID) Then
                    command.Parameters.Add("@pStateWicID", SqlDbType.VarChar).Value = pStateWicID
                End If

                ' The ID and date filters follow the same rules as the other methods: empty IDs
                ' and default dates are not sent.
                If pContactDate > Nothing Then
                    command.Parameters.Add("@pContactDate", SqlDbType.DateTime).Value = pContactDate
                End If
                ' Integer's Nothing is 0, so only a positive contact ID is sent. Zero and negative
                ' keys, such as those returned by GetNextValue, are not sent.
                If pNutritionAssessmentContactID > Nothing Then
                    command.Parameters.Add("@pNutritionAssessmentContactID", SqlDbType.Int).Value = pNutritionAssessmentContactID
                End If

                ' No transaction is started here; the check joins the caller's transaction only if
                ' one is open.
                If DbHelper.inTransaction() Then
                    command.Transaction = DbHelper.Transaction
                    ' True means the procedure reported a matching contact for this participant
                    ' and date.
                    isDuplicate = CType(DBUtil.ExecuteScalar(command, DbHelper.DatabaseConnection), Boolean)
                Else
                    isDuplicate = CType(DBUtil.ExecuteScalar(command, DbHelper.DatabaseConnection), Boolean)
                End If
            End Using
        Catch ex As Exception
            DBUtil.Rollback(DbHelper)
            Throw
        Finally
            DBUtil.Close(DbHelper)
        End Try

        Return isDuplicate

    End Function

#End Region

End Class
