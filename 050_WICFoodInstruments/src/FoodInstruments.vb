' Business objects for food instruments and their item details, print records, print info, print
' list entries and rejections, each paired with a collection class whose default Item property
' casts base-collection entries to that type. Each object's InitObject assigns FieldMappings from
' a matching mapping class, loads FieldValues from those mappings, and then resets its own fields.
' Throughout, 0 and the default Date act as the "no value" marker, and the SQL builders turn that
' marker into NULL. FoodInstrumentItemDetail and FoodInstrumentPrint build INSERT statements as
' plain text, doubling single quotes inside text values. FoodInstruments answers whether every
' instrument counted as unpaid carries a voided date.
Imports DRALENIA.BPDS.Base

Imports WIC.FoodInstruments.Mapping
Imports WIC.Common

''' <summary>
''' Holds one item line of a food instrument: category and subcategory codes, distribution item,
''' quantity and transaction type, plus audit fields. The INSERT built by CreateInsert covers only
''' the item and audit columns; HouseholdChangeEBTId, FoodInstrumentSetId and Filename are not part
''' of it.
''' </summary>
Public Class FoodInstrumentItemDetail
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"
    Private mDetailItemId As Integer
    Private mFoodInstrumentId As Integer
    ''' <summary>
    ''' Blank or whitespace-only text here is written as NULL by CreateInsert, not as an empty
    ''' string.
    ''' </summary>
    Private mFoodCategoryCode As String
    Private mFoodSubCategoryCode As String
    Private mDistributionItemId As Integer
    ''' <summary>
    ''' Decimal so fractional quantities survive; CreateInsert writes it unquoted in its default
    ''' string form.
    ''' </summary>
    Private mItemQuantity As Decimal
    ''' <summary>
    ''' Held as text, although CreateInsert's first overload takes the transaction type as an
    ''' Integer.
    ''' </summary>
    Private mTransactionTypeId As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    Private mHouseholdChangeEBTId As Integer
    Private mFoodInstrumentSetId As Integer
    Private mFilename As String

#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Read inside CreateInsert. A positive value set before the call is written as the row key; 0
    ''' or less lets SQL compute the next key instead.
    ''' </summary>
    Public Property DetailItemId() As Integer
        Get
            Return mDetailItemId
        End Get
        Set(ByVal value As Integer)
            mDetailItemId = value
        End Set
    End Property

    Public Property FoodInstrumentId() As Integer
        Get
            Return mFoodInstrumentId
        End Get
        Set(ByVal value As Integer)
            mFoodInstrumentId = value
        End Set
    End Property

    Public Property FoodCategoryCode() As String
        Get
            Return mFoodCategoryCode
        End Get
        Set(ByVal value As String)
            mFoodCategoryCode = value
        End Set
    End Property

    Public Property FoodSubCategoryCode() As String
        Get
            Return mFoodSubCategoryCode
        End Get
        Set(ByVal value As String)
            mFoodSubCategoryCode = value
        End Set
    End Property

    Public Property DistributionItemId() As Integer
        Get
            Return mDistributionItemId
        End Get
        Set(ByVal value As Integer)
            mDistributionItemId = value
        End Set
    End Property

    Public Property ItemQuantity() As Decimal
        Get
            Return mItemQuantity
        End Get
        Set(ByVal value As Decimal)
            mItemQuantity = value
        End Set
    End Property

    Public Property TransactionTypeId() As String
        Get
            Return mTransactionTypeId
        End Get
        Set(ByVal value As String)
            mTransactionTypeId = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

    Public Property HouseholdChangeEBTId() As Integer
        Get
            Return mHouseholdChangeEBTId
        End Get
        Set(ByVal value As Integer)
            mHouseholdChangeEBTId = value
        End Set
    End Property

    Public Property FoodInstrumentSetId() As Integer
        Get
            Return mFoodInstrumentSetId
        End Get
        Set(ByVal value As Integer)
            mFoodInstrumentSetId = value
        End Set
    End Property

    Public Property Filename() As String
        Get
            Return mFilename
        End Get
        Set(ByVal value As String)
            mFilename = value
        End Set
    End Property

#End Region

