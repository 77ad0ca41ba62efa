Imports System.Windows
Imports System.Windows.Forms
Imports System.Security.Principal
Imports System.Threading
Imports System.Xml
Imports System.IO
Imports System.Xml.Serialization
Imports Wic.Common
Imports Ralrivel.PrineTix

''' -----------------------------------------------------------------------------
''' <summary>
''' This business manager will compile the EBT transaction and redemption history requests
''' </summary>
Public Class EBTTransactionHistory
    Inherits Common.BusinessManagerBase

#Region "    Class Member Declarations    "
    Private mHistoryDataset As dsEBTTransactionHistory
    Private mComputerName As String = String.Empty
    Private mHouseHoldID As String = String.Empty
    Private mUserID As String = String.Empty
    Private mRowInfo As QUALATIARowInfo
    Private mTransactionTypes As QUALATIATransactionType
#End Region

#Region "    Properties    "

        <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Public Property HistoryDataset() As dsEBTTransactionHistory
            Get
                Return mHistoryDataset
            End Get
            Set(ByVal Value As dsEBTTransactionHistory)
            mHistoryDataset = Value
            End Set
        End Property

        <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Public Property TransactionTypes() As QUALATIATransactionType
            Get
                Return mTransactionTypes
            End Get
            Set(ByVal Value As QUALATIATransactionType)
            mTransactionTypes = Value
            End Set
        End Property

        <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Public Property HouseHoldID() As String
            Get
                Return mHouseHoldID
            End Get
            Set(ByVal Value As String)
            mHouseHoldID = Value
            End Set
        End Property

        <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Public Property UserID() As String
            Get
                Return mUserID
            End Get
            Set(ByVal Value As String)
            mUserID = Value
            End Set
        End Property

        <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Public Property RowInfo() As QUALATIARowInfo
            Get
                Return mRowInfo
            End Get
            Set(ByVal Value As QUALATIARowInfo)
            mRowInfo = Value
            End Set
        End Property
#End Region

