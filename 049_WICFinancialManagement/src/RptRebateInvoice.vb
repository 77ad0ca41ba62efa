Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports WIC.Common
Imports DateTimeUtilities = WIC.Common.Utilities

''' <summary>
''' Each instance handles one invoice at a time, since the invoice ID, the captured header values
''' and both temporary table names live in instance fields that all the methods below read and
''' overwrite.
''' </summary>
Public Class RptRebateInvoice
    Inherits FinancialReportsBase


    ''' <summary>
    ''' Names under which CreateReportParameters passes values to the report; the heading is sent
    ''' for both the invoice and the letter, the other two only for the invoice.
    ''' </summary>
    Private Const ReportHeadingParameter As String = "RPTHEADING"
    ''' <summary>
    ''' The value sent under this name is the redeemed year followed by the redeemed month padded to
    ''' two digits.
    ''' </summary>
    Private Const ReportPeriodParameter As String = "SELECTEDMONTH"
    ''' <summary>
    ''' The value sent under this name is Y or N depending on whether the printed invoice adjusts an
    ''' earlier invoice.
    ''' </summary>
    Private Const AdjustedFlagParameter As String = "ADJUSTEDINVOICEFLAG"
    ''' <summary>
    ''' Public names for the state invoice profile table and its columns; PrintCoverLetter reads
    ''' some profile columns through these constants and others through matching string literals, so
    ''' renaming a column means changing both places.
    ''' </summary>
    Public Const TableStateInvoiceProfile As String = "STATEINVOICEPROFILE"
    Public Const TableStateInvoiceProfileStateCd As String = "STATECD"
    Public Const TableStateInvoiceProfileSIGNATURENAME As String = "SIGNATURENAME"
    Public Const TableStateInvoiceProfileSIGNATURETITLE As String = "SIGNATURETITLE"
    Public Const TableStateInvoiceProfileCONTACTSALUTATION As String = "CONTACTSALUTATION"
    Public Const TableStateInvoiceProfileCONTACTFIRSTNAME As String = "CONTACTFIRSTNAME"
    Public Const TableStateInvoiceProfileCONTACTLASTNAME As String = "CONTACTLASTNAME"
    Public Const TableStateInvoiceProfileCONTACTTELEPHONENBR As String = "CONTACTTELEPHONE"
    Public Const TTableStateInvoiceProfileCONTACTFAXNBR As String = "CONTACTFAXNBR"
    Public Const TableStateInvoiceProfileRETURNADDRESS1 As String = "RETURNADDRESS1"
    Public Const TableStateInvoiceProfileRETURNADDRESS2 As String = "RETURNADDRESS2"
    Public Const TableStateInvoiceProfileRETURNCITY As String = "RETURNCITY"
    Public Const TableStateInvoiceProfileRETURNSTATECD As String = "RETURNSTATECD"
    Public Const TableStateInvoiceProfileRETURNZIPCD As String = "RETURNZIPCODE"
    Public Const TableStateInvoiceProfileFOOTERLINE1 As String = "FOOTERLINE1"
    Public Const TableStateInvoiceProfileFOOTERLINE2 As String = "FOOTERLINE2"
    Public Const TableStateInvoiceProfileBANKNAME As String = "BANKNAME"
    Public Const TableStateInvoiceProfileBANKADDRESS1 As String = "BANKADDRESS1"
    Public Const TableStateInvoiceProfileBANKADDRESS2 As String = "BANKADDRESS2"
    Public Const TableStateInvoiceProfileBANKCITY As String = "BANKCITY"
    Public Const TableStateInvoiceProfileBANKSTATECD As String = "BANKSTATECD"
    Public Const TableStateInvoiceProfileBANKZIPCD As String = "BANKZIPCODE"
    Public Const TableStateInvoiceProfileBANKCONTACTSALUTATION As String = "BANKCONTACTSALUTATION"
    Public Const TableStateInvoiceProfileBANKCONTACTFIRSTNAME As String = "BANKCONTACTFIRSTNAME"
    Public Const TableStateInvoiceProfileBANKCONTACTLASTNAME As String = "BANKCONTACTLASTNAME"
    Public Const TableStateInvoiceProfileBANKABANBR As String = "BANKABANBR"
    Public Const TableStateInvoiceProfileBankAccountNbr As String = "BANKACCOUNTNBR"
    Public Const TableStateInvoiceProfileBankContactTelephoneNbr As String = "BANKCONTACTTELEPHONE"
    Public Const TableStateInvoiceProfileReference As String = "REFERENCE"


    ''' <summary>
    ''' Invoice being printed; it must be set through InvoiceID before GetRebateInvoiceReportData,
    ''' and it is written as digits into every query and into the Invoice_Nbr of every staged row.
    ''' </summary>
    Private mInvoiceID As Long
    ''' <summary>
    ''' ADJTOINVOICEID of the printed invoice, 0 when it adjusts nothing because the detail query
    ''' maps NULL to 0; a value above 0 switches on the adjustment pass, the Y flag and the
    ''' Adj_To_Invoice_ID written to the letter row.
    ''' </summary>
    Private mlOriginalInvoiceID As Long
    ''' <summary>
    ''' Invoice date, participation date and the three amounts below are overwritten for every
    ''' detail row, so after the loop they hold the last row's values, which GetInvoiceTransactions
    ''' then repeats on each transaction line.
    ''' </summary>
    Private msInvoiceDate As String
    Private msParticipationDate As String
    Private mfInvoiceAmount As Double
    Private mfInvoiceBeginBal As Double
    Private mfInvoiceEndBal As Double
    ''' <summary>
    ''' Letter-only values supplied by the caller through the properties; PrintCoverLetter copies
    ''' them into the letter row, so they must be set before GetPrintCoverLetterReportData.
    ''' </summary>
    Private mNumberBreastfed As Long
    Private mNumberNonBreastfed As Long
    Private mExpressMailRef As String
    ''' <summary>
    ''' Redeemed period of the last detail row; CreateReportParameters turns it into the
    ''' SELECTEDMONTH value.
    ''' </summary>
    Private mlRedeemedMonth As Long
    Private mlRedeemedYear As Long
    ''' <summary>
    ''' Invoice staging table created by GetRebateInvoiceReportData; the caller also receives this
    ''' name through the ByRef argument and later hands it back for the letter and for dropping.
    ''' </summary>
    Private mInvoiceTableName As String
    ''' <summary>
    ''' Letter staging table named inside PrintCoverLetter and dropped in the Finally block of
    ''' GetPrintCoverLetterReportData.
    ''' </summary>
    Private mCoverLetterTableName As String
    ''' <summary>
    ''' Report data most recently built; each of the two public calls replaces it with a new object.
    ''' </summary>
    Private mReportData As Reporting.ReportData

    ''' <summary>
    ''' Exposes the Long field as Int32; because the setter only accepts Int32 values, the field
    ''' stays in a range the getter can return without overflow when set through this property.
    ''' </summary>
    Public Property InvoiceID() As Int32
        Get
            Return mInvoiceID
        End Get
        Set(ByVal value As Int32)
            mInvoiceID = value
        End Set
    End Property

    ''' <summary>
    ''' Same Int32-over-Long pattern as InvoiceID; the value is only read when the letter row is
    ''' written.
    ''' </summary>
    Public Property NumberBreastfed() As Int32
        Get
            Return mNumberBreastfed
        End Get
        Set(ByVal value As Int32)
            mNumberBreastfed = value
        End Set
    End Property

    Public Property NumberNonBreastfed() As Int32
        Get
            Return mNumberNonBreastfed
        End Get
        Set(ByVal value As Int32)
            mNumberNonBreastfed = value
        End Set
    End Property

    ''' <summary>
    ''' Becomes the Reference column of the letter row.
    ''' </summary>
    Public Property ExpressMailRef() As String
        Get
            Return mExpressMailRef
        End Get
        Set(ByVal value As String)
            mExpressMailRef = value
        End Set
    End Property
    ''' <summary>
    ''' Creates the invoice staging table, fills it through the detail, adjustment and transaction
    ''' passes, and returns report data holding the three invoice parameters and the typed print
    ''' DataSet. tableName is set to the staging table name so the caller can pass it to
    ''' GetPrintCoverLetterReportData, which reads and then drops it; this method leaves the table
    ''' in place.
    ''' </summary>
    Public Function GetRebateInvoiceReportData(ByRef tableName As String) As Reporting.ReportData
        Dim oDataSet As DataSet
        Dim mySM As WIC.Utilities.SystemManager

        mySM = New WIC.Utilities.SystemManager
        Try
            'create temp table name
            mInvoiceTableName = mySM.GetTempTableName

            ' A blank temporary name skips all work: nothing is created, tableName keeps the
            ' caller's value, and the return is whatever mReportData already holds, which is
            ' Nothing on a fresh instance.
            If Len(mInvoiceTableName) > 0 Then
                mReportData = New Reporting.ReportData
                'create the temporary table
                CreateTempTableForInvoice()
                tableName = mInvoiceTableName


                'fill table with data
                GetInvoiceDetail(mInvoiceTableName)

                'return the filled dataset
                oDataSet = DBHelper.ExecuteDataSet("SELECT * FROM " & gsQualifier & "." & mInvoiceTableName)


                ' False selects the three-parameter invoice set: heading, redeemed period and
                ' adjusted flag.
                mReportData.SetReportParameters(CreateReportParameters(False))
                ' Rereads the finished staging table and copies it into the typed
                ' RebateInvoicePrint_ttx table the report binds to.
                mReportData.SetReportData(GetInvoicePrintDataset(mInvoiceTableName))

            End If

            Return mReportData

        Catch ex As Exception
            'Throw general exception
            Throw ex

        Finally
            ' Closes the shared connection only when no transaction is using it and it is open;
            ' every database method in this class ends with the same check, so an open transaction
            ' keeps the connection alive across all of them.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Builds the cover letter from the invoice staging table returned by
    ''' GetRebateInvoiceReportData. It needs the same instance, because PrintCoverLetter reads
    ''' mInvoiceID, mlOriginalInvoiceID and the letter properties from fields set earlier.
    ''' </summary>
    Public Function GetPrintCoverLetterReportData(ByVal tableName As String) As Reporting.ReportData
        Dim oDataSet As DataSet
        Dim mySM As New WIC.Utilities.SystemManager

        Try
            'return the filled dataset
            oDataSet = DBHelper.ExecuteDataSet("SELECT * FROM " & gsQualifier & "." & tableName)
            ' PrintCoverLetter names and creates mCoverLetterTableName and inserts at most one row
            ' into it, which is then read back into the typed letter DataSet.
            PrintCoverLetter(oDataSet)


            mReportData = New Reporting.ReportData

            ' True gives only the heading parameter, which is all the letter receives.
            mReportData.SetReportParameters(CreateReportParameters(True))
            mReportData.SetReportData(GetInvoiceLetterDataset(mCoverLetterTableName))

            Return mReportData
        Catch ex As Exception
            'Throw general exception
            Throw ex

        Finally
            'drop temp table
            mySM = Nothing
            ' Both staging tables are dropped whether or not the letter was built, so the invoice
            ' table cannot be read again after this call and a second letter needs a fresh
            ' GetRebateInvoiceReportData.
            Me.DropTable(tableName)
            Me.DropTable(mCoverLetterTableName)

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Creates the invoice staging table named by mInvoiceTableName. One table holds both item
    ''' lines (LineType 1) and account transaction lines (LineType 2); columns a line type does not
    ''' use are filled with 0 or empty strings by the inserts. Names and widths here must stay in
    ''' step with the three INSERT lists and with GetInvoicePrintDataset, which defines a typed
    ''' column for each staging column.
    ''' </summary>
    Private Sub CreateTempTableForInvoice()
        Dim mSQL As String

        '*********************************
        'could be (should be) made generic in the future
        '
        '   if needed:   if data validation  is needed
        '                   in the future as well
        'create a generic data validation class, 
        '   256 worth of onerous code in the ASP program
        '   would do it all automatically
        '*********************************

        Try
            mSQL = "CREATE TABLE " & gsQualifier & "." & mInvoiceTableName & " ( "

            mSQL = mSQL & "LineType VARCHAR(1), "
            mSQL = mSQL & "Supplier_ID NUMERIC(10), "
            mSQL = mSQL & "ContactNameSalutation VARCHAR(25), "
            mSQL = mSQL & "ContactNameFirst VARCHAR(20), "
            mSQL = mSQL & "ContactNameLast VARCHAR(25), "
            mSQL = mSQL & "SupplierName VARCHAR(50), "
            mSQL = mSQL & "SupplierAddress1 VARCHAR(50), "
            mSQL = mSQL & "SupplierAddress2 VARCHAR(50), "
            mSQL = mSQL & "SupplierCity VARCHAR(30), "
            mSQL = mSQL & "SupplierSt VARCHAR(2), "
            mSQL = mSQL & "SupplierZip VARCHAR(9), "
            mSQL = mSQL & "Invoice_Nbr NUMERIC(10), "
            mSQL = mSQL & "Invoice_Dt DATETIME, "
            mSQL = mSQL & "Product_ID NUMERIC(10), "
            mSQL = mSQL & "Product_Desc VARCHAR(100), "
            mSQL = mSQL & "Agreement_ID NUMERIC(10), "
            mSQL = mSQL & "Schedule_ID NUMERIC(10), "
            mSQL = mSQL & "OrigRebate_Per_Unit NUMERIC(7,4), "
            ' Six characters fit the issue year (four characters) followed by the issue month (two
            ' characters), the concatenation every insert writes here.
            mSQL = mSQL & "ParticipationDate VARCHAR(6), "
            mSQL = mSQL & "OrigCalculatedUnitsPurchased NUMERIC(9), "
            mSQL = mSQL & "OrigRebateDollars NUMERIC(12,2), "
            mSQL = mSQL & "CurCalculatedUnitsPurchased NUMERIC(9), "
            mSQL = mSQL & "CurRebateDollars NUMERIC(12,2), "
            mSQL = mSQL & "AdjCalculatedUnitsPurchased NUMERIC(9), "
            mSQL = mSQL & "AdjRebateDollars NUMERIC(12,2), "
            mSQL = mSQL & "BalancePriorStmt NUMERIC(12,2), "
            mSQL = mSQL & "Invoice_Amt NUMERIC(12,2), "
            mSQL = mSQL & "CurrentBalanceDue NUMERIC(12,2), "
            mSQL = mSQL & "Tran_Type_Cd VARCHAR(1), "
            mSQL = mSQL & "Tran_Dt DATETIME, "
            mSQL = mSQL & "Tran_Amt NUMERIC(12,2), "
            ' ISSUE_YR and ISSUE_MO sit after the transaction columns in the table but appear
            ' earlier in the INSERT lists; the named column lists, not table order, decide where
            ' each value lands.
            mSQL = mSQL & "ISSUE_YR VARCHAR(4), "
            mSQL = mSQL & "ISSUE_MO VARCHAR(2), "
            mSQL = mSQL & "CurRebate_Per_Unit NUMERIC(7,4), "
            ' Item rows from GetInvoiceDetail store the original invoice ID here, and the
            ' straggler query in GetInvoiceAdjustments joins back on it.
            mSQL = mSQL & "Adj_To_Invoice_ID NUMERIC(10), "
            ' Only rows from GetInvoiceDetail set REDEEMEDYR and REDEEMEDMO; the adjustment and
            ' transaction inserts leave them NULL.
            mSQL = mSQL & "REDEEMEDYR VARCHAR(4), "
            mSQL = mSQL & "REDEEMEDMO VARCHAR(2) "
            mSQL = mSQL & ") "

            CreateTable(mSQL)

        Catch ex As Exception
            Throw ex

        End Try

    End Sub
    ''' <summary>
    ''' Creates the letter staging table named by mCoverLetterTableName, which PrintCoverLetter must
    ''' set before calling this. Its columns must match the INSERT list in PrintCoverLetter and the
    ''' typed columns in GetInvoiceLetterDataset, in count as well as name.
    ''' </summary>
    Private Sub CreateTableForLetter()
        Dim mSQL As String

        '*********************************
        'could be (should be) made generic in the future
        '
        '   if needed:   if data validation  is needed
        '                   in the future as well
        'create a generic data validation class, 
        '   256 worth of onerous code in the ASP program
        '   would do it all automatically
        '*********************************

        Try
            mSQL = "CREATE TABLE " & gsQualifier & "." & mCoverLetterTableName & " ( "

            mSQL = mSQL & "State_Name VARCHAR(50), "
            ' Salutation columns here hold 5 characters, narrower than the 25 allowed in the
            ' invoice staging table from which the supplier salutation is copied.
            mSQL = mSQL & "Supplier_Contact_Salutation VARCHAR(5), "
            mSQL = mSQL & "Supplier_Contact_First_Name VARCHAR(20), "
            mSQL = mSQL & "Supplier_Contact_Last_Name VARCHAR(25), "
            mSQL = mSQL & "Supplier_Name VARCHAR(50), "
            mSQL = mSQL & "Supplier_Address1 VARCHAR(50), "
            mSQL = mSQL & "Supplier_Address2 VARCHAR(50), "
            mSQL = mSQL & "Supplier_City VARCHAR(30), "
            mSQL = mSQL & "Supplier_State_Cd VARCHAR(2), "
            mSQL = mSQL & "Supplier_Zip_Cd VARCHAR(9), "
            mSQL = mSQL & "Invoice_Dt DATETIME, "
            mSQL = mSQL & "Redeemed_Year VARCHAR(4), "
            mSQL = mSQL & "Redeemed_Month VARCHAR(2), "
            mSQL = mSQL & "Invoice_Amount NUMERIC(12,2), "
            mSQL = mSQL & "Nbr_Breastfed NUMERIC(9), "
            mSQL = mSQL & "Nbr_NonBreastfed NUMERIC(9), "
            mSQL = mSQL & "Bank_Name VARCHAR(50), "
            mSQL = mSQL & "Bank_Address1 VARCHAR(50), "
            mSQL = mSQL & "Bank_Address2 VARCHAR(50), "
            mSQL = mSQL & "Bank_City VARCHAR(30), "
            mSQL = mSQL & "Bank_State_Cd VARCHAR(2), "
            mSQL = mSQL & "Bank_Zip_Cd VARCHAR(9), "
            mSQL = mSQL & "Bank_Contact_Salutation VARCHAR(5), "
            mSQL = mSQL & "Bank_Contact_First_Name VARCHAR(20), "
            mSQL = mSQL & "Bank_Contact_Last_Name VARCHAR(25), "
            mSQL = mSQL & "Bank_Contact_Telephone_Nbr VARCHAR(20), "
            mSQL = mSQL & "Bank_ABA_Nbr VARCHAR(25), "
            mSQL = mSQL & "Bank_Account_Nbr VARCHAR(25), "
            mSQL = mSQL & "Contact_Salutation VARCHAR(5), "
            mSQL = mSQL & "Contact_First_Name VARCHAR(20), "
            mSQL = mSQL & "Contact_Last_Name VARCHAR(25), "
            mSQL = mSQL & "Contact_Telephone_Nbr VARCHAR(20), "
            mSQL = mSQL & "Signature_Name VARCHAR(50), "
            mSQL = mSQL & "Signature_Title VARCHAR(50), "
            mSQL = mSQL & "Footer_Line_1 VARCHAR(70), "
            mSQL = mSQL & "Footer_Line_2 VARCHAR(70), "
            mSQL = mSQL & "Reference VARCHAR(40), "
            mSQL = mSQL & "Return_Address_1 VARCHAR(50), "
            mSQL = mSQL & "Return_Address_2 VARCHAR(50), "
            mSQL = mSQL & "Return_City VARCHAR(30), "
            mSQL = mSQL & "Return_State_Cd VARCHAR(2), "
            mSQL = mSQL & "Return_Zip_Cd VARCHAR(9), "
            mSQL = mSQL & "Invoice_Nbr NUMERIC(10), "
            ' Invoice_Nbr receives mInvoiceID and Adj_To_Invoice_ID receives mlOriginalInvoiceID,
            ' 0 for an ordinary invoice.
            mSQL = mSQL & "Adj_To_Invoice_ID NUMERIC(10) "
            mSQL = mSQL & ") "

            CreateTable(mSQL)

        Catch ex As Exception
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Fills the staging table for mInvoiceID with one LineType 1 row per invoice item joined to
    ''' its supplier and product, then runs the adjustment pass when the invoice adjusts another and
    ''' the transaction pass in every case. Item rows carry current units and current rebate per
    ''' unit; the Orig and Adj columns start at 0 and are filled by the later passes.
    ''' </summary>
    Private Sub GetInvoiceDetail(ByVal sTempTable As String)
        Dim oDataSet As DataSet
        Dim oDataTable As DataTable
        Dim mSQL As String
        Dim mdrv As DataRowView

        Try

            mSQL = "SELECT "
            mSQL = mSQL & "A.SUPPLIERID"
            mSQL = mSQL & ", A.INVOICEID"
            ' ISNULL turns a missing adjusted-to invoice into 0, so after the loop an ordinary
            ' invoice reads as 0 and the adjustment pass is skipped.
            mSQL = mSQL & ", ISNULL(A.ADJTOINVOICEID,0) AS ADJTOINVOICEID "
            mSQL = mSQL & ", A.INVOICEDT"
            mSQL = mSQL & ", A.INVOICEAMT"
            mSQL = mSQL & ", A.INVOICEBEGINBAL"
            mSQL = mSQL & ", A.INVOICEENDBAL"
            mSQL = mSQL & ", A.INVOICEUNITS"
            mSQL = mSQL & ", A.REDEEMEDYR"
            mSQL = mSQL & ", A.REDEEMEDMO"
            mSQL = mSQL & ", B.SUPPLIERID"
            mSQL = mSQL & ", B.AGREEMENTID"
            mSQL = mSQL & ", B.SCHEDULEID"
            mSQL = mSQL & ", B.PRODUCTID"
            mSQL = mSQL & ", B.REBATEPERUNIT"
            mSQL = mSQL & ", B.UNITS"
            mSQL = mSQL & ", B.ISSUEYR"
            mSQL = mSQL & ", B.ISSUEMO"
            mSQL = mSQL & ", C.ADDRESS1"
            mSQL = mSQL & ", C.ADDRESS2"
            mSQL = mSQL & ", C.CITY"
            mSQL = mSQL & ", C.STATECD"
            mSQL = mSQL & ", C.ZIPCODE"
            mSQL = mSQL & ", C.CONTACTFIRSTNAME"
            mSQL = mSQL & ", C.CONTACTLASTNAME"
            mSQL = mSQL & ", C.CONTACTSALUTATION"
            mSQL = mSQL & ", C.SUPPLIERNAME"
            mSQL = mSQL & ", D.PRODUCTDESC"

            mSQL = mSQL & " FROM "
            mSQL = mSQL & gsQualifier & ".REBATEINVOICE A,"
            mSQL = mSQL & gsQualifier & ".REBATEINVOICEITEM B,"
            mSQL = mSQL & gsQualifier & ".REBATESUPPLIER C,"
            mSQL = mSQL & gsQualifier & ".REBATEMFCTRPRODUCT D"

            mSQL = mSQL & " WHERE "
            mSQL = mSQL & "A.INVOICEID = " & mInvoiceID
            mSQL = mSQL & " AND A.INVOICEID = B.INVOICEID"
            mSQL = mSQL & " AND A.SUPPLIERID = C.SUPPLIERID"
            ' Products are matched by supplier as well as product ID, so an item whose product is
            ' not on file for the invoice's supplier drops out of the staged lines.
            mSQL = mSQL & " AND A.SUPPLIERID = D.SUPPLIERID"
            mSQL = mSQL & " AND B.PRODUCTID = D.PRODUCTID"

            ' Lines are grouped by product, then by issue year and month, then by rebate per unit,
            ' so a product's issue periods sit together.
            mSQL = mSQL & " ORDER BY "
            mSQL = mSQL & "B.PRODUCTID"
            mSQL = mSQL & ", B.ISSUEYR"
            mSQL = mSQL & ", B.ISSUEMO"
            mSQL = mSQL & ", B.REBATEPERUNIT"

            oDataSet = DBHelper.ExecuteDataSet(mSQL)
            oDataTable = oDataSet.Tables(0)

            'create the record(s) for each unique supplier 
            For Each mdrv In oDataTable.DefaultView


                ' These direct assignments need non-null values, since DBNull does not convert to
                ' Long or Double; ADJTOINVOICEID is covered by the ISNULL in the query.
                mlOriginalInvoiceID = mdrv.Item(TableRebateInvoiceAdjToInvoiceId)
                msInvoiceDate = DateTimeUtilities.IsItNull(mdrv.Item(TableRebateInvoiceInvoiceDt))
                ' Issue year text followed by issue month text; a four-character year and month 07
                ' give six characters ending in 07.
                msParticipationDate = DateTimeUtilities.IsItNull(mdrv.Item("ISSUEYR"))
                msParticipationDate = msParticipationDate & DateTimeUtilities.IsItNull(mdrv.Item("ISSUEMO"))

                mfInvoiceAmount = mdrv.Item(TableRebateInvoiceInvoiceAmt)
                mfInvoiceBeginBal = mdrv.Item(TableRebateInvoiceInvoiceBeginBal)
                mfInvoiceEndBal = mdrv.Item(TableRebateInvoiceInvoiceEndBal)

                ' Redeemed month and year of the last row feed the SELECTEDMONTH report parameter.
                mlRedeemedMonth = mdrv.Item("REDEEMEDMO")
                mlRedeemedYear = mdrv.Item("REDEEMEDYR")

                mSQL = "INSERT INTO " & gsQualifier & "." & sTempTable
                mSQL = mSQL & "( LineType, "
                mSQL = mSQL & "Supplier_ID, "
                mSQL = mSQL & "ContactNameSalutation, "
                mSQL = mSQL & "ContactNameFirst, "
                mSQL = mSQL & "ContactNameLast, "
                mSQL = mSQL & "SupplierName, "
                mSQL = mSQL & "SupplierAddress1, "
                mSQL = mSQL & "SupplierAddress2, "
                mSQL = mSQL & "SupplierCity, "
                mSQL = mSQL & "SupplierSt, "
                mSQL = mSQL & "SupplierZip, "
                mSQL = mSQL & "Invoice_Nbr, "
                mSQL = mSQL & "Invoice_Dt, "
                mSQL = mSQL & "Product_ID, "
                mSQL = mSQL & "Product_Desc, "
                mSQL = mSQL & "Agreement_ID, "
                mSQL = mSQL & "Schedule_ID, "
                mSQL = mSQL & "OrigRebate_Per_Unit, "
                mSQL = mSQL & "ISSUE_YR, "
                mSQL = mSQL & "ISSUE_MO, "
                mSQL = mSQL & "ParticipationDate, "
                mSQL = mSQL & "OrigCalculatedUnitsPurchased, "
                mSQL = mSQL & "OrigRebateDollars, "
                mSQL = mSQL & "CurCalculatedUnitsPurchased, "
                mSQL = mSQL & "CurRebateDollars, "
                mSQL = mSQL & "AdjCalculatedUnitsPurchased, "
                mSQL = mSQL & "AdjRebateDollars, "
                mSQL = mSQL & "BalancePriorStmt, "
                mSQL = mSQL & "Invoice_Amt, "
                mSQL = mSQL & "CurrentBalanceDue, "
                mSQL = mSQL & "Tran_Type_Cd, "
                mSQL = mSQL & "Tran_Dt, "
                mSQL = mSQL & "Tran_Amt, "
                mSQL = mSQL & "CurRebate_Per_Unit, "
                mSQL = mSQL & "Adj_To_Invoice_ID, "
                mSQL = mSQL & "REDEEMEDYR, "
                mSQL = mSQL & "REDEEMEDMO "
                mSQL = mSQL & ") "

                mSQL = mSQL & " VALUES("
                ' LineType 1 marks an item line; UpdateAdjustments and UpdateDollars change only
                ' rows with this value.
                mSQL = mSQL & "'" & "1" & "'"
                mSQL = mSQL & "," & CInt(mdrv.Item("SUPPLIERID"))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("CONTACTSALUTATION")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("CONTACTFIRSTNAME")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("CONTACTLASTNAME")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item(TableSupplierSupplierName)))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item(TableSupplierAddress1)))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item(TableSupplierAddress2)))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("CITY")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("STATECD")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item(TableSupplierZipCd)))
                ' Invoice_Nbr uses mInvoiceID instead of the row's INVOICEID; the WHERE clause
                ' makes the two equal.
                mSQL = mSQL & ", " & mInvoiceID
                ' The invoice date is parsed and formatted with StandardDateFormat before quoting,
                ' so the DATETIME column always receives the same literal layout.
                mSQL = mSQL & ",'" & CDate(DateTimeUtilities.IsItNull(mdrv.Item(TableRebateInvoiceInvoiceDt))).ToString(StandardDateFormat) & "'"
                mSQL = mSQL & "," & CInt(mdrv.Item("PRODUCTID"))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item(TableRebateMfctrProductProductDescription)))
                mSQL = mSQL & "," & CInt(mdrv.Item("AGREEMENTID"))
                mSQL = mSQL & "," & CInt(mdrv.Item("SCHEDULEID"))
                ' OrigRebate_Per_Unit starts at 0; CalculateUnits replaces it only on rows that
                ' match an item of the original invoice.
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("ISSUEYR")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("ISSUEMO")))
                ' ParticipationDate literal built from the same year and month values, with any
                ' single quote doubled inside the quoted text.
                mSQL = mSQL & ",'" & Replace(DateTimeUtilities.IsItNull(mdrv.Item("ISSUEYR")), "'", "''")
                mSQL = mSQL & Replace(DateTimeUtilities.IsItNull(mdrv.Item("ISSUEMO")), "'", "''") & "'"
                ' OrigCalculatedUnitsPurchased and OrigRebateDollars start at 0.
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & 0
                ' The item's units become CurCalculatedUnitsPurchased; the three zeros that follow
                ' are CurRebateDollars and the two Adj columns, which UpdateDollars and
                ' UpdateAdjustments compute later.
                mSQL = mSQL & "," & CInt(mdrv.Item("UNITS"))
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & 0
                ' BalancePriorStmt, Invoice_Amt and CurrentBalanceDue come from the invoice's
                ' begin balance, amount and end balance, identical on every row of one invoice.
                mSQL = mSQL & "," & CDbl(mdrv.Item(TableRebateInvoiceInvoiceBeginBal))
                mSQL = mSQL & "," & CDbl(mdrv.Item(TableRebateInvoiceInvoiceAmt))
                mSQL = mSQL & "," & CDbl(mdrv.Item(TableRebateInvoiceInvoiceEndBal))
                ' Tran_Type_Cd, Tran_Dt and Tran_Amt are empty or 0 on item lines; only LineType 2
                ' rows carry transaction values.
                mSQL = mSQL & ",''"
                mSQL = mSQL & ",''"
                mSQL = mSQL & "," & 0
                ' The item's rebate per unit is the current rate; UpdateDollars multiplies it by
                ' the current units.
                mSQL = mSQL & "," & CDbl(mdrv.Item("REBATEPERUNIT"))
                ' The original invoice ID from this row, 0 for an ordinary invoice; the adjustment
                ' queries rely on this value to find matching rows.
                mSQL = mSQL & "," & mlOriginalInvoiceID
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("REDEEMEDYR")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("REDEEMEDMO")))

                mSQL = mSQL & ") "


                DBHelper.ExecuteNonQuery(mSQL)
            Next

            ' Runs only when the invoice adjusts an earlier one, and only after every item row
            ' exists, because the adjustment pass compares the original invoice against the staged
            ' rows.
            If mlOriginalInvoiceID > 0 Then
                GetInvoiceAdjustments(sTempTable)
            End If
            ' Runs for every invoice and also computes the dollar columns, so it must follow the
            ' adjustment pass that sets the original units and rate it multiplies.
            GetInvoiceTransactions(sTempTable)

        Catch ex As Exception
            Throw ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Compares an adjustment invoice with the invoice it adjusts. It first copies the original
    ''' invoice's units and rate onto matching item rows, then inserts a row for each original item
    ''' that has no staged row for the same product and issue period, carrying the original units
    ''' and rate and zero current units, and finally computes the unit differences.
    ''' </summary>
    Private Sub GetInvoiceAdjustments(ByVal sTempTable As String)
        Dim oDataSet As DataSet
        Dim oDataTable As DataTable
        Dim mSQL As String = String.Empty
        Dim mdrv As DataRowView

        '************************
        'NOTE:
        'Currently we do not pick up any Agreements or Schedules on an adjustment
        'The adjustments in question track adjustments made for under reimbursals
        'in the case that the invoice contains MORE than one WEIGHT to be paid for
        'this product on the original invoice.
        'For now, we are making the achilles heal assumption that this situation will
        'never arise and that only one weight is applicable for a given product per
        'invoice. Therefore we are not going to pick up Agreement or schedule which 
        'more than likely could differ from the originating invoice and nullyfy our join.
        '************************

        Try
            'start by calculating the units and rebate per unit
            'for the individual adjustment invoice
            CalculateUnits(sTempTable)

            ' CalculateUnits has already run at this point, so it updated only rows from
            ' GetInvoiceDetail; the rows inserted below carry the original units and rate in their
            ' own insert values instead.
            mSQL = mSQL & "SELECT "
            mSQL = mSQL & "A.SUPPLIERID"
            mSQL = mSQL & ", A.INVOICEID"
            mSQL = mSQL & ", A.ADJTOINVOICEID"
            mSQL = mSQL & ", A.INVOICEDT"
            mSQL = mSQL & ", A.INVOICEAMT"
            mSQL = mSQL & ", A.INVOICEBEGINBAL"
            mSQL = mSQL & ", A.INVOICEENDBAL"
            mSQL = mSQL & ", A.INVOICEUNITS"
            mSQL = mSQL & ", A.REDEEMEDYR"
            mSQL = mSQL & ", A.REDEEMEDMO"
            ' The derived table's supplier column gets its own alias, so SUPPLIERID in the result
            ' refers only to the invoice's supplier from A.
            mSQL = mSQL & ", B.SUPPLIERID AS INVOICE_ID_STRAGGLER "


            mSQL = mSQL & ", B.AGREEMENTID"
            mSQL = mSQL & ", B.SCHEDULEID"
            mSQL = mSQL & ", B.PRODUCTID"
            mSQL = mSQL & ", B.REBATEPERUNIT"
            mSQL = mSQL & ", B.UNITS"
            mSQL = mSQL & ", B.ISSUEYR"
            mSQL = mSQL & ", B.ISSUEMO"

            mSQL = mSQL & ", C.SUPPLIERNAME"
            mSQL = mSQL & ", C.ADDRESS1"
            mSQL = mSQL & ", C.ADDRESS2"
            mSQL = mSQL & ", C.CITY"
            mSQL = mSQL & ", C.STATECD"
            mSQL = mSQL & ", C.ZIPCODE"
            mSQL = mSQL & ", C.CONTACTFIRSTNAME"
            mSQL = mSQL & ", C.CONTACTLASTNAME"
            mSQL = mSQL & ", C.CONTACTSALUTATION"

            mSQL = mSQL & ", D.PRODUCTDESC"

            mSQL = mSQL & " FROM "
            mSQL = mSQL & gsQualifier & ".REBATEINVOICE A, "
            mSQL = mSQL & gsQualifier & ".REBATESUPPLIER C, "
            mSQL = mSQL & gsQualifier & ".REBATEMFCTRPRODUCT D, "

            'add in a sub query for the purpose of excluding all of the Stragglers
            mSQL = mSQL & "( SELECT "
            ' The derived table B keeps items of the original invoice that have no staged row for
            ' the same product, issue year and issue month: the LEFT OUTER JOIN plus the IS NULL
            ' test removes every matched item. Example: if the original invoice had products 10
            ' and 20 and the adjustment only 10, only product 20 comes back.
            mSQL = mSQL & " B.INVOICEID"
            mSQL = mSQL & ", B.SUPPLIERID"
            mSQL = mSQL & ", B.AGREEMENTID"
            mSQL = mSQL & ", B.SCHEDULEID"
            mSQL = mSQL & ", B.PRODUCTID"
            mSQL = mSQL & ", B.REBATEPERUNIT"
            mSQL = mSQL & ", B.UNITS"
            mSQL = mSQL & ", B.ISSUEYR"
            mSQL = mSQL & ", B.ISSUEMO"

            mSQL = mSQL & " FROM "
            mSQL = mSQL & gsQualifier & ".REBATEINVOICEITEM B "

            mSQL = mSQL & " LEFT OUTER JOIN "
            mSQL = mSQL & gsQualifier & "." & sTempTable
            mSQL = mSQL & " E "


            mSQL = mSQL & " ON "
            ' Staged item rows carry the original invoice ID in Adj_To_Invoice_ID, which is what
            ' lets them pair with the original's items in this join.
            mSQL = mSQL & " E.ADJ_TO_INVOICE_ID = B.INVOICEID"
            mSQL = mSQL & " AND E.ADJ_TO_INVOICE_ID = B.INVOICEID"
            mSQL = mSQL & " AND E.Product_ID = B.PRODUCTID"
            mSQL = mSQL & " AND E.Issue_Yr = B.ISSUEYR"
            mSQL = mSQL & " AND E.Issue_Mo = B.ISSUEMO"

            mSQL = mSQL & " WHERE "
            ' Restricts the derived table to items of the invoice being adjusted.
            mSQL = mSQL & "B.INVOICEID = " & mlOriginalInvoiceID & " "
            mSQL = mSQL & " AND E.ADJ_TO_INVOICE_ID IS NULL "
            mSQL = mSQL & ") B "


            '*********************************************
            '   making this no longer inner as the SearchStragglers Query seems to be screwing up 
            '   the recordset that comes back
            '*********************************************

            mSQL = mSQL & " WHERE "
            ' Ties each unmatched original item to the adjustment invoice's header, so the new
            ' rows show the adjustment's date, balances and supplier.
            mSQL = mSQL & "A.INVOICEID = " & mInvoiceID

            ' Need the select to be the negation type!
            mSQL = mSQL & " AND A.ADJTOINVOICEID = B.INVOICEID"

            ' Product and supplier joins drop an unmatched item whose product is not on file for
            ' the invoice's supplier.
            mSQL = mSQL & " AND A.SUPPLIERID = D.SUPPLIERID"
            mSQL = mSQL & " AND B.PRODUCTID = D.PRODUCTID"

            mSQL = mSQL & " AND A.SUPPLIERID = C.SUPPLIERID"

            oDataSet = DBHelper.ExecuteDataSet(mSQL)
            oDataTable = oDataSet.Tables(0)

            'create the record(s) for each unique supplier 
            For Each mdrv In oDataTable.DefaultView


                mSQL = "INSERT INTO " & gsQualifier & "." & sTempTable
                mSQL = mSQL & "(LineType, "
                mSQL = mSQL & "Supplier_ID, "
                mSQL = mSQL & "ContactNameSalutation, "
                mSQL = mSQL & "ContactNameFirst, "
                mSQL = mSQL & "ContactNameLast, "
                mSQL = mSQL & "SupplierName, "
                mSQL = mSQL & "SupplierAddress1, "
                mSQL = mSQL & "SupplierAddress2, "
                mSQL = mSQL & "SupplierCity, "
                mSQL = mSQL & "SupplierSt, "
                mSQL = mSQL & "SupplierZip, "
                mSQL = mSQL & "Invoice_Nbr, "
                mSQL = mSQL & "Invoice_Dt, "
                mSQL = mSQL & "Product_ID, "
                mSQL = mSQL & "Product_Desc, "
                mSQL = mSQL & "Agreement_ID, "
                mSQL = mSQL & "Schedule_ID, "
                mSQL = mSQL & "OrigRebate_Per_Unit, "
                mSQL = mSQL & "ISSUE_YR, "
                mSQL = mSQL & "ISSUE_MO, "
                mSQL = mSQL & "ParticipationDate, "
                mSQL = mSQL & "OrigCalculatedUnitsPurchased, "
                mSQL = mSQL & "OrigRebateDollars, "
                mSQL = mSQL & "CurCalculatedUnitsPurchased, "
                mSQL = mSQL & "CurRebateDollars, "
                mSQL = mSQL & "AdjCalculatedUnitsPurchased, "
                mSQL = mSQL & "AdjRebateDollars, "
                mSQL = mSQL & "BalancePriorStmt, "
                mSQL = mSQL & "Invoice_Amt, "
                mSQL = mSQL & "CurrentBalanceDue, "
                mSQL = mSQL & "Tran_Type_Cd, "
                mSQL = mSQL & "Tran_Dt, "
                mSQL = mSQL & "Tran_Amt, "
                mSQL = mSQL & "CurRebate_Per_Unit, "
                mSQL = mSQL & "Adj_To_Invoice_ID "
                mSQL = mSQL & ") "

                mSQL = mSQL & " VALUES("
                mSQL = mSQL & "'" & "1" & "'"
                mSQL = mSQL & "," & CInt(mdrv.Item("SUPPLIERID"))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("CONTACTSALUTATION")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("CONTACTFIRSTNAME")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("CONTACTLASTNAME")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item(TableSupplierSupplierName)))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item(TableSupplierAddress1)))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item(TableSupplierAddress2)))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("CITY")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("STATECD")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item(TableSupplierZipCd)))
                mSQL = mSQL & ", " & mInvoiceID
                ' Invoice_Dt comes from the adjustment invoice (A), not from the original.
                mSQL = mSQL & ",'" & CDate(DateTimeUtilities.IsItNull(mdrv.Item(TableRebateInvoiceInvoiceDt))).ToString(StandardDateFormat) & "'"
                mSQL = mSQL & "," & CInt(mdrv.Item("PRODUCTID"))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item(TableRebateMfctrProductProductDescription)))
                mSQL = mSQL & "," & CInt(mdrv.Item("AGREEMENTID"))
                mSQL = mSQL & "," & CInt(mdrv.Item("SCHEDULEID"))
                ' The original item's rebate per unit goes into OrigRebate_Per_Unit, the same
                ' column CalculateUnits fills for matched rows.
                mSQL = mSQL & "," & CDbl(mdrv.Item("REBATEPERUNIT"))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("ISSUEYR")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("ISSUEMO")))
                mSQL = mSQL & ",'" & Replace(DateTimeUtilities.IsItNull(mdrv.Item("ISSUEYR")), "'", "''")
                mSQL = mSQL & Replace(DateTimeUtilities.IsItNull(mdrv.Item("ISSUEMO")), "'", "''") & "'"
                ' The original units become OrigCalculatedUnitsPurchased and current units stay 0,
                ' so the product shows as fully removed; 50 original units give
                ' AdjCalculatedUnitsPurchased of 0 - 50 = -50 after UpdateAdjustments.
                mSQL = mSQL & "," & CInt(mdrv.Item("UNITS"))
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & CDbl(mdrv.Item(TableRebateInvoiceInvoiceBeginBal))
                mSQL = mSQL & "," & CDbl(mdrv.Item(TableRebateInvoiceInvoiceAmt))
                mSQL = mSQL & "," & CDbl(mdrv.Item(TableRebateInvoiceInvoiceEndBal))
                mSQL = mSQL & ",''"
                mSQL = mSQL & ",''"
                mSQL = mSQL & "," & 0
                ' CurRebate_Per_Unit is 0 here, so UpdateDollars gives these rows 0 current
                ' dollars and an AdjRebateDollars equal to minus their original dollars.
                mSQL = mSQL & "," & 0
                ' Adj_To_Invoice_ID is the original invoice, as on the detail rows; REDEEMEDYR and
                ' REDEEMEDMO are not part of this insert and stay NULL.
                mSQL = mSQL & "," & mlOriginalInvoiceID

                mSQL = mSQL & ")"


                DBHelper.ExecuteNonQuery(mSQL)
            Next

            ' Unit differences are computed only after both matched and unmatched rows are in the
            ' table.
            UpdateAdjustments(sTempTable)

        Catch ex As Exception
            Throw ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' For each staged row that has an item on the original invoice with the same product, issue
    ''' year, issue month and supplier, copies that item's units and rebate per unit into the Orig
    ''' columns; rows without such an item keep their existing values.
    ''' </summary>
    Private Sub CalculateUnits(ByVal sTempTable As String)
        Dim sSQL As String

        Try
            'update the temp tables with the data appropriate to the invoice 
            'that is being adjusted, i.e. the ORIGINAL invoice
            'this is to get the invoice we are adjusting's rebate_per_unit and Units
            'into a nice tidy bucket
            sSQL = "UPDATE " & gsQualifier & "." & sTempTable
            sSQL = sSQL & " SET "

            ' MAX reduces several original items for the same product and period to one value;
            ' units 30 and 40 store 40, not their sum 70.
            sSQL = sSQL & "OrigCalculatedUnitsPurchased = (SELECT MAX("
            sSQL = sSQL & "A.UNITS) "
            sSQL = sSQL & " FROM "
            sSQL = sSQL & gsQualifier & ".REBATEINVOICEITEM A"

            sSQL = sSQL & " WHERE "
            sSQL = sSQL & "A.INVOICEID = " & mlOriginalInvoiceID
            sSQL = sSQL & " AND " & sTempTable & ".Product_ID = A.PRODUCTID"
            sSQL = sSQL & " AND " & sTempTable & ".Issue_Yr = A.ISSUEYR"
            sSQL = sSQL & " AND " & sTempTable & ".Issue_Mo = A.ISSUEMO"
            sSQL = sSQL & " AND " & sTempTable & ".Supplier_ID = A.SUPPLIERID)"

            ' WHERE EXISTS limits the update to rows that have a match; without it an unmatched
            ' row's subquery would yield NULL and overwrite the 0 written at insert.
            sSQL = sSQL & " WHERE EXISTS "
            sSQL = sSQL & "(SELECT "
            sSQL = sSQL & "A.UNITS"
            sSQL = sSQL & " FROM "
            sSQL = sSQL & gsQualifier & ".REBATEINVOICEITEM A"
            sSQL = sSQL & " WHERE "
            sSQL = sSQL & "A.INVOICEID = " & mlOriginalInvoiceID
            sSQL = sSQL & " AND " & sTempTable & ".Product_ID = A.PRODUCTID"
            sSQL = sSQL & " AND " & sTempTable & ".Issue_Yr = A.ISSUEYR"
            sSQL = sSQL & " AND " & sTempTable & ".Issue_Mo = A.ISSUEMO"
            sSQL = sSQL & " AND " & sTempTable & ".Supplier_ID = A.SUPPLIERID)"

            DBHelper.ExecuteNonQuery(sSQL)


            sSQL = "UPDATE " & gsQualifier & "." & sTempTable
            sSQL = sSQL & " SET "

            ' Same matching and MAX rule for the rate: two original items at 1.25 and 1.50 store
            ' 1.50.
            sSQL = sSQL & "OrigRebate_per_unit = (SELECT MAX("
            sSQL = sSQL & "A.REBATEPERUNIT) "
            sSQL = sSQL & " FROM "
            sSQL = sSQL & gsQualifier & ".REBATEINVOICEITEM A"

            sSQL = sSQL & " WHERE "
            sSQL = sSQL & "A.INVOICEID = " & mlOriginalInvoiceID
            sSQL = sSQL & " AND " & sTempTable & ".Product_ID = A.PRODUCTID"
            sSQL = sSQL & " AND " & sTempTable & ".Issue_Yr = A.ISSUEYR"
            sSQL = sSQL & " AND " & sTempTable & ".Issue_Mo = A.ISSUEMO"
            sSQL = sSQL & " AND " & sTempTable & ".Supplier_ID = A.SUPPLIERID)"

            sSQL = sSQL & " WHERE EXISTS "
            sSQL = sSQL & "(SELECT "
            sSQL = sSQL & "A.REBATEPERUNIT"
            sSQL = sSQL & " FROM "
            sSQL = sSQL & gsQualifier & ".REBATEINVOICEITEM A"
            sSQL = sSQL & " WHERE "
            sSQL = sSQL & "A.INVOICEID = " & mlOriginalInvoiceID
            sSQL = sSQL & " AND " & sTempTable & ".Product_ID = A.PRODUCTID"
            sSQL = sSQL & " AND " & sTempTable & ".Issue_Yr = A.ISSUEYR"
            sSQL = sSQL & " AND " & sTempTable & ".Issue_Mo = A.ISSUEMO"
            sSQL = sSQL & " AND " & sTempTable & ".Supplier_ID = A.SUPPLIERID)"

            DBHelper.ExecuteNonQuery(sSQL)

        Catch ex As Exception
            'throw generic exception
            Throw ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Sets AdjCalculatedUnitsPurchased to current minus original units on every item line; it is
    ''' called only on the adjustment path, so ordinary invoices keep the 0 written at insert.
    ''' </summary>
    Private Sub UpdateAdjustments(ByVal sTempTable As String)
        Dim sSQL As String

        Try
            'update the temp tables with the overall current totals for the individual 
            'invoice that is being adjusted

            sSQL = "UPDATE " & gsQualifier & "." & sTempTable
            sSQL = sSQL & " SET "
            ' ISNULL treats a missing side as 0: current 120 and original 100 give 20, and a NULL
            ' original with current 120 gives 120.
            sSQL = sSQL & "AdjCalculatedUnitsPurchased = ISNULL(CurCalculatedUnitsPurchased,0) - ISNULL(OrigCalculatedUnitsPurchased,0) "
            sSQL = sSQL & " WHERE LineType = '1'"

            DBHelper.ExecuteNonQuery(sSQL)

        Catch ex As Exception
            'throw generic exception
            Throw ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Computes the dollar columns of item lines from their units and rates; it runs for adjusted
    ''' and ordinary invoices alike.
    ''' </summary>
    Private Sub UpdateDollars(ByVal sTempTable As String)
        Dim sSQL As String

        Try

            sSQL = "UPDATE " & gsQualifier & "." & sTempTable
            sSQL = sSQL & " SET "
            ' Example: 40 original units at 1.50 give 60.00 original dollars, and 50 current units
            ' at 1.50 give 75.00 current dollars.
            sSQL = sSQL & "OrigRebateDollars = ISNULL(OrigCalculatedUnitsPurchased,0) * ISNULL(OrigRebate_Per_Unit,0), "
            sSQL = sSQL & "CurRebateDollars = ISNULL(CurCalculatedUnitsPurchased,0) * ISNULL(CurRebate_Per_Unit,0) "
            sSQL = sSQL & " WHERE LineType = '1'"

            DBHelper.ExecuteNonQuery(sSQL)

            ' AdjRebateDollars is set in a second statement because it reads the dollar values
            ' written by the first; within a single UPDATE the expressions would see the old
            ' values. Continuing the example, 75.00 - 60.00 = 15.00. On an ordinary invoice the
            ' Orig columns stay 0, so AdjRebateDollars equals CurRebateDollars.
            sSQL = "UPDATE " & gsQualifier & "." & sTempTable
            sSQL = sSQL & " SET "
            sSQL = sSQL & "AdjRebateDollars = ISNULL(CurRebateDollars,0) - ISNULL(OrigRebateDollars,0) "
            sSQL = sSQL & " WHERE LineType = '1'"

            DBHelper.ExecuteNonQuery(sSQL)

        Catch ex As Exception
            'throw generic exception
            Throw ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Finalizes the item dollar columns, then appends one LineType 2 row per account transaction
    ''' printed on this invoice, excluding type I, in date then type order.
    ''' </summary>
    Private Sub GetInvoiceTransactions(ByVal sTempTable As String)
        Dim oDataSet As DataSet
        Dim oDataTable As DataTable
        Dim mSQL As String
        Dim mdrv As DataRowView

        Try

            'call routine to "fill in" dollar values on temp record
            UpdateDollars(sTempTable)

            'get any transactions that pre-date the invoice but were accounted for "on the invoice"
            'get transactions out of Rebate account transaction table
            'info for the Header will be included here.
            mSQL = ""
            ' UpdateDollars has already run, so it touched only the item lines; the LineType 2
            ' rows inserted here fall outside its WHERE clause in any case.
            mSQL = mSQL & "SELECT "
            mSQL = mSQL & "A.SUPPLIERID"
            mSQL = mSQL & ", A.TRANTYPECD"
            mSQL = mSQL & ", A.TRANDT"
            mSQL = mSQL & ", A.TRANAMT"
            mSQL = mSQL & ", A.PRINTEDINVOICEID"
            mSQL = mSQL & ", B.CONTACTFIRSTNAME"
            mSQL = mSQL & ", B.CONTACTLASTNAME"
            mSQL = mSQL & ", B.CONTACTSALUTATION"
            mSQL = mSQL & ", B.SUPPLIERNAME"
            mSQL = mSQL & ", B.ADDRESS1"
            mSQL = mSQL & ", B.ADDRESS2"
            mSQL = mSQL & ", B.CITY"
            mSQL = mSQL & ", B.STATECD"
            mSQL = mSQL & ", B.ZIPCODE"

            mSQL = mSQL & " FROM "
            mSQL = mSQL & gsQualifier & ".REBATEACCOUNTTRANSACTION A,"
            mSQL = mSQL & gsQualifier & ".REBATESUPPLIER B"

            mSQL = mSQL & " WHERE "
            ' Transactions are chosen by PRINTEDINVOICEID, the invoice they are printed on, not by
            ' a date range.
            mSQL = mSQL & "A.PRINTEDINVOICEID = " & mInvoiceID
            'Do not pick up invoices: they've been handled elsewhere...
            mSQL = mSQL & " AND A.TRANTYPECD <> 'I'"

            mSQL = mSQL & " AND A.SUPPLIERID = B.SUPPLIERID"

            mSQL = mSQL & " ORDER BY "
            ' Ordering by date and then by type keeps the transaction lines in chronological order
            ' on the report.
            mSQL = mSQL & "A.TRANDT"
            mSQL = mSQL & ", A.TRANTYPECD"

            oDataSet = DBHelper.ExecuteDataSet(mSQL)
            oDataTable = oDataSet.Tables(0)

            'create the record(s) for each unique supplier 
            For Each mdrv In oDataTable.DefaultView
                mSQL = "INSERT INTO " & gsQualifier & "." & sTempTable
                mSQL = mSQL & " (LineType, "
                mSQL = mSQL & "Supplier_ID, "
                mSQL = mSQL & "ContactNameSalutation, "
                mSQL = mSQL & "ContactNameFirst, "
                mSQL = mSQL & "ContactNameLast, "
                mSQL = mSQL & "SupplierName, "
                mSQL = mSQL & "SupplierAddress1, "
                mSQL = mSQL & "SupplierAddress2, "
                mSQL = mSQL & "SupplierCity, "
                mSQL = mSQL & "SupplierSt, "
                mSQL = mSQL & "SupplierZip, "
                mSQL = mSQL & "Invoice_Nbr, "
                mSQL = mSQL & "Invoice_Dt, "
                mSQL = mSQL & "Product_ID, "
                mSQL = mSQL & "Product_Desc, "
                mSQL = mSQL & "Agreement_ID, "
                mSQL = mSQL & "Schedule_ID, "
                mSQL = mSQL & "OrigRebate_Per_Unit, "
                mSQL = mSQL & "Issue_Yr, "
                mSQL = mSQL & "Issue_Mo, "
                mSQL = mSQL & "ParticipationDate, "
                mSQL = mSQL & "OrigCalculatedUnitsPurchased, "
                mSQL = mSQL & "OrigRebateDollars, "
                mSQL = mSQL & "CurCalculatedUnitsPurchased, "
                mSQL = mSQL & "CurRebateDollars, "
                mSQL = mSQL & "AdjCalculatedUnitsPurchased, "
                mSQL = mSQL & "AdjRebateDollars, "
                mSQL = mSQL & "BalancePriorStmt, "
                mSQL = mSQL & "Invoice_Amt, "
                mSQL = mSQL & "CurrentBalanceDue, "
                mSQL = mSQL & "Tran_Type_Cd, "
                mSQL = mSQL & "Tran_Dt, "
                mSQL = mSQL & "Tran_Amt "
                mSQL = mSQL & ") "

                mSQL = mSQL & " VALUES("
                ' LineType 2 marks a transaction line.
                mSQL = mSQL & "'" & "2" & "'"
                mSQL = mSQL & "," & CInt(mdrv.Item("SUPPLIERID"))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("CONTACTSALUTATION")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("CONTACTFIRSTNAME")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("CONTACTLASTNAME")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item(TableSupplierSupplierName)))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item(TableSupplierAddress1)))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item(TableSupplierAddress2)))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("CITY")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item("STATECD")))
                mSQL = mSQL & "," & SQLFormat(DateTimeUtilities.IsItNull(mdrv.Item(TableSupplierZipCd)))
                ' Invoice_Nbr is the transaction's PRINTEDINVOICEID, equal to mInvoiceID through
                ' the WHERE clause.
                mSQL = mSQL & "," & CInt(mdrv.Item(TableRebateAccountTransactionPrintedInvoiceId))
                ' Invoice date and participation date are the values saved from the last detail
                ' row, not values read from the transaction.
                mSQL = mSQL & ",'" & Replace(msInvoiceDate, "'", "''") & "'"
                ' Product, description, agreement, schedule, original rate and issue year and
                ' month are 0 or empty on transaction lines.
                mSQL = mSQL & "," & 0
                mSQL = mSQL & ",''"
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & 0
                mSQL = mSQL & ",''"
                mSQL = mSQL & ",''"
                mSQL = mSQL & ",'" & Replace(msParticipationDate, "'", "''") & "'"
                ' All six unit and dollar columns are 0 on transaction lines, so UpdateDollars has
                ' nothing to compute for them.
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & 0
                mSQL = mSQL & "," & 0
                ' The three balances repeat the invoice header values captured from the detail
                ' rows, so every transaction line shows the same balances as the item lines.
                mSQL = mSQL & "," & mfInvoiceBeginBal
                mSQL = mSQL & "," & mfInvoiceAmount
                mSQL = mSQL & "," & mfInvoiceEndBal
                ' Transaction type, date and amount are the only values that differ from one
                ' transaction line to the next.
                mSQL = mSQL & ",'" & Replace(DateTimeUtilities.IsItNull(mdrv.Item(TableRebateAccountTransactionTranTypeCD)), "'", "''") & "'"
                mSQL = mSQL & ",'" & CDate(DateTimeUtilities.IsItNull(mdrv.Item(TableRebateAccountTransactionTrandt))).ToString(StandardDateFormat) & "'"
                mSQL = mSQL & "," & CDbl(mdrv.Item(TableRebateAccountTransactionTranAmt))

                mSQL = mSQL & ")"


                DBHelper.ExecuteNonQuery(mSQL)

            Next

        Catch ex As Exception
            Throw ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Builds the parameter array for either report: the letter gets only the heading, while the
    ''' invoice also gets the redeemed period and the adjusted flag. It must run after
    ''' GetInvoiceDetail for the invoice case, since both extra values come from fields that method
    ''' sets.
    ''' </summary>
    Private Function CreateReportParameters(ByVal IsCoverLetter As Boolean) As Reporting.ReportParameter()
        Dim rp As New Reporting.ReportParameter
        Dim reportParameters() As Reporting.ReportParameter

        Try
            If IsCoverLetter Then
                ' Array.CreateInstance with the type of rp yields a ReportParameter array of the
                ' requested length; rp is used only for its type.
                reportParameters = Array.CreateInstance(rp.GetType, 1)

                reportParameters(0) = New Reporting.ReportParameter
                reportParameters(0).Name = ReportHeadingParameter
                ' Both reports receive the same heading value from mReportHeading.
                reportParameters(0).Value = mReportHeading
            Else
                reportParameters = Array.CreateInstance(rp.GetType, 3)

                reportParameters(0) = New Reporting.ReportParameter
                reportParameters(0).Name = ReportHeadingParameter
                reportParameters(0).Value = mReportHeading

                reportParameters(1) = New Reporting.ReportParameter
                reportParameters(1).Name = ReportPeriodParameter
                ' The month is padded to two digits and appended after the year's digits, so month
                ' 7 contributes 07 while month 11 is unchanged.
                reportParameters(1).Value = CStr(mlRedeemedYear) & CStr(mlRedeemedMonth).PadLeft(2, "0"c)

                reportParameters(2) = New Reporting.ReportParameter
                reportParameters(2).Name = AdjustedFlagParameter
                ' Y when GetInvoiceDetail captured an original invoice ID above 0, otherwise N.
                If mlOriginalInvoiceID > 0 Then
                    reportParameters(2).Value = "Y"
                Else
                    reportParameters(2).Value = "N"
                End If

            End If


            Return reportParameters

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Gathers the letter values: the state name from the reference dictionary, supplier and
    ''' invoice values from the first row of the invoice staging data, bank, contact, signature,
    ''' footer and return address from the state invoice profile, and counts and reference from the
    ''' properties. It then names and creates the letter staging table and inserts one row when the
    ''' invoice data had rows.
    ''' </summary>
    Private Sub PrintCoverLetter(ByVal dataSet As DataSet)
        Dim sHeading As String
        Dim dInvoiceAmount As Double = 0
        Dim lNumberBreastfed As Long = 0
        Dim lNumberNonBreastfed As Long = 0
        Dim sExpressMailRef As String = String.Empty
        Dim sSupplierName As String = String.Empty
        Dim sContactSalutation As String = String.Empty
        Dim sContactFirstName As String = String.Empty
        Dim sContactLastName As String = String.Empty
        Dim sSupplierAddress1 As String = String.Empty
        Dim sSupplierAddress2 As String = String.Empty
        Dim sSupplierCity As String = String.Empty
        Dim sSupplierStateCd As String = String.Empty
        Dim sSupplierZipCd As String = String.Empty
        Dim sStateContactSalutation As String = String.Empty
        Dim sStateContactFirstName As String = String.Empty
        Dim sStateContactLastName As String = String.Empty
        Dim sContactTelephoneNbr As String = String.Empty
        Dim sBankAccountNbr As String = String.Empty
        Dim sBankABANbr As String = String.Empty
        ' Starts as DateTime.MinValue text so it always holds a string CDate can parse.
        Dim sInvoiceDt As String = DateTime.MinValue.ToString
        Dim sRedeemedYr As String = String.Empty
        Dim sRedeemedMo As String = String.Empty

        Dim sFooterLine1 As String = String.Empty
        Dim sFooterLine2 As String = String.Empty
        Dim sReturnAddress1 As String = String.Empty
        Dim sReturnAddress2 As String = String.Empty
        Dim sReturnCity As String = String.Empty
        Dim sReturnStateCd As String = String.Empty
        Dim sReturnZipCd As String = String.Empty

        Dim sBankName As String = String.Empty
        Dim sBankAddress1 As String = String.Empty
        Dim sBankAddress2 As String = String.Empty
        Dim sBankCity As String = String.Empty
        Dim sBankStateCd As String = String.Empty
        Dim sBankZipCd As String = String.Empty
        Dim sBankContactSalutation As String = String.Empty
        Dim sBankContactFirstName As String = String.Empty
        Dim sBankContactLastName As String = String.Empty
        Dim sBankContactTelephoneNbr As String = String.Empty

        Dim sSQL As String
        Dim sState As String
        Dim sTempStateDesc As String = ""
        Dim oStateProfileDS As DataSet = Nothing
        Dim oStateProfileInvoiceLetterDS As DataSet = Nothing

        Dim oSM As WIC.Utilities.SystemManager
        Dim sPayeeName As String = String.Empty
        Dim sPayeeTitle As String = String.Empty

        oSM = New WIC.Utilities.SystemManager
        Try
            'Get state description
            sState = CStr(DBHelper.ExecuteScalar("SELECT UPPER(StateCd) FROM StateInvoiceProfile"))
            ' The state code comes from the scalar result of the profile query, upper-cased; it
            ' selects both the state name here and the profile row read later. The name is the
            ' dictionary description whose ExternalID equals that code in category STATE.
            sSQL = "SELECT "
            sSQL = sSQL & TableReferenceDictionaryDescription
            sSQL = sSQL & " FROM " & gsQualifier & ".ReferenceDictionary"
            sSQL = sSQL & " WHERE "
            sSQL = sSQL & "Category = 'STATE'"
            sSQL = sSQL & " AND ExternalID = '" & Replace(sState, "'", "''") & "'"

            oStateProfileDS = DBHelper.ExecuteDataSet(sSQL)
            ' No matching dictionary entry leaves the state name empty rather than raising an
            ' error.
            If oStateProfileDS.Tables(0).Rows.Count = 0 Then
                sTempStateDesc = ""
            Else
                sTempStateDesc = DateTimeUtilities.IsItNull(oStateProfileDS.Tables(0).Rows(0).Item(0))
            End If
            oStateProfileDS = Nothing

            'display the detail lines 
            If dataSet.Tables(0).Rows.Count > 0 Then

                ' Only the first row of the invoice staging data is read; the values taken from it
                ' fill the single letter row.
                sContactSalutation = DateTimeUtilities.IsItNull(dataSet.Tables(0).Rows(0).Item("ContactNameSalutation"))
                sContactFirstName = DateTimeUtilities.IsItNull(dataSet.Tables(0).Rows(0).Item("ContactNameFirst"))
                sContactLastName = DateTimeUtilities.IsItNull(dataSet.Tables(0).Rows(0).Item("ContactNameLast"))
                sSupplierName = DateTimeUtilities.IsItNull(dataSet.Tables(0).Rows(0).Item("SupplierName"))
                sSupplierAddress1 = DateTimeUtilities.IsItNull(dataSet.Tables(0).Rows(0).Item("SupplierAddress1"))
                sSupplierAddress2 = DateTimeUtilities.IsItNull(dataSet.Tables(0).Rows(0).Item("SupplierAddress2"))
                sSupplierCity = DateTimeUtilities.IsItNull(dataSet.Tables(0).Rows(0).Item("SupplierCity"))
                sSupplierStateCd = DateTimeUtilities.IsItNull(dataSet.Tables(0).Rows(0).Item("SupplierSt"))
                sSupplierZipCd = DateTimeUtilities.IsItNull(dataSet.Tables(0).Rows(0).Item("SupplierZip"))
                ' The invoice date is formatted with StandardDateFormat here and parsed and
                ' formatted again when the insert is built.
                sInvoiceDt = CDate(DateTimeUtilities.IsItNull(dataSet.Tables(0).Rows(0).Item("Invoice_Dt"))).ToString(StandardDateFormat)
                sRedeemedYr = DateTimeUtilities.IsItNull(dataSet.Tables(0).Rows(0).Item("REDEEMEDYR"))
                sRedeemedMo = DateTimeUtilities.IsItNull(dataSet.Tables(0).Rows(0).Item("REDEEMEDMO"))
                ' Invoice_Amt must be non-null for CDbl to convert it.
                dInvoiceAmount = CDbl(dataSet.Tables(0).Rows(0).Item("Invoice_Amt"))
                sHeading = DateTimeUtilities.IsItNull(dataSet.Tables(0).Rows(0).Item("ParticipationDate"))
                ' Counts and reference come from the properties, so the caller must set them
                ' before GetPrintCoverLetterReportData.
                lNumberBreastfed = mNumberBreastfed
                lNumberNonBreastfed = mNumberNonBreastfed
                sExpressMailRef = mExpressMailRef

                sSQL = "SELECT * "
                sSQL = sSQL & " FROM " & gsQualifier & ".STATEINVOICEPROFILE SIP "
                sSQL = sSQL & " WHERE "
                ' Loads the profile row for the same state code; when none exists the bank,
                ' contact, signature, footer and return fields stay empty, but the letter row is
                ' still inserted.
                sSQL = sSQL & "SIP.STATECD = '" & Replace(sState, "'", "''") & "'"

                oStateProfileInvoiceLetterDS = DBHelper.ExecuteDataSet(sSQL)
                If oStateProfileInvoiceLetterDS.Tables(0).Rows.Count > 0 Then

                    sBankName = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item("BANKNAME"))

                    sBankAddress1 = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item("BANKADDRESS1"))
                    sBankAddress2 = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item("BANKADDRESS2"))
                    sBankCity = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item("BANKCITY"))
                    sBankStateCd = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item("BANKSTATECD"))
                    sBankZipCd = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item("BANKZIPCODE"))

                    sBankContactSalutation = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item("BANKCONTACTSALUTATION"))
                    sBankContactFirstName = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item("BANKCONTACTFIRSTNAME"))
                    sBankContactLastName = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item("BANKCONTACTLASTNAME"))
                    sBankContactTelephoneNbr = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item(TableStateInvoiceProfileBankContactTelephoneNbr))

                    sBankABANbr = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item("BANKABANBR"))
                    sBankAccountNbr = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item("BANKACCOUNTNBR"))

                    'Header14 = StateInvoiceProfile.ContactSalutation + StateInvoiceProfile.
                    'ContactFirstName + StateInvoiceProfile.ContactLastName (left justified)
                    '" Telephone: " + StateInvoiceProfile.ContactTelephone (left justified)
                    sStateContactSalutation = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item("CONTACTSALUTATION"))

                    sStateContactFirstName = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item("CONTACTFIRSTNAME"))
                    sStateContactLastName = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item("CONTACTLASTNAME"))
                    sContactTelephoneNbr = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item(TableStateInvoiceProfileCONTACTTELEPHONENBR))

                    'Header10 = 2 Signature information
                    '(StateInvoiceProfile.SignatureName needs to be left justified
                    'and followed by StateInvoiceProfile.SignatureTitle on the next line)
                    sPayeeName = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item(TableStateInvoiceProfileSIGNATURENAME))
                    sPayeeTitle = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item(TableStateInvoiceProfileSIGNATURETITLE))

                    'Header13 = 4 lines:  First two lines = StateInvoiceProfile.FooterLine1 and 
                    'StateInvoiceProfile.FooterLine2 (left justified)
                    sFooterLine1 = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item(TableStateInvoiceProfileFOOTERLINE1))
                    sFooterLine2 = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item(TableStateInvoiceProfileFOOTERLINE2))

                    'Return Address (not right justified)
                    'Line1: StateInvoiceProfile.ReturnAddress1
                    'Line2: StateInvoiceProfile.ReturnAddress2
                    'Line3: StateInvoiceProfile.ReturnCity + " " + ReturnStateCode + " " + StateInvoiceProfile.ReturnZipCode
                    sReturnAddress1 = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item(TableStateInvoiceProfileRETURNADDRESS1))
                    sReturnAddress2 = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item(TableStateInvoiceProfileRETURNADDRESS2))
                    sReturnCity = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item(TableStateInvoiceProfileRETURNCITY))
                    sReturnStateCd = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item(TableStateInvoiceProfileRETURNSTATECD))
                    sReturnZipCd = DateTimeUtilities.IsItNull(oStateProfileInvoiceLetterDS.Tables(0).Rows(0).Item(TableStateInvoiceProfileRETURNZIPCD))

                End If

            End If

            ' The letter table gets its own temporary name, separate from the invoice table; a
            ' blank name skips both creation and insert.
            mCoverLetterTableName = oSM.GetTempTableName

            'insert into the temporary table
            If Len(mCoverLetterTableName) > 0 Then

                'create table for letter
                CreateTableForLetter()

                ' The profile DataSet is assigned only inside the branch for non-empty invoice
                ' data, so this test inserts the letter row only when the invoice staging table
                ' had rows; otherwise the letter table stays empty.
                If (Not (oStateProfileInvoiceLetterDS Is Nothing)) Then
                    sSQL = "INSERT INTO " & gsQualifier & "." & mCoverLetterTableName
                    sSQL = sSQL & "( "

                    sSQL = sSQL & "State_Name, "
                    sSQL = sSQL & "Supplier_Contact_Salutation, "
                    sSQL = sSQL & "Supplier_Contact_First_Name, "
                    sSQL = sSQL & "Supplier_Contact_Last_Name, "
                    sSQL = sSQL & "Supplier_Name, "
                    sSQL = sSQL & "Supplier_Address1, "
                    sSQL = sSQL & "Supplier_Address2, "
                    sSQL = sSQL & "Supplier_City, "
                    sSQL = sSQL & "Supplier_State_CD, "
                    sSQL = sSQL & "Supplier_Zip_Cd, "
                    sSQL = sSQL & "Invoice_Dt, "
                    sSQL = sSQL & "Redeemed_Year, "
                    sSQL = sSQL & "Redeemed_Month, "
                    sSQL = sSQL & "Invoice_Amount, "
                    sSQL = sSQL & "Nbr_Breastfed, "
                    sSQL = sSQL & "Nbr_NonBreastfed, "
                    sSQL = sSQL & "Bank_Name, "
                    sSQL = sSQL & "Bank_Address1, "
                    sSQL = sSQL & "Bank_Address2, "
                    sSQL = sSQL & "Bank_City, "
                    sSQL = sSQL & "Bank_State_CD, "
                    sSQL = sSQL & "Bank_Zip_Cd, "
                    sSQL = sSQL & "Bank_Contact_Salutation, "
                    sSQL = sSQL & "Bank_Contact_First_Name, "
                    sSQL = sSQL & "Bank_Contact_Last_Name, "
                    sSQL = sSQL & "Bank_Contact_Telephone_Nbr, "
                    sSQL = sSQL & "Bank_ABA_Nbr, "
                    sSQL = sSQL & "Bank_Account_Nbr, "
                    sSQL = sSQL & "Contact_Salutation, "
                    sSQL = sSQL & "Contact_First_Name, "
                    sSQL = sSQL & "Contact_Last_Name, "
                    sSQL = sSQL & "Contact_Telephone_Nbr, "
                    sSQL = sSQL & "Signature_Name, "
                    sSQL = sSQL & "Signature_Title, "
                    sSQL = sSQL & "Footer_Line_1, "
                    sSQL = sSQL & "Footer_Line_2, "
                    sSQL = sSQL & "Reference, "
                    sSQL = sSQL & "Return_Address_1, "
                    sSQL = sSQL & "Return_Address_2, "
                    sSQL = sSQL & "Return_City, "
                    sSQL = sSQL & "Return_State_Cd, "
                    sSQL = sSQL & "Return_Zip_Cd, "
                    sSQL = sSQL & "Invoice_Nbr, "
                    sSQL = sSQL & "Adj_To_Invoice_ID "
                    sSQL = sSQL & ") "

                    sSQL = sSQL & " VALUES("
                    ' Values follow the column list position by position, so a column added or
                    ' moved must change in both lists together.
                    sSQL = sSQL & SQLFormat(sTempStateDesc)
                    sSQL = sSQL & "," & SQLFormat(sContactSalutation)
                    sSQL = sSQL & "," & SQLFormat(sContactFirstName)
                    sSQL = sSQL & "," & SQLFormat(sContactLastName)
                    sSQL = sSQL & "," & SQLFormat(sSupplierName)
                    sSQL = sSQL & "," & SQLFormat(sSupplierAddress1)
                    sSQL = sSQL & "," & SQLFormat(sSupplierAddress2)
                    sSQL = sSQL & "," & SQLFormat(sSupplierCity)
                    sSQL = sSQL & "," & SQLFormat(sSupplierStateCd)
                    sSQL = sSQL & "," & SQLFormat(sSupplierZipCd)
                    ' The date string built above is parsed again and formatted before it goes to
                    ' SQLFormat.
                    sSQL = sSQL & "," & SQLFormat(CDate(sInvoiceDt).ToString(StandardDateFormat))
                    sSQL = sSQL & "," & SQLFormat(sRedeemedYr)
                    sSQL = sSQL & "," & SQLFormat(sRedeemedMo)
                    ' The amount and the two counts pass through CStr and SQLFormat like the text
                    ' values, into NUMERIC columns.
                    sSQL = sSQL & "," & SQLFormat(CStr(dInvoiceAmount))
                    sSQL = sSQL & "," & SQLFormat(CStr(lNumberBreastfed))
                    sSQL = sSQL & "," & SQLFormat(CStr(lNumberNonBreastfed))

                    'Bank_Name, Bank_Address1, Bank_Address2, Bank_City, Bank_State_Cd, Bank_Zip_Cd
                    sSQL = sSQL & "," & SQLFormat(sBankName)        'Bank_Name
                    sSQL = sSQL & "," & SQLFormat(sBankAddress1)    'Bank_Address1
                    sSQL = sSQL & "," & SQLFormat(sBankAddress2)    'Bank_Address2
                    sSQL = sSQL & "," & SQLFormat(sBankCity)        'Bank_City
                    sSQL = sSQL & "," & SQLFormat(sBankStateCd)     'Bank_State_Cd
                    sSQL = sSQL & "," & SQLFormat(sBankZipCd)       'Bank_Zip_Cd
                    sSQL = sSQL & "," & SQLFormat(sBankContactSalutation)       'Bank_Contact_Salutation
                    sSQL = sSQL & "," & SQLFormat(sBankContactFirstName)       'Bank_Contact_First_Name
                    sSQL = sSQL & "," & SQLFormat(sBankContactLastName)       'Bank_Contact_Last_Name
                    sSQL = sSQL & "," & SQLFormat(sBankContactTelephoneNbr)       'Bank_Contact_Telephone_Nbr
                    sSQL = sSQL & "," & SQLFormat(sBankABANbr)       'Bank_ABA_Nbr
                    sSQL = sSQL & "," & SQLFormat(sBankAccountNbr)  'Bank_Account_Nbr

                    sSQL = sSQL & "," & SQLFormat(sStateContactSalutation)       'Contact_Salutation
                    sSQL = sSQL & "," & SQLFormat(sStateContactFirstName)       'Contact_First_Name
                    sSQL = sSQL & "," & SQLFormat(sStateContactLastName)       'Contact_Last_Name
                    sSQL = sSQL & "," & SQLFormat(sContactTelephoneNbr)       'Contact_Telephone_Nbr

                    'Signature_Name, Signature_Title, Footer_Line_1, Footer_Line_2, Reference,
                    'Return_Address_1, Return_Address_2, Return_City, Return_State_Cd, Return_Zip_Cd,
                    sSQL = sSQL & "," & SQLFormat(sPayeeName)       'Signature_Name
                    sSQL = sSQL & "," & SQLFormat(sPayeeTitle)       'Signature_Title
                    sSQL = sSQL & "," & SQLFormat(sFooterLine1)       'Footer_Line_1
                    sSQL = sSQL & "," & SQLFormat(sFooterLine2)       'Footer_Line_2
                    ' Reference receives the ExpressMailRef property value.
                    sSQL = sSQL & "," & SQLFormat(mExpressMailRef)       'Reference
                    sSQL = sSQL & "," & SQLFormat(sReturnAddress1)       'Return_Address_1
                    sSQL = sSQL & "," & SQLFormat(sReturnAddress2)       'Return_Address_2
                    sSQL = sSQL & "," & SQLFormat(sReturnCity)       'Return_City
                    sSQL = sSQL & "," & SQLFormat(sReturnStateCd)       'Return_State_Cd
                    sSQL = sSQL & "," & SQLFormat(sReturnZipCd)       'Return_Zip_Cd

                    ' Invoice and original invoice IDs are written as digits, the original being 0
                    ' when nothing is adjusted.
                    sSQL = sSQL & "," & mInvoiceID
                    sSQL = sSQL & "," & mlOriginalInvoiceID
                    sSQL = sSQL & ") "

                    DBHelper.ExecuteNonQuery(sSQL)

                End If

                oStateProfileInvoiceLetterDS = Nothing

            End If

        Catch ex As Exception
            'throw generic exception
            Throw ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Reads the staging table and copies it into a new DataSet holding one typed table named
    ''' RebateInvoicePrint_ttx, whose columns mirror the staging table in count, name, type and
    ''' string width.
    ''' </summary>
    Private Function GetInvoicePrintDataset(ByVal tableName As String) As DataSet
        Dim mDataSet As DataSet
        Dim mDataTable As DataTable
        Dim mDataColumn As DataColumn
        Dim mDataSetReport As DataSet
        Dim mDataRow As DataRow
        Dim mDataRowTemp As DataRow
        Dim i As Integer

        Try
            mDataSet = DBHelper.ExecuteDataSet("SELECT * FROM " & tableName)

            'load returned dataset into temp table
            mDataSetReport = New DataSet

            'create the temp table, columns and load datarows
            mDataTable = New DataTable
            mDataTable.TableName = "RebateInvoicePrint_ttx"

            'define table columns
            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "LineType"
            ' System.Type.GetType with a full type name supplies each column's .NET type; string
            ' columns get a MaxLength equal to their SQL width.
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 1
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "Supplier_ID"
            ' NUMERIC staging columns map to Int64 or Double here; the typed column converts each
            ' value when it is assigned.
            mDataColumn.DataType = System.Type.GetType("System.Int64")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "ContactNameSalutation"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 25
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "ContactNameFirst"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 20
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "ContactNameLast"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 25
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "SupplierName"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 50
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "SupplierAddress1"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 50
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "SupplierAddress2"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 50
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "SupplierCity"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 30
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "SupplierSt"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 2
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "SupplierZip"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 9
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "Invoice_Nbr"
            mDataColumn.DataType = System.Type.GetType("System.Int64")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "Invoice_Dt"
            mDataColumn.DataType = System.Type.GetType("System.DateTime")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "Product_ID"
            mDataColumn.DataType = System.Type.GetType("System.Int64")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "Product_Desc"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 100
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "Agreement_ID"
            mDataColumn.DataType = System.Type.GetType("System.Int64")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "Schedule_ID"
            mDataColumn.DataType = System.Type.GetType("System.Int64")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "OrigRebate_Per_Unit"
            mDataColumn.DataType = System.Type.GetType("System.Double")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "ParticipationDate"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 6
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "OrigCalculatedUnitsPurchased"
            mDataColumn.DataType = System.Type.GetType("System.Int64")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "OrigRebateDollars"
            mDataColumn.DataType = System.Type.GetType("System.Double")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "CurCalculatedUnitsPurchased"
            mDataColumn.DataType = System.Type.GetType("System.Int64")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "CurRebateDollars"
            mDataColumn.DataType = System.Type.GetType("System.Double")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "AdjCalculatedUnitsPurchased"
            mDataColumn.DataType = System.Type.GetType("System.Int64")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "AdjRebateDollars"
            mDataColumn.DataType = System.Type.GetType("System.Double")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "BalancePriorStmt"
            mDataColumn.DataType = System.Type.GetType("System.Double")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "Invoice_Amt"
            mDataColumn.DataType = System.Type.GetType("System.Double")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "CurrentBalanceDue"
            mDataColumn.DataType = System.Type.GetType("System.Double")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "Tran_Type_Cd"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 1
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "Tran_Dt"
            mDataColumn.DataType = System.Type.GetType("System.DateTime")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "Tran_Amt"
            mDataColumn.DataType = System.Type.GetType("System.Double")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "Issue_Yr"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 4
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            ' Issue_mo differs in case from ISSUE_MO; DataRow lookups by name fall back to a
            ' case-insensitive match, so the copy still pairs them.
            mDataColumn.ColumnName = "Issue_mo"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 2
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "CurRebate_Per_Unit"
            mDataColumn.DataType = System.Type.GetType("System.Double")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "Adj_To_Invoice_ID"
            mDataColumn.DataType = System.Type.GetType("System.Int64")
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "REDEEMEDYR"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 4
            mDataTable.Columns.Add(mDataColumn)

            mDataColumn = New DataColumn
            mDataColumn.ColumnName = "REDEEMEDMO"
            mDataColumn.DataType = System.Type.GetType("System.String")
            mDataColumn.MaxLength = 2
            mDataTable.Columns.Add(mDataColumn)

            'create the records
            'copy data out of passed dataset
            For Each mDataRowTemp In mDataSet.Tables(0).Rows

                mDataRow = mDataTable.NewRow

                For i = 0 To mDataSet.Tables(0).Columns.Count - 1
                    mDataRow(mDataTable.Columns(i).ColumnName) = mDataRowTemp(mDataTable.Columns(i).ColumnName)
                Next
                mDataTable.Rows.Add(mDataRow)
            Next

            ' The typed table is added only after all rows are copied, so the returned DataSet
            ' holds exactly this one table.
            mDataSetReport.Tables.Add(mDataTable)

            Return mDataSetReport

        Catch ex As Exception
            Throw ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try


    End Function


    ''' <summary>
    ''' Same copy pattern for the letter staging table, producing RebateInvoiceLetter_ttx with at
    ''' most one row; its column count must stay equal to the letter table's, since the loop indexes
    ''' these columns by the staging column count.
    ''' </summary>
    Private Function GetInvoiceLetterDataset(ByVal tableName As String) As DataSet
        Dim oDataSet As DataSet
        Dim oDataTable As DataTable
        Dim oDataColumn As DataColumn
        Dim oDataSetReport As DataSet
        Dim oDataRow As DataRow
        Dim oDataRowTemp As DataRow
        Dim i As Integer

        Try
            oDataSet = DBHelper.ExecuteDataSet("SELECT * from " + tableName)

            'load returned dataset into temp table
            oDataSetReport = New DataSet

            'create the temp table, columns and load datarows
            oDataTable = New DataTable
            oDataTable.TableName = "RebateInvoiceLetter_ttx"

            'define table columns
            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "State_Name"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 50
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            ' Names here mix cases differently from the staging table; the case-insensitive name
            ' lookup in the copy loop still pairs them.
            oDataColumn.ColumnName = "Supplier_CONTACT_SALUTATION"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 5
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "Supplier_CONTACT_FIRST_NAME"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 20
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "Supplier_CONTACT_LAST_NAME"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 25
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "SUPPLIER_NAME"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 50
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "Supplier_ADDRESS1"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 50
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "Supplier_ADDRESS2"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 50
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "Supplier_CITY"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 30
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "Supplier_STATE_CD"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 2
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "Supplier_ZIP_CD"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 9
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "Invoice_Dt"
            oDataColumn.DataType = System.Type.GetType("System.DateTime")
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "Redeemed_Year"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 4
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "Redeemed_Month"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 2
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "Invoice_Amount"
            ' Invoice_Amount and the two counts are typed Double and Int64, so the numeric staging
            ' values convert when copied.
            oDataColumn.DataType = System.Type.GetType("System.Double")
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "Nbr_Breastfed"
            oDataColumn.DataType = System.Type.GetType("System.Int64")
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "Nbr_NonBreastfed"
            oDataColumn.DataType = System.Type.GetType("System.Int64")
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "BANK_NAME"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 50
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "BANK_ADDRESS1"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 50
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "BANK_ADDRESS2"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 50
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "BANK_CITY"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 30
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "BANK_STATE_CD"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 2
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "BANK_ZIP_CD"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 9
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "BANK_CONTACT_SALUTATION"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 5
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "BANK_CONTACT_FIRST_NAME"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 20
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "BANK_CONTACT_LAST_NAME"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 25
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "BANK_CONTACT_TELEPHONE_NBR"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 20
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "BANK_ABA_NBR"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 25
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "BANK_ACCOUNT_NBR"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 25
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "CONTACT_SALUTATION"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 5
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "CONTACT_FIRST_NAME"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 20
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "CONTACT_LAST_NAME"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 25
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "CONTACT_TELEPHONE_NBR"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 20
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "SIGNATURE_NAME"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 50
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "SIGNATURE_TITLE"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 50
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "FOOTER_LINE_1"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 70
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "FOOTER_LINE_2"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 70
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "REFERENCE"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 40
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "RETURN_ADDRESS_1"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 50
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "RETURN_ADDRESS_2"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 50
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "RETURN_CITY"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 30
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "RETURN_STATE_CD"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 2
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "RETURN_ZIP_CD"
            oDataColumn.DataType = System.Type.GetType("System.String")
            oDataColumn.MaxLength = 9
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "Invoice_Nbr"
            oDataColumn.DataType = System.Type.GetType("System.Int64")
            oDataTable.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "Adj_To_Invoice_ID"
            oDataColumn.DataType = System.Type.GetType("System.Int64")
            oDataTable.Columns.Add(oDataColumn)
            'create the records
            'copy data out of passed dataset
            For Each oDataRowTemp In oDataSet.Tables(0).Rows

                oDataRow = oDataTable.NewRow


                For i = 0 To oDataSet.Tables(0).Columns.Count - 1
                    oDataRow(oDataTable.Columns(i).ColumnName) = oDataRowTemp(oDataTable.Columns(i).ColumnName)
                Next


                oDataTable.Rows.Add(oDataRow)

            Next

            oDataSetReport.Tables.Add(oDataTable)

            Return oDataSetReport

        Catch ex As Exception
            Throw ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

End Class