#Region "Public Methods"

    ' constructor
    Sub New()

    End Sub

    '--------------------------------------------------------------------------------
    ' Init Object - Required
    '--------------------------------------------------------------------------------
    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned first because the next line loads FieldValues from it.
        FieldMappings = FoodInstrumentItemDetailMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        ' Assigning Nothing to an Integer, Decimal or Date field stores 0, 0D or
        ' DateTime.MinValue, which the SQL helpers below read as "no value".
        mDetailItemId = Nothing
        mFoodInstrumentId = Nothing
        ' Text fields start as empty strings rather than Nothing. This matters because
        ' CreateInsert calls Trim on the category codes and would fail on Nothing.
        mFoodCategoryCode = ""
        mFoodSubCategoryCode = ""
        mDistributionItemId = Nothing
        mItemQuantity = Nothing
        mTransactionTypeId = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mHouseholdChangeEBTId = Nothing
        mFoodInstrumentSetId = Nothing
        mFilename = ""
    End Sub

    '--------------------------------------------------------------------------------
    ' CreateInsert Method
    '--------------------------------------------------------------------------------
    Public Function CreateInsert(ByVal fiID As Integer, _
                                 ByVal Cat As String, _
                                 ByVal Subcat As String, _
                                 ByVal DistributionItemID As Integer, _
                                 ByVal ItemQuantity As Decimal, _
                                 ByVal TransactionTypeID As Integer, _
                                 ByVal CreateUserID As String, _
                                 Optional ByVal IsTempEBTSave As Boolean = False) As String

        ' The statement is built in three stages. First the branch below chooses the table, column
        ' list and key. Then the category values are added, and finally the numbers, user and
        ' audit values.
        Dim retval As String = ""

        ' Temp saves always go to the pending table with a computed key; DetailItemId is not
        ' consulted on this path.
        If IsTempEBTSave Then
            ' The key is one more than the largest DetailItemID already in the pending table. On
            ' an empty table coalesce turns the NULL max into 0, so the key is 1. Example:
            ' existing ids 4 and 9 give @id = 10.
            retval = _
      " declare @id int " & _
      "set @id = (select coalesce(max(DetailItemID), 0) + 1 From EBTPending_FoodInstrumentItemDetail)" & _
      " insert into EBTPENDING_FOODINSTRUMENTITEMDETAIL" & _
      " (DetailItemId" & _
      ", FoodInstrumentId" & _
      ", FoodCategoryCd" & _
      ", FoodSubcategoryCd" & _
      ", DistributionItemID" & _
      ", ItemQuantity" & _
      ", TransactionTypeID" & _
      ", CreateUserID" & _
      ", CreateDtTm" & _
      ", ModifyUserId" & _
      ", ModifyDtTm" & _
      ")" & _
      " values ( @id, " & _
      fiID & ", "
        Else
            ' Only a positive DetailItemId is written as the key. The 0 left by InitObject falls
            ' through to the computed-key branch.
            If DetailItemId > 0 Then
                retval = _
      " insert into FoodInstrumentItemDetail" & _
      " (DetailItemId" & _
      ", FoodInstrumentId" & _
      ", FoodCategoryCd" & _
      ", FoodSubcategoryCd" & _
      ", DistributionItemID" & _
      ", ItemQuantity" & _
      ", TransactionTypeID" & _
      ", CreateUserID" & _
      ", CreateDtTm" & _
      ", ModifyUserId" & _
      ", ModifyDtTm" & _
      ")" & _
      " values ( " & _
      DetailItemId & ", " & _
      fiID & ", "
            Else
                ' Same next-key rule as the temp branch, but computed over
                ' FoodInstrumentItemDetail itself.
                retval = _
      " declare @id int " & _
      "set @id = (select coalesce(max(DetailItemID), 0) + 1 From FoodInstrumentItemDetail)" & _
      " insert into FoodInstrumentItemDetail" & _
      " (DetailItemId" & _
      ", FoodInstrumentId" & _
      ", FoodCategoryCd" & _
      ", FoodSubcategoryCd" & _
      ", DistributionItemID" & _
      ", ItemQuantity" & _
      ", TransactionTypeID" & _
      ", CreateUserID" & _
      ", CreateDtTm" & _
      ", ModifyUserId" & _
      ", ModifyDtTm" & _
      ")" & _
      " values ( @id, " & _
      fiID & ", "
            End If
        End If


        ' Every branch leaves the values list open after the instrument id and a comma, so each
        ' appended piece ends with ", " except the last. A blank or whitespace-only category
        ' becomes NULL. Otherwise the value is quoted with its quotes doubled, so A'B is written
        ' as 'A''B'. Cat must not be Nothing, since Trim is called on it.
        If Cat.Trim = String.Empty Then
            retval = retval + "NULL, "
        Else
            retval = retval + "'" & Replace(Cat, "'", "''") & "', "
        End If
        ' Same NULL-or-quoted rule for the subcategory; Subcat must not be Nothing either.
        If Subcat.Trim = String.Empty Then
            retval = retval + "NULL, "
        Else
            retval = retval + "'" & Replace(Subcat, "'", "''") & "', "
        End If
        ' Numbers are appended unquoted in their default string form. A distribution item or
        ' quantity of 0 is written as 0, not NULL, because no helper is used here.
        retval = _
        retval & _
        DistributionItemID & ", " & _
        ItemQuantity & ", " & _
        TransactionTypeID & ", "
        ' In VB, a Nothing string compares equal to "", so Nothing and empty text both give NULL.
        ' Sql4String also turns whitespace-only text into NULL and supplies the trailing comma.
        If CreateUserID = "" Then
            retval = retval + "NULL, "
        Else
            retval = retval + Sql4String(CreateUserID)
        End If
        ' CreateDtTm is always the current local time, written as text by ToString in the current
        ' culture's format. The modify user and time are always NULL for a new row.
        retval = retval + _
                "'" & Now.ToString() & "', " & _
                "NULL" & _
                ", " & _
                "NULL"
        ' Closes the values list. Example on the computed-key path: fiID 12, Cat "A'B", Subcat "
        ' ", DistributionItemID 3, ItemQuantity 2.5 (period decimal separator), TransactionTypeID
        ' 1 and user "u1" give (@id, 12, 'A''B', NULL, 3, 2.5, 1, 'u1', '<now>', NULL, NULL).
        retval = retval + ") "

        ' The statement is returned as text; nothing here executes it.
        Return retval
    End Function

    ''' <summary>
    ''' Builds the insert from this object's own properties, with User as the creating user.
    ''' IsTempEBTSave stays False, so the row always targets FoodInstrumentItemDetail. DetailItemId
    ''' still decides between an explicit and a computed key.
    ''' </summary>
    Public Function CreateInsert(ByVal User As String) As String
        ' TransactionTypeId is text but fills an Integer parameter, so it must hold a whole number
        ' or the conversion fails before any SQL is built.
        Return CreateInsert(FoodInstrumentId, _
                            FoodCategoryCode, _
                            FoodSubCategoryCode, _
                            DistributionItemId, _
                            ItemQuantity, _
                            TransactionTypeId, _
                            User _
                            )
    End Function

#Region "Data Methods"
    '--------------------------------------------------------------------------------
    ' DB Data Methods - Override if data access is through tables
    ' Format and Clean data before writing to the database
    '--------------------------------------------------------------------------------

    Private Function Sql4Number(ByVal Number As Integer) As String
        ' An Integer compared with Nothing is compared with 0, so a zero value becomes NULL.
        ' Example: 0 gives "NULL, " and 7 gives "7, ".
        If Number = Nothing Then
            Return "NULL, "
        Else
            Return Number & ", "
        End If
    End Function

    ''' <summary>
    ''' Same as Sql4Number except that 0 is written as a literal 0. For every other value both
    ''' helpers give the same text.
    ''' </summary>
    Private Function Sql4NumberAllow0(ByVal Number As Integer) As String
        If Number = Nothing Then
            Return "0, "
        Else
            Return Number & ", "
        End If
    End Function

    ''' <summary>
    ''' Decimal Nothing is 0D, so 0 and 0.00 both give NULL. Other values use default formatting,
    ''' unquoted.
    ''' </summary>
    Private Function Sql4Decimal(ByVal Number As Decimal) As String
        If Number = Nothing Then
            Return "NULL, "
        Else
            Return Number & ", "
        End If
    End Function

    Private Function Sql4Boolean(ByVal value As Boolean) As String
        ' True maps to 'Y' and False to 'N'; there is no NULL case for a Boolean.
        If value = True Then
            Return "'Y', "
        Else
            Return "'N', "
        End If
    End Function

    Private Function Sql4Date(ByVal aDate As Date) As String
        ' DateTime.MinValue becomes NULL. Any other date keeps only its date part, in the current
        ' culture's short date format.
        If aDate = Nothing Then
            Return "NULL, "
        Else
            Return "'" & aDate.ToShortDateString() & "', "
        End If
    End Function

    Private Function Sql4DateTime(ByVal aDate As Date) As String
        ' Like Sql4Date, but the time is kept through the culture-dependent ToString.
        If aDate = Nothing Then
            Return "NULL, "
        Else
            Return "'" & aDate.ToString() & "', "
        End If
    End Function

    Private Function Sql4String(ByVal aString As String) As String
        ' Nothing, empty and whitespace-only text all give NULL. Other text keeps its spaces, has
        ' its quotes doubled and is wrapped in single quotes. Example: " x'y " gives "' x''y ', ".
        If aString Is Nothing OrElse aString.Trim().Length() = 0 Then
            Return "NULL, "
        Else
            Return "'" & aString.Replace("'", "''") & "', "
        End If
    End Function

#End Region

#End Region

#Region "Methods Overriden from BusinessObject"
    ''' <summary>
    ''' Empty, so this object checks no field rules before being saved.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
#End Region

End Class

''' <summary>
''' Typed view over the base collection. Item shadows the base indexer and casts with CType, so an
''' entry of another type raises InvalidCastException.
''' </summary>
Public Class FoodInstrumentItemDetails
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Public Properties"
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodInstrumentItemDetail
        Get
            Return CType(MyBase.Item(index), FoodInstrumentItemDetail)
        End Get
    End Property


#End Region

End Class

''' <summary>
''' Holds FoodInstrumentItem entries; FoodInstrumentListItem and FoodInstrumentPrintInfo each carry
''' one of these as their items.
''' </summary>
Public Class FoodInstrumentItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Public Properties"
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodInstrumentItem
        Get
            Return CType(MyBase.Item(index), FoodInstrumentItem)
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing for an empty collection instead of failing on index -1. Otherwise it returns
    ''' the entry at Count - 1, for example index 2 when there are three entries.
    ''' </summary>
    Public ReadOnly Property Last() As FoodInstrumentItem
        Get
            If Count = 0 Then
                Return Nothing
            End If
            Return Item(Count - 1)
        End Get
    End Property

#End Region

End Class

''' <summary>
''' Row for a list of food instruments: serial number, use window, household and participant, status
''' dates, delivery type and the instrument's items.
''' </summary>
Public Class FoodInstrumentListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"
    Private mFoodInstrumentId As Integer
    Private mSerialNo As String
    Private mIssuedDate As Date
    Private mFirstUseDate As Date
    Private mLastUseDate As Date
    Private mStateWicId As String
    Private mHouseholdId As String
    Private mFoodInstrumentSetId As Integer
    ''' <summary>
    ''' InitObject does not reset this flag, so a new object starts False and the value survives a
    ''' later InitObject call.
    ''' </summary>
    Private mSelected As Boolean
    Private mParticipantName As String
    Private mFirstName As String
    Private mMiddleInitial As String
    Private mLastName As String
    Private mVoidedDate As Date
    Private mReportedStolenDate As Date
    Private mReportedLostDate As Date
    Private mPaidDate As Date
    ''' <summary>
    ''' Starts as a new empty collection from the constructor and is replaced by InitObject.
    ''' </summary>
    Private mFoodInstrumentItems As FoodInstrumentItems
    Private mAgencyID As String
    Private mServiceSiteID As String
    Private mDeliverySystemType As String
