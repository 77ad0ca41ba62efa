' Builds benefit request message text for the external service, parses its XML reply into the
' HouseholdItems and FoodItems tables of the dsEBTBenefitMessage dataset held in ds, and writes
' food instrument item detail rows and pending-household rows to the database as SQL text. Item
' rows are staged in FIID_Items with AddFoodInstrumentItemDetailRow, and then either save method
' walks every staged row and runs one INSERT batch per row. Each database method ends by closing
' the shared DBHelper connection unless a transaction is open, so several writes share one
' connection only inside a transaction. LogAsEBTPending records mUserID, which only
' GetSerializedQUALATIABenefitMessageMessage assigns, so that method has to run first for the
' log's user columns to be filled.
Imports WIC.Common
Imports System.Text
Imports WIC.Common.DBHelper
Imports WIC.Utilities
Imports WIC.Utilities.Mapping


''' <summary>
''' Holds no connection of its own and goes through the shared DBHelper for all SQL. Every method
''' that touches rows dereferences ds, so ds must first be set by the two-argument constructor or by
''' the DataSet property.
''' </summary>
Public Class EBTBenefitMessage
    Inherits BusinessManagerBase


#Region "Class Properties and constants"

    Public Const issueActionCode As String = "01"
    Public Const pendingVoidActionCode As String = "02"
    Public Const targetedRecoveryActionCode As String = "03"


    ''' <summary>
    ''' Typed dataset shared by the staging, save and parse methods. It stays Nothing after the
    ''' parameterless constructor until DataSet is assigned.
    ''' </summary>
    Private ds As dsEBTBenefitMessage
    ''' <summary>
    ''' Assigned by GetSerializedQUALATIABenefitMessageMessage from DBHelper.User, or "BATCHUSER"
    ''' when that is blank. It is read back through UserID and written into the log rows by
    ''' LogAsEBTPending.
    ''' </summary>
    Private mUserID As String
    Private mComputerName As String

    ''' <summary>
    ''' Backing fields for the XML-mapped properties below. Starting them at String.Empty rather
    ''' than Nothing makes XmlSerializer emit an empty element for an unset value instead of
    ''' omitting it.
    ''' </summary>
    Private mSTATE_ID As String = String.Empty
    Private mDEVICE_ID As String = String.Empty
    Private mTOKEN As String = String.Empty
    Private mTRANCODE As String = String.Empty
    Private mMESSAGE_TIMESTAMP As String = String.Empty
    Private mRETURN_CODE As String = String.Empty
    Private mRETURN_CODE_EXT As String = String.Empty
    Private mTERMINAL_ID As String = String.Empty
    Private mAGENCY_ID As String = String.Empty
    Private mGROUP_ID As String = String.Empty
    Private mUSER_ID As String = String.Empty
    Private mUNIQUE_MESSAGE_ID As String = String.Empty
    Private mVERSION As String = String.Empty

    Public Property DataSet() As dsEBTBenefitMessage
        Get
            Return ds
        End Get
        Set(ByVal Value As dsEBTBenefitMessage)
            ds = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing until GetSerializedQUALATIABenefitMessageMessage has run, because neither
    ''' constructor sets mUserID.
    ''' </summary>
    Public ReadOnly Property UserID() As String
        Get
            UserID = mUserID
        End Get
    End Property

    ''' <summary>
    ''' The explicit ElementName keeps the XML element name fixed even if the property is renamed.
    ''' Each mapped property below follows the same pattern.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(ElementName:="STATE_ID")> _
    Public Property STATE_ID() As String
        Get
            Return Me.mSTATE_ID
        End Get
        Set(ByVal value As String)
            Me.mSTATE_ID = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(ElementName:="DEVICE_ID")> _
    Public Property DEVICE_ID() As String
        Get
            Return Me.mDEVICE_ID
        End Get
        Set(ByVal value As String)
            Me.mDEVICE_ID = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(ElementName:="TOKEN")> _
    Public Property TOKEN() As String
        Get
            Return Me.mTOKEN
        End Get
        Set(ByVal value As String)
            Me.mTOKEN = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(ElementName:="TRANCODE")> _
    Public Property TRANCODE() As String
        Get
            Return Me.mTRANCODE
        End Get
        Set(ByVal value As String)
            Me.mTRANCODE = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(ElementName:="MESSAGE_TIMESTAMP")> _
    Public Property MESSAGE_TIMESTAMP() As String
        Get
            Return Me.mMESSAGE_TIMESTAMP
        End Get
        Set(ByVal value As String)
            Me.mMESSAGE_TIMESTAMP = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(ElementName:="RETURN_CODE")> _
    Public Property RETURN_CODE() As String
        Get
            Return Me.mRETURN_CODE
        End Get
        Set(ByVal value As String)
            Me.mRETURN_CODE = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(ElementName:="RETURN_CODE_EXT")> _
    Public Property RETURN_CODE_EXT() As String
        Get
            Return Me.mRETURN_CODE_EXT
        End Get
        Set(ByVal value As String)
            Me.mRETURN_CODE_EXT = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(ElementName:="TERMINAL_ID")> _
    Public Property TERMINAL_ID() As String
        Get
            Return Me.mTERMINAL_ID
        End Get
        Set(ByVal value As String)
            Me.mTERMINAL_ID = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(ElementName:="AGENCY_ID")> _
    Public Property AGENCY_ID() As String
        Get
            Return Me.mAGENCY_ID
        End Get
        Set(ByVal value As String)
            Me.mAGENCY_ID = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(ElementName:="GROUP_ID")> _
    Public Property GROUP_ID() As String
        Get
            Return Me.mGROUP_ID
        End Get
        Set(ByVal value As String)
            Me.mGROUP_ID = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(ElementName:="USER_ID")> _
    Public Property USER_ID() As String
        Get
            Return Me.mUSER_ID
        End Get
        Set(ByVal value As String)
            Me.mUSER_ID = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(ElementName:="UNIQUE_MESSAGE_ID")> _
    Public Property UNIQUE_MESSAGE_ID() As String
        Get
            Return Me.mUNIQUE_MESSAGE_ID
        End Get
        Set(ByVal value As String)
            Me.mUNIQUE_MESSAGE_ID = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(ElementName:="VERSION")> _
    Public Property VERSION() As String
        Get
            Return Me.mVERSION
        End Get
        Set(ByVal value As String)
            Me.mVERSION = value
        End Set
    End Property

