' Holds one food instrument record as a BusinessObject and turns it into a SQL INSERT statement.
' The record covers serial and type, amounts, void/lost/stolen dates, payment and reconciliation
' flags, ship-to details and audit stamps. New calls InitObject, which loads the field mappings
' into the base FieldValues and resets each field to an empty value: "" for text, 0 for numbers
' and Nothing for dates. CreateInsert depends on those empty values, writing most of them as NULL,
' and appends one value per column in column-list order, partly by hand and partly through private
' helpers that quote, escape and add the trailing separator. The same value list is written either
' to the FoodInstrument table or to the EBT pending table.
Imports DRALENIA.BPDS
Public Class FoodInstrument
    Inherits BusinessObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' Child item collection; InitObject replaces it with a fresh empty collection, but
    ''' CreateInsert does not write it, so items need their own save path.
    ''' </summary>
    Private mFoodInstrumentItems As FoodInstrumentItems
    Private mFoodinstrumentId As Integer
    Private mFoodinstrumentSetId As Integer
    Private mProgramCode As String
    Private mDeliverySystemType As String
    Private mSerialNo As String
    Private mIssuedCode As String
    Private mRebate As String
    Private mPharmacyAllowed As Boolean
    ''' <summary>
    ''' For the Date fields, Nothing means Date.MinValue, the "unset" marker that CreateInsert
    ''' compares against to write NULL.
    ''' </summary>
    Private mVoidedDate As Date
    Private mVoidReason As String
    Private mReportedStolenDate As Date
    Private mReportedLostDate As Date
    Private mStaffIdVoIdStolen As String
    Private mFoodInstrumentType As String
    ''' <summary>
    ''' For the Decimal amounts, 0 means "no amount": CreateInsert writes 0 as NULL, so a genuine
    ''' zero and an absent amount look the same once stored.
    ''' </summary>
    Private mObligationAmount As Decimal
    Private mPresentmentAmount As Decimal
    ''' <summary>
    ''' Held as text rather than Decimal; CreateInsert writes it only when IsNumeric accepts the
    ''' text and writes NULL otherwise.
    ''' </summary>
    Private mPaidAmount As String
    Private mPaidDate As Date
    Private mIsRejected As Boolean
    Private mIsReconciled As Boolean
    Private mStampNumber As String
    Private mVendorId As String
    ''' <summary>
    ''' For the Integer codes and ids, 0 means "not set", and CreateInsert writes 0 as NULL.
    ''' </summary>
    Private mPeerGroupCode As Integer
    Private mFoodInstrumentEsignId As Integer
    Private mExpirationDate As Date
    Private mUpdateRecordCode As String
    Private mIsPaid As Boolean
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    Private mPrintedAmount As Decimal
    Private mReprintReason As String

    'ClbCard fields
    Private mBankFileName As String
    Private mShipTo As String
    Private mShipToAddress As String
    Private mShipToCity As String
    Private mShipToStateCD As String
    Private mShipToZIPCode As String
    Private mPrintOrder As Boolean
    Private mPrintReceipt As Boolean
    Private mReprint As Boolean

#End Region

    Public Property FoodInstrumentItems() As FoodInstrumentItems
        Get
            Return mFoodInstrumentItems
        End Get
        Set(ByVal Value As FoodInstrumentItems)
            mFoodInstrumentItems = Value
        End Set
    End Property

    Public Property FoodinstrumentId() As Integer
        Get
            Return mFoodinstrumentId
        End Get
        Set(ByVal Value As Integer)
            mFoodinstrumentId = Value
        End Set
    End Property

    Public Property FoodinstrumentSetId() As Integer
        Get
            Return mFoodinstrumentSetId
        End Get
        Set(ByVal Value As Integer)
            mFoodinstrumentSetId = Value
        End Set
    End Property

    Public Property ProgramCode() As String
        Get
            Return mProgramCode
        End Get
        Set(ByVal Value As String)
            mProgramCode = Value
        End Set
    End Property

    Public Property DeliverySystemType() As String
        Get
            Return mDeliverySystemType
        End Get
        Set(ByVal Value As String)
            mDeliverySystemType = Value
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

    Public Property IssuedCode() As String
        Get
            Return mIssuedCode
        End Get
        Set(ByVal Value As String)
            mIssuedCode = Value
        End Set
    End Property

    Public Property Rebate() As String
        Get
            Return mRebate
        End Get
        Set(ByVal Value As String)
            mRebate = Value
        End Set
    End Property

    Public Property PharmacyAllowed() As Boolean
        Get
            Return mPharmacyAllowed
        End Get
        Set(ByVal Value As Boolean)
            mPharmacyAllowed = Value
        End Set
    End Property

    Public Property VoidedDate() As Date
        Get
            Return mVoidedDate
        End Get
        Set(ByVal Value As Date)
            mVoidedDate = Value
        End Set
    End Property

    Public Property VoIdReason() As String
        Get
            Return mVoidReason
        End Get
        Set(ByVal Value As String)
            mVoidReason = Value
        End Set
    End Property

    Public Property ReportedStolenDate() As Date
        Get
            Return mReportedStolenDate
        End Get
        Set(ByVal Value As Date)
            mReportedStolenDate = Value
        End Set
    End Property

    Public Property ReportedLostDate() As Date
        Get
            Return mReportedLostDate
        End Get
        Set(ByVal Value As Date)
            mReportedLostDate = Value
        End Set
    End Property

    Public Property StaffIdVoIdStolen() As String
        Get
            Return mStaffIdVoIdStolen
        End Get
        Set(ByVal Value As String)
            mStaffIdVoIdStolen = Value
        End Set
    End Property

    Public Property FoodInstrumentType() As String
        Get
            Return mFoodInstrumentType
        End Get
        Set(ByVal Value As String)
            mFoodInstrumentType = Value
        End Set
    End Property

    Public Property ObligationAmount() As Decimal
        Get
            Return mObligationAmount
        End Get
        Set(ByVal Value As Decimal)
            mObligationAmount = Value
        End Set
    End Property

    Public Property PresentmentAmount() As Decimal
        Get
            Return mPresentmentAmount
        End Get
        Set(ByVal Value As Decimal)
            mPresentmentAmount = Value
        End Set
    End Property

    Public Property PaidAmount() As String
        Get
            Return mPaidAmount
        End Get
        Set(ByVal Value As String)
            mPaidAmount = Value
        End Set
    End Property

    Public ReadOnly Property HasPaidDate() As Boolean
        Get
            ' For a Date, Nothing is Date.MinValue, so any assigned paid date later than that
            ' reads as present; a freshly initialized object returns False.
            If mPaidDate > Nothing Then Return True
            Return False
        End Get
    End Property

    Public Property PaidDate() As Date
        Get
            Return mPaidDate
        End Get
        Set(ByVal Value As Date)
            mPaidDate = Value
        End Set
    End Property

    Public Property IsRejected() As Boolean
        Get
            Return mIsRejected
        End Get
        Set(ByVal Value As Boolean)
            mIsRejected = Value
        End Set
    End Property

    Public Property IsReconciled() As Boolean
        Get
            Return mIsReconciled
        End Get
        Set(ByVal Value As Boolean)
            mIsReconciled = Value
        End Set
    End Property

    Public Property StampNumber() As String
        Get
            Return mStampNumber
        End Get
        Set(ByVal Value As String)
            mStampNumber = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property PeerGroupCode() As Integer
        Get
            Return mPeerGroupCode
        End Get
        Set(ByVal Value As Integer)
            mPeerGroupCode = Value
        End Set
    End Property

    Public Property FoodInstrumentEsignId() As Integer
        Get
            Return mFoodInstrumentEsignId
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentEsignId = Value
        End Set
    End Property

    Public Property ExpirationDate() As Date
        Get
            Return mExpirationDate
        End Get
        Set(ByVal Value As Date)
            mExpirationDate = Value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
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
    Public Property PrintedAmount() As Decimal
        Get
            Return mPrintedAmount
        End Get
        Set(ByVal Value As Decimal)
            mPrintedAmount = Value
        End Set
    End Property
    ''' <summary>
    ''' Always the same six-asterisk text, whatever the instrument's amounts or state.
    ''' </summary>
    Public ReadOnly Property NotToExceedValue As String
        Get
            Return "******"
        End Get
    End Property
    Public Property ReprintReason() As String
        Get
            Return mReprintReason
        End Get
        Set(ByVal Value As String)
            mReprintReason = Value
        End Set
    End Property

    Public Property BankFileName() As String
        Get
            Return mBankFileName
        End Get
        Set(ByVal Value As String)
            mBankFileName = Value
        End Set
    End Property
    Public Property ShipTo() As String
        Get
            Return mShipTo
        End Get
        Set(ByVal Value As String)
            mShipTo = Value
        End Set
    End Property
    Public Property ShipToAddress() As String
        Get
            Return mShipToAddress
        End Get
        Set(ByVal Value As String)
            mShipToAddress = Value
        End Set
    End Property
    Public Property ShipToCity() As String
        Get
            Return mShipToCity
        End Get
        Set(ByVal Value As String)
            mShipToCity = Value
        End Set
    End Property
    Public Property ShipToStateCD() As String
        Get
            Return mShipToStateCD
        End Get
        Set(ByVal Value As String)
            mShipToStateCD = Value
        End Set
    End Property
    Public Property ShipToZIPCode() As String
        Get
            Return mShipToZIPCode
        End Get
        Set(ByVal Value As String)
            mShipToZIPCode = Value
        End Set
    End Property
    Public Property PrintOrder() As Boolean
        Get
            Return mPrintOrder
        End Get
        Set(ByVal Value As Boolean)
            mPrintOrder = Value
        End Set
    End Property
    Public Property PrintReceipt() As Boolean
        Get
            Return mPrintReceipt
        End Get
        Set(ByVal Value As Boolean)
            mPrintReceipt = Value
        End Set
    End Property
    Public Property Reprint() As Boolean
        Get
            Return mReprint
        End Get
        Set(ByVal Value As Boolean)
            mReprint = Value
        End Set
    End Property


    Public Sub New()
        ' Every new instance starts from InitObject's defaults, which CreateInsert relies on to
        ' tell set values from unset ones.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load, because Load reads
        ' MyBase.FieldMappings to build the base field list.
        MyBase.FieldMappings = WIC.FoodInstruments.Mapping.FoodInstrumentMapping.GetMappings()

        FieldValues.Load(MyBase.FieldMappings)

        mFoodinstrumentId = 0
        mFoodinstrumentSetId = 0
        mProgramCode = ""
        mDeliverySystemType = ""
        mSerialNo = ""
        mIssuedCode = ""
        mRebate = ""
        mPharmacyAllowed = False
        ' Nothing sets each Date to Date.MinValue, which CreateInsert turns into NULL.
        mVoidedDate = Nothing
        mVoidReason = ""
        mReportedStolenDate = Nothing
        mReportedLostDate = Nothing
        mStaffIdVoIdStolen = ""
        mFoodInstrumentType = ""
        ' Zero amounts are written as NULL by CreateInsert until a caller sets a real value.
        mObligationAmount = 0D
        mPresentmentAmount = 0D
        mPaidAmount = ""
        mPaidDate = Nothing
        mIsPaid = False
        mIsRejected = False
        mIsReconciled = False
        mStampNumber = ""
        mVendorId = ""
        mPeerGroupCode = 0
        mFoodInstrumentEsignId = 0
        mExpirationDate = Nothing
        mUpdateRecordCode = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mPrintedAmount = 0D

        ' A new empty collection, so the property never returns Nothing on a fresh object.
        mFoodInstrumentItems = New FoodInstrumentItems
        ' ReprintReason starts as "0" rather than "", unlike the other text fields.
        mReprintReason = "0"

        'ClbCard fields
        mBankFileName = ""
        mShipTo = ""
        mShipToAddress = ""
        mShipToCity = ""
        mShipToStateCD = ""
        mShipToZIPCode = ""
        mPrintOrder = False
        mPrintReceipt = False
        mReprint = False
    End Sub

    Public Overrides Sub Verify()
    End Sub

    ''' <summary>
    ''' Returns the statement as text and runs nothing. IsTempEBTSave only selects the target table;
    ''' both branches use the same column list, so every value appended afterwards serves both
    ''' tables. Each step appends exactly one value followed by ", ", except the final ModifyDate,
    ''' so the values must stay in the same count and order as the 37 column names. Adding a column
    ''' means inserting its name and its value at the matching position.
    ''' </summary>
    Public Function CreateInsert(Optional ByVal IsTempEBTSave As Boolean = False) As String
        Dim mSql As String = ""
        If IsTempEBTSave = True Then
            ' Both branches end right after the SerialNo value with a trailing ", ", so the
            ' appends below continue the list at IssuedCode.
            mSql = " INSERT INTO EBTPENDING_FOODINSTRUMENT" & _
            " (FoodInstrumentID, FoodInstrumentSetID, ProgramCode, DeliverySystemType, SerialNo, IssuedCode, Rebate, PharmacyAllowed," & _
            " VoidedDate, VoidReason, ReportedStolenDate, ReportedLostDate, StaffIdVoidStolen, FoodInstrumentType," & _
            " ObligationAmt, PresentmentAmt, PaidAmt, PaidDate, Rejected, Reconciled," & _
            " StampNumber, VendorId, PeerGroup, FoodInstrumentEsignId, ExpirationDate, UpdateRecord, PrintedAmount," & _
            " ShipTo, ShipToAddress, ShipToCity, ShipToStateCD, ShipToZipCode," & _
            " Reprint," & _
            " CreateUserId, CreateDtTm, ModifyUserId, ModifyDtTm)" & _
                                   " values ( " & _
                   Me.FoodinstrumentId & ", " & Me.FoodinstrumentSetId & ", '" & SqlEscape(Me.ProgramCode) & "', '" & SqlEscape(Me.DeliverySystemType) & "', '" & SqlEscape(Me.SerialNo) & "', "
        Else
            mSql = " INSERT INTO FoodInstrument" & _
               " (FoodInstrumentID, FoodInstrumentSetID, ProgramCode, DeliverySystemType, SerialNo, IssuedCode, Rebate, PharmacyAllowed," & _
               " VoidedDate, VoidReason, ReportedStolenDate, ReportedLostDate, StaffIdVoidStolen, FoodInstrumentType," & _
               " ObligationAmt, PresentmentAmt, PaidAmt, PaidDate, Rejected, Reconciled," & _
               " StampNumber, VendorId, PeerGroup, FoodInstrumentEsignId, ExpirationDate, UpdateRecord, PrintedAmount," & _
               " ShipTo, ShipToAddress, ShipToCity, ShipToStateCD, ShipToZipCode," & _
               " Reprint," & _
               " CreateUserId, CreateDtTm, ModifyUserId, ModifyDtTm)" & _
                                      " values ( " & _
                      Me.FoodinstrumentId & ", " & Me.FoodinstrumentSetId & ", '" & SqlEscape(Me.ProgramCode) & "', '" & SqlEscape(Me.DeliverySystemType) & "', '" & SqlEscape(Me.SerialNo) & "', "
        End If

        ' Empty text becomes NULL; other text has its single quotes doubled by SqlEscape and is
        ' wrapped in quotes, so "A'B" appends "'A''B', ".
        If Me.IssuedCode = "" Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & "'" & SqlEscape(Me.IssuedCode) & "', "
        End If

        If Me.Rebate = "" Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & "'" & SqlEscape(Me.Rebate) & "', "
        End If

        ' False is written as NULL rather than 'N'. True is written as the quoted Boolean text,
        ' which VB string concatenation renders as 'True'.
        If Me.PharmacyAllowed = False Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & "'" & Me.PharmacyAllowed & "', "
        End If

        ' Dates written inline use ToShortDateString, which gives the date only, in the current
        ' culture's short date format; the time of day is dropped.
        If Me.VoidedDate = Nothing Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & "'" & Me.VoidedDate.ToShortDateString & "', "
        End If

        If Me.VoIdReason = "" Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & "'" & SqlEscape(Me.VoIdReason) & "', "
        End If

        If Me.ReportedStolenDate = Nothing Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & "'" & Me.ReportedStolenDate.ToShortDateString & "', "
        End If

        If Me.ReportedLostDate = Nothing Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & "'" & Me.ReportedLostDate.ToShortDateString & "', "
        End If

        ' Sql4String also returns NULL for text that is only whitespace, so "  " passes this check
        ' yet is still written as NULL.
        If Me.StaffIdVoIdStolen = "" Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & Sql4String(Me.StaffIdVoIdStolen)
        End If

        If Me.FoodInstrumentType = "" Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & "'" & SqlEscape(Me.FoodInstrumentType) & "', "
        End If

        ' Decimal amounts are concatenated unquoted, so 12.5 appends "12.5, "; zero appends NULL.
        If Me.ObligationAmount = 0 Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & Me.ObligationAmount & ", "
        End If

        If Me.PresentmentAmount = 0 Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & Me.PresentmentAmount & ", "
        End If

        ' Text that is not numeric becomes NULL, so the unquoted value cannot break the
        ' statement. Numeric text is written as a plain number, for example "1,012.5" appends "1012.5, ".
        If Me.PaidAmount = "" OrElse Not IsNumeric(Me.PaidAmount) Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & CDec(Me.PaidAmount) & ", "
        End If

        If Me.PaidDate = Nothing Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & "'" & Me.PaidDate.ToShortDateString & "', "
        End If

        ' Unlike PharmacyAllowed, a False flag is written as 'N' rather than NULL; True is written
        ' as the quoted Boolean text.
        If Me.IsRejected = False Then
            mSql = mSql & "'N', "
        Else
            mSql = mSql & "'" & Me.IsRejected & "', "
        End If

        If Me.IsReconciled = False Then
            mSql = mSql & "'N', "
        Else
            mSql = mSql & "'" & Me.IsReconciled & "', "
        End If

        If Me.StampNumber = "" Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & Sql4String(Me.StampNumber)
        End If

        If Me.VendorId = "" Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & Sql4String(Me.VendorId)
        End If

        'PeerGroup
        If Me.PeerGroupCode = 0 Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & Sql4Number(Me.PeerGroupCode)
        End If

        'FoodInstrumentEsignId
        If Me.FoodInstrumentEsignId = 0 Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & Sql4Number(Me.FoodInstrumentEsignId)
        End If

        'ExpirationDate
        If Me.ExpirationDate = Nothing Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & Sql4Date(Me.ExpirationDate)
        End If

        'UpdateRecord
        If Me.UpdateRecordCode = "" Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & Sql4String(Me.UpdateRecordCode)
        End If

        'PrintedAmount
        If Me.PrintedAmount = 0 Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & Sql4Decimal(Me.PrintedAmount)
        End If


        ' The ship-to values follow the same rule as the other text fields: empty becomes NULL,
        ' otherwise the value is escaped and quoted.
        If Me.ShipTo = "" Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & "'" & SqlEscape(Me.ShipTo) & "', "
        End If

        If Me.ShipToAddress = "" Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & "'" & SqlEscape(Me.ShipToAddress) & "', "
        End If

        If Me.ShipToCity = "" Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & "'" & SqlEscape(Me.ShipToCity) & "', "
        End If

        If Me.ShipToStateCD = "" Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & "'" & SqlEscape(Me.ShipToStateCD) & "', "
        End If

        If Me.ShipToZIPCode = "" Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & "'" & SqlEscape(Me.ShipToZIPCode) & "', "
        End If


        'Reprint
        mSql = mSql & Sql4Boolean(Me.Reprint)

        'CreateUserId
        If Me.CreateUserId = "" Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & Sql4String(Me.CreateUserId)
        End If

        'CreateDate
        If Me.CreateDate = Nothing Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & Sql4DateTime(Me.CreateDate)
        End If

        'ModifyUserId
        If Me.ModifyUserId = "" Then
            mSql = mSql & "NULL, "
        Else
            mSql = mSql & Sql4String(Me.ModifyUserId)
        End If

        'ModifyDate
        If Me.ModifyDate = Nothing Then
            mSql = mSql & "NULL "
        Else
            mSql = mSql & "'" & Me.ModifyDate.ToString & "' "
        End If

        mSql = mSql & ") "

        Return mSql
    End Function
    ''' <summary>
    ''' Zero becomes "NULL, "; any other value becomes its digits plus the separator, so 42 gives
    ''' "42, ".
    ''' </summary>
    Private Function Sql4Number(ByVal Number As Integer) As String
        If Number = 0 Then
            Return "NULL, "
        Else
            Return Number & ", "
        End If
    End Function
    ''' <summary>
    ''' Same as Sql4Number except that zero is kept as the literal "0, " instead of NULL.
    ''' </summary>
    Private Function Sql4NumberAllow0(ByVal Number As Integer) As String
        If Number = 0 Then
            Return "0, "
        Else
            Return Number & ", "
        End If
    End Function

    ''' <summary>
    ''' Decimal form of Sql4Number: 0 gives "NULL, ", and 12.5 gives "12.5, ".
    ''' </summary>
    Private Function Sql4Decimal(ByVal Number As Decimal) As String
        If Number = 0 Then
            Return "NULL, "
        Else
            Return Number & ", "
        End If
    End Function

    ''' <summary>
    ''' Never returns NULL; the result is always a quoted 'Y' or 'N' followed by the separator.
    ''' </summary>
    Private Function Sql4Boolean(ByVal value As Boolean) As String
        If value = True Then
            Return "'Y', "
        Else
            Return "'N', "
        End If
    End Function

    ''' <summary>
    ''' Date.MinValue (Nothing) gives NULL; any other value gives the quoted short date without its
    ''' time part.
    ''' </summary>
    Private Function Sql4Date(ByVal aDate As Date) As String
        If aDate = Nothing Then
            Return "NULL, "
        Else
            Return "'" & aDate.ToShortDateString & "', "
        End If
    End Function
    ''' <summary>
    ''' Like Sql4Date, but Date.ToString keeps both the date and the time of day.
    ''' </summary>
    Private Function Sql4DateTime(ByVal aDate As Date) As String
        If aDate = Nothing Then
            Return "NULL, "
        Else
            Return "'" & aDate.ToString & "', "
        End If
    End Function
    ''' <summary>
    ''' Nothing, empty or whitespace-only text gives NULL. Otherwise single quotes are doubled and
    ''' the value is quoted as given, untrimmed, so "O'Neil" gives "'O''Neil', ".
    ''' </summary>
    Private Function Sql4String(ByVal aString As String) As String
        If aString Is Nothing OrElse aString.Trim.Length = 0 Then
            Return "NULL, "
        Else
            Return "'" & aString.Replace("'", "''") & "', "
        End If
    End Function
    ''' <summary>
    ''' Only doubles single quotes and adds no surrounding quotes or separator, so callers wrap the
    ''' result themselves; Nothing becomes "" instead of failing.
    ''' </summary>
    Private Function SqlEscape(ByVal aString As String) As String
        If aString Is Nothing Then
            Return ""
        End If
        Return aString.Replace("'", "''")
    End Function
End Class
