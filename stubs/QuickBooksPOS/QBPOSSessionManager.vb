' A plain stand-in for the point-of-sale accounting program's request library (QBPOSFC2Lib),
' written for this project's runs and tests: the program is not installed here. A request set is
' built and keeps what is put in it; OpenConnection fails, so no request is ever sent and no
' response comes back; EndSession and CloseConnection without a connection do nothing.
Namespace QBPOSFC2Lib

    ''' <summary>
    ''' Gives a new MsgSetRequest for any version numbers but never reaches the point-of-sale
    ''' program: OpenConnection, BeginSession and DoRequests always throw InvalidOperationException,
    ''' while EndSession and CloseConnection do nothing, so in this stub a caller's run always fails
    ''' at OpenConnection and its cleanup calls still go through.
    ''' </summary>
    Public Class QBPOSSessionManager

        Public Function CreateMsgSetRequest(ByVal majorVersion As Short, ByVal minorVersion As Short) As IMsgSetRequest
            Return New MsgSetRequest()
        End Function

        Public Sub OpenConnection(ByVal appId As String, ByVal appName As String)
            Throw New InvalidOperationException("The point-of-sale program is not installed on this machine.")
        End Sub

        Public Sub BeginSession(ByVal connectionString As String)
            Throw New InvalidOperationException("There is no connection to the point-of-sale program.")
        End Sub

        Public Function DoRequests(ByVal request As IMsgSetRequest) As IMsgSetResponse
            Throw New InvalidOperationException("There is no connection to the point-of-sale program.")
        End Function

        Public Sub EndSession()
        End Sub

        Public Sub CloseConnection()
        End Sub

    End Class

    Public Enum ENSalesReceiptType
        stCASHSALE = 0
    End Enum

    Public Interface IQBStringType
        Function GetValue() As String
        Sub SetValue(ByVal value As String)
    End Interface

    Public Interface IQBNumberType
        Function GetValue() As Double
        Sub SetValue(ByVal value As Double)
    End Interface

    Public Interface IQBENSalesReceiptTypeType
        Function GetValue() As ENSalesReceiptType
        Sub SetValue(ByVal value As ENSalesReceiptType)
    End Interface

    Public Interface IMsgSetRequest
        Function AppendItemInventoryQueryRq() As IItemInventoryQuery
        Function AppendSalesReceiptAddRq() As ISalesReceiptAdd
    End Interface

    Public Interface IItemInventoryQuery
    End Interface

    Public Interface ISalesReceiptAdd
        ReadOnly Property SalesReceiptType() As IQBENSalesReceiptTypeType
        ReadOnly Property Comments() As IQBStringType
        ReadOnly Property SalesReceiptItemAddList() As ISalesReceiptItemAddList
        ReadOnly Property TenderCashAddList() As ITenderCashAddList
    End Interface

    Public Interface ISalesReceiptItemAddList
        Function Append() As ISalesReceiptItemAdd
    End Interface

    Public Interface ISalesReceiptItemAdd
        ReadOnly Property ListID() As IQBStringType
        ReadOnly Property Qty() As IQBNumberType
        ReadOnly Property Price() As IQBNumberType
    End Interface

    Public Interface ITenderCashAddList
        Function Append() As ITenderCashAdd
    End Interface

    Public Interface ITenderCashAdd
        ReadOnly Property TenderAmount() As IQBNumberType
    End Interface

    Public Interface IMsgSetResponse
        ReadOnly Property ResponseList() As IResponseList
    End Interface

    Public Interface IResponseList
        Function GetAt(ByVal index As Integer) As IResponse
    End Interface

    Public Interface IResponse
        ReadOnly Property StatusCode() As Integer
        ReadOnly Property StatusMessage() As String
        ReadOnly Property Detail() As Object
    End Interface

    Public Interface IItemInventoryRetList
        ReadOnly Property Count() As Integer
        Function GetAt(ByVal index As Integer) As IItemInventoryRet
    End Interface

    Public Interface IItemInventoryRet
        ReadOnly Property ListID() As IQBStringType
        ReadOnly Property UPC() As IQBStringType
        ReadOnly Property Desc1() As IQBStringType
        ReadOnly Property Price1() As IQBNumberType
        ReadOnly Property Size() As IQBStringType
        ReadOnly Property UnitOfMeasure() As IQBStringType
        ReadOnly Property Attribute() As IQBStringType
        ReadOnly Property QuantityOnHand() As IQBNumberType
    End Interface

End Namespace