#End Region

#Region "Class Initialization"

    ''' <summary>
    ''' Stores only the dataset and the computer name. The current user is read later, by the
    ''' request builder, not here.
    ''' </summary>
    Public Sub New(ByVal EBTBenefitMessageDataSet As dsEBTBenefitMessage, ByVal computerName As String)

        MyBase.New()

        ds = EBTBenefitMessageDataSet
        mComputerName = computerName

    End Sub

    ''' <summary>
    ''' Leaves ds and mUserID Nothing, so only the XML-mapped properties are usable on an instance
    ''' built this way.
    ''' </summary>
    Public Sub New()
        'This consuructor is used for Serialization.

        MyBase.New()
    End Sub

#End Region

#Region "Business Logic"

    ''' <summary>
    ''' Lets a value sit between single quotes in the SQL text without ending the literal, by
    ''' doubling each quote, so O'Neil becomes O''Neil. Nothing is returned as is and concatenates
    ''' as empty text, which gives ''.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Appends one staged row to FIID_Items with each argument copied to its matching column;
    ''' DistributionId goes to DistributionItemId. Both save methods compute their own DetailItemId
    ''' in SQL rather than reading FoodInstrumentItemId.
    ''' </summary>
    Public Sub AddFoodInstrumentItemDetailRow(ByVal FoodInstrumentItemId As String, ByVal FoodCategoryCd As String, _
                                              ByVal FoodSubcategoryCd As String, ByVal DistributionId As String, ByVal ItemQuantity As String, _
                                              ByVal TransactionTypeId As String, ByVal CreateUserid As String, ByVal ModifyUserid As String, _
                                              ByVal HouseholdChangeId As String, ByVal FoodSetId As String, ByVal FoodInstrumentId As String, ByVal EbtIssuanceNbr As String, _
                                              ByVal HouseholdId As String)
        Dim FIItemRow As dsEBTBenefitMessage.FIID_ItemsRow
        FIItemRow = ds.FIID_Items.NewFIID_ItemsRow
        FIItemRow.FoodInstrumentItemId = FoodInstrumentItemId
        FIItemRow.FoodInstrumentId = FoodInstrumentId
        FIItemRow.FoodCategoryCd = FoodCategoryCd
        FIItemRow.FoodSubcategoryCd = FoodSubcategoryCd
        FIItemRow.DistributionItemId = DistributionId
        FIItemRow.ItemQuantity = ItemQuantity
        FIItemRow.TransactionTypeId = TransactionTypeId
        FIItemRow.CreateUserid = CreateUserid
        FIItemRow.ModifyUserid = ModifyUserid
        FIItemRow.HouseholdChangeId = HouseholdChangeId
        FIItemRow.FoodSetId = FoodSetId
        FIItemRow.EbtIssuanceNbr = EbtIssuanceNbr
        FIItemRow.HouseholdId = HouseholdId
        ds.FIID_Items.Rows.Add(FIItemRow)
        ' AcceptChanges commits every table in ds, not only FIID_Items, so RowState cannot tell
        ' newly staged rows from earlier ones. The save methods iterate all FIID_Items rows
        ' regardless of state.
        ds.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Inserts every FIID_Items row into FoodInstrumentItemDetail, using one batch per row in table
    ''' order; EbtIssuanceNbr and HouseholdId are not written to this table. There is no Catch, so
    ''' an exception on any row stops the loop and propagates. Rows already inserted remain unless
    ''' the caller's transaction is rolled back.
    ''' </summary>
    Public Sub SaveFoodInstrumentItemDetail()
        Dim rowcount As String
        Dim mSQL As StringBuilder
        Dim mDBUser As String

        Try
            mDBUser = DBHelper.User
            If mDBUser.Trim.Length = 0 Then mDBUser = "BATCHUSER"

            For Each RowFIID As dsEBTBenefitMessage.FIID_ItemsRow In ds.FIID_Items.Rows

                mSQL = New StringBuilder
                ' The next key is read in the same batch as the insert, so each iteration sees the
                ' row the previous one added. If the highest DetailItemID is 41, the rows get 42
                ' and then 43; an empty table starts at 1 through coalesce.
                mSQL.Append("declare @id int set @id = (select coalesce(max(DetailItemID), 0) + 1 From FOODINSTRUMENTITEMDETAIL) " & vbCrLf)
                mSQL.Append("INSERT INTO FoodInstrumentItemDetail " & vbCrLf)
                mSQL.Append("   (DetailItemId, FoodInstrumentId, FoodCategoryCd, FoodSubcategoryCd, DistributionItemId, ItemQuantity, " & vbCrLf)
                mSQL.Append("    TransactionTypeId, CreateUserid, CreateDttm, ModifyUserid, ModifyDttm, HouseholdChangeEbtId, FoodInstrumentSetId) " & vbCrLf)
                mSQL.Append(" VALUES " & vbCrLf)
                mSQL.Append("   (@id, '")
                mSQL.Append(SqlText(RowFIID.FoodInstrumentId))
                mSQL.Append("', '")
                mSQL.Append(SqlText(RowFIID.FoodCategoryCd))
                mSQL.Append("', '")
                mSQL.Append(SqlText(RowFIID.FoodSubcategoryCd))
                mSQL.Append("', " & vbCrLf)
                mSQL.Append("    '")
                mSQL.Append(SqlText(RowFIID.DistributionItemId))
                mSQL.Append("', '")
                mSQL.Append(SqlText(RowFIID.ItemQuantity))
                mSQL.Append("', '")
                mSQL.Append(SqlText(RowFIID.TransactionTypeId))
                mSQL.Append("', " & vbCrLf)
                mSQL.Append("    '")
                mSQL.Append(SqlText(RowFIID.CreateUserid))
                mSQL.Append("', getDate(), '")
                mSQL.Append(SqlText(RowFIID.ModifyUserid))
                mSQL.Append("', getDate(), " & vbCrLf)
                mSQL.Append("    '")
                ' Val reads the leading number and ignores the rest, so "12abc" gives 12, and an
                ' empty or non-numeric value gives 0, which is written as '0'. The digits-only
                ' result needs no quote doubling.
                mSQL.Append(CStr(Val(RowFIID.HouseholdChangeId)))
                mSQL.Append("', '")
                mSQL.Append(SqlText(RowFIID.FoodSetId))
                mSQL.Append("')" & vbCrLf)

                rowcount = CStr(DBHelper.ExecuteScalar(mSQL.ToString))

            Next
        Finally
            ' Closing is skipped inside a transaction so the caller's later statements keep the
            ' same connection. The check runs on both success and exception.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Does the same per-row insert as SaveFoodInstrumentItemDetail, but into
    ''' EbtPending_FoodInstrumentItemDetail, and it also writes EbtIssuanceNbr and HouseholdId. An
    ''' empty HouseholdChangeId is written as SQL NULL instead of being converted with Val.
    ''' </summary>
    Public Sub SavePendingFoodInstrumentItemDetail()
        Dim rowcount As String
        Dim mSQL As StringBuilder
        Dim mDBUser As String

        Try
            mDBUser = DBHelper.User
            If mDBUser.Trim.Length = 0 Then mDBUser = "BATCHUSER"

            For Each RowFIID As dsEBTBenefitMessage.FIID_ItemsRow In ds.FIID_Items.Rows

                ' The marker is stored back into the dataset row, so after this call those rows
                ' hold "Null". A caller value that is literally "Null" is treated the same way and
                ' also becomes NULL.
                If RowFIID.HouseholdChangeId.Length = 0 Then RowFIID.HouseholdChangeId = "Null"

                mSQL = New StringBuilder
                mSQL.Append("declare @id int set @id = (select coalesce(max(DetailItemID), 0) + 1 From EbtPending_FoodInstrumentItemDetail) " & vbCrLf)
                mSQL.Append("INSERT INTO EbtPending_FoodInstrumentItemDetail " & vbCrLf)
                mSQL.Append("    (DetailItemId, FoodInstrumentId, FoodCategoryCd, FoodSubcategoryCd, DistributionItemId, ItemQuantity, " & vbCrLf)
                mSQL.Append("     TransactionTypeId, CreateUserid, CreateDttm, ModifyUserid, ModifyDttm, HouseholdChangeEbtId, FoodInstrumentSetId, " & vbCrLf)
                mSQL.Append("     EbtIssuanceNbr, HouseholdId) " & vbCrLf)
                mSQL.Append(" VALUES " & vbCrLf)
                mSQL.Append("    (@id, '")
                mSQL.Append(SqlText(RowFIID.FoodInstrumentId))
                mSQL.Append("', '")
                mSQL.Append(SqlText(RowFIID.FoodCategoryCd))
                mSQL.Append("', '")
                mSQL.Append(SqlText(RowFIID.FoodSubcategoryCd))
                mSQL.Append("', " & vbCrLf)
                mSQL.Append("     '")
                mSQL.Append(SqlText(RowFIID.DistributionItemId))
                mSQL.Append("', '")
                mSQL.Append(SqlText(RowFIID.ItemQuantity))
                mSQL.Append("', '")
                mSQL.Append(SqlText(RowFIID.TransactionTypeId))
                mSQL.Append("', " & vbCrLf)
                mSQL.Append("     '")
                mSQL.Append(SqlText(RowFIID.CreateUserid))
                mSQL.Append("', getDate(), '")
                mSQL.Append(SqlText(RowFIID.ModifyUserid))
                mSQL.Append("', getDate(), " & vbCrLf)
                mSQL.Append("     ")
                ' Written without quotes so the database receives the NULL keyword rather than the
                ' text 'Null'.
                If RowFIID.HouseholdChangeId = "Null" Then
                    mSQL.Append("Null")
                Else
                    mSQL.Append("'")
                    mSQL.Append(SqlText(RowFIID.HouseholdChangeId))
                    mSQL.Append("'")
                End If
                mSQL.Append(", '")
                mSQL.Append(SqlText(RowFIID.FoodSetId))
                mSQL.Append("', '")
                mSQL.Append(SqlText(RowFIID.EbtIssuanceNbr))
                mSQL.Append("', '")
                mSQL.Append(SqlText(RowFIID.HouseholdId))
                mSQL.Append("')" & vbCrLf)

                rowcount = CStr(DBHelper.ExecuteScalar(mSQL.ToString))

            Next
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

