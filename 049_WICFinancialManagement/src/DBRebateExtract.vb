' Holds one rebate extract record in memory and writes it as a single row to the REBATEEXTRACT
' table. Callers set the properties first and then call Add. Add reads the values back through the
' property getters and builds an INSERT statement by joining strings. Text values go through
' SQLFormat, and both date strings are parsed and rewritten in StandardDateFormat. The statement
' runs through DBHelper, and the shared connection is then closed only when no transaction is
' open.
Imports WIC.Common
Imports System.Data

''' <summary>
''' Class file to access function related to rebate extract data.
''' </summary>
Public Class DBRebateExtract
    Inherits FinancialReportsBase

#Region "Constants"

    ' Operations allowed on table
    Private Const REBATE_EXTRACT_ADD As String = "REBATE EXTRACT ADD"

#End Region

#Region "Class Variables"

    ''' <summary>
    ''' The supplier through invoice IDs are kept as Long, but their properties read and write
    ''' Integer. Only Integer-range values reach them through the setters, so the CInt in each
    ''' getter cannot overflow.
    ''' </summary>
    Private mSupplier_ID As Long
    Private mAgreement_ID As Long
    Private mSchedule_ID As Long
    Private mProduct_ID As Long
    Private mInvoice_ID As Long
    ''' <summary>
    ''' Text fields such as this one pass through SQLFormat in Add, while numeric fields are
    ''' appended without it.
    ''' </summary>
    Private mBase_Food_Category_ID As String
    Private mUOM_CD As String
    Private mIssue_YR As Integer
    Private mIssue_MO As Integer
    Private mRedeemed_YR As Integer
    Private mRedeemed_MO As Integer
    ''' <summary>
    ''' Single fields (rebate per unit, paid amount, item price) are appended to the SQL by
    ''' Single-to-string conversion, without SQLFormat.
    ''' </summary>
    Private mRebate_Per_Unit As Single
    Private mSerialNO As String
    Private mFoodInstrumentSetID As Long
    ''' <summary>
    ''' The dates are held as strings and only parsed in Add. An unparseable value is accepted when
    ''' set, but Convert.ToDateTime then throws a FormatException during Add.
    ''' </summary>
    Private mIssuedDate As String
    Private mPaidDate As String
    Private mPaidAmt As Single
    Private mVendorID As String
    Private mPeerGroup As String
    Private mPhysicalZip As String
    ''' <summary>
    ''' Kept as Long but exposed through an Integer property, the same as the ID fields.
    ''' </summary>
    Private mUnits As Long
    Private mDistributionItemID As String
    Private mFoodInstrumentType As String
    Private mItemPrice As Single
    Private mDeliverySystemType As String
    Private mFoodinstrumentID As Long
#End Region

#Region "Properties"
    ''' <summary>
    ''' Widens from Integer on set and narrows with CInt on get. For example, setting 1234 stores
    ''' 1234 as a Long and returns 1234.
    ''' </summary>
    Public Property Supplier_ID() As Integer
        Get

            Return CInt(mSupplier_ID)

        End Get
        Set(value As Integer)

            mSupplier_ID = value

        End Set
    End Property

    Public Property Agreement_ID() As Integer
        Get

            Return CInt(mAgreement_ID)

        End Get
        Set(value As Integer)

            mAgreement_ID = value

        End Set
    End Property

    Public Property Schedule_ID() As Integer
        Get

            Return CInt(mSchedule_ID)

        End Get
        Set(value As Integer)

            mSchedule_ID = value

        End Set
    End Property

    Public Property Product_ID() As Integer
        Get

            Return CInt(mProduct_ID)

        End Get
        Set(value As Integer)

            mProduct_ID = value

        End Set
    End Property

    Public Property Invoice_ID() As Integer
        Get

            Return CInt(mInvoice_ID)

        End Get
        Set(value As Integer)

            mInvoice_ID = value

        End Set
    End Property

    Public Property Base_Food_Category_ID() As String
        Get

            Return mBase_Food_Category_ID

        End Get
        Set(value As String)

            mBase_Food_Category_ID = value

        End Set
    End Property

    Public Property UOM_CD() As String
        Get

            Return mUOM_CD

        End Get
        Set(value As String)

            mUOM_CD = value

        End Set
    End Property

    Public Property Issue_YR() As Integer
        Get

            Return mIssue_YR

        End Get
        Set(value As Integer)

            mIssue_YR = value

        End Set
    End Property

    Public Property Issue_MO() As Integer
        Get

            Return mIssue_MO

        End Get
        Set(value As Integer)

            mIssue_MO = value

        End Set
    End Property

    Public Property Redeemed_YR() As Integer
        Get

            Return mRedeemed_YR

        End Get
        Set(value As Integer)

            mRedeemed_YR = value

        End Set
    End Property

    Public Property Redeemed_MO() As Integer
        Get

            Return mRedeemed_MO

        End Get
        Set(value As Integer)

            mRedeemed_MO = value

        End Set
    End Property

    Public Property Rebate_Per_Unit() As Single
        Get

            Return mRebate_Per_Unit

        End Get
        Set(value As Single)

            mRebate_Per_Unit = value

        End Set
    End Property

    Public Property SerialNo() As String
        Get

            Return mSerialNO

        End Get
        Set(value As String)

            mSerialNO = value

        End Set
    End Property

    Public Property FoodInstrumentSetID() As Long
        Get

            Return mFoodInstrumentSetID

        End Get
        Set(value As Long)

            mFoodInstrumentSetID = value

        End Set
    End Property

    ''' <summary>
    ''' Must hold text that Convert.ToDateTime accepts before Add is called. A Nothing value does
    ''' not fail; it is written as DateTime.MinValue in StandardDateFormat.
    ''' </summary>
    Public Property IssuedDate() As String
        Get

            Return mIssuedDate

        End Get
        Set(value As String)

            mIssuedDate = value

        End Set
    End Property

    Public Property PaidDate() As String
        Get

            Return mPaidDate

        End Get
        Set(value As String)

            mPaidDate = value

        End Set
    End Property

    Public Property PaidAmt() As Single
        Get

            Return mPaidAmt

        End Get
        Set(value As Single)

            mPaidAmt = value

        End Set
    End Property

    Public Property VendorID() As String
        Get

            Return mVendorID

        End Get
        Set(value As String)

            mVendorID = value

        End Set
    End Property

    Public Property PeerGroup() As String
        Get

            Return mPeerGroup

        End Get
        Set(value As String)

            mPeerGroup = value

        End Set
    End Property

    Public Property PhysicalZip() As String
        Get

            Return mPhysicalZip

        End Get
        Set(value As String)

            mPhysicalZip = value

        End Set
    End Property

    ''' <summary>
    ''' The Integer value is widened into the Long field on set and narrowed back with CInt on get.
    ''' </summary>
    Public Property Units() As Integer
        Get

            Return CInt(mUnits)

        End Get
        Set(value As Integer)

            mUnits = value

        End Set
    End Property

    Public Property DistributionItemID() As String
        Get

            Return mDistributionItemID

        End Get
        Set(value As String)

            mDistributionItemID = value

        End Set
    End Property

    Public Property FoodInstrumentType() As String
        Get

            Return mFoodInstrumentType

        End Get
        Set(value As String)

            mFoodInstrumentType = value

        End Set
    End Property

    Public Property ItemPrice() As Single
        Get

            Return mItemPrice

        End Get
        Set(value As Single)

            mItemPrice = value

        End Set
    End Property

    Public Property DeliverySystemType() As String
        Get

            Return mDeliverySystemType

        End Get
        Set(value As String)

            mDeliverySystemType = value

        End Set
    End Property

    Public Property FoodInstrumentID() As Long
        Get

            Return mFoodinstrumentID

        End Get
        Set(value As Long)

            mFoodinstrumentID = value

        End Set
    End Property