#End Region

#Region "Public Properties"
    Public Property FoodInstrumentSetId() As Integer
        Get
            Return mFoodInstrumentSetId
        End Get
        Set(ByVal value As Integer)
            mFoodInstrumentSetId = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the collection object itself, so items added through it change this object's items.
    ''' </summary>
    Public Property FoodInstrumentItems() As FoodInstrumentItems
        Get
            Return mFoodInstrumentItems
        End Get
        Set(ByVal Value As FoodInstrumentItems)
            mFoodInstrumentItems = Value
        End Set
    End Property

    Public Property FoodInstrumentId() As Integer
        Get
            Return mFoodInstrumentId
        End Get
        Set(ByVal value As Integer)
            mFoodInstrumentId = value
        End Set
    End Property

    Public Property SerialNumber() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal value As String)
            mHouseholdId = value
        End Set
    End Property

    Public Property FirstUseDate() As Date
        Get
            Return mFirstUseDate
        End Get
        Set(ByVal Value As Date)
            mFirstUseDate = Value
        End Set
    End Property

    Public Property LastUseDate() As Date
        Get
            Return mLastUseDate
        End Get
        Set(ByVal Value As Date)
            mLastUseDate = Value
        End Set
    End Property

    Public Property IssuedDate() As Date
        Get
            Return mIssuedDate
        End Get
        Set(ByVal Value As Date)
            mIssuedDate = Value
        End Set
    End Property

    Public Property Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal Value As Boolean)
            mSelected = Value
        End Set
    End Property

    ''' <summary>
    ''' Built on every read from FirstName, MiddleInitial and LastName by
    ''' Utilities.BuildParticipantName. It has no setter; change the name parts instead.
    ''' </summary>
    Public ReadOnly Property ParticipantName() As String
        Get
            Return Utilities.BuildParticipantName(mFirstName, mMiddleInitial, mLastName)
        End Get
    End Property

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMiddleInitial = Value
        End Set
    End Property

    Public Property VoidedDate() As Date
        Get
            Return mVoidedDate
        End Get
        Set(ByVal value As Date)
            mVoidedDate = value
        End Set
    End Property

    Public Property ReportedStolenDate() As Date
        Get
            Return mReportedStolenDate
        End Get
        Set(ByVal value As Date)
            mReportedStolenDate = value
        End Set
    End Property

    Public Property ReportedLostDate() As Date
        Get
            Return mReportedLostDate
        End Get
        Set(ByVal value As Date)
            mReportedLostDate = value
        End Set
    End Property

    Public Property PaidDate() As Date
        Get
            Return mPaidDate
        End Get
        Set(ByVal value As Date)
            mPaidDate = value
        End Set
    End Property

    Public Property DeliverySystemType() As String
        Get
            Return mDeliverySystemType
        End Get
        Set(ByVal value As String)
            mDeliverySystemType = value
        End Set
    End Property

    Public Property AgencyID() As String
        Get
            Return mAgencyID
        End Get
        Set(ByVal value As String)
            mAgencyID = value
        End Set
    End Property

    Public Property ServiceSiteID() As String
        Get
            Return mServiceSiteID
        End Get
        Set(ByVal value As String)
            mServiceSiteID = value
        End Set
    End Property

#End Region

#Region "Public Methods"

    ' constructor
    Public Sub New()
        ' InitObject below assigns another new collection, so after construction the items
        ' collection is the one made there, and it is empty.
        mFoodInstrumentItems = New FoodInstrumentItems
        InitObject()
    End Sub


    '--------------------------------------------------------------------------------
    ' Init Object - Required
    '--------------------------------------------------------------------------------
    Protected Overrides Sub InitObject()
        ' Mappings come first because FieldValues is loaded from them.
        FieldMappings = FoodInstrumentListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mFoodInstrumentId = Nothing
        mFoodInstrumentSetId = Nothing
        mIssuedDate = Nothing
        mFirstUseDate = Nothing
        mLastUseDate = Nothing
        mStateWicId = ""
        mHouseholdId = ""
        mSerialNo = ""
        mParticipantName = ""
        mFirstName = ""
        mMiddleInitial = ""
        mLastName = ""
        ' VoidedDate, ReportedStolenDate, ReportedLostDate and Selected are not reset here; on a
        ' new object they hold their type defaults.
        mPaidDate = Nothing
        ' A fresh empty collection replaces any existing items, so calling InitObject again drops
        ' them.
        mFoodInstrumentItems = New FoodInstrumentItems
        mAgencyID = ""
        mServiceSiteID = ""
        mDeliverySystemType = ""
    End Sub
#End Region

#Region "Methods Overriden from BusinessObject"
    Public Overrides Sub Verify()

    End Sub
#End Region

End Class

''' <summary>
''' Typed collection of list rows; the cast in Item fails for entries of any other type.
''' </summary>
Public Class FoodInstrumentListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Public Properties"
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodInstrumentListItem
        Get
            Return CType(MyBase.Item(index), FoodInstrumentListItem)
        End Get
    End Property
