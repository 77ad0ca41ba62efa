' The request side of the stand-in (see QBPOSSessionManager.vb): each request keeps the values
' put in it.
Namespace QBPOSFC2Lib

    Friend Class QBValue
        Implements IQBStringType, IQBNumberType, IQBENSalesReceiptTypeType

        Private mValue As Object

        Public Function GetString() As String Implements IQBStringType.GetValue
            Return CStr(mValue)
        End Function

        Public Sub SetString(ByVal value As String) Implements IQBStringType.SetValue
            ' The stub stores the text as given with no length check, while the library's SetValue
            ' raises an error for a string longer than the field allows.
            mValue = value
        End Sub

        Public Function GetNumber() As Double Implements IQBNumberType.GetValue
            Return CDbl(mValue)
        End Function

        Public Sub SetNumber(ByVal value As Double) Implements IQBNumberType.SetValue
            mValue = value
        End Sub

        Public Function GetReceiptType() As ENSalesReceiptType Implements IQBENSalesReceiptTypeType.GetValue
            Return CType(mValue, ENSalesReceiptType)
        End Function

        Public Sub SetReceiptType(ByVal value As ENSalesReceiptType) Implements IQBENSalesReceiptTypeType.SetValue
            mValue = value
        End Sub

    End Class

    Friend Class MsgSetRequest
        Implements IMsgSetRequest

        Private mRequests As New List(Of Object)

        Public Function AppendItemInventoryQueryRq() As IItemInventoryQuery Implements IMsgSetRequest.AppendItemInventoryQueryRq
            Dim request As New ItemInventoryQuery()
            mRequests.Add(request)
            Return request
        End Function

        Public Function AppendSalesReceiptAddRq() As ISalesReceiptAdd Implements IMsgSetRequest.AppendSalesReceiptAddRq
            Dim request As New SalesReceiptAdd()
            mRequests.Add(request)
            Return request
        End Function

    End Class

    ''' <summary>
    ''' The stub's query takes no filter settings, while the library's item inventory query carries
    ''' filters that narrow the items it returns.
    ''' </summary>
    Friend Class ItemInventoryQuery
        Implements IItemInventoryQuery
    End Class

    Friend Class SalesReceiptAdd
        Implements ISalesReceiptAdd, ISalesReceiptItemAddList, ITenderCashAddList

        Private mSalesReceiptType As New QBValue()
        Private mComments As New QBValue()
        Private mItems As New List(Of SalesReceiptItemAdd)
        Private mTenders As New List(Of TenderCashAdd)

        Public ReadOnly Property SalesReceiptType() As IQBENSalesReceiptTypeType Implements ISalesReceiptAdd.SalesReceiptType
            Get
                Return mSalesReceiptType
            End Get
        End Property

        Public ReadOnly Property Comments() As IQBStringType Implements ISalesReceiptAdd.Comments
            Get
                Return mComments
            End Get
        End Property

        Public ReadOnly Property SalesReceiptItemAddList() As ISalesReceiptItemAddList Implements ISalesReceiptAdd.SalesReceiptItemAddList
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property TenderCashAddList() As ITenderCashAddList Implements ISalesReceiptAdd.TenderCashAddList
            Get
                Return Me
            End Get
        End Property

        Public Function AppendItem() As ISalesReceiptItemAdd Implements ISalesReceiptItemAddList.Append
            Dim item As New SalesReceiptItemAdd()
            mItems.Add(item)
            Return item
        End Function

        Public Function AppendTender() As ITenderCashAdd Implements ITenderCashAddList.Append
            Dim tender As New TenderCashAdd()
            mTenders.Add(tender)
            Return tender
        End Function

    End Class

    Friend Class SalesReceiptItemAdd
        Implements ISalesReceiptItemAdd

        Private mListID As New QBValue()
        Private mQty As New QBValue()
        Private mPrice As New QBValue()

        Public ReadOnly Property ListID() As IQBStringType Implements ISalesReceiptItemAdd.ListID
            Get
                Return mListID
            End Get
        End Property

        Public ReadOnly Property Qty() As IQBNumberType Implements ISalesReceiptItemAdd.Qty
            Get
                Return mQty
            End Get
        End Property

        Public ReadOnly Property Price() As IQBNumberType Implements ISalesReceiptItemAdd.Price
            Get
                Return mPrice
            End Get
        End Property

    End Class

    Friend Class TenderCashAdd
        Implements ITenderCashAdd

        Private mTenderAmount As New QBValue()

        Public ReadOnly Property TenderAmount() As IQBNumberType Implements ITenderCashAdd.TenderAmount
            Get
                Return mTenderAmount
            End Get
        End Property

    End Class

End Namespace
