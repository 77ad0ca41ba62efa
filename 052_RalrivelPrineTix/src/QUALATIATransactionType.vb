' Holds the four-digit transaction type codes as constants and looks up their descriptions in a
' typed dataset. LoadTransactionTypes fills the TransactionTypes table from two
' reference-dictionary categories, keying each row by its id followed by its category.
' GetTransactionTypeDesc and Description build the same key to find a row, and TransactionTypes
' exposes the table as a filtered and sorted view.
Imports WIC.Common

Public Class QUALATIATransactionType
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Each response code is its request code plus 10, e.g. 1000 and 1010.
    ''' </summary>
    Public Const AccountSetupRequest As String = "1000"
    Public Const AccountSetupResponse As String = "1010"
    Public Const BenefitRequest As String = "2000"
    Public Const BenefitResponse As String = "2010"
    Public Const RecipientNumberRequest As String = "3000"
    Public Const RecipientNumberResponse As String = "3010"
    Public Const CardHistoryRequest As String = "3100"
    Public Const CardHistoryResponse As String = "3110"
    Public Const AccountBalanceRequest As String = "3200"
    Public Const AccountBalanceResponse As String = "3210"
    Public Const BenefitDetailHistoryRequest As String = "3300"
    Public Const BenefitDetailHistoryResponse As String = "3310"
    Public Const RedemptionDetailHistoryRequest As String = "3400"
    Public Const RedemptionDetailHistoryResponse As String = "3410"
    Public Const ResetBadPinCountRequest As String = "3500"
    Public Const ResetBadPinCountResponse As String = "3510"
    Public Const AccountInquiryRequest As String = "3600"
    Public Const AccountInquiryResponse As String = "3610"

    ''' <summary>
    ''' The dataset whose TransactionTypes table all lookups read.
    ''' </summary>
    Private ds As dsQUALATIATransactionType

    Public Property DataSet() As dsQUALATIATransactionType
        Get
            Return ds
        End Get

        Set(ByVal value As dsQUALATIATransactionType)
            ds = value
        End Set
    End Property

    Public Sub New(ByVal QUALATIATransactionTypeDataset As dsQUALATIATransactionType)
        ds = QUALATIATransactionTypeDataset
    End Sub

    Public Function TransactionTypes(Optional ByVal filter As String = "", _
        Optional ByVal sort As String = "") As DataView
        ' Returns the table's DefaultView itself, so the filter and sort stay on it for later
        ' callers; an empty argument leaves the previous setting in place rather than clearing it.
        Dim retView As DataView = ds.TransactionTypes.DefaultView
        If filter.Length > 0 Then
            retView.RowFilter = filter
        End If
        If sort.Length > 0 Then
            retView.Sort = sort
        End If
        Return retView
    End Function

    Public Function GetTransactionTypeDesc(ByVal TransactionTypeID As String) As String
        ' The key is the id followed by "JPMTRANSACTIONTYPE", e.g. "2000JPMTRANSACTIONTYPE"; a
        ' missing row throws the exception below.
        Dim transactionTypeRow As dsQUALATIATransactionType.TransactionTypesRow = _
            ds.TransactionTypes.FindByKey(TransactionTypeID & "JPMTRANSACTIONTYPE")
        If IsNothing(transactionTypeRow) Then
            Throw New Exception("TransactionTypeID not found.")
        End If
        Return transactionTypeRow.Description
    End Function

    Public Function Description(ByVal transactionTypeID As String, ByVal category As String) As String
        Dim retVal As String = ""
        ' Accepts any category, but a missing key leaves FindByKey returning Nothing, so this line
        ' raises NullReferenceException.
        retVal = ds.TransactionTypes.FindByKey(transactionTypeID & category).Description
        Return retVal
    End Function

    ''' <summary>
    ''' Fills TransactionTypes from the reference dictionary's JPM transaction type categories, keyed by the id
    ''' followed by the category (e.g. "3100JPMTRANSACTIONTYPE").
    ''' </summary>
    Public Sub LoadTransactionTypes()
        ' Reads both categories in one query, on DBHelper's connection and transaction; the
        ' connection must already be open.
        Dim command As New SqlClient.SqlCommand("SELECT EXTERNALID, CATEGORY, DESCRIPTION FROM dbo.REFERENCEDICTIONARY WHERE CATEGORY IN (@TransactionType, @BatchTransactionType)", DirectCast(DBHelper.DatabaseConnection, SqlClient.SqlConnection), DirectCast(DBHelper.Transaction, SqlClient.SqlTransaction))
        command.Parameters.AddWithValue("@TransactionType", "JPMTRANSACTIONTYPE")
        command.Parameters.AddWithValue("@BatchTransactionType", "JPMBATCHTRANSTYPE")
        Try
            ds.TransactionTypes.Clear()
            Using reader As SqlClient.SqlDataReader = command.ExecuteReader()
                While reader.Read()
                    ' Id and category are trimmed so the concatenated key matches what the lookups
                    ' build; a null description is stored as "".
                    Dim id As String = CStr(reader(0)).Trim
                    Dim category As String = CStr(reader(1)).Trim
                    ds.TransactionTypes.AddTransactionTypesRow(id & category, id, category, If(reader.IsDBNull(2), "", CStr(reader(2))))
                End While
            End Using
        Finally
            ' The connection is closed only when no DBHelper transaction is open.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

End Class