#End Region

End Class

''' <summary>
''' Records one print of a food instrument: reason, machine, user, serial number, bank transit and
''' account numbers, and audit fields. It builds its own INSERT for the FoodInstrumentPrint table.
''' </summary>
Public Class FoodInstrumentPrint
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"
    ''' <summary>
    ''' Written exactly as held by CreateInsert, including 0; no key is computed for this table.
    ''' </summary>
    Private mFoodInstrumentPrintId As Integer
    Private mFoodInstrumentId As Integer
    Private mPrintReason As String
    Private mMachineId As String
    Private mUserId As String
    ''' <summary>
    ''' An Integer here, unlike the text serial numbers of FoodInstrumentListItem and
    ''' FoodInstrumentPrintInfo; CreateInsert writes it unquoted.
    ''' </summary>
    Private mSerialNumber As Integer
    Private mBankTransitNumber As String
    Private mAccountNumber As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region "Public Properties"
    Public Property FoodInstrumentPrintId() As Integer
        Get
            Return mFoodInstrumentPrintId
        End Get
        Set(ByVal value As Integer)
            mFoodInstrumentPrintId = value
        End Set
    End Property

    Public Property FoodInstrumentId() As Integer
        Get
            Return mFoodInstrumentId
        End Get
        Set(ByVal value As Integer)
            mFoodInstrumentId = value
        End Set
    End Property

    Public Property PrintReason() As String
        Get
            Return mPrintReason
        End Get
        Set(ByVal value As String)
            mPrintReason = value
        End Set
    End Property

    Public Property MachineId() As String
        Get
            Return mMachineId
        End Get
        Set(ByVal value As String)
            mMachineId = value
        End Set
    End Property

    Public Property UserId() As String
        Get
            Return mUserId
        End Get
        Set(ByVal value As String)
            mUserId = value
        End Set
    End Property

    Public Property SerialNumber() As Integer
        Get
            Return mSerialNumber
        End Get
        Set(ByVal value As Integer)
            mSerialNumber = value
        End Set
    End Property

    Public Property BankTransitNumber() As String
        Get
            Return mBankTransitNumber
        End Get
        Set(ByVal value As String)
            mBankTransitNumber = value
        End Set
    End Property

    Public Property AccountNumber() As String
        Get
            Return mAccountNumber
        End Get
        Set(ByVal value As String)
            mAccountNumber = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Runs InitObject so the mappings are loaded and the text fields start empty before any
    ''' property is read.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' Must precede FieldValues.Load, which reads these mappings.
        FieldMappings = FoodInstrumentPrintMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        ' Integer and Date fields set to Nothing become 0 and DateTime.MinValue, which
        ' CreateInsert treats as unset only for the two date columns.
        mFoodInstrumentPrintId = Nothing
        mFoodInstrumentId = Nothing
        mPrintReason = ""
        mMachineId = ""
        mUserId = ""
        mSerialNumber = Nothing
        mBankTransitNumber = ""
        mAccountNumber = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub


