Imports System.Text
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Utilities

''' <summary>
''' Shared base of the financial reports and rebate work classes. It loads process control, the
''' report heading and the signed-in staff member when built, keeps the report's month, level and
''' location, derives the month values the reports select by, and holds the table and column names
''' they read.
''' </summary>
Public MustInherit Class FinancialReportsBase
    Inherits WIC.Common.BusinessManagerBase

#Region " Common Member Variables "
    Protected mInvokedFrom As InvokedFromTypeEnum
    Protected mReportBy As StateOfficeReportEnum
    Protected mProcessControl As ProcessControl
    Protected mMonthStartDate As Date
    Protected mMonthEndDate As Date
    ''' <summary>Six-digit CCYYMM code of the month the report runs for.</summary>
    Protected mSelectedYearMonth As String = ""
    Protected mCloseoutYearMonth As String
    Protected mPriorYearMonth As String
    Protected mCurrentYearMonth As String
    Protected mAgencyId As String = ""
    Protected mServiceSiteId As String = ""
    Protected mReportHeading As String
    Protected mStaffMember As String

    Protected Const ProgramDescription As String = ""
    Protected Const StandardDateFormat As String = "MM/dd/yyyy"
#End Region

#Region " Table and Column Names "
    'Table "FoodInstrument" (and FoodInstrumentSet) columns
    Public Const TableFoodInstrumentFoodInstrumentSetID As String = "FoodInstrumentSetID"
    Public Const TableFoodInstrumentFoodInstrumentType As String = "FoodInstrumentType"
    Public Const TableFoodInstrumentPaidAmt As String = "PaidAmt"
    Public Const TableFoodInstrumentPaidDate As String = "PaidDate"
    Public Const TableFoodInstrumentPeerGroupId As String = "PeerGroup"
    Public Const TableFoodInstrumentVendorId As String = "VendorID"
    Public Const TableFoodInstrumentSetServicesiteID As String = "ServiceSiteID"

    'Table "ReferenceDictionary" columns
    Public Const TableReferenceDictionaryDescription As String = "Description"

    'Table "RebateAccountTransaction" columns
    Public Const TableRebateAccountTransactionAcctTranId As String = "ACCTTRANID"
    Public Const TableRebateAccountTransactionTranTypeCD As String = "TRANTYPECD"
    Public Const TableRebateAccountTransactionTrandt As String = "TRANDT"
    Public Const TableRebateAccountTransactionTranAmt As String = "TRANAMT"
    Public Const TableRebateAccountTransactionPrintedInvoiceId As String = "PRINTEDINVOICEID"
    Public Const TableRebateAccountTransactionRemarks As String = "REMARKS"
    Public Const TableRebateAccountTransactionTranReference As String = "TRANREFERENCE"
    Public Const TableRebateAccountTransactionTranTypeCdDesc As String = "TRANTYPECDDESC"

    'Table "RebateInvoice" columns
    Public Const TableRebateInvoiceAdjToInvoiceId As String = "ADJTOINVOICEID"
    Public Const TableRebateInvoiceInvoiceDt As String = "INVOICEDT"
    Public Const TableRebateInvoiceInvoiceAmt As String = "INVOICEAMT"
    Public Const TableRebateInvoiceInvoiceBeginBal As String = "INVOICEBEGINBAL"
    Public Const TableRebateInvoiceInvoiceEndBal As String = "INVOICEENDBAL"
    Public Const TableRebateInvoiceInvoiceUnits As String = "INVOICEUNITS"
    Public Const TableRebateInvoiceNbrBreastFed As String = "NBRBREASTFED"
    Public Const TableRebateInvoiceNbrNonBreastFed As String = "NBRNONBREASTFED"
    Public Const TableRebateInvoiceExpressMailRef As String = "EXPRESSMAILREF"

    'Table "RebateInvoiceItem", "RebateMfctrProduct", "RebateSupplier" and rebate extract columns
    Public Const TableRebateInvoiceItemInvoiceSeq As String = "INVOICESEQ"
    Public Const TableRebateMfctrProductProductDescription As String = "PRODUCTDESC"
    Public Const TableSupplierSupplierName As String = "SUPPLIERNAME"
    Public Const TableSupplierAddress1 As String = "ADDRESS1"
    Public Const TableSupplierAddress2 As String = "ADDRESS2"
    Public Const TableSupplierZipCd As String = "ZIPCODE"
    Public Const TableRebateExtractUOMCD As String = "UOMCD"
#End Region

#Region " Properties "
    Public Property InvokedFrom() As InvokedFromTypeEnum
        Get
            Return mInvokedFrom
        End Get
        Set(ByVal Value As InvokedFromTypeEnum)
            mInvokedFrom = Value
        End Set
    End Property

    Public Property ReportBy() As StateOfficeReportEnum
        Get
            Return mReportBy
        End Get
        Set(ByVal Value As StateOfficeReportEnum)
            mReportBy = Value
        End Set
    End Property

    Public Property SelectedYearMonth() As String
        Get
            Return mSelectedYearMonth
        End Get
        Set(ByVal Value As String)
            mSelectedYearMonth = Value.Trim
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value.Trim
        End Set
    End Property

    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value.Trim
        End Set
    End Property

    Public Property ReportHeading() As String
        Get
            Return mReportHeading
        End Get
        Set(ByVal Value As String)
            mReportHeading = Value
        End Set
    End Property

    Public Property StaffMember() As String
        Get
            Return mStaffMember
        End Get
        Set(ByVal Value As String)
            mStaffMember = Value
        End Set
    End Property

    ''' <summary>The owner that qualifies table names, as in gsQualifier &amp; ".REBATEINVOICE".</summary>
    Protected ReadOnly Property gsQualifier() As String
        Get
            Return DBHelper.Owner
        End Get
    End Property

    ''' <summary>The user id written to the CREATEUSERID and MODIFYUSERID columns: the signed-in user.</summary>
    Protected ReadOnly Property gsCryptNoRights() As String
        Get
            Return DBHelper.User
        End Get
    End Property

    ''' <summary>The agency id that stands for the state office (state business rule).</summary>
    Protected ReadOnly Property StateOfficeAgencyId() As String
        Get
            Return BusinessRules.StateOfficeAgencyId()
        End Get
    End Property

    ''' <summary>The clinic id that stands for the state office (state business rule).</summary>
    Protected ReadOnly Property StateOfficeServiceSiteId() As String
        Get
            Return BusinessRules.StateOfficeClinicId()
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Loads process control, the default report heading and the signed-in user's name (first,
    ''' middle initial, last), so building a report needs the database.
    ''' </summary>
    Public Sub New()
        Try
            Dim objSystemManager As New SystemManager
            mProcessControl = objSystemManager.GetProcessControlInformation
            objSystemManager = Nothing

            mReportHeading = BusinessRules.GetReportHeading()

            Dim ds As DataSet = DBHelper.ExecuteDataSet("Select * from Userprofile where Userid='" & Replace(DBHelper.User, "'", "''") & "'")
            For Each drv As DataRowView In ds.Tables(0).DefaultView
                If Convert.ToString(drv.Item("MiddleInitial")).Trim.Length = 0 Then
                    mStaffMember = Convert.ToString(drv.Item("FirstName")) & " " & Convert.ToString(drv.Item("LastName"))
                Else
                    mStaffMember = Convert.ToString(drv.Item("FirstName")) & " " & Convert.ToString(drv.Item("MiddleInitial")) & ". " & Convert.ToString(drv.Item("LastName"))
                End If
                Exit For
            Next
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    Public Overrides Sub Verify()
    End Sub

#Region " Common Methods "
    ''' <summary>
    ''' Derives the month values from the selected CCYYMM month (process control's current month
    ''' when run from the main menu): its first and last day, and the closeout, prior and current
    ''' months. A month before process control's closeout month is reported as of its own closeout
    ''' (prior and current are the one and two months after it); otherwise the three come from
    ''' process control.
    ''' </summary>
    Protected Overridable Sub PopulateDateValues()
        If mInvokedFrom = InvokedFromTypeEnum.MainMenu Then
            mSelectedYearMonth = mProcessControl.CurrentMonthEndDateYYYYMM
        End If

        mMonthStartDate = WIC.Common.Utilities.GetMonthStartDate(mSelectedYearMonth)
        mMonthEndDate = DateSerial(Year(mMonthStartDate), Month(mMonthStartDate) + 1, 0)

        If mSelectedYearMonth < WIC.Common.Utilities.GetYearMonth(mProcessControl.CloseMonthEndDate) Then
            mCloseoutYearMonth = mSelectedYearMonth
            mPriorYearMonth = WIC.Common.Utilities.GetYearMonth(mMonthStartDate.AddMonths(1))
            mCurrentYearMonth = WIC.Common.Utilities.GetYearMonth(mMonthStartDate.AddMonths(2))
        Else
            mCurrentYearMonth = mProcessControl.CurrentMonthEndDateYYYYMM
            mPriorYearMonth = WIC.Common.Utilities.GetYearMonth(mProcessControl.PriorMonthEndDate)
            mCloseoutYearMonth = WIC.Common.Utilities.GetYearMonth(mProcessControl.CloseMonthEndDate)
        End If
    End Sub

    ''' <summary>Runs a CREATE TABLE statement as given.</summary>
    Protected Sub CreateTable(ByVal SQLText As String)
        Try
            DBHelper.ExecuteNonQuery(SQLText)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>Drops the named user table of the owner if it exists.</summary>
    Protected Sub DropTable(ByVal TableName As String)
        Try
            Dim sqlText As New StringBuilder
            sqlText.Append("IF EXISTS (SELECT * FROM dbo.sysobjects where id = object_id(N'[{TableName}]') and OBJECTPROPERTY(id, N'IsUserTable') = 1)")
            sqlText.Append("drop table [{TableName}]")
            sqlText.Replace("{TableName}", TableName.Trim)
            DBHelper.ExecuteNonQuery(sqlText.ToString)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The next key of a table from GetNextValue, under the given key code (the table name), as
    ''' the mappings' value generators take theirs.
    ''' </summary>
    Protected Function GetNextSeqNumber(ByVal KeyCode As String) As Long
        If DBHelper.DatabaseConnection.State <> ConnectionState.Open Then DBHelper.DatabaseConnection.Open()
        Using command As New SqlClient.SqlCommand("declare @id numeric(10,0); exec GetNextValue @KeyCode, @ModifyUserId, @id OUTPUT; select @id;", CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection))
            If DBHelper.inTransaction Then command.Transaction = CType(DBHelper.Transaction, SqlClient.SqlTransaction)
            command.Parameters.Add("@KeyCode", SqlDbType.VarChar, 30).Value = KeyCode
            command.Parameters.Add("@ModifyUserId", SqlDbType.VarChar, 20).Value = DBHelper.User
            Return CLng(command.ExecuteScalar())
        End Using
    End Function

    ''' <summary>The value as text; a null value gives an empty string.</summary>
    Protected Function IsItNull(ByVal value As Object) As String
        Return WIC.Common.Utilities.IsItNull(value)
    End Function
#End Region

End Class
