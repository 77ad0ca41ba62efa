' Holds a WIC food instrument set in memory and turns it into a literal SQL insert statement,
' alongside a lighter list-row type used to display sets. Both classes load their column mappings
' from a mapping class in InitObject, then reset their backing fields to empty strings and
' Date.MinValue. CreateInsert reads those reset values as "no value" and writes them as NULL. A
' set owns a FoodInstruments collection: CompressCheckItems merges duplicate items inside each
' instrument, and GetFoodInstrument finds one instrument by a numeric id passed as text.
' CreateInsert targets either the pending EBT table or the main set table and appends values in
' the same order as its column list.
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataEntities
Imports WIC.FoodInstruments.Mapping

''' <summary>
''' A single food instrument set with its dates, codes, flags and child instruments. After
''' construction every string field holds "" and every date holds Date.MinValue, and the SQL
''' generator writes both as NULL.
''' </summary>
Public Class FoodInstrumentSet
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"
    ''' <summary>
    ''' Written into the insert as a bare number, so an unset id of 0 goes in as 0, not NULL.
    ''' </summary>
    Private mFoodInstrumentSetId As Integer
    Private mStateWicId As String
    Private mIssuedDate As Date
    Private mAgencyId As String
    Private mServiceSiteId As String
    Private mWicStatusCode As String
    Private mPriority As String
    Private mSubPriority As String
    ''' <summary>
    ''' Kept as text, so CreateInsert quotes it through Sql4String rather than formatting it as a
    ''' date.
    ''' </summary>
    Private mParticipationDate As String
    Private mFirstUseDate As Date
    Private mLastUseDate As Date
    Private mPackageSize As String
    Private mOverrideReasonCode As String
    ''' <summary>
    ''' Always written as a quoted 'Y' or 'N' flag, never as NULL.
    ''' </summary>
    Private mIsComplianceBuy As Boolean
    Private mMailed As String
    Private mUpdateRecord As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    ''' <summary>
    ''' Child instruments of this set. InitObject gives it a new empty collection, and
    ''' CompressCheckItems and GetFoodInstrument iterate it.
    ''' </summary>
    Private mFoodInstruments As FoodInstruments
    Private mIsSelected As Boolean
    Private mParticipationMonthYear As String
    Private mAmountBreastfed As String
    ''' <summary>
    ''' Backs both PrintedFDTU and the read-only ExpectedFirstUseDate, so setting one is visible
    ''' through the other.
    ''' </summary>
    Private mPrintedFDTU As Date
    Private mComplianceBuyID As Integer
    ''' <summary>
    ''' Starts True and is not touched by InitObject, so a new set reports that it uses distribution
    ''' rules until a caller changes it.
    ''' </summary>
    Private mUsesDistributionRules As Boolean = True
    Private mReadyToDelete As Boolean = False
    Private mCycleAdjust As Boolean = False
    Private mAdded As Boolean = False
    Private mReplacement As Boolean = False
    Public Property ComplianceBuyID() As Integer
        Get
            Return mComplianceBuyID
        End Get
        Set(ByVal Value As Integer)
            mComplianceBuyID = Value
        End Set
    End Property
    Public Property UsesDistributionRules() As Boolean
        Get
            Return mUsesDistributionRules
        End Get
        Set(ByVal Value As Boolean)
            mUsesDistributionRules = Value
        End Set
    End Property
    Public Property ParticipationMonthYear() As String
        Get
            Return mParticipationMonthYear
        End Get
        Set(ByVal value As String)
            mParticipationMonthYear = value
        End Set
    End Property

    Public Property IsSelected() As Boolean
        Get
            Return mIsSelected
        End Get
        Set(ByVal value As Boolean)
            mIsSelected = value
        End Set
    End Property
#End Region
#Region "Properties"
    Public Property FoodInstrumentSetID() As Integer
        Get
            Return mFoodInstrumentSetId
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentSetId = Value
        End Set
    End Property
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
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
    Public Property AgencyID() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property
    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property
    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property
    Public Property Priority() As String
        Get
            Return mPriority
        End Get
        Set(ByVal Value As String)
            mPriority = Value
        End Set
    End Property
    Public Property SubPriority() As String
        Get
            Return mSubPriority
        End Get
        Set(ByVal Value As String)
            mSubPriority = Value
        End Set
    End Property
    Public Property ParticipationDate() As String
        Get
            Return mParticipationDate
        End Get
        Set(ByVal Value As String)
            mParticipationDate = Value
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
    Public Property PackageSize() As String
        Get
            Return mPackageSize
        End Get
        Set(ByVal Value As String)
            mPackageSize = Value
        End Set
    End Property
    Public Property OverrideReasonCode() As String
        Get
            Return mOverrideReasonCode
        End Get
        Set(ByVal Value As String)
            mOverrideReasonCode = Value
        End Set
    End Property
    Public Property IsComplianceBuy() As Boolean
        Get
            Return mIsComplianceBuy
        End Get
        Set(ByVal Value As Boolean)
            mIsComplianceBuy = Value
        End Set
    End Property
    Public Property Mailed() As String
        Get
            Return mMailed
        End Get
        Set(ByVal Value As String)
            mMailed = Value
        End Set
    End Property
    Public Property UpdateRecord() As String
        Get
            Return mUpdateRecord
        End Get
        Set(ByVal Value As String)
            mUpdateRecord = Value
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
    ''' <summary>
    ''' Returns the same field as PrintedFDTU, so there is no separate expected date to store or
    ''' keep in step.
    ''' </summary>
    Public ReadOnly Property ExpectedFirstUseDate() As Date
        Get
            Return mPrintedFDTU
        End Get
    End Property

    Public Property FoodInstruments() As FoodInstruments
        Get
            Return mFoodInstruments
        End Get
        Set(ByVal Value As FoodInstruments)
            mFoodInstruments = Value
        End Set
    End Property
    ''' <summary>
    ''' Limits the value to the text "1" through "5"; anything else, including Nothing, "" or "6",
    ''' reads back as "4". Because InitObject stores "", a fresh set reports "4" before anything is
    ''' assigned.
    ''' </summary>
    Public Property AmountBreastfed() As String
        Get
            If mAmountBreastfed = "1" Or mAmountBreastfed = "2" Or _
                mAmountBreastfed = "3" Or mAmountBreastfed = "4" Or _
                mAmountBreastfed = "5" Then
                Return mAmountBreastfed
            Else
                Return "4"
            End If
        End Get
        Set(ByVal Value As String)
            ' The setter applies the same rule: Value "7" is stored as "4", while Value "2" is
            ' stored unchanged.
            If Value = "1" Or Value = "2" Or _
                Value = "3" Or Value = "4" Or _
                Value = "5" Then
                mAmountBreastfed = Value
            Else
                mAmountBreastfed = "4"
            End If
        End Set
    End Property
    Public Property PrintedFDTU() As Date
        Get
            Return mPrintedFDTU
        End Get
        Set(ByVal Value As Date)
            mPrintedFDTU = Value
        End Set
    End Property
    Public Property ReadyToDelete() As Boolean
        Get
            Return mReadyToDelete
        End Get
        Set(ByVal value As Boolean)
            mReadyToDelete = value
        End Set
    End Property
    Public Property CycleAdjust() As Boolean
        Get
            Return mCycleAdjust
        End Get
        Set(ByVal value As Boolean)
            mCycleAdjust = value
        End Set
    End Property
    Public Property Added() As Boolean
        Get
            Return mAdded
        End Get
        Set(ByVal value As Boolean)
            mAdded = value
        End Set
    End Property
    Public Property Replacement() As Boolean
        Get
            Return mReplacement
        End Get
        Set(ByVal value As Boolean)
            mReplacement = value
        End Set
    End Property
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Every new instance goes through InitObject, so its mappings are loaded and its fields start
    ''' in the reset state that CreateInsert expects.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Loads the column mappings from FoodInstrumentSetMapping into the base FieldMappings and
    ''' FieldValues before resetting fields. ComplianceBuyID, IsSelected, ParticipationMonthYear and
    ''' UsesDistributionRules are not part of this reset and keep their declared values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = FoodInstrumentSetMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mFoodInstrumentSetId = 0
        mStateWicId = ""
        mIssuedDate = Date.MinValue
        mAgencyId = ""
        mServiceSiteId = ""
        mWicStatusCode = ""
        mPriority = ""
        mSubPriority = ""
        mParticipationDate = ""
        mFirstUseDate = Date.MinValue
        mLastUseDate = Date.MinValue
        mPackageSize = ""
        mOverrideReasonCode = ""
        mIsComplianceBuy = False
        mMailed = ""
        mUpdateRecord = ""
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
        ' Assigned through the property setter, so each new set starts with its own empty
        ' collection and the loops in CompressCheckItems and GetFoodInstrument have something to
        ' iterate.
        FoodInstruments = New FoodInstruments
        ' Stored as "" here, but the AmountBreastfed getter still reports "4" for it.
        mAmountBreastfed = ""
        mPrintedFDTU = Date.MinValue
        mReadyToDelete = False
        mCycleAdjust = False
        mAdded = False
        mReplacement = False
    End Sub

    ''' <summary>
    ''' The body is empty, so calling Verify runs no checks on a set.
    ''' </summary>
    Public Overloads Overrides Sub Verify()
        ' Business rules go here...
    End Sub