#Region "Methods Overriden from BusinessObject"
    ''' <summary>
    ''' Empty, so no field rules are checked for a print record.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
#End Region

    Public Function CreateInsert() As String
        ' All twelve columns are listed, and the key comes from FoodInstrumentPrintId as is. The
        ' ids and serial number go in unquoted. The four text fields are always quoted with
        ' doubled quotes, even when empty, so an empty PrintReason is stored as '' rather than
        ' NULL.
        Dim retval As String = _
        " INSERT INTO FoodInstrumentPrint" & _
        " (FOODINSTRUMENTPRINTID" & _
        ", FOODINSTRUMENTID" & _
        ", PRINTREASON" & _
        ", MACHINEID" & _
        ", USERID" & _
        ", SERIALNO" & _
        ", BANKTRANSITNUMBER" & _
        ", ACCOUNTNUMBER" & _
        ", CREATEUSERID" & _
        ", CREATEDTTM" & _
        ", MODIFYUSERID" & _
        ", MODIFYDTTM) " & _
        " values ( " & _
        FoodInstrumentPrintId() & ", " & _
         FoodInstrumentId() & ", '" & _
         Replace(PrintReason(), "'", "''") & "', '" & _
         Replace(MachineId(), "'", "''") & "', '" & _
         Replace(UserId(), "'", "''") & "', " & _
         SerialNumber() & ", '" & _
         Replace(BankTransitNumber(), "'", "''") & "', '" & _
        Replace(AccountNumber(), "'", "''") & "', "

        ' A Nothing string compares equal to "" as well, so an unset creating user becomes NULL.
        If CreateUserId = "" Then
            retval = retval + "NULL, "
        Else
            retval = retval + "'" & Replace(CreateUserId, "'", "''") & "', "
        End If
        ' DateTime.MinValue marks an unset time and becomes NULL; other times are written with
        ' ToString in the current culture.
        If CreateDate = Nothing Then
            retval = retval + "NULL, "
        Else
            retval = retval + "'" & CreateDate.ToString() & "', "
        End If
        ' Same NULL-or-quoted rule as the creating user, applied to the modifying user.
        If ModifyUserId = "" Then
            retval = retval + "NULL, "
        Else
            retval = retval + "'" & Replace(ModifyUserId, "'", "''") & "', "
        End If
        ' The last value has no trailing comma, so the closing parenthesis follows directly.
        ' Example: PrintReason "re'print" with no modify user or date ends with ..., 're''print',
        ' ..., NULL, NULL ).
        If ModifyDate = Nothing Then
            retval = retval + "NULL "
        Else
            retval = retval + "'" & ModifyDate.ToString() & "' "
        End If
        retval = retval + ") "

        Return retval
    End Function

