' Reads and writes the interview agency package data (agencies, interviews, questions, answers,
' risk factors and their names and texts) and its edit-point record, and hands out new key values,
' all through SQL Server stored procedures. Every method builds one SqlCommand, adds only the
' parameters the caller actually supplied, and runs it on the connection of the DBHelper passed
' in. Writes join the helper's open transaction when there is one and otherwise begin and commit
' their own, while reads never begin one. On failure each method rolls back through DBUtil and
' rethrows, and each hands the helper to DBUtil.Close in its Finally block whether it succeeded or
' not. Saving flattens the package into one XML document whose element names come from XmlNodes,
' and the procedure is told where to find each part of it.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security

Imports WIC.Common

''' <summary>
''' Holds no state of its own: the constructor is empty and every working member is Shared, so
''' anything that must carry across calls, such as an open transaction, lives in the DBHelper each
''' call receives.
''' </summary>
Public Class InterviewAgencyManager

'*****************************************************************************
'Method Name:       InterviewAgencyManager
'Description:       default constructor
'07.25.2013      Task#10431 - WIC 5.10 : Create WIC Manager Database Changes (Questions, Answers, and Risk Factors)
'*****************************************************************************

    Public Sub New()
    End Sub

#Region " Manager Methods "

#Region " Generic for other tables "

'*****************************************************************************
'Method Name:       GetNextValue()
'Description:       Gets the next incremental value from the OtherTables table.
'Date:              07.25.2013 - Task#10431 - WIC 5.10 : Create WIC Manager Database Changes (Questions, Answers, and Risk Factors)
'*****************************************************************************
    Public Shared Function GetNextValue(ByVal pTableName As String,
                                        Optional ByVal pMachineID As String = "WebService",
                                        Optional ByVal DBHelper As DBHelper = Nothing) As Integer

        ' The Catch rolls back and rethrows, and the Finally calls DBUtil.Close on the helper on
        ' every exit path, including when the caller's own transaction was reused, so a caller
        ' planning more work on the same helper has to allow for that.
        Try
            Using command As New SqlCommand
                command.CommandType = CommandType.StoredProcedure
                command.CommandText = "dbo.GetNextValue"

                ' The table key goes in as the "keycode" parameter, and the modifying user comes
                ' from WIC.Common.Utilities rather than from a caller argument.
                command.Parameters.Add("keycode", SqlDbType.VarChar).Value = pTableName
                command.Parameters.Add("@ModifyUserID", SqlDbType.VarChar).Value = WIC.Common.Utilities.GetModifyUserID()
                ' @newvalue starts as DBNull and is then switched to an output parameter, so its
                ' Value holds a number only after the procedure has run.
                command.Parameters.Add("@newvalue", SqlDbType.Int).Value = DBNull.Value
                command.Parameters("@newvalue").Direction = System.Data.ParameterDirection.Output

                ' With an open transaction on the helper the command joins it and committing is
                ' left to the caller; otherwise the call begins its own transaction and commits
                ' right after this single statement.
                If DBHelper.inTransaction Then
                    command.Transaction = DBHelper.Transaction
                    DBUtil.ExecuteNonQuery(command, DBHelper.DatabaseConnection)
                Else
                    command.Transaction = DBHelper.BeginTrans
                    DBUtil.ExecuteNonQuery(command, DBHelper.DatabaseConnection)
                    DBHelper.CommitTrans()
                End If
                ' The value is read after execution and negated: a procedure result of 17 is
                ' returned as -17. RecordInUse applies Math.Abs to question and answer IDs, so
                ' such a negative value reaches the database there as 17.
                Return (-1 * CInt(command.Parameters("@newvalue").Value))
            End Using
        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Function

#End Region

#Region " InterviewAgencyPackageEditPoint "

'*****************************************************************************
'Method Name:       GetInterviewAgencyPackageEditPoint
'Description:       This method gets all InterviewAgencyPackage last modified date by AgencyID, InterviewType
'Arguments:         Optional arguments contain filter fields.
'Returns:           DataTable containing last modified date information for pAgencyID, pInterviewType
'Calls:             SQLServer AdminDB ProcedureName = uspInterviewAgencyPackageGetEditPoint
'Date               Description of change
'07.25.2013         new method
'08.07.2013     Task#10431  -WIC 5.10 : Create WIC Manager Database Changes (Questions, Answers, and Risk Factors)
'*****************************************************************************
    Public Shared Function GetInterviewAgencyPackageEditPoint(Optional pAgencyID As String = Nothing,
                                                              Optional pInterviewType As String = Nothing,
                                                              Optional ByVal DBHelper As DBHelper = Nothing) _
                                                              As DataTable
        Dim returnTable As DataTable = Nothing
        Try
            Using command As New SqlCommand("dbo.uspInterviewAgencyPackageGetEditPoint")
                command.CommandType = CommandType.StoredProcedure
                ' Agency and interview type are added only when non-empty, so null and "" both
                ' leave the filter out rather than matching an empty string.
                If Not String.IsNullOrEmpty(pAgencyID) Then
                    command.Parameters.Add("@pAgencyID", SqlDbType.VarChar).Value = pAgencyID
                End If
                If Not String.IsNullOrEmpty(pInterviewType) Then
                    command.Parameters.Add("@pInterviewType", SqlDbType.VarChar).Value = pInterviewType
                End If
                ' The column list is built by DBUtil from the InterviewAgencyEditPoint type, which
                ' ties what the procedure is asked to select to that type.
                command.Parameters.Add("@pEditPointSelectColumns", SqlDbType.VarChar).Value _
                    = DBUtil.GetXmlSelectColumns(GetType(InterviewAgencyEditPoint), Nothing, "", "")

                ' Reads never begin a transaction; the command only joins one the caller already
                ' holds, and both paths return the table produced by DBUtil.ExecuteDataTable.
                If DBHelper.inTransaction Then
                    command.Transaction = DBHelper.Transaction
                    Return DBUtil.ExecuteDataTable(command, DBHelper.DatabaseConnection)
                End If
                'no transaction will be available in this case
                Return DBUtil.ExecuteDataTable(command, DBHelper.DatabaseConnection)
            End Using
        Catch ex As Exception
            ' Failure handling matches the write methods: roll back through DBUtil, rethrow the
            ' original exception, and close the helper in Finally.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Function

'*****************************************************************************
'Method Name:       SaveInterviewAgencyPackageEditPoint
'Description:       This method saves the last modified date for pAgencyID, pInterviewType
'Arguments:         Required arguments for save
'Returns:           N/A
'Calls:             SQLServer AdminDB ProcedureName = uspInterviewAgencyPackageSaveEditPoint
'Date               Description of change
'08.12.2013         new method
'08.07.2013     Task#10431  -WIC 5.10 : Create WIC Manager Database Changes (Questions, Answers, and Risk Factors)
'*****************************************************************************
    Public Shared Sub SaveInterviewAgencyPackageEditPoint(
            Optional pAgencyID As String = Nothing,
            Optional pInterviewType As String = Nothing,
            Optional pModifyUserID As String = Nothing,
            Optional pModifyDate As DateTime = Nothing,
            Optional pEditData As String = Nothing,
            Optional ByVal DBHelper As DBHelper = Nothing)

        Try
            Using command As New SqlCommand("dbo.uspInterviewAgencyPackageSaveEditPoint")
                command.CommandType = CommandType.StoredProcedure
                ' Each argument is sent only when supplied: strings when non-empty, the date when
                ' later than DateTime.MinValue.
                If Not String.IsNullOrEmpty(pAgencyID) Then
                    command.Parameters.Add("@pAgencyID", SqlDbType.VarChar).Value = pAgencyID
                End If
                If Not String.IsNullOrEmpty(pInterviewType) Then
                    command.Parameters.Add("@pInterviewType", SqlDbType.VarChar).Value = pInterviewType
                End If
                If Not String.IsNullOrEmpty(pModifyUserID) Then
                    command.Parameters.Add("@pModifyUserID", SqlDbType.VarChar).Value = pModifyUserID
                End If
                ' An omitted Optional DateTime arrives as Nothing, which in Visual Basic is
                ' DateTime.MinValue, so this test separates a missing date from a real one; as a
                ' consequence MinValue itself can never be sent.
                If pModifyDate > DateTime.MinValue Then
                    command.Parameters.Add("@pModifyDate", SqlDbType.DateTime).Value = pModifyDate
                End If
                If Not String.IsNullOrEmpty(pEditData) Then
                    command.Parameters.Add("@pEditData", SqlDbType.VarChar).Value = pEditData
                End If

                ' Same transaction rule as GetNextValue: join the caller's transaction without
                ' committing, or begin, run and commit one of its own.
                If DBHelper.inTransaction Then
                    command.Transaction = DBHelper.Transaction
                    DBUtil.ExecuteNonQuery(command, DBHelper.DatabaseConnection)
                Else
                    command.Transaction = DBHelper.BeginTrans
                    DBUtil.ExecuteNonQuery(command, DBHelper.DatabaseConnection)
                    DBHelper.CommitTrans()
                End If
            End Using
        Catch ex As Exception
            ' After the rollback the exception is rethrown unchanged, so the caller sees the
            ' original error and stack.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Sub
#End Region

#Region " InterviewAgencyPackage "

#Region "Constants"

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' Hypothetical Xml Format ExtendedCodeTables '''''''''
    '' <?xml version="1.0" encoding="utf-8" ?> 
    '' <P  xmlns:xsi="http://www.w3.org/2001/XMLSchema-instance">  
    ''     <IA  AgencyID="" Description="" MaxNoSessions="" RiskFactorID="" RiskFactorText=""/>
    ''     <I AgencyID="" WICStatusID="" AgeCategoryID="" AmountBreastfeedingID="" InterviewID=""/>
    ''     <Q InterviewID="" QuestionID="" EffectiveDate="" Ends="" />
    ''     <A InterviewID="" QuestionID="" AnswerID=""/>
    ''     <RF InterviewAgencyID="" RiskFactorID=""/>
    ''     <QN QuestionID="" Verb="" PersonType="" AnswerType="" Name=""/>
    ''     <QT QuestionID="" AgencyID="" WicStatusID="" AgeCategoryID="" AmountBreastfeedingID="" InterviewType="" InterviewID="" Text="" />
    ''     <AT QuestionID="" AnswerID="" Text/>
    '' </P>
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Private Class XmlNodes
        ''' <summary>
        ''' The save path names its DataSet with the literal "P" and starts every row pattern with
        ''' "/P/", so this value has to agree with both.
        ''' </summary>
        Public Const InterviewAgencyPackage As String = "P"
        ''' <summary>
        ''' Each of these names does two jobs in SaveInterviewAgencyPackage: it names the table,
        ''' which becomes the XML element name, and it is appended to "/P/" to form the row pattern
        ''' sent to the procedure, so changing a constant changes both sides together.
        ''' </summary>
        Public Const InterviewAgency As String = "IA"
        Public Const Interview As String = "I"
        Public Const InterviewQuestion As String = "Q"
        Public Const InterviewAnswer As String = "A"
        Public Const InterviewAgencyRiskFactor As String = "RF"
        Public Const InterviewQuestionName As String = "QN"
        Public Const InterviewQuestionText As String = "QT"
        Public Const InterviewAnswerText As String = "AT"
    End Class

#End Region

'*****************************************************************************
'Method Name:       GetInterviewAgencyPackageData
'Description:       This method gets all Questions, answers, risk factors etc
'Arguments:         Optional arguments contain filter fields.
'Returns:           DataSet containing the Agency, Interview, Question, Answers, RiskFactor
'Calls:             SQLServer AdminDB ProcedureName = uspInterviewAgencyPackageGetData
'Date               Description of change
'07.25.2013         new method
'08.07.2013     Task#10431  -WIC 5.10 : Create WIC Manager Database Changes (Questions, Answers, and Risk Factors)
'*****************************************************************************
    Public Shared Function GetInterviewAgencyPackageData(
        Optional pInterviewAgencyIDs As String = Nothing,
        Optional pAgencyIDs As String = Nothing,
        Optional pWicStatusIDs As String = Nothing,
        Optional pAgeCategoryIDs As String = Nothing,
        Optional pBreastfeedingAmountIDs As String = Nothing,
        Optional pInterviewIDs As String = Nothing,
        Optional pInterviewTypes As String = Nothing,
        Optional pQuestionIDs As String = Nothing,
        Optional pQuestionTypes As String = Nothing,
        Optional pQuestionName As String = Nothing,
        Optional pQuestionText As String = Nothing,
        Optional pQuestionEffectiveBefore As DateTime = Nothing,
        Optional pQuestionEffectiveAfter As DateTime = Nothing,
        Optional pQuestionEndsBefore As DateTime = Nothing,
        Optional pQuestionEndsAfter As DateTime = Nothing,
        Optional pAnswerIDs As String = Nothing,
        Optional pAnswerTypes As String = Nothing,
        Optional pAnswerText As String = Nothing,
        Optional ByVal DBHelper As DBHelper = Nothing) As DataSet

        ' Stays Nothing only if DBUtil returns no DataSet; it is returned after the Finally block,
        ' so the helper has already been through DBUtil.Close by then.
        Dim returnSet As DataSet = Nothing
        Try
            Using command As New SqlCommand("dbo.uspInterviewAgencyPackageGetData")
                command.CommandType = CommandType.StoredProcedure

                ' Every string filter is skipped when null or empty and every date filter while it
                ' is still DateTime.MinValue, so a call with no arguments sends none of them.
                If Not String.IsNullOrEmpty(pInterviewAgencyIDs) Then
                    command.Parameters.Add("@pInterviewAgencyIDs", SqlDbType.VarChar).Value = pInterviewAgencyIDs
                End If
                If Not String.IsNullOrEmpty(pAgencyIDs) Then command.Parameters.Add("@pAgencyIDs", SqlDbType.VarChar).Value = pAgencyIDs
                If Not String.IsNullOrEmpty(pWicStatusIDs) Then command.Parameters.Add("@pWicStatusIDs", SqlDbType.VarChar).Value = pWicStatusIDs
                If Not String.IsNullOrEmpty(pAgeCategoryIDs) Then command.Parameters.Add("@pAgeCategoryIDs", SqlDbType.VarChar).Value = pAgeCategoryIDs
                If Not String.IsNullOrEmpty(pBreastfeedingAmountIDs) Then command.Parameters.Add("@pBreastfeedingAmountIDs", SqlDbType.VarChar).Value = pBreastfeedingAmountIDs
                If Not String.IsNullOrEmpty(pInterviewIDs) Then command.Parameters.Add("@pInterviewIDs", SqlDbType.VarChar).Value = pInterviewIDs
                If Not String.IsNullOrEmpty(pInterviewTypes) Then command.Parameters.Add("@pInterviewTypes", SqlDbType.VarChar).Value = pInterviewTypes
                If Not String.IsNullOrEmpty(pQuestionIDs) Then command.Parameters.Add("@pQuestionIDs", SqlDbType.VarChar).Value = pQuestionIDs
                If Not String.IsNullOrEmpty(pQuestionTypes) Then command.Parameters.Add("@pQuestionTypes", SqlDbType.VarChar).Value = pQuestionTypes
                If Not String.IsNullOrEmpty(pQuestionName) Then command.Parameters.Add("@pQuestionName", SqlDbType.VarChar).Value = pQuestionName
                If Not String.IsNullOrEmpty(pQuestionText) Then command.Parameters.Add("@pQuestionText", SqlDbType.VarChar).Value = pQuestionText
                ' Dates need the MinValue test because an omitted Optional DateTime arrives as
                ' MinValue rather than as a null value.
                If pQuestionEffectiveBefore > DateTime.MinValue Then command.Parameters.Add("@pQuestionEffectiveBefore", SqlDbType.DateTime).Value = pQuestionEffectiveBefore
                If pQuestionEffectiveAfter > DateTime.MinValue Then command.Parameters.Add("@pQuestionEffectiveAfter", SqlDbType.DateTime).Value = pQuestionEffectiveAfter
                If pQuestionEndsBefore > DateTime.MinValue Then command.Parameters.Add("@pQuestionEndsBefore", SqlDbType.DateTime).Value = pQuestionEndsBefore
                If pQuestionEndsAfter > DateTime.MinValue Then command.Parameters.Add("@pQuestionEndsAfter", SqlDbType.DateTime).Value = pQuestionEndsAfter
                If Not String.IsNullOrEmpty(pAnswerIDs) Then command.Parameters.Add("@pAnswerIDs", SqlDbType.VarChar).Value = pAnswerIDs
                If Not String.IsNullOrEmpty(pAnswerTypes) Then command.Parameters.Add("@pAnswerTypes", SqlDbType.VarChar).Value = pAnswerTypes
                If Not String.IsNullOrEmpty(pAnswerText) Then command.Parameters.Add("@pAnswerText", SqlDbType.VarChar).Value = pAnswerText

                ' One select-column list per result set, each built by DBUtil from the matching
                ' type; question texts and answer texts both use InterviewText, so those two lists
                ' are identical.
                command.Parameters.Add("@pAgencySelectColumns", SqlDbType.VarChar).Value = DBUtil.GetXmlSelectColumns(GetType(InterviewAgency), Nothing, "", "")
                command.Parameters.Add("@pInterviewSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetXmlSelectColumns(GetType(Interview), Nothing, "", "")
                command.Parameters.Add("@pQuestionSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetXmlSelectColumns(GetType(InterviewQuestion), Nothing, "", "")
                command.Parameters.Add("@pQuestionNameSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetXmlSelectColumns(GetType(InterviewName), Nothing, "", "")
                command.Parameters.Add("@pQuestionTextSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetXmlSelectColumns(GetType(InterviewText), Nothing, "", "")
                command.Parameters.Add("@pAnswerSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetXmlSelectColumns(GetType(InterviewAnswer), Nothing, "", "")
                command.Parameters.Add("@pAnswerTextSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetXmlSelectColumns(GetType(InterviewText), Nothing, "", "")
                command.Parameters.Add("@pRiskFactorSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetXmlSelectColumns(GetType(InterviewAgencyRiskFactor), Nothing, "", "")

                ' No transaction is started for this read; the command only joins one the caller
                ' already holds.
                If DBHelper.inTransaction Then
                    command.Transaction = DBHelper.Transaction
                    returnSet = DBUtil.ExecuteDataSet(command, DBHelper.DatabaseConnection)
                Else
                    'no transaction will be available in this case
                    returnSet = DBUtil.ExecuteDataSet(command, DBHelper.DatabaseConnection)
                End If

                ' Result tables are renamed by position using
                ' InterviewAgencyPackage.GetXmlTableNames, so the order in which the procedure
                ' returns its result sets must match that list. With eight tables and six names,
                ' tables 0 to 5 are renamed and tables 6 and 7 keep the names they came with; with
                ' fewer tables than names the extra names are ignored.
                If returnSet IsNot Nothing Then
                    ' The DataSet takes the package type's name, so callers see it as
                    ' "InterviewAgencyPackage".
                    returnSet.DataSetName = GetType(InterviewAgencyPackage).Name
                    Dim xmlTableNames As List(Of String) = InterviewAgencyPackage.GetXmlTableNames()
                    For tableIndex As Integer = 0 To returnSet.Tables.Count - 1
                        If tableIndex < xmlTableNames.Count Then
                            returnSet.Tables(tableIndex).TableName = xmlTableNames(tableIndex)
                        End If
                    Next
                End If
            End Using
        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
        ' Returned after the Try block, so any exception has already been rethrown and the helper
        ' has been handled in Finally.
        Return returnSet
    End Function

'*****************************************************************************
'Method Name:       SaveInterviewAgencyPackage
'Description:       This method saves all Questions, answers, risk factors etc of the package
'Arguments:         The package to save and the modifying user.
'Returns:           N/A
'Calls:             SQLServer AdminDB ProcedureName = uspInterviewAgencyPackageSaveData
'Date               Description of change
'07.25.2013         new method
'08.07.2013     Task#10431  -WIC 5.10 : Create WIC Manager Database Changes (Questions, Answers, and Risk Factors)
'*****************************************************************************
    Public Shared Sub SaveInterviewAgencyPackage(
                            ByVal pPackage As InterviewAgencyPackage, ByVal pModifyUserID As String,
                            Optional ByVal DBHelper As DBHelper = Nothing)
        Try
            Dim packageXml As String = String.Empty
            Using command As New SqlCommand("dbo.uspInterviewAgencyPackageSaveData")
                command.CommandType = CommandType.StoredProcedure
                ' CommandTimeout is in seconds, so the save may run for six minutes before the
                ' client gives up, against the ADO.NET default of 30 seconds.
                command.CommandTimeout = 360
                ' The DataSet name becomes the XML root element, and every row pattern below
                ' begins with "/P/", so the two must stay in step.
                Using ds As New DataSet("P")
                    ' InvariantCulture keeps the DataSet's culture-sensitive behaviour the same
                    ' whatever culture the calling thread runs under.
                    ds.Locale = System.Globalization.CultureInfo.InvariantCulture

                    ' Eight package collections become tables named by XmlNodes, and those names
                    ' become the element names the row patterns point at. Adding a collection
                    ' means adding its table here and its row pattern, column pattern and column
                    ' declaration below.
                    ds.Tables.Add(DBUtil.toXmlDataTable(pPackage.Agencies, XmlNodes.InterviewAgency))
                    ds.Tables.Add(DBUtil.toXmlDataTable(pPackage.Interviews, XmlNodes.Interview))
                    ds.Tables.Add(DBUtil.toXmlDataTable(pPackage.Questions, XmlNodes.InterviewQuestion))
                    ds.Tables.Add(DBUtil.toXmlDataTable(pPackage.Answers, XmlNodes.InterviewAnswer))
                    ds.Tables.Add(DBUtil.toXmlDataTable(pPackage.RiskFactors, XmlNodes.InterviewAgencyRiskFactor))
                    ds.Tables.Add(DBUtil.toXmlDataTable(pPackage.QuestionNames, XmlNodes.InterviewQuestionName))
                    ds.Tables.Add(DBUtil.toXmlDataTable(pPackage.QuestionTexts, XmlNodes.InterviewQuestionText))
                    ds.Tables.Add(DBUtil.toXmlDataTable(pPackage.AnswerTexts, XmlNodes.InterviewAnswerText))

                    ' GetXml serialises all eight tables into one string; the DataSet is disposed
                    ' right after, and only that string is used afterwards.
                    packageXml = ds.GetXml()
                End Using

                ' The XML and the user ID are sent only when non-empty, so an empty package sends
                ' no @pXml parameter at all.
                If Not String.IsNullOrEmpty(packageXml) Then command.Parameters.Add("@pXml", SqlDbType.VarChar).Value = packageXml
                If Not String.IsNullOrEmpty(pModifyUserID) Then command.Parameters.Add("@pModifyUserID", SqlDbType.VarChar).Value = pModifyUserID
                ' The same literal "4" is what RecordInUse sends as @pAmountBreastfeeding when no
                ' amount is given, so a change to one should be matched in the other.
                command.Parameters.Add("@pNonBreastfeeding", SqlDbType.VarChar).Value = "4"

                ' Each table gets three parameters: a row pattern of "/P/" plus its element name,
                ' for example "/P/IA" for agencies, and a column pattern and column declaration
                ' both built by DBUtil from the same type, so column names and their types line
                ' up.
                Dim rowPattern As String = "/P/"
                command.Parameters.Add("@pAgencyRowPattern", SqlDbType.VarChar).Value = rowPattern & XmlNodes.InterviewAgency
                command.Parameters.Add("@pAgencyColumnPattern", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnList(GetType(InterviewAgency), Nothing, "", "")
                command.Parameters.Add("@pAgencyColumnDeclaration", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnTypes(GetType(InterviewAgency), Nothing, "", "")

                command.Parameters.Add("@pInterviewRowPattern", SqlDbType.VarChar).Value = rowPattern & XmlNodes.Interview
                command.Parameters.Add("@pInterviewColumnPattern", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnList(GetType(Interview), Nothing, "", "")
                command.Parameters.Add("@pInterviewColumnDeclaration", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnTypes(GetType(Interview), Nothing, "", "")

                command.Parameters.Add("@pQuestionRowPattern", SqlDbType.VarChar).Value = rowPattern & XmlNodes.InterviewQuestion
                command.Parameters.Add("@pQuestionColumnPattern", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnList(GetType(InterviewQuestion), Nothing, "", "")
                command.Parameters.Add("@pQuestionColumnDeclaration", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnTypes(GetType(InterviewQuestion), Nothing, "", "")

                command.Parameters.Add("@pAnswerRowPattern", SqlDbType.VarChar).Value = rowPattern & XmlNodes.InterviewAnswer
                command.Parameters.Add("@pAnswerColumnPattern", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnList(GetType(InterviewAnswer), Nothing, "", "")
                command.Parameters.Add("@pAnswerColumnDeclaration", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnTypes(GetType(InterviewAnswer), Nothing, "", "")

                command.Parameters.Add("@pRiskFactorRowPattern", SqlDbType.VarChar).Value = rowPattern & XmlNodes.InterviewAgencyRiskFactor
                command.Parameters.Add("@pRiskFactorColumnPattern", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnList(GetType(InterviewAgencyRiskFactor), Nothing, "", "")
                command.Parameters.Add("@pRiskFactorColumnDeclaration", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnTypes(GetType(InterviewAgencyRiskFactor), Nothing, "", "")

                ' Question names are described by the InterviewName type while living under the
                ' "QN" element.
                command.Parameters.Add("@pQuestionNameRowPattern", SqlDbType.VarChar).Value = rowPattern & XmlNodes.InterviewQuestionName
                command.Parameters.Add("@pQuestionNameColumnPattern", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnList(GetType(InterviewName), Nothing, "", "")
                command.Parameters.Add("@pQuestionNameColumnDeclaration", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnTypes(GetType(InterviewName), Nothing, "", "")

                ' Question texts and answer texts share InterviewText for both column lists and
                ' differ only in the row pattern, "/P/QT" against "/P/AT".
                command.Parameters.Add("@pQuestionTextRowPattern", SqlDbType.VarChar).Value = rowPattern & XmlNodes.InterviewQuestionText
                command.Parameters.Add("@pQuestionTextColumnPattern", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnList(GetType(InterviewText), Nothing, "", "")
                command.Parameters.Add("@pQuestionTextColumnDeclaration", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnTypes(GetType(InterviewText), Nothing, "", "")

                command.Parameters.Add("@pAnswerTextRowPattern", SqlDbType.VarChar).Value = rowPattern & XmlNodes.InterviewAnswerText
                command.Parameters.Add("@pAnswerTextColumnPattern", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnList(GetType(InterviewText), Nothing, "", "")
                command.Parameters.Add("@pAnswerTextColumnDeclaration", SqlDbType.VarChar).Value = _
                                        DBUtil.GetXmlColumnTypes(GetType(InterviewText), Nothing, "", "")

                ' Same transaction rule as the other writes: join the caller's transaction, or
                ' begin, run and commit a local one.
                If DBHelper.inTransaction Then
                    command.Transaction = DBHelper.Transaction
                    DBUtil.ExecuteNonQuery(command, DBHelper.DatabaseConnection)
                Else
                    command.Transaction = DBHelper.BeginTrans
                    DBUtil.ExecuteNonQuery(command, DBHelper.DatabaseConnection)
                    DBHelper.CommitTrans()
                End If
            End Using
        Catch ex As Exception
            ' Rolls back and rethrows, and the helper goes through DBUtil.Close in Finally either
            ' way.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Sub

'*****************************************************************************
'Method Name:       RecordInUse
'Description:       This handles checking if an InterviewQuestionAnswer record is in use.
'Arguments:         Optional arguments contain filter fields.
'Returns:           boolean with true/false.
'Calls:             SQLServer AdminDB ProcedureName = uspInterviewAgencyRecordInUse
'Date               Description of change
'10.18.2013         Initial Release
'*****************************************************************************
    Public Overloads Shared Function RecordInUse(
                        Optional pAgencyID As String = Nothing,
                        Optional pWicStatus As String = Nothing,
                        Optional pAgeCategoryID As String = Nothing,
                        Optional pAmountBreastfeeding As String = Nothing,
                        Optional pQuestionID As Integer = 0,
                        Optional pAnswerID As Integer = 0,
                        Optional ByVal DBHelper As DBHelper = Nothing) As Boolean

        Dim resultDS As DataSet = Nothing
        Try
            Using command As New SqlCommand("[dbo].[uspInterviewAgencyRecordInUse]")
                command.CommandType = CommandType.StoredProcedure
                ' String filters are sent only when non-empty, except the breastfeeding amount
                ' handled below.
                If Not String.IsNullOrEmpty(pAgencyID) Then
                    command.Parameters.Add("@pAgencyID", SqlDbType.VarChar).Value = pAgencyID
                End If
                If Not String.IsNullOrEmpty(pWicStatus) Then
                    command.Parameters.Add("@pWicStatus", SqlDbType.VarChar).Value = pWicStatus
                End If
                If Not String.IsNullOrEmpty(pAgeCategoryID) Then
                    command.Parameters.Add("@pAgeCategoryID", SqlDbType.VarChar).Value = pAgeCategoryID
                End If
                ' The breastfeeding amount is always sent: a blank or missing value falls back to
                ' "4", the same literal SaveInterviewAgencyPackage passes as @pNonBreastfeeding.
                If Not String.IsNullOrEmpty(pAmountBreastfeeding) Then
                    command.Parameters.Add("@pAmountBreastfeeding", SqlDbType.VarChar).Value = pAmountBreastfeeding
                Else
                    command.Parameters.Add("@pAmountBreastfeeding", SqlDbType.VarChar).Value = "4"
                End If
                ' Zero means the ID was not supplied; any other ID goes through Math.Abs, so -17
                ' and 17 both send 17, which lets the negative keys handed out by GetNextValue be
                ' checked.
                If pQuestionID <> 0 Then
                    command.Parameters.Add("@pQuestionID", SqlDbType.Int).Value = Math.Abs(pQuestionID)
                End If
                If pAnswerID <> 0 Then
                    command.Parameters.Add("@pAnswerID", SqlDbType.Int).Value = Math.Abs(pAnswerID)
                End If

                ' Both branches run the same ExecuteScalar and differ only in joining the caller's
                ' transaction. CBool turns the scalar into the answer: a nonzero number gives True
                ' and zero gives False.
                If DBHelper.inTransaction Then
                    command.Transaction = DBHelper.Transaction
                    Return CBool(DBUtil.ExecuteScalar(command, DBHelper.DatabaseConnection))
                Else
                    Return CBool(DBUtil.ExecuteScalar(command, DBHelper.DatabaseConnection))
                End If
            End Using
        Catch ex As Exception
            ' Same failure handling as the other methods: roll back through DBUtil, rethrow, and
            ' close the helper in Finally.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Function

#End Region

#End Region

End Class