#Region "Logging"

    ''' <summary>
    ''' Inserts one EBTPENDING_HOUSEHOLDS row with FOODINSTRUMENTSETID and EBTISSUANCENBR fixed at
    ''' 0, and takes both user columns from mUserID. If mUserID was never assigned, SqlText returns
    ''' Nothing and the user columns receive ''.
    ''' </summary>
    Public Sub LogAsEBTPending(ByVal ErrorCode As String, ByVal householdID As String, ByVal StateWicId As String, ByVal HouseholdChangeId As String)

        Dim sql As String = ""

        Try
            sql = "INSERT INTO EBTPENDING_HOUSEHOLDS (" & _
            "HOUSEHOLDID, " & _
            "STATEWICID, " & _
            "FOODINSTRUMENTSETID, " & _
            "EBTISSUANCENBR, " & _
            "ERRORCODE, " & _
            "CREATEUSERID, " & _
            "CREATEDTTM, " & _
            "MODIFYUSERID, " & _
            "MODIFYDTTM" & _
            ") " & _
            "VALUES ('" & _
            SqlText(householdID) & "', '" & _
            SqlText(StateWicId) & "', " & _
            0 & ", " & _
            0 & ", '" & _
            SqlText(ErrorCode) & "', '" & _
            SqlText(mUserID) & "',Getdate(), '" & _
            SqlText(mUserID) & "', " & _
            "GetDate())"

            ' With no Catch, a failing insert propagates to the caller after the Finally block has
            ' applied the connection rule.
            DBHelper.ExecuteNonQuery(sql)

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

#End Region

#Region "Benefit Message Request and Response"

    ''' <summary>
    ''' Assigns mUserID from DBHelper.User, or "BATCHUSER" when blank, fills a request object with
    ''' transaction code "2000", the base connection data and the benefit fields, and returns its
    ''' text. No SQL runs here, yet the Finally block still applies the shared connection close
    ''' rule.
    ''' </summary>
    Public Function GetSerializedQUALATIABenefitMessageMessage(ByVal ConnInfo As Ralrivel.PrineTix.QUALATIAConnectionInfo, ByVal actionCode As String, ByVal recipientNumber As String, ByVal startDate As String, ByVal expireDate As String, ByVal issuanceNumber As String, ByVal usrClinicID As String, ByVal numberOfRxItems As String, ByVal scriptItems As List(Of Ralrivel.PrineTix.QUALATIAScriptItem), ByVal agencyId As String, ByVal ComputerName As String, ByVal clinicID As String) As String

        Try
            'Get the current user
            mUserID = DBHelper.User
            If mUserID.Trim.Length = 0 Then mUserID = "BATCHUSER"

            Dim benefitMessageRequest As Ralrivel.PrineTix.QUALATIABenefitMessageRequest = New Ralrivel.PrineTix.QUALATIABenefitMessageRequest

            ' "2000" is the same transaction code the reply parser passes to AddError. UserID here
            ' reads the mUserID just assigned.
            benefitMessageRequest.SetBaseData("2000", ComputerName, UserID, ConnInfo, clinicID, agencyId)

            benefitMessageRequest.SetMsgData(actionCode, "WIC", recipientNumber, startDate, expireDate, issuanceNumber, usrClinicID, numberOfRxItems, scriptItems, "")

            ' Assigning to the function name sets the return value, and the Finally block runs
            ' before it is returned.
            GetSerializedQUALATIABenefitMessageMessage = benefitMessageRequest.GetMessageText()

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Strips the SOAP envelope so the WIC_BENEFIT_REPLY element becomes the document root,
    ''' deserializes it, and appends one HouseholdItems row plus one FoodItems row per script item
    ''' to ds. A RETURN_CODE other than "0000" is recorded in a local outcome object. The function
    ''' returns String.Empty on every path that does not throw, and repeated calls keep adding rows.
    ''' </summary>
    Public Function DeserializeQUALATIABenefitMessageMessage(ByVal msgText As String) As String

        Dim benefitMessageResponse As Ralrivel.PrineTix.QUALATIABenefitMessageResponse
        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(Ralrivel.PrineTix.QUALATIABenefitMessageResponse))
        benefitMessageResponse = New Ralrivel.PrineTix.QUALATIABenefitMessageResponse

        Dim soapEnvTagPrefix As String
        Dim benefitMessageHeader As dsEBTBenefitMessage.HouseholdItemsRow
        Dim benefitMessageItemDetail As dsEBTBenefitMessage.FoodItemsRow

        Dim reader As System.IO.StringReader
        Dim xmlexpackach As System.Xml.XmlTextReader

        Dim soapHeaders As String = String.Empty
        Dim soapEnvEndEnvelopeTag As String
        Dim soapEnvEndBodyTag As String

        Dim qualatiaOutcome As Ralrivel.PrineTix.QUALATIATransactionOutcome
        qualatiaOutcome = New Ralrivel.PrineTix.QUALATIATransactionOutcome(New Ralrivel.PrineTix.dsQUALATIATransactionOutcome)

        'SOAP made some changes to their XML that breaks ours, these are attemts to fix them before deserializing.
        soapEnvTagPrefix = "<SOAP-ENV:"
        ' The closing envelope and body tags are removed below so that, once the opening block is
        ' cut out, only the reply element is left.
        soapEnvEndEnvelopeTag = "</SOAP-ENV:Envelope>"
        soapEnvEndBodyTag = "</SOAP-ENV:Body>"

        ' Replace is case-sensitive and acts on every occurrence, so a namespace declaration such
        ' as xmlns:soap also becomes xmlns:SOAP-ENV. The result matches the "<SOAP-ENV:" prefix
        ' searched for next.
        If InStr(msgText, "<soap:Envelope") > 0 Then
            msgText = msgText.Replace("soap", "SOAP-ENV")
        End If

        ' Drops anything before the XML declaration. If "<?" is absent, IndexOf gives -1 and
        ' Substring throws ArgumentOutOfRangeException, so the reply must contain a declaration.
        msgText = msgText.Substring(msgText.IndexOf("<?"))
        ' Takes the text from the first "<SOAP-ENV:" up to "<WIC_BENEFIT_REPLY"; for example, with
        ' the envelope at index 38 and the reply at 250, it cuts 212 characters. Both tags must be
        ' present with the envelope first, or the start or length is invalid and Substring throws.
        soapHeaders = msgText.Substring(msgText.IndexOf(soapEnvTagPrefix), msgText.IndexOf("<WIC_BENEFIT_REPLY") - msgText.IndexOf(soapEnvTagPrefix))
        ' Replace removes that block wherever it occurs, leaving the declaration followed directly
        ' by the reply element.
        msgText = msgText.Replace(soapHeaders, "")

        ' fix for SOAP change 20061219
        msgText = msgText.Replace(soapEnvEndEnvelopeTag, "")

        'fix SOAP change 20080427
        msgText = msgText.Replace(soapEnvEndBodyTag, "")

        reader = New System.IO.StringReader(msgText)
        xmlexpackach = New System.Xml.XmlTextReader(reader)

        ' XmlSerializer throws InvalidOperationException when the remaining text is not
        ' well-formed or its root element does not match the response type.
        benefitMessageResponse = DirectCast(serializer.Deserialize(xmlexpackach), Ralrivel.PrineTix.QUALATIABenefitMessageResponse)

        ' One header row is added per call, and its columns are filled after it joins the table.
        benefitMessageHeader = ds.HouseholdItems.NewHouseholdItemsRow
        ds.HouseholdItems.AddHouseholdItemsRow(benefitMessageHeader)

        benefitMessageHeader.Action_Code = benefitMessageResponse.ACTION_CODE
        benefitMessageHeader.Profile_Num = benefitMessageResponse.PROFILE_NUM
        benefitMessageHeader.Benefit_Type = benefitMessageResponse.BENEFIT_TYPE
        benefitMessageHeader.Recipient_Number = benefitMessageResponse.RECIPIENT_NUMBER
        benefitMessageHeader.Start_Date = benefitMessageResponse.START_DATE
        benefitMessageHeader.Expire_Date = benefitMessageResponse.EXPIRE_DATE
        benefitMessageHeader.Issuance_Number = benefitMessageResponse.ISSUANCE_NUMBER
        benefitMessageHeader.Clinic_Id = benefitMessageResponse.CLINIC_ID
        benefitMessageHeader.Number_Of_Rx_Items = benefitMessageResponse.NUMBER_OF_RX_ITEMS
        benefitMessageHeader.ReservedForState = benefitMessageResponse.RESERVED_FOR_STATE
        benefitMessageHeader.Nit = benefitMessageResponse.NIT
        benefitMessageHeader.Return_Code = benefitMessageResponse.RETURN_CODE

        ' If SCRIPT_ITEM deserializes to Nothing, For Each throws NullReferenceException here,
        ' after the header row is already in ds.
        For Each scriptItem As Ralrivel.PrineTix.QUALATIAScriptItem In benefitMessageResponse.SCRIPT_ITEM
            benefitMessageItemDetail = ds.FoodItems.NewFoodItemsRow
            ds.FoodItems.AddFoodItemsRow(benefitMessageItemDetail)

            benefitMessageItemDetail.Category = scriptItem.CATEGORY
            benefitMessageItemDetail.Sub_Cat = scriptItem.SUB_CAT
            ' QUANTITY goes through CInt, which throws on non-numeric text, and then through the
            ' shared conversion helper with the "999v99" picture. The Double result is stored back
            ' as a string.
            benefitMessageItemDetail.Quantity = CStr(WIC.Common.Utilities.ConvertPackedDecimalToDouble(CInt(scriptItem.QUANTITY), "999v99"))
        Next

        ' "0000" is treated as success. Any other code loads the error code list and adds one
        ' error under transaction code "2000".
        If (benefitMessageResponse.RETURN_CODE <> "0000") Then

            qualatiaOutcome.LoadErrorCodes()
            qualatiaOutcome.AddError("2000", benefitMessageResponse.RETURN_CODE, "")

        End If

        reader.Dispose()

        Return String.Empty

    End Function

#End Region

#End Region

End Class