#Region "Data Methods"
    '--------------------------------------------------------------------------------
    ' DB Data Methods - Override if data access is through tables
    ' Format and Clean data before writing to the database
    '--------------------------------------------------------------------------------

    Private Function Sql4Number(ByVal Number As Integer) As String
        ' These helpers match those of FoodInstrumentItemDetail. Each returns one SQL value plus
        ' ", ", with 0 or DateTime.MinValue standing for NULL.
        If Number = Nothing Then
            Return "NULL, "
        Else
            Return Number & ", "
        End If
    End Function

    Private Function Sql4NumberAllow0(ByVal Number As Integer) As String
        ' A zero id stays a literal 0 instead of becoming NULL.
        If Number = Nothing Then
            Return "0, "
        Else
            Return Number & ", "
        End If
    End Function

    Private Function Sql4Decimal(ByVal Number As Decimal) As String
        ' 0D compares equal to Nothing, so a zero amount gives NULL.
        If Number = Nothing Then
            Return "NULL, "
        Else
            Return Number & ", "
        End If
    End Function

    Private Function Sql4Boolean(ByVal value As Boolean) As String
        ' Never NULL: only 'Y' or 'N'.
        If value = True Then
            Return "'Y', "
        Else
            Return "'N', "
        End If
    End Function

    Private Function Sql4Date(ByVal aDate As Date) As String
        ' Only the date part is written, in the current culture's short format.
        If aDate = Nothing Then
            Return "NULL, "
        Else
            Return "'" & aDate.ToShortDateString() & "', "
        End If
    End Function

    Private Function Sql4DateTime(ByVal aDate As Date) As String
        ' Keeps the time as well; MinValue still gives NULL.
        If aDate = Nothing Then
            Return "NULL, "
        Else
            Return "'" & aDate.ToString() & "', "
        End If
    End Function

    Private Function Sql4String(ByVal aString As String) As String
        ' Whitespace-only text counts as empty; other text is quoted with its quotes doubled.
        If aString Is Nothing OrElse aString.Trim().Length() = 0 Then
            Return "NULL, "
        Else
            Return "'" & aString.Replace("'", "''") & "', "
        End If
    End Function

#End Region

End Class