#Region "SQL Generators"
    ''' <summary>
    ''' Builds a complete INSERT statement as one string. IsTempEBTSave True targets
    ''' EBTPENDING_FOODINSTRUMENTSET; otherwise the target is FoodInstrumentSet, and both use the
    ''' same 25 columns. Each value piece ends in ", " so the next piece can follow, and only the
    ''' final PrintedFDTU piece leaves out the comma before the closing parenthesis. The order of
    ''' the appends below must match the column list exactly.
    ''' </summary>
    Public Function CreateInsert(Optional ByVal IsTempEBTSave As Boolean = False) As String
        Dim insertSql As String = ""

        If IsTempEBTSave = True Then
            ' The id is concatenated as a plain number right after "values (", unquoted and with
            ' no NULL substitution.
            insertSql = " insert into EBTPENDING_FOODINSTRUMENTSET " & _
                "(FoodInstrumentSetID, STATEWICID, ISSUEDDATE, AGENCYID, " & _
                "SERVICESITEID, WICSTATUS, PRIORITY, SUBPRIORITY, " & _
                "PARTICIPATIONDATE, FIRSTUSEDATE, LASTUSEDATE, PACKAGESIZE, " & _
                "OVERRIDEREASON, COMPLIANCEBUY, MAILED, UPDATERECORD, " & _
                "CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, AMOUNTBREASTFED, CycleAdjust, Added, Replacement, PRINTEDFDTU) " & _
                " values ( " & FoodInstrumentSetID & ", "
        Else
            insertSql = " insert into FoodInstrumentSet " & _
                "(FoodInstrumentSetID, STATEWICID, ISSUEDDATE, AGENCYID, " & _
                "SERVICESITEID, WICSTATUS, PRIORITY, SUBPRIORITY, " & _
                "PARTICIPATIONDATE, FIRSTUSEDATE, LASTUSEDATE, PACKAGESIZE, " & _
                "OVERRIDEREASON, COMPLIANCEBUY, MAILED, UPDATERECORD, " & _
                "CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, AMOUNTBREASTFED, CycleAdjust, Added, Replacement, PRINTEDFDTU) " & _
                " values ( " & FoodInstrumentSetID & ", "
        End If
        ' An empty string becomes NULL. Otherwise Sql4String quotes the text and doubles embedded
        ' quotes, so O'Neil becomes 'O''Neil', followed by its separator.
        If StateWicId = "" Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & Sql4String(StateWicId)
        End If
        ' Date.MinValue marks an unset date and becomes NULL. Other dates go through Sql4Date,
        ' which keeps only the short date text, so any time of day is dropped.
        If IssuedDate = Date.MinValue Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & Sql4Date(IssuedDate)
        End If
        If AgencyID = "" Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & Sql4String(AgencyID)
        End If

        If ServiceSiteId = "" Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & Sql4String(ServiceSiteId)
        End If
        If WicStatusCode = "" Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & Sql4String(WicStatusCode)
        End If
        If Priority = "" Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & Sql4String(Priority)
        End If
        If SubPriority = "" Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & Sql4String(SubPriority)
        End If
        ' Checked with the same empty-string rule as the codes above, and written as quoted text
        ' exactly as stored.
        If ParticipationDate = "" Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & Sql4String(ParticipationDate)
        End If
        If FirstUseDate = Date.MinValue Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & Sql4Date(FirstUseDate)
        End If
        If LastUseDate = Date.MinValue Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & Sql4Date(LastUseDate)
        End If
        If PackageSize = "" Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & Sql4String(PackageSize)
        End If
        If OverrideReasonCode = "" Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & Sql4String(OverrideReasonCode)
        End If
        ' Maps the Boolean straight to a quoted 'Y' or 'N'.
        If IsComplianceBuy = False Then
            insertSql = insertSql & "'N', "
        Else
            insertSql = insertSql & "'Y',"
        End If
        If Mailed = "" Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & Sql4String(Mailed)
        End If
        If UpdateRecord = "" Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & Sql4String(UpdateRecord)
        End If
        If CreateUserId = "" Then
            insertSql = insertSql & "NULL, "
        Else
            ' Quoted inline here rather than through Sql4String; single quotes are doubled the
            ' same way, so a name with an apostrophe still forms a valid literal.
            insertSql = insertSql & "'" & CreateUserId.Replace("'", "''") & "', "
        End If
        ' Unlike the use dates, the create and modify dates use ToString, which writes both date
        ' and time in the current culture's format.
        If CreateDate = Date.MinValue Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & "'" & CreateDate.ToString & "', "
        End If
        If ModifyUserId = "" Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & "'" & ModifyUserId.Replace("'", "''") & "', "
        End If

        If ModifyDate = Date.MinValue Then
            insertSql = insertSql & "NULL, "
        Else
            insertSql = insertSql & "'" & ModifyDate.ToString & "', "
        End If
        ' The AmountBreastfed getter only returns "1" to "5", so in practice the else branch
        ' writes the quoted digit followed by its separator.
        If AmountBreastfed = "" Then
            insertSql = insertSql & "'4' "
        Else
            insertSql = insertSql & "'" & AmountBreastfed & "', "
        End If
        ' Sql4Boolean appends 'Y', or 'N', for each of the three flags, in the same order as the
        ' CycleAdjust, Added and Replacement columns.
        insertSql = insertSql & Sql4Boolean(CycleAdjust)
        insertSql = insertSql & Sql4Boolean(Added)
        insertSql = insertSql & Sql4Boolean(Replacement)
        ' Last value in the list, so it ends with a space and no comma before the closing
        ' parenthesis is appended. The date is written without its time via ToShortDateString.
        If PrintedFDTU = Date.MinValue Then
            insertSql = insertSql & "NULL "
        Else
            insertSql = insertSql & "'" & PrintedFDTU.ToShortDateString & "' "
        End If
        insertSql = insertSql & ") "


        Return insertSql
    End Function

    ''' <summary>
    ''' Treats zero as missing: 0 gives "NULL, " and 42 gives "42, ".
    ''' </summary>
    Private Function Sql4Number(ByVal Number As Integer) As String
        If Number = 0 Then
            Return "NULL, "
        Else
            Return Number & ", "
        End If
    End Function

    ''' <summary>
    ''' Same shape as Sql4Number but keeps zero: 0 gives "0, ".
    ''' </summary>
    Private Function Sql4NumberAllow0(ByVal Number As Integer) As String
        If Number = 0 Then
            Return "0, "
        Else
            Return Number & ", "
        End If
    End Function

    ''' <summary>
    ''' Decimal version of the zero-as-NULL rule; any zero value, such as 0.00, gives "NULL, ".
    ''' </summary>
    Private Function Sql4Decimal(ByVal Number As Decimal) As String
        If Number = 0 Then
            Return "NULL, "
        Else
            Return Number & ", "
        End If
    End Function
    ''' <summary>
    ''' Produces a quoted Y/N flag with its trailing separator; it never returns NULL.
    ''' </summary>
    Private Function Sql4Boolean(ByVal value As Boolean) As String
        If value Then
            Return "'Y', "
        Else
            Return "'N', "
        End If
    End Function
    ''' <summary>
    ''' Keeps only the short date text, so 3/5 at 14:30 is written as the date alone, quoted, with a
    ''' trailing separator.
    ''' </summary>
    Private Function Sql4Date(ByVal aDate As Date) As String
        If aDate = Date.MinValue Then
            Return "NULL, "
        Else
            Return "'" & aDate.ToShortDateString & "', "
        End If
    End Function
    ''' <summary>
    ''' Like Sql4Date, but uses ToString, so the time of day is kept in the current culture's
    ''' format.
    ''' </summary>
    Private Function Sql4DateTime(ByVal aDate As Date) As String
        If aDate = Date.MinValue Then
            Return "NULL, "
        Else
            Return "'" & aDate.ToString & "', "
        End If
    End Function
    ''' <summary>
    ''' Nothing, "" and whitespace-only text such as "  " all give "NULL, ". Any other text is
    ''' quoted as given, untrimmed, with single quotes doubled.
    ''' </summary>
    Private Function Sql4String(ByVal aString As String) As String
        If aString Is Nothing OrElse aString.Trim.Length = 0 Then
            Return "NULL, "
        Else
            Return "'" & aString.Replace("'", "''") & "', "
        End If
    End Function
#End Region

    ''' <summary>
    ''' True when today's date falls between the first and last use dates, with both ends included.
    ''' If both dates are unset (Date.MinValue), the last-use test fails and the result stays False.
    ''' </summary>
    Public Function IsCurrent() As Boolean
        Dim result As Boolean = False

        ' Date.Today has no time part. For example, with FirstUseDate 3/1 and LastUseDate 3/31,
        ' today 3/31 gives True and today 4/1 gives False.
        If mFirstUseDate <= Date.Today And mLastUseDate >= Date.Today Then
            result = True
        End If

        Return result
    End Function

    ''' <summary>
    ''' Merges items that share a DistributionItemId within each instrument. The earliest item in
    ''' list order keeps the summed ItemQuantity; later duplicates are marked with -1 and then
    ''' removed. Items in different instruments are never merged with each other.
    ''' </summary>
    Public Sub CompressCheckItems()

        Dim FoodInstrument As FoodInstrument
        Dim i, j As Integer
        Dim firstNewItem As FoodInstrumentItem
        Dim secondNewItem As FoodInstrumentItem
        Dim CurCycleAdjust As Boolean
        ' True when the month of PrintedFDTU is even; an unset PrintedFDTU (Date.MinValue, which
        ' falls in January) gives False.
        CurCycleAdjust = (DateAndTime.Month(PrintedFDTU) Mod 2 = 0)

        For Each FoodInstrument In FoodInstruments

            ' For example, items (id 7, qty 2), (id 9, qty 1), (id 7, qty 3) end as (id 7, qty 5),
            ' (id 9, qty 1) after this loop and the removal pass below.
            For i = 0 To FoodInstrument.FoodInstrumentItems.Count - 1


                firstNewItem = FoodInstrument.FoodInstrumentItems(i)

                For j = i + 1 To FoodInstrument.FoodInstrumentItems.Count - 1
                    secondNewItem = FoodInstrument.FoodInstrumentItems(j)
                    ' Items already marked -1 are skipped, so each duplicate's quantity is added
                    ' only once. A marked item taken as firstNewItem never matches a later item,
                    ' because later items are either marked too or carry a real id.
                    If secondNewItem.DistributionItemId <> -1 Then
                        If firstNewItem.DistributionItemId = secondNewItem.DistributionItemId Then
                            firstNewItem.ItemQuantity = firstNewItem.ItemQuantity + secondNewItem.ItemQuantity
                            ' -1 serves as the removal marker, so an item that already arrives
                            ' with DistributionItemId -1 is also removed by the next loop.
                            secondNewItem.DistributionItemId = -1
                        End If
                    End If
                Next
            Next

            ' Walks backwards so that each RemoveAt only shifts items that have already been
            ' checked.
            For i = FoodInstrument.FoodInstrumentItems.Count - 1 To 0 Step -1
                If FoodInstrument.FoodInstrumentItems(i).DistributionItemId = -1 Then
                    FoodInstrument.FoodInstrumentItems.RemoveAt(i)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Returns the first instrument whose FoodinstrumentId equals the text converted with CDbl, or
    ''' Nothing if none matches. CDbl throws on text that is not a number, so "12" and "12.0" both
    ''' find instrument 12, while "abc" raises an exception instead of returning Nothing.
    ''' </summary>
    Public Function GetFoodInstrument(ByVal foodInstrumentID As String) As FoodInstrument
        For Each instrument As FoodInstrument In FoodInstruments
            If instrument.FoodinstrumentId = CDbl(foodInstrumentID) Then
                Return instrument
            End If
        Next
        Return Nothing
    End Function

#End Region
End Class

''' <summary>
''' A lighter row describing a set for list displays, with its own mapping, member name, serial
''' number and status dates. It carries no child instruments and builds no SQL.
''' </summary>
Public Class FoodInstrumentSetListItem
    Inherits DRALENIA.BPDS.BusinessObject


#Region "Member Variables"
    Private mFirstUseDate As Date
    Private mLastUseDate As Date
    Private mIssuedDate As Date
    ''' <summary>
    ''' Held as text, separate from the Date fields FirstUseDate and LastUseDate. InitObject does
    ''' not reset it, so it stays Nothing until it is set.
    ''' </summary>
    Private mLDTU As String
    Private mFDTU As String
    Private mStateWicId As String
    Private mFoodInstrumentSetId As Integer
    Private mMemberName As String
    Private mSerialNo As String
    Private mVoidedDate As Date
    Private mReportedStolenDate As Date
    Private mReportedLostDate As Date
    Private mParticipationDate As String
    Private mIsSelected As Boolean
    Private mPrintedFDTU As Date
    Private mDeliverySystemType As String
    Private mCycleAdjust As Boolean
    Private mPaidDate As Date
    Private mAllUnpaidInstrumentsVoided As Boolean
    ''' <summary>
    ''' A public field rather than a property; it starts True and InitObject leaves it alone.
    ''' </summary>
    Public CanHave As Boolean = True