#End Region

#Region "Functions"

    ''' <summary>
    ''' Add a rebate extract row to the database
    ''' </summary>
    Public Sub Add()

        Dim lsSQL As String
        Dim lotException As Exception

        ' The column list and the VALUES list are matched by position: 28 columns and 28 values in
        ' the same order. Adding or moving a column means putting its value at the same position
        ' below.
        Try
            'Add row Rebateextract table.
            lsSQL = "INSERT INTO " & gsQualifier & ".REBATEEXTRACT ("
            lsSQL &= "SUPPLIERID"
            lsSQL &= ", AGREEMENTID"
            lsSQL &= ", SCHEDULEID"
            lsSQL &= ", PRODUCTID"
            lsSQL &= ", INVOICEID"
            lsSQL &= ", BASEFOODCATEGORYID"
            lsSQL &= ", UOMCD"
            lsSQL &= ", ISSUEYR"
            lsSQL &= ", ISSUEMO"
            lsSQL &= ", REDEEMEDYR"
            lsSQL &= ", REDEEMEDMO"
            lsSQL &= ", REBATEPERUNIT"
            lsSQL &= ", SERIALNO"
            lsSQL &= ", DELIVERYSYSTEMTYPE"
            lsSQL &= ", FOODINSTRUMENTSETID"
            lsSQL &= ", FOODINSTRUMENTID"
            lsSQL &= ", ISSUEDDATE"
            lsSQL &= ", PAIDDATE"
            lsSQL &= ", PAIDAMT"
            lsSQL &= ", VENDORID"
            lsSQL &= ", PEERGROUP"
            lsSQL &= ", PHYSICALZIPCODE"
            lsSQL &= ", UNITS"
            lsSQL &= ", CREATEUSERID"
            lsSQL &= ", CREATEDTTM"
            lsSQL &= ", DISTRIBUTIONITEMID"
            lsSQL &= ", FOODINSTRUMENTTYPE"
            lsSQL &= ", ITEMPRICE"
            lsSQL &= ") VALUES ("
            ' Numeric properties are written unquoted. With Supplier_ID 12 and Agreement_ID 7, the
            ' values part starts "VALUES (12, 7".
            lsSQL &= Supplier_ID
            lsSQL &= ", " & Agreement_ID
            lsSQL &= ", " & Schedule_ID
            lsSQL &= ", " & Product_ID
            lsSQL &= ", " & Invoice_ID
            lsSQL &= ", " & SQLFormat(Base_Food_Category_ID)
            lsSQL &= ", " & SQLFormat(UOM_CD)
            lsSQL &= ", " & Issue_YR
            lsSQL &= ", " & Issue_MO
            lsSQL &= ", " & Redeemed_YR
            lsSQL &= ", " & Redeemed_MO
            lsSQL &= ", " & Rebate_Per_Unit
            lsSQL &= ", " & SQLFormat(SerialNo)
            lsSQL &= ", " & SQLFormat(DeliverySystemType)
            lsSQL &= ", " & FoodInstrumentSetID
            lsSQL &= ", " & FoodInstrumentID
            ' Each date string is parsed and reformatted, so the database gets StandardDateFormat
            ' whatever form the caller used. A parse failure here stops Add before any SQL is
            ' executed.
            lsSQL &= ", " & SQLFormat(Convert.ToDateTime(IssuedDate).ToString(StandardDateFormat))
            lsSQL &= ", " & SQLFormat(Convert.ToDateTime(PaidDate).ToString(StandardDateFormat))
            lsSQL &= ", " & PaidAmt
            lsSQL &= ", " & SQLFormat(VendorID)
            lsSQL &= ", " & SQLFormat(PeerGroup)
            lsSQL &= ", " & SQLFormat(PhysicalZip)
            lsSQL &= ", " & Units
            lsSQL &= ", " & SQLFormat("")
            ' The creation timestamp is today's date with no time part, because Now.Date truncates
            ' to midnight.
            lsSQL &= ", " & SQLFormat(Now.Date.ToString(StandardDateFormat))
            lsSQL &= ", " & SQLFormat(DistributionItemID)
            lsSQL &= ", " & SQLFormat(FoodInstrumentType)
            lsSQL &= ", " & ItemPrice
            lsSQL &= ")"
            ' Runs the finished statement through DBHelper's shared connection. No affected-row
            ' count is read.
            DBHelper.ExecuteNonQuery(lsSQL)

        Catch loEx As Exception

            ' Any failure, from date parsing or from execution, is handed back to the caller. The
            ' Finally block still runs as the exception leaves the method.
            lotException = loEx

            Throw lotException

        Finally

            ' Closing is skipped while DBHelper reports an open transaction, so several Add calls
            ' can share one transaction and its connection. Outside a transaction, each Add closes
            ' the connection after its insert.
            If DBHelper.inTransaction = False Then

                ' Close is only called when the connection is actually open.
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                    DBHelper.DatabaseConnection.Close()

                End If

            End If

        End Try

    End Sub

#End Region

End Class