''' <summary>
''' Per-instrument data for printing: member name, agency and site, use window, serial and MICRNo
''' text, a page-break marker and the instrument's items.
''' </summary>
Public Class FoodInstrumentPrintInfo
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"
    Private mFoodInstrumentSetId As Integer
    Private mFoodInstrumentId As Integer
    Private mStateWicId As String
    Private mMemberName As String
    Private mAgencyId As String
    Private mServiceSiteID As String
    Private mFirstUseDate As Date
    Private mLastUseDate As Date
    Private mSerialNo As String
    Private mMICRNo As String
    ''' <summary>
    ''' A String, not a Boolean, even though InitObject assigns False to it.
    ''' </summary>
    Private mPageBreak As String
    Private mFoodInstrumentItems As FoodInstrumentItems

#End Region

#Region "Public Properties"
    Public Property FoodInstrumentSetId() As Integer
        Get
            Return mFoodInstrumentSetId
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentSetId = Value
        End Set
    End Property

    Public Property FoodInstrumentId() As Integer
        Get
            Return mFoodInstrumentId
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentId = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property MemberName() As String
        Get
            Return mMemberName
        End Get
        Set(ByVal value As String)
            mMemberName = value
        End Set
    End Property

    Public Property AgencyID() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property ServiceSiteID() As String
        Get
            Return mServiceSiteID
        End Get
        Set(ByVal Value As String)
            mServiceSiteID = Value
        End Set
    End Property

    Public Property FirstUseDate() As Date
        Get
            Return mFirstUseDate
        End Get
        Set(ByVal Value As Date)
            mFirstUseDate = Value
        End Set
    End Property

    Public Property LastUseDate() As Date
        Get
            Return mLastUseDate
        End Get
        Set(ByVal Value As Date)
            mLastUseDate = Value
        End Set
    End Property

    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property

    Public Property MICRNo() As String
        Get
            Return mMICRNo
        End Get
        Set(ByVal Value As String)
            mMICRNo = Value
        End Set
    End Property

    Public Property PageBreak() As String
        Get
            Return Me.mPageBreak
        End Get
        Set(ByVal value As String)
            mPageBreak = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the collection object itself; InitObject starts it as a new empty one.
    ''' </summary>
    Public Property FoodInstrumentItems() As FoodInstrumentItems
        Get
            Return mFoodInstrumentItems
        End Get
        Set(ByVal Value As FoodInstrumentItems)
            mFoodInstrumentItems = Value
        End Set
    End Property

#End Region

    Public Sub New()
        ' Resets every field so text values start empty and the items collection exists before
        ' use.
        InitObject()
    End Sub
    ''' <summary>
    ''' Unlike the other InitObject overrides in this file, this one sets no FieldMappings and loads
    ''' no FieldValues; it only resets fields.
    ''' </summary>
    Protected Overrides Sub InitObject()
        mFoodInstrumentSetId = Nothing
        mFoodInstrumentId = Nothing
        mStateWicId = ""
        mMemberName = ""
        mAgencyId = ""
        mServiceSiteID = ""
        mFirstUseDate = Nothing
        mLastUseDate = Nothing
        mSerialNo = ""
        mMICRNo = ""
        ' False stored in a String field becomes the text "False", so PageBreak starts as that
        ' text.
        mPageBreak = False
        mFoodInstrumentItems = New FoodInstrumentItems
    End Sub

    ''' <summary>
    ''' Empty, so no rules are checked for print info.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
''' Typed collection of print info; Item casts each entry to FoodInstrumentPrintInfo.
''' </summary>
Public Class FoodInstrumentPrintInfoList
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Public Properties"
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodInstrumentPrintInfo
        Get
            Return CType(MyBase.Item(index), FoodInstrumentPrintInfo)
        End Get
    End Property
#End Region
End Class

''' <summary>
''' Summary row for print lists: a StateWicId, a use window and a count held in FIcount.
''' </summary>
Public Class FoodInstrumentPrintListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"
    Private mStateWicId As String
    Private mFirstUseDate As Date
    Private mLastUseDate As Date
    Private mFIcount As Integer
#End Region

#Region "Public Properties"

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property FirstUseDate() As Date
        Get
            Return mFirstUseDate
        End Get
        Set(ByVal Value As Date)
            mFirstUseDate = Value
        End Set
    End Property

    Public Property LastUseDate() As Date
        Get
            Return mLastUseDate
        End Get
        Set(ByVal Value As Date)
            mLastUseDate = Value
        End Set
    End Property

    Public Property FIcount() As Integer
        Get
            Return mFIcount
        End Get
        Set(ByVal Value As Integer)
            mFIcount = Value
        End Set
    End Property

#End Region

#Region "Public Methods"

    ' constructor
    Public Sub New()
        InitObject()
    End Sub

    '--------------------------------------------------------------------------------
    ' Init Object - Required
    '--------------------------------------------------------------------------------
    Protected Overrides Sub InitObject()
        ' Mappings load before FieldValues, as in the other business objects here.
        FieldMappings = FoodInstrumentPrintListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mStateWicId = ""
        mFirstUseDate = Nothing
        mLastUseDate = Nothing
        ' Nothing on an Integer is 0, so the count starts at zero.
        mFIcount = Nothing
    End Sub


#End Region

#Region "Methods Overriden from BusinessObject"
    Public Overrides Sub Verify()

    End Sub
#End Region

End Class

''' <summary>
''' Typed collection of print list rows; Item casts each entry to FoodInstrumentPrintListItem.
''' </summary>
Public Class FoodInstrumentPrintListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Public Properties"
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodInstrumentPrintListItem
        Get
            Return CType(MyBase.Item(index), FoodInstrumentPrintListItem)
        End Get
    End Property