#End Region
#Region "Properties"

    Public Property IsSelected() As Boolean
        Get
            Return mIsSelected
        End Get
        Set(ByVal value As Boolean)
            mIsSelected = value
        End Set
    End Property
    Public Property PrintedFDTU() As Date
        Get
            Return mPrintedFDTU
        End Get
        Set(ByVal Value As Date)
            mPrintedFDTU = Value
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
    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property
    Public Property FDTU() As String
        Get
            Return mFDTU
        End Get
        Set(ByVal Value As String)
            mFDTU = Value
        End Set
    End Property
    Public Property LDTU() As String
        Get
            Return mLDTU
        End Get
        Set(ByVal Value As String)
            mLDTU = Value
        End Set
    End Property
    Public Property MemberName() As String
        Get
            Return mMemberName
        End Get
        Set(ByVal Value As String)
            mMemberName = Value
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
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property
    Public Property FoodInstrumentSetId() As Integer
        Get
            Return mFoodInstrumentSetId
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentSetId = Value
        End Set
    End Property
    Public Property ParticipationDate() As String
        Get
            Return mParticipationDate
        End Get
        Set(ByVal Value As String)
            mParticipationDate = Value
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
    Public Property CycleAdjust() As Boolean
        Get
            Return mCycleAdjust
        End Get
        Set(ByVal Value As Boolean)
            mCycleAdjust = Value
        End Set
    End Property
    Public Property PaidDate() As Date
        Get
            Return mPaidDate
        End Get
        Set(ByVal Value As Date)
            mPaidDate = Value
        End Set
    End Property
    Public Property AllUnpaidInstrumentsVoided() As Boolean
        Get
            Return mAllUnpaidInstrumentsVoided
        End Get
        Set(ByVal value As Boolean)
            mAllUnpaidInstrumentsVoided = value
        End Set
    End Property
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Runs InitObject so the list mappings are loaded before any field is read.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Loads FoodInstrumentSetListItemMapping into the base mappings, then resets most fields.
    ''' LDTU, FDTU, ReportedLostDate, IsSelected and AllUnpaidInstrumentsVoided are not reset and
    ''' keep their type defaults: Nothing, Date.MinValue or False.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = FoodInstrumentSetListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mFirstUseDate = Date.MinValue
        mLastUseDate = Date.MinValue
        mIssuedDate = Date.MinValue
        mStateWicId = ""
        mFoodInstrumentSetId = 0
        mSerialNo = ""
        mMemberName = ""
        mVoidedDate = Date.MinValue
        mParticipationDate = ""
        mReportedStolenDate = Date.MinValue
        mPrintedFDTU = Date.MinValue
        mDeliverySystemType = ""
        mCycleAdjust = False
        mPaidDate = Date.MinValue

    End Sub

    ''' <summary>
    ''' The body is empty, so Verify runs no checks on a list row.
    ''' </summary>
    Public Overloads Overrides Sub Verify()
        ' Business rules go here...
    End Sub

#End Region
End Class