#Region "   Constructors   "

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''  The constructor that accepts the dataset
    ''' </summary>
    Public Sub New(ByVal EBTTransactionHistoryDataset As dsEBTTransactionHistory, _
                   ByVal ComputerName As String)

        HistoryDataset = EBTTransactionHistoryDataset
        mComputerName = ComputerName

        ' The name comes from the thread's current principal, so it depends on who or what set
        ' that principal before this object was built.
        UserID = Thread.CurrentPrincipal.Identity.Name.ToString()

        'Make the userid 
        If (UserID.Trim.Length = 0) Then
            UserID = "BATCHUSER"
        End If

    End Sub
    ''' <summary>
    ''' This constructor leaves HistoryDataset and TransactionTypes as Nothing. Both must be set
    ''' before either Deserialize method runs, or the row loop fails.
    ''' </summary>
    Public Sub New()

    End Sub
#End Region

#Region "   Methods     "

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''  This function will populate the request structure
    ''' </summary>
    ''' <remarks> 
    ''' THIS IS FOR ITEM 1 OR 2 OF THE QUALATIA DOCUMENT 
    ''' </remarks>
    Public Function GetSerializedRequest(ByVal HouseholdID As String, _
                                         ByVal ConnInfo As QUALATIAConnectionInfo, _
                                         ByVal BeginDate As Date, _
                                         ByVal EndDate As Date, _
                                         ByVal clinicId As String, _
                                         ByVal agencyId As String) As String

        Dim objMessage As QUALATIATransactionHistoryRequest

        ' RowInfo is only defaulted when no reply has set it yet. Each Deserialize call replaces
        ' it with the reply's ROW_INFO, so a later request on this object sends that instead of
        ' the default.
        If (IsNothing(Me.RowInfo)) Then
            Me.RowInfo = New QUALATIARowInfo("0", "", "050")
        End If

        objMessage = New QUALATIATransactionHistoryRequest

        ' The transaction history request passes message code 3300 here. The redemption request
        ' passes 3400.
        objMessage.SetBaseData("3300", mComputerName, UserID, ConnInfo, clinicId, agencyId)
        objMessage.SetMsgData(RowInfo, HouseholdID, BeginDate, EndDate)

        'Return a string xml request
        GetSerializedRequest = objMessage.GetMessageText()
    End Function

    ''' <summary>
    ''' This builds the redemption counterpart of GetSerializedRequest. Note that ConnInfo comes
    ''' after the dates in this parameter list.
    ''' </summary>
    Public Function GetSerializedRedemptionRequest(ByVal HouseholdID As String, _
                                                   ByVal BeginDate As Date, _
                                                   ByVal EndDate As Date, _
                                                   ByVal ConnInfo As QUALATIAConnectionInfo, _
                                                   ByVal clinicId As String, _
                                                   ByVal agencyId As String) As String

        Dim objMessage As QUALATIARedemptionHistoryRequest

        If (IsNothing(Me.RowInfo)) Then
            Me.RowInfo = New QUALATIARowInfo("0", "", "050")
        End If

        objMessage = New QUALATIARedemptionHistoryRequest

        objMessage.SetBaseData("3400", mComputerName, UserID, ConnInfo, clinicId, agencyId)
        objMessage.SetMsgData(RowInfo, HouseholdID, BeginDate, EndDate)

        'Return a string xml request
        GetSerializedRedemptionRequest = objMessage.GetMessageText()
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     This function converts the response from the host into the common 
    '''     transaction outcome object for the Participant Service
    ''' </summary>
    Public Function DeserializeTransactionResponse(ByVal Response As String) As QUALATIATransactionOutcome
        Dim objSerializer As XmlSerializer
        Dim objReader As XmlTextReader
        Dim objStringReader As StringReader
        Dim objResponse As QUALATIATransactionHistoryResponse
        Dim objTransactionOutcome As QUALATIATransactionOutcome
        Dim index As Integer

        'Initialize the transaction outcome
        objTransactionOutcome = New QUALATIATransactionOutcome(New dsQUALATIATransactionOutcome)

        'Create a serializer object for the top level object of the response
        'which will also contain all the other objects in the response document
        objSerializer = New XmlSerializer(GetType(QUALATIATransactionHistoryResponse))

        'Strip out any unwanted data from the response to the input xml on a member variable
        Response = Response.Substring(Response.IndexOf("<WIC_BEN_HIST_REPLY"))
        ' If the opening tag is missing, IndexOf returns -1 and Substring throws. If the closing
        ' tag is missing, Left keeps a partial document and Deserialize throws. Any text outside
        ' the reply element is dropped.
        Response = Left(Response, Response.IndexOf("</WIC_BEN_HIST_REPLY>") _
         + ("</WIC_BEN_HIST_REPLY>").Length)

        'Assign the string variable to the string reader object
        objStringReader = New StringReader(Response)

        'Assign the string reader object to the xml reader object
        objReader = New XmlTextReader(objStringReader)
        ' With no resolver, external DTDs and entities named in the host reply are not fetched.
        objReader.XmlResolver = Nothing

        'Assign the deserialized xml 
        objResponse = CType(objSerializer.Deserialize(objReader), QUALATIATransactionHistoryResponse)
        objStringReader.Dispose()

        ' Rows are appended to whatever the table already holds, so successive replies accumulate.
        ' An empty entry list adds nothing, but the pending changes are still accepted.
        With objResponse.HISTORY_ENTRIES
            For index = 0 To .Count - 1

                ' The array order must match the TransactionHistory columns. The final False marks
                ' a history row, not a redemption row. Eight-digit dates such as yyyyMMdd become
                ' yyyy/MM/dd before CDate parses them in the current culture. APPLIED_QUANTITY
                ' must be numeric for CInt, and the 999V99 picture means two implied decimal
                ' places.
                HistoryDataset.TransactionHistory.Rows.Add(New Object() _
                {.Item(index).LOG_TRAN_CODE, _
                 CDate(.Item(index).LOG_DATE.Insert(4, "/").Insert(7, "/")).ToString("MM/dd/yyyy"), _
                 CDate("1/1/0001 " & .Item(index).LOG_TIME.Insert(2, ":").Insert(5, ":").Insert(8, ".")).ToLongTimeString(), _
                 .Item(index).RESPONSE_CODE, _
                 .Item(index).ISSUANCE_NUMBER, _
                 .Item(index).APPLIED_CAT, _
                 .Item(index).APPLIED_SUBCAT, _
                 Common.Utilities.ConvertPackedDecimalToDouble(CInt(.Item(index).APPLIED_QUANTITY), "999V99"), _
                 TransactionTypes.GetTransactionTypeDesc(.Item(index).LOG_TRAN_CODE), _
                 False})
            Next
        End With
        'Save dataset changes
        HistoryDataset.AcceptChanges()

        'Check for error
        If objResponse.RETURN_CODE <> "0000" Then
            ' A non-0000 return code is reported as an error, but rows already added from this
            ' reply stay in the dataset.
            objTransactionOutcome.LoadErrorCodes()
            objTransactionOutcome.AddError("3300", objResponse.RETURN_CODE, "")
        End If

        'Set the row info object
        Me.RowInfo = objResponse.ROW_INFO

        'Return the transaction outcome object
        Return objTransactionOutcome
    End Function

    ''' <summary>
    ''' This mirrors DeserializeTransactionResponse for the redemption reply element.
    ''' </summary>
    Public Function DeserializeRedemptionResponse(ByVal Response As String) As QUALATIATransactionOutcome
        Dim objSerializer As XmlSerializer
        Dim objReader As XmlTextReader
        Dim objStringReader As StringReader
        Dim objResponse As QUALATIARedemptionHistoryResponse
        Dim objTransactionOutcome As QUALATIATransactionOutcome
        Dim index As Integer

        'Initialize the transaction outcome
        objTransactionOutcome = New QUALATIATransactionOutcome(New dsQUALATIATransactionOutcome)

        'Create a serializer object for the top level object of the response
        'which will also contain all the other objects in the response document
        objSerializer = New XmlSerializer(GetType(QUALATIARedemptionHistoryResponse))

        'Strip out any unwanted data from the response to the input xml on a member variable
        Response = Response.Substring(Response.IndexOf("<REDEMPTION_HISTORY_REPLY"))
        Response = Left(Response, Response.IndexOf("</REDEMPTION_HISTORY_REPLY>") _
         + ("</REDEMPTION_HISTORY_REPLY>").Length)

        'Assign the string variable to the string reader object
        objStringReader = New StringReader(Response)

        'Assign the string reader object to the xml reader object
        objReader = New XmlTextReader(objStringReader)
        objReader.XmlResolver = Nothing

        'Assign the deserialized xml 
        objResponse = CType(objSerializer.Deserialize(objReader), QUALATIARedemptionHistoryResponse)
        objStringReader.Dispose()

        With objResponse.HISTORY_ENTRIES
            For index = 0 To .Count - 1

                ' Here LOG_DATE and LOG_TIME go to CDate unchanged, and APPLIED_QUANTITY is stored
                ' as received. The True flag marks a redemption row, and the two UPC/PLU fields
                ' fill columns that history rows leave empty.
                HistoryDataset.TransactionHistory.Rows.Add(New Object() _
                {.Item(index).LOG_TRAN_CODE, _
                 CDate(.Item(index).LOG_DATE).ToString("MM/dd/yyyy"), _
                 CDate("1/1/0001 " & .Item(index).LOG_TIME).ToLongTimeString, _
                 .Item(index).RESPONSE_CODE, _
                 .Item(index).ISSUANCE_NUMBER, _
                 .Item(index).APPLIED_CAT, _
                 .Item(index).APPLIED_SUBCAT, _
                 .Item(index).APPLIED_QUANTITY, _
                 TransactionTypes.GetTransactionTypeDesc(.Item(index).LOG_TRAN_CODE), _
                 True, _
                 .Item(index).UPC_PLU_IND, _
                 .Item(index).UPC_PLU_NUMBER})
            Next
        End With
        'Save dataset changes
        HistoryDataset.AcceptChanges()

        'Check for error
        If objResponse.RETURN_CODE <> "0000" Then
            objTransactionOutcome.LoadErrorCodes()
            objTransactionOutcome.AddError("3300", objResponse.RETURN_CODE, "")
        End If

        'Set the row info object
        Me.RowInfo = objResponse.ROW_INFO

        'Return the transaction outcome object
        Return objTransactionOutcome
    End Function
#End Region

End Class