#End Region
End Class

''' <summary>
''' Typed collection of print records; Item casts each entry to FoodInstrumentPrint.
''' </summary>
Public Class FoodInstrumentPrints
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Public Properties"
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodInstrumentPrint
        Get
            Return CType(MyBase.Item(index), FoodInstrumentPrint)
        End Get
    End Property
#End Region
End Class

''' <summary>
''' Rejection record for a food instrument, holding a rejection code, a rejection date and audit
''' fields.
''' </summary>
Public Class FoodInstrumentRejection
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"
    Private mFoodInstrumentID As Integer

    Private mRejectionDate As Date
    Private mRejectionCode As String

    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region "Public Properties"

    'Primary Key
    Public Property FoodInstrumentID() As Integer
        Get
            Return mFoodInstrumentID
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentID = Value
        End Set
    End Property

    Public Property RejectionDate() As Date
        Get
            Return mRejectionDate
        End Get
        Set(ByVal Value As Date)
            mRejectionDate = Value
        End Set
    End Property

    Public Property RejectionCode() As String
        Get
            Return mRejectionCode
        End Get
        Set(ByVal Value As String)
            mRejectionCode = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property
#End Region

#Region "Public Methods"

    '--------------------------------------------------------------------------------
    ' Init Object - Required
    '--------------------------------------------------------------------------------
    Protected Overrides Sub InitObject()
        ' Mappings are assigned before FieldValues is loaded from them.
        FieldMappings = FoodInstrumentRejectionMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mFoodInstrumentID = Nothing

        ' Nothing on a Date stores DateTime.MinValue, the same unset marker used across this file.
        mRejectionDate = Nothing
        mRejectionCode = ""

        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

#Region "Methods Overriden from BusinessObject"
    ''' <summary>
    ''' Empty, so rejections are not validated here.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
#End Region

#End Region

End Class

''' <summary>
''' Typed collection of rejections; Item casts each entry to FoodInstrumentRejection.
''' </summary>
Public Class FoodInstrumentRejections
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Public Properties"
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodInstrumentRejection
        Get
            Return CType(MyBase.Item(index), FoodInstrumentRejection)
        End Get
    End Property

#End Region

End Class

''' <summary>
''' Typed collection of FoodInstrument objects, with one status check over its members.
''' </summary>
Public Class FoodInstruments
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Public Properties"
    ''' <summary>
    ''' Shadows the base indexer; an entry that is not a FoodInstrument raises InvalidCastException.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodInstrument
        Get
            Return CType(MyBase.Item(index), FoodInstrument)
        End Get
    End Property

    ''' <summary>
    ''' Returns True only when no instrument counted as unpaid lacks a voided date and at least
    ''' one instrument counts as unpaid. An empty collection returns False because Paid stays True.
    ''' Example: three instruments that are not direct shipment, all voided, give True. The same
    ''' three with one not voided give False. Two direct-shipment instruments, both paid and
    ''' voided, give False because Paid is never cleared.
    ''' </summary>
    Public Function AllUnpaidInstrumentsVoided() As Boolean

        ' Set True when an unpaid instrument with no voided date is found. True here always makes
        ' the function return False.
        Dim AllVoided As Boolean = False
        ' Cleared by the first instrument that counts as unpaid. A set made only of paid
        ' direct-shipment instruments leaves it True.
        Dim Paid As Boolean = True

        ' Visits the instruments in collection order and stops at the first unpaid instrument
        ' without a voided date.
        For Each currentFI As FoodInstrument In Me
            ' Any instrument whose delivery type is not DirectShipment counts as unpaid, whatever
            ' its PaidDate.
            If currentFI.DeliverySystemType <> Enums.DeliverySystemType.DirectShipment Then
                'UnPaid states
                Paid = False
                If currentFI.VoidedDate = Nothing Then 'Not Voided
                    'At Least 1 Unpaid & NOT Voided state is Found***        
                    AllVoided = True
                    ' Stopping here is enough because AllVoided being True already fixes the
                    ' result at False.
                    Exit For
                End If
            Else 'Direct Shipment - only unpaid can be voided
                ' A direct-shipment instrument counts as unpaid only while PaidDate holds
                ' DateTime.MinValue.
                If currentFI.PaidDate = Nothing Then
                    Paid = False
                End If
                ' Only an unpaid direct-shipment instrument with no voided date stops the loop
                ' and gives False; a paid one is not checked.
                If currentFI.PaidDate = Nothing AndAlso currentFI.VoidedDate = Nothing Then 'Not Voided
                    'At Least 1 Unpaid & NOT Voided state is Found***        
                    AllVoided = True
                    ' Same early exit as the other branch; later instruments cannot change the
                    ' False result.
                    Exit For
                End If
            End If
        Next

        ' Either an unpaid instrument without a voided date was found or nothing in the set
        ' counted as unpaid. Both cases give False.
        If AllVoided = True OrElse Paid = True Then
            Return False
        Else
            Return True
        End If
    End Function

#End Region

End Class
