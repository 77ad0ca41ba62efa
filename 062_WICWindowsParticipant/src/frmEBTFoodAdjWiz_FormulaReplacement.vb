' Replaces a participant's old formula with a new formula across benefit periods. The constructor
' loads both formulas' distribution items, the household's EBT balances and food sets, and then
' builds one clsBenefit per benefit period and category into mList, which the grid binds to. The
' user edits cans to issue, amounts recovered and direct-ship flags, while a timer keeps the send
' button in step with the rows. On send, GetRemoveDatasets turns mList into script-item datasets
' plus NewFood and OldFood dictionaries keyed by last date to use. DoSave then consumes that state
' in order: EBT reissuance, voids, returns, direct-ship issuance and removal, and last the new
' prescription.
Imports System.ComponentModel
Imports System.Windows.Forms.DataGridViewCellStyle
Imports WIC.FoodInstruments
Imports WIC.Participant
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SqlDBDataObject
Imports DRALENIA.BPDS.Windows
Imports WIC.Windows.FoodInstruments
Imports WIC.Shared.Security
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports WIC.Windows.Common
Public Class frmEBTFoodAdjWiz_FormulaReplacement

#Region "Structures/Classes"

    ''' <summary>
    ''' Holds the Name of each grid column. SetupGrid and the edit handlers index cells by these
    ''' strings, so each must match a column's Name exactly or the lookup throws.
    ''' </summary>
    Public Class DgvColumns
        Public Shared Benefit_Period As String = "colBenefit_Period"
        Public Shared Formula As String = "colFormula"
        Public Shared Amount_Issued As String = "colAmount_Issued"
        Public Shared Amount_Returned As String = "colAmount_Returned"
        Public Shared Returned_in_Reconstituted_Ounces As String = "colReturned_in_Reconstituted_Ounces"
        Public Shared Amount_Recovered As String = "colAmount_Recovered"
        Public Shared Recovered_in_Reconstituted_Ounces As String = "colRecovered_in_Reconstituted_Ounces"
        Public Shared Total_Oz_Avail As String = "colTotal_Oz_Avail"
        Public Shared Cans_Available As String = "colCans_Available"
        Public Shared Cans_to_Issue As String = "colCans_to_Issue"
        Public Shared OrigDirectShip As String = "colOrigDirectShip"
        Public Shared DirectShip As String = "colDirectShip"
        Public Shared Current As String = "colCurrent"
    End Class

    ''' <summary>
    ''' One grid row: a benefit period of the old formula. The old-formula cans returned and
    ''' recovered are converted to ounces and then to whole cans of the new formula. SourceChecks
    ''' lists every food instrument merged into the row.
    ''' </summary>
    Friend Class clsBenefit
        Private mBenefit_Period As String
        Private mFormula As String
        Private mAmount_Issued As Decimal
        Private mAmount_Returned As Decimal
        Private mReturned_in_Reconstituted_Ounces As Decimal
        Private mAmount_Recovered As Decimal
        Private mRecovered_in_Reconstituted_Ounces As Decimal
        Private mTotal_Oz_Avail As Decimal
        Private mCans_Available As Decimal
        Private mCans_to_Issue As Decimal = 0
        ''' <summary>
        ''' Ounces per can for the old and new formula. The loader overwrites both defaults with
        ''' each formula's FormulaYield before any derived value is read.
        ''' </summary>
        Public ReconstitutedOZperCanOld As Decimal = 700
        Public ReconstitutedOZperCanNew As Decimal = 350

        Public LastDateToUse As Date
        Public FirstDateToUse As Date
        Public CatSubCat As String
        Public FoodItemID As Integer
        Public PrescriptionDate As Date
        Public DSCat As String
        Public DSSubCat As String
        Public DSDistributionID As Integer
        ''' <summary>
        ''' Set once by the constructor from the new distribution item. DELIVERYSYSTEMTYPE uses it
        ''' to decide whether a direct-ship source row may stay direct ship.
        ''' </summary>
        Private mAllowDirectShip As Boolean
        Private mOrigDirectShip As Boolean
        Private mDirectShip As Boolean
        Private mCurrent As Boolean


        ''' <summary>
        ''' Grows as the loader merges further sets for the same period and category into this row.
        ''' </summary>
        Public SourceChecks As List(Of Check) = New List(Of Check)
        Public Sub New(ByVal allowDirectShip As Boolean)
            mAllowDirectShip = allowDirectShip
        End Sub

        Public Property Benefit_Period() As String
            Get
                Return mBenefit_Period
            End Get
            Set(ByVal value As String)
                mBenefit_Period = value
            End Set
        End Property
        Public Property Formula() As String
            Get
                Return mFormula
            End Get
            Set(ByVal value As String)
                mFormula = value
            End Set
        End Property
        Public Property Amount_Issued() As Decimal
            Get
                Return mAmount_Issued
            End Get
            Set(ByVal value As Decimal)
                mAmount_Issued = value
            End Set
        End Property
        Public Property Amount_Returned() As Decimal
            Get
                Return mAmount_Returned
            End Get
            Set(ByVal value As Decimal)
                mAmount_Returned = value
            End Set
        End Property
        ''' <summary>
        ''' Old-formula cans returned times the old yield; for example, 2 cans at 700 oz gives 1400
        ''' oz.
        ''' </summary>
        Public ReadOnly Property Returned_in_Reconstituted_Ounces() As Decimal
            Get
                Return Amount_Returned * ReconstitutedOZperCanOld
            End Get

        End Property
        Public Property Amount_Recovered() As Decimal
            Get
                Return mAmount_Recovered
            End Get
            Set(ByVal value As Decimal)
                mAmount_Recovered = value
            End Set
        End Property
        ''' <summary>
        ''' Uses the same old-formula yield as returned cans, since recovered benefits are also old
        ''' formula.
        ''' </summary>
        Public ReadOnly Property Recovered_in_Reconstituted_Ounces() As Decimal
            Get
                Return mAmount_Recovered * ReconstitutedOZperCanOld
            End Get

        End Property
        ''' <summary>
        ''' Sum of ounces freed from both sources; for example, 1400 oz returned plus 700 oz
        ''' recovered gives 2100 oz.
        ''' </summary>
        Public ReadOnly Property Total_Oz_Avail() As Decimal
            Get
                Return Recovered_in_Reconstituted_Ounces + Returned_in_Reconstituted_Ounces
            End Get
        End Property
        ''' <summary>
        ''' Whole new-formula cans the freed ounces buy, with midpoints rounded away from zero. For
        ''' example, 2100 / 350 = 6, 1050 / 400 = 2.625 rounds to 3, and 1000 / 400 = 2.5 also
        ''' rounds to 3. A new yield of zero throws DivideByZeroException.
        ''' </summary>
        Public ReadOnly Property Cans_Available() As Decimal
            Get
                Return Math.Round(Total_Oz_Avail / ReconstitutedOZperCanNew, 0, MidpointRounding.AwayFromZero)
            End Get

        End Property
        ''' <summary>
        ''' The getter clamps the stored value to Cans_Available and keeps the clamped value, so
        ''' lowering returned or recovered amounts later also lowers cans to issue. The setter
        ''' stores any value unchecked.
        ''' </summary>
        Public Property Cans_to_Issue() As Decimal
            Get
                If mCans_to_Issue > Cans_Available Then
                    mCans_to_Issue = Cans_Available
                End If
                Return mCans_to_Issue
            End Get
            Set(ByVal value As Decimal)
                mCans_to_Issue = value
            End Set
        End Property
        Public ReadOnly Property OrigDirectShip() As Boolean
            Get
                Return mOrigDirectShip
            End Get

        End Property
        Public Property DirectShip() As Boolean
            Get
                Return mDirectShip
            End Get
            Set(ByVal value As Boolean)
                mDirectShip = value
            End Set
        End Property
        Public Property Current() As Boolean
            Get
                Return mCurrent
            End Get
            Set(ByVal value As Boolean)
                mCurrent = value
            End Set
        End Property
        ''' <summary>
        ''' Sets both direct-ship flags from the delivery code. "E" clears both. "S" marks the row
        ''' as originally direct ship and keeps it direct ship only when the new item allows it. Any
        ''' other code throws.
        ''' </summary>
        Public WriteOnly Property DELIVERYSYSTEMTYPE() As String
            Set(ByVal value As String)
                Select Case value
                    Case "E"
                        mOrigDirectShip = False
                        mDirectShip = False
                    Case "S"
                        mOrigDirectShip = True
                        mDirectShip = mAllowDirectShip
                    Case Else
                        Throw New Exception("Formula is neither EBT nor Direct Ship")
                End Select
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One source food instrument: its set ID, its instrument ID and the quantity issued on it. The
    ''' direct-ship methods reload the set by SetID and pick the instrument by ID.
    ''' </summary>
    Public Class Check
        Public SetID As Integer
        Public ID As Integer
        Public AmtIssued As Decimal
        Public Sub New(ByVal setIDValue As Integer, ByVal idValue As Integer, ByVal amtIssuedValue As Decimal)
            Me.SetID = setIDValue
            Me.ID = idValue
            Me.AmtIssued = amtIssuedValue
        End Sub
    End Class


    ''' <summary>
    ''' Replacement benefit for one period, built from a clsBenefit by GetRemoveDatasets and keyed
    ''' there by last and by first date to use.
    ''' </summary>
    Friend Class NewFood
        Public IsCurrent As Boolean
        Public LastDateToUse As Date
        Public FirstDateToUse As Date
        Public Cans As Decimal
        Public DirectShip As Boolean
        Public SourceChecks As List(Of Check) = New List(Of Check)
        Public DSOldCat As String
        Public DSOldSubCat As String
        Public DSOldDistributionID As Integer

        Public Sub New(ByVal cls As clsBenefit)
            LastDateToUse = cls.LastDateToUse
            FirstDateToUse = cls.FirstDateToUse
            Cans = cls.Cans_to_Issue
            DirectShip = cls.DirectShip
            IsCurrent = cls.Current
            ' Checks and old category data are copied only for direct-ship rows, so for EBT rows
            ' SourceChecks stays the empty list made at declaration. Only direct-ship NewFood
            ' objects reach DirectShipCreateNewCheckWithSingleItem, the sole reader of
            ' SourceChecks(0).
            If cls.DirectShip Then
                DirectShip = cls.DirectShip
                DSOldCat = cls.DSCat
                DSOldSubCat = cls.DSSubCat
                DSOldDistributionID = cls.DSDistributionID
                SourceChecks = cls.SourceChecks
            End If
        End Sub
    End Class


    ''' <summary>
    ''' Old-formula benefit to take back from a row that was originally direct ship. CansToRemove
    ''' adds recovered and returned cans; for example, 1 recovered and 2 returned gives 3.
    ''' </summary>
    Private Class OldFood
        Public FirstDateToUse As Date
        Public CansToRemove As Decimal
        Public SourceChecks As List(Of Check) = New List(Of Check)
        Public Cat As String
        Public SubCat As String
        Public DistributionID As Integer
        Public Current As Boolean
        Public Sub New(ByVal cls As clsBenefit)
            FirstDateToUse = cls.FirstDateToUse
            CansToRemove = cls.Amount_Recovered + cls.Amount_Returned

            ' Shares the clsBenefit's list rather than building a new one, so both objects refer
            ' to the same checks.
            SourceChecks = cls.SourceChecks
            Cat = cls.DSCat
            SubCat = cls.DSSubCat
            DistributionID = cls.DSDistributionID
            Current = cls.Current
        End Sub


        ''' <summary>
        ''' Spreads CansToRemove over the source checks in list order, taking at most each check's
        ''' issued amount. With 5 cans and checks of 3 and 4, the first detail gets 3 and the second
        ''' gets 2.
        ''' </summary>
        Public Function GetFoodItemDetails() As FoodInstrumentItemDetails

            Dim fids As New FoodInstrumentItemDetails
            Dim remainingCans As Decimal = Me.CansToRemove
            For Each ck As Check In Me.SourceChecks
                Dim fid As New FoodInstrumentItemDetail
                fid.FoodInstrumentId = ck.ID
                fid.FoodCategoryCode = Me.Cat
                fid.FoodSubCategoryCode = Me.SubCat
                fid.DistributionItemId = Me.DistributionID
                If remainingCans <= ck.AmtIssued Then
                    fid.ItemQuantity = remainingCans
                    remainingCans = 0
                Else
                    fid.ItemQuantity = ck.AmtIssued
                    remainingCans -= ck.AmtIssued
                End If
                Dim st As String
                If Me.FirstDateToUse <= Today Then
                    st = "3" 'throw away
                Else
                    st = "3" 'throw away
                End If
                fid.TransactionTypeId = st.ToString
                ' Checks reached after the cans are used up get zero quantity and are left out, so
                ' the result can hold fewer details than SourceChecks.
                If fid.ItemQuantity > 0 Then
                    fids.Add(fid)
                End If
            Next ck
            Return fids
        End Function

    End Class


#End Region

    ''' <summary>
    ''' Rows bound to the grid, one per distinct benefit period and category/subcategory of the old
    ''' formula. Grid edits write straight into these objects.
    ''' </summary>
    Private mList As New List(Of clsBenefit)
    Private mParticipant As WIC.Participant.Participant
    Private mReturnedAmount As Decimal
    Private mReplacementItem As FoodItem
    Private mNewDistItem As FoodDistributionItem
    Private mOldDItem As FoodDistributionItem
    Private mOldFormula As FoodItem
    Private styWhite As New DataGridViewCellStyle
    Private styGrey As New DataGridViewCellStyle
    ''' <summary>
    ''' The participant's active food sets, sorted newest last date to use first. GetRemoveDatasets
    ''' walks it again to find the instruments behind each row.
    ''' </summary>
    Private mPartFoodSets As EBTFoodSets
    ''' <summary>
    ''' Rebuilt by GetRemoveDatasets on every send: new food keyed by last date and by first date,
    ''' old direct-ship food keyed by last date, and the last dates whose future benefits must be
    ''' voided and reissued.
    ''' </summary>
    Private mdicNewFood_LDTU As New Dictionary(Of Date, NewFood)
    Private mdicNewFood_FDTU As New Dictionary(Of Date, NewFood)
    Private mdicDSRemoved_LDTU As New Dictionary(Of Date, OldFood)
    Private mlstLDTUThatNeedToBeReissued As New List(Of Date)
    Private mFormulaCategoryCd As String = Enums.BaseFoodCategory.Formula
    Private mException As Exception = Nothing
    ''' <summary>
    ''' True when another household member holds a set in the compared category/subcategory. Only
    ''' then may the user edit Amount_Recovered.
    ''' </summary>
    Private mbSharesItemWithHousehold As Boolean = False
    Private mdsEBT_AccBal As dsEBTAccountBalance
    Private mEBTHouseHoldSFIets As EBTFoodSets
    ''' <summary>
    ''' Maps each EBT issuance number to its last date to use, taken from the household sets.
    ''' GetRemain uses it to match balance rows, which carry issuance numbers, to a participant set.
    ''' </summary>
    Private mdicLastUseDates As New Dictionary(Of Integer, Date)
    ''' <summary>
    ''' Script-item datasets filled by GetRemoveDatasets and sent by DoSave. The current and future
    ''' voids go to SendEBTVoid, and the current returns go to DoReturn.
    ''' </summary>
    Private mdsCurrentScriptItemsToRemove As New dsQUALATIAScriptItem
    Private mdsFutureScriptItemsToRemove As New dsQUALATIAScriptItem
    Private mdsCurrentReturns As New dsQUALATIAScriptItem
    Private mdsRemoveDSItems As New dsQUALATIAScriptItem
    ''' <summary>
    ''' Polls while a cell is being edited, so the send button follows values that are typed but not
    ''' yet committed.
    ''' </summary>
    Private WithEvents mTimer As New Timer
    Private mNeedsToSendEBTData As Boolean = False
    ''' <summary>
    ''' Set during a send so ThereIsARowWithDataThatNeedsSending reports False and a timer tick
    ''' cannot re-enable the button mid-save.
    ''' </summary>
    Private mCurrentlySaving As Boolean = False
    ''' <summary>
    ''' Taken from the signed-in staff member's location and passed to each service call below that
    ''' needs agency and clinic.
    ''' </summary>
    Private mAgencyID As String
    Private mClinicID As String

    ''' <summary>
    ''' Kept in a field so DoSave can attach its DebugValue to the logged exception when the
    ''' prescription step fails.
    ''' </summary>
    Private clsRX As clsAlterPrescription

#Region "New"

    ''' <summary>
    ''' Holds any failure from construction or Load. The caller reads it after the form closes to
    ''' learn why.
    ''' </summary>
    Public ReadOnly Property Exception() As Exception
        Get
            Return mException
        End Get
    End Property
    ''' <summary>
    ''' Loads in a fixed order. Distribution items come first because both later steps read
    ''' mNewDistItem and mOldDItem. Household EBT data comes next because the participant loader
    ''' calls GetRemain, which needs the balances and the last-use map.
    ''' </summary>
    Public Sub New(ByVal P As WIC.Participant.Participant, ByVal OldFormula As FoodItem, ByVal OldFormulaPrescription As FoodPrescriptionItem, ByVal NewFormula As FoodItem, ByVal ReturnedAmount As Decimal)
        InitializeComponent()
        Try
            mAgencyID = ApplicationManager.CurrentStaffMember.Location.AgencyId
            mClinicID = ApplicationManager.CurrentStaffMember.Location.ClinicId

            styWhite.BackColor = Color.White
            styWhite.ForeColor = Color.Black
            styGrey.BackColor = Color.Gainsboro
            styGrey.ForeColor = Color.Black
            dgv.AutoGenerateColumns = False
            mParticipant = P
            mReturnedAmount = ReturnedAmount
            mReplacementItem = NewFormula
            lblNewFormulaDesc.Text = NewFormula.Description
            mOldFormula = OldFormula
            LoadTheNewAndOldDistributionItems(NewFormula, OldFormula)
            LoadHouseholdDataFromEbtAndSpirit()
            LoadParticipantDataFromSpiritToDisplayCls(NewFormula, OldFormula, ReturnedAmount)

        Catch ex As Exception
            mException = ex
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each formula must map to exactly one distribution item. None or several throw, and the
    ''' constructor catches the exception.
    ''' </summary>
    Private Sub LoadTheNewAndOldDistributionItems(ByVal NewFormula As FoodItem, ByVal OldFormula As FoodItem)
        Dim dItems As FooddistributionItems = ServiceAgents.Instance.FoodInstrumentServiceAgent().GetFoodDistributionItemsForFoodItem(NewFormula.FoodItemId.ToString, False)
        Select Case dItems.Count
            Case 1
                mNewDistItem = dItems.Item(0)
            Case 0
                Throw New Exception("Could not load Food Distribution Item for this Fooditem ID.")
            Case Else
                Throw New Exception("Food Item for formula has multiple distribution ID's.")
        End Select
        dItems = ServiceAgents.Instance.FoodInstrumentServiceAgent().GetFoodDistributionItemsForFoodItem(OldFormula.FoodItemId.ToString, True)
        Select Case dItems.Count
            Case 1
                mOldDItem = dItems.Item(0)
            Case 0
                Throw New Exception("Could not load Food Distribution Item for this Fooditem ID.")
            Case Else
                Throw New Exception("Food Item for formula has multiple distribution ID's.")
        End Select
    End Sub

    ''' <summary>
    ''' Fetches the household's remaining EBT balances and loads the food sets for the issuance
    ''' numbers in them. It then builds the issuance-to-last-date map and detects whether other
    ''' members share the formula category.
    ''' </summary>
    Private Sub LoadHouseholdDataFromEbtAndSpirit()
        Try
            mdsEBT_AccBal = ServiceAgents.Instance.FoodInstrumentServiceAgent().GetRemainingEbtBenefits(mParticipant.Household.HouseholdId, mParticipant.Member.StateWicId, mClinicID, mAgencyID, True, "000000000000000")
            mEBTHouseHoldSFIets = New EBTFoodSets
            Dim IssueList() As Int32 = mdsEBT_AccBal.GetIssuanceList()
            ' Asks for sets only when the balances name at least one issuance. It falls back to an
            ' empty collection so the loops below and in DoSave can iterate it.
            If IssueList.Length > 0 Then
                mEBTHouseHoldSFIets = ServiceAgents.Instance.FoodInstrumentServiceAgent().GetEBTFoodSetsByIssuanceNumbers(IssueList)
            End If
            If mEBTHouseHoldSFIets Is Nothing Then mEBTHouseHoldSFIets = New EBTFoodSets

            mdicLastUseDates.Clear()
            For Each s As EBTFoodSet In mEBTHouseHoldSFIets
                ' Keeps the first last date seen for each issuance number; later sets with the
                ' same number leave the map unchanged.
                If Not mdicLastUseDates.Keys.Contains(s.EBTISSUANCENBR) Then mdicLastUseDates.Add(s.EBTISSUANCENBR, s.LASTUSEDATE)
                If s.STATEWICID <> mParticipant.StateWicId Then
                    ' Compares the set's code against the new item's category joined to the old
                    ' item's subcategory.
                    If s.FoodCatSubCat = (mNewDistItem.FoodCategoryCd & mOldDItem.FoodSubcategoryCd) Then
                        mbSharesItemWithHousehold = True
                    End If
                End If
            Next
        Catch ex As Exception
            ' An exception whose message contains that code is swallowed, and loading goes on with
            ' whatever was fetched. mdsEBT_AccBal can then be Nothing, which GetRemain and
            ' GetRemaining check. Every other exception propagates to the constructor.
            If InStr(ex.Message, "DT68") = 0 Then
                Throw ex
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds mList from the participant's active sets, newest last date first. Each old-formula
    ''' set becomes a clsBenefit, and a set whose period text and category/subcategory match an
    ''' earlier row is folded into that row.
    ''' </summary>
    Private Sub LoadParticipantDataFromSpiritToDisplayCls(ByVal NewFormula As FoodItem, ByVal OldFormula As FoodItem, ByVal ReturnedAmount As Decimal)
        Dim bReturnedAmountHaveBeenAppliedAlready As Boolean = False
        mPartFoodSets = New EBTFoodSets
        mPartFoodSets = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEBTFoodSets(mParticipant.StateWicId, "A", Today)
        mPartFoodSets.Sort("LASTUSEDATE", SortDirection.Descending)
        For Each Fs As EBTFoodSet In mPartFoodSets
            If Fs.FOODITEMID = mOldFormula.FoodItemId Then
                Dim clsb As New clsBenefit(mNewDistItem.AllowDirectShip)
                clsb.ReconstitutedOZperCanNew = NewFormula.FormulaYield
                clsb.ReconstitutedOZperCanOld = OldFormula.FormulaYield
                clsb.Benefit_Period = Strings.Format(Fs.FIRSTUSEDATE, "MM/dd/yyyy") & " - " & Strings.Format(Fs.LASTUSEDATE, "MM/dd/yyyy")
                clsb.Formula = Fs.FOODSUBCATDESCRIPTION
                clsb.Amount_Issued = Fs.SumQty
                clsb.Current = Fs.IsCurrent
                clsb.DSCat = Fs.FOODCATEGORYCD
                clsb.DSSubCat = Fs.FOODSUBCATEGORYCD
                clsb.DSDistributionID = Fs.DISTRIBUTIONITEMID
                clsb.SourceChecks.Add(New Check(Fs.FOODINSTRUMENTSETID, Fs.FOODINSTRUMENTID, Fs.SumQty))
                Select Case Fs.DELIVERYSYSTEMTYPE
                    Case Enums.DeliverySystemType.EBT
                        ' The returned amount is booked once, on the first current EBT set met.
                        ' Because of the descending sort, that is the current set with the latest
                        ' last date. Other EBT sets get zero returned and recover what is still
                        ' unspent in EBT.
                        If Fs.IsCurrent And Not bReturnedAmountHaveBeenAppliedAlready Then
                            clsb.Amount_Returned = ReturnedAmount
                            bReturnedAmountHaveBeenAppliedAlready = True
                        Else
                            clsb.Amount_Returned = 0
                        End If
                        ' GetRemain may change clsb.Current through its ByRef parameter, depending
                        ' on whether the matching balance is current or future.
                        clsb.Amount_Recovered = GetRemain(Fs, clsb.Current)
                    Case Enums.DeliverySystemType.DirectShipment
                        ' A current direct-ship set takes the full returned amount and recovers
                        ' nothing. This branch has no once-only flag, so each current direct-ship
                        ' set gets ReturnedAmount. A non-current direct-ship set recovers
                        ' everything issued.
                        If Fs.IsCurrent Then
                            clsb.Amount_Recovered = 0
                            clsb.Amount_Returned = ReturnedAmount
                        Else
                            clsb.Amount_Recovered = clsb.Amount_Issued
                        End If
                    ' Sets with any other delivery type produce no row.
                    Case Else
                        Continue For
                End Select
                clsb.CatSubCat = Fs.FoodCatSubCat
                clsb.LastDateToUse = Fs.LASTUSEDATE
                clsb.FirstDateToUse = Fs.FIRSTUSEDATE
                clsb.FoodItemID = Fs.FOODITEMID
                clsb.PrescriptionDate = Fs.PrescriptionDate
                ' Must follow the Select above, because the setter throws for any code it does not
                ' know.
                clsb.DELIVERYSYSTEMTYPE = Fs.DELIVERYSYSTEMTYPE
                ' Starts each row at its maximum; for example, 6 cans when 2100 oz are freed at
                ' 350 oz per can.
                clsb.Cans_to_Issue = clsb.Cans_Available

                ' Merging adds only the issued quantity and the source check. The new row's
                ' returned and recovered amounts are dropped, so the earlier row keeps its own
                ' values.
                For Each clsNewbenefit As clsBenefit In mList
                    If clsNewbenefit.Benefit_Period = clsb.Benefit_Period AndAlso clsNewbenefit.CatSubCat = clsb.CatSubCat Then
                        clsNewbenefit.Amount_Issued += clsb.Amount_Issued
                        clsNewbenefit.SourceChecks.Add(New Check(Fs.FOODINSTRUMENTSETID, Fs.FOODINSTRUMENTID, Fs.SumQty))
                        clsb = Nothing
                        Exit For
                    End If
                Next
                ' Rows with nothing issued are not added.
                If clsb IsNot Nothing AndAlso clsb.Amount_Issued > 0 Then
                    mList.Add(clsb)
                End If
            End If
        Next
    End Sub

#End Region

#Region "Form"

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text) '1046
        End Try
    End Sub

    ''' <summary>
    ''' Unsaved work is inferred from the send button being enabled. The send handler disables the
    ''' button before closing, so a successful save closes without this prompt.
    ''' </summary>
    Private Sub frmEBTFoodAdjWiz_FormulaReplacement_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If btnSendEbtData.Enabled Then
            If MsgBox("There are changes to save.  Are you sure you want to close without saving?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                e.Cancel = True
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End If
        End If

    End Sub
    ''' <summary>
    ''' LoadGrid sets the button from the rows, but the button is then forced off here, so it stays
    ''' disabled until an edit starts the timer.
    ''' </summary>
    Private Sub frmEBTFoodAdjWiz_ChangeFoodItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            LoadGrid()
            Dim r As New ResourceManager
            Me.Icon = r.GetIcon(4128D)
            btnSendEbtData.Enabled = False
            lblAmountRecovered.Visible = mbSharesItemWithHousehold
        Catch ex As Exception
            mException = ex
            Me.Close()
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            dgv.Refresh()

        Catch ex As Exception
            HandleException(ex, Me.Text) '1046
        End Try
    End Sub


    ''' <summary>
    ''' GetRemoveDatasets must run first, because it rebuilds every dataset and dictionary from
    ''' mList before DoSave reads them. A "User Canceled" failure from the direct-ship dialog
    ''' re-enables the button for another try. Other failures are reported, and DoSave itself
    ''' re-enables the button when EBT issuance fails.
    ''' </summary>
    Private Sub btnSendEbtData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendEbtData.Click
        Try
            mCurrentlySaving = True
            Me.Cursor = Cursors.WaitCursor
            btnSendEbtData.Enabled = False
            Me.GetRemoveDatasets()
            Me.DoSave()
            mCurrentlySaving = False
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            If ex.Message = "User Canceled" Then
                btnSendEbtData.Enabled = True
            Else
                HandleException(ex, Me.Text) '1046
            End If
        Finally
            mCurrentlySaving = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Sums the unspent EBT quantity for the set's category/subcategory across balance rows whose
    ''' issuance maps to the same last date to use. Current rows set Current to True and future rows
    ''' set it to False. Future rows are scanned last, so when both kinds match, the flag ends
    ''' False. Returns 0 when balances were not loaded.
    ''' </summary>
    Private Function GetRemain(ByVal EBTFISet As EBTFoodSet, ByRef Current As Boolean) As Decimal
        Dim rv As Decimal = 0D
        If mdsEBT_AccBal IsNot Nothing Then
            For Each avl As dsEBTAccountBalance.CurrentRemainingBenefitsRow In mdsEBT_AccBal.CurrentRemainingBenefits
                If mdicLastUseDates.ContainsKey(avl.IssuanceNumber) Then
                    If mdicLastUseDates(avl.IssuanceNumber) = EBTFISet.LASTUSEDATE Then
                        If avl.CatSubcat = EBTFISet.FOODCATEGORYCD & EBTFISet.FOODSUBCATEGORYCD Then
                            rv += CDec(avl.AvailQuantity)
                            Current = True
                        End If
                    End If
                End If
            Next
            For Each avl As dsEBTAccountBalance.FutureRemainingBenefitsRow In mdsEBT_AccBal.FutureRemainingBenefits
                If mdicLastUseDates.ContainsKey(avl.IssuanceNumber) Then
                    If mdicLastUseDates(avl.IssuanceNumber) = EBTFISet.LASTUSEDATE Then
                        If avl.CatSubcat = EBTFISet.FOODCATEGORYCD & EBTFISet.FOODSUBCATEGORYCD Then
                            rv += CDec(avl.AvailQuantity)
                            Current = False
                        End If
                    End If
                End If
            Next
        End If
        Return rv
    End Function

    ''' <summary>
    ''' Re-reads current EBT balances and totals them per category/subcategory. It lowers the
    ''' Amount_Recovered of any current row that now exceeds its total, and if any row changed it
    ''' throws so the user reviews the grid.
    ''' </summary>
    Private Sub ReVerifyAmountRecovered()
        Dim rbY As New Dictionary(Of String, Decimal)
        Dim tempRemainingBenefits As dsEBTAccountBalance = ServiceAgents.Instance.FoodInstrumentServiceAgent().GetRemainingEbtBenefits(mParticipant.Household.HouseholdId, mParticipant.Member.StateWicId, mClinicID, mAgencyID, True, "000000000000000")
        For Each avl As dsEBTAccountBalance.CurrentRemainingBenefitsRow In tempRemainingBenefits.CurrentRemainingBenefits
            If rbY.ContainsKey(avl.CatSubcat) Then
                rbY(avl.CatSubcat) += CDec(avl.AvailQuantity)
            Else
                rbY.Add(avl.CatSubcat, CDec(avl.AvailQuantity))
            End If
        Next
        Dim rv As Boolean = False
        For Each t As clsBenefit In mList
            If t.Current = True AndAlso t.Amount_Recovered > rbY(t.CatSubCat) Then
                t.Amount_Recovered = rbY(t.CatSubCat)
                rv = True
            End If
        Next
        If rv = True Then
            Throw New Exception("The amount recovered is no longer available.  Please check the grid for the new value.")
        End If
    End Sub

    ''' <summary>
    ''' Sends everything GetRemoveDatasets prepared: EBT reissuance, voids of old EBT items,
    ''' returns, direct-ship issuance and printing, removal of old direct-ship items, and then the
    ''' new prescription. A failure at any step before the prescription throws and leaves the later
    ''' steps undone.
    ''' </summary>
    Private Sub DoSave()
        Dim cp As New Windows.FoodInstruments.CheckProcess(mClinicID, mAgencyID)
        Dim list As FoodInstrumentIssuanceList
        Dim dsEBTIssuance As New dsEBTIssuance
        Dim lstDirectShippedItems As New List(Of NewFood)
        Dim response As EBTIssuanceReturnCode

        ' New benefits with cans go either to the direct-ship list or to an EBT reissuance row for
        ' the new category/subcategory. Periods with zero cans are skipped.
        For Each k As Date In mdicNewFood_LDTU.Keys
            Dim ds As NewFood = mdicNewFood_LDTU(k)
            Dim cans As Decimal = mdicNewFood_LDTU(k).Cans
            If cans > 0 Then
                If ds.DirectShip Then
                    lstDirectShippedItems.Add(ds)
                Else
                    mNeedsToSendEBTData = True
                    dsEBTIssuance.IssuanceList.AddIssuanceListRow(mParticipant.StateWicId, ds.FirstDateToUse, ds.LastDateToUse, mNewDistItem.FoodCategoryCd, mNewDistItem.FoodSubcategoryCd, cans.ToString)
                End If
            End If
        Next

        ' This participant's other foods in periods whose future benefits will be voided are
        ' reissued at their set quantity, so only the old formula leaves those periods.
        If mEBTHouseHoldSFIets IsNot Nothing Then
            For Each fds As EBTFoodSet In mEBTHouseHoldSFIets
                If fds.STATEWICID = mParticipant.StateWicId AndAlso _
                    mlstLDTUThatNeedToBeReissued.Contains(fds.LASTUSEDATE) AndAlso _
                        fds.FOODITEMID <> mOldFormula.FoodItemId Then
                    mNeedsToSendEBTData = True
                    dsEBTIssuance.AddIssuanceListRow(mParticipant.StateWicId, fds.FIRSTUSEDATE, fds.LASTUSEDATE, fds.FOODCATEGORYCD, fds.FOODSUBCATEGORYCD, fds.SumQty.ToString)
                End If
            Next
        End If

        ' Built before any EBT message is sent, so cancelling the direct-ship dialog throws "User
        ' Canceled" before anything has been sent.
        list = Me.CreateDirectShipIssuanceList(lstDirectShippedItems)
        Dim bDirectShipSuccessful As Boolean = False
        ' bDirectShipSuccessful becomes True when no EBT data was needed or the reissuance
        ' returned Success.
        If mNeedsToSendEBTData Then
            Using frm As New frmEBTIssuance
                Dim g As New EBTIssuance
                g.DataSet = dsEBTIssuance
                frm.EBTIssuance = g
                frm.EBTIssuanceMode = EBTBenefitMessageMode.Re_Issuance
                frm.SetUp()
                frm.Send()
                If frm.SendReturnCode <> EBTIssuanceReturnCode.Success Then
                    btnSendEbtData.Enabled = True
                    Throw New Exception("Issuance failed, please try again.")
                Else
                    bDirectShipSuccessful = True
                End If
            End Using
        Else
            bDirectShipSuccessful = True
        End If
        If bDirectShipSuccessful Then
            ' Voids run only after reissuance succeeded, and current and future removals go in one
            ' call. A non-Success code throws before returns are posted.
            If (mdsCurrentScriptItemsToRemove.ScriptItems.Rows.Count > 0) Or (mdsFutureScriptItemsToRemove.ScriptItems.Rows.Count > 0) Then

                response = cp.SendEBTVoid(mParticipant.Member.ClinicId, mParticipant.Household.HouseholdId, mdsCurrentScriptItemsToRemove, mdsFutureScriptItemsToRemove, _
                            mParticipant.StateWicId, "0", False, False, 2, False)
                If response <> EBTIssuanceReturnCode.Success Then
                    Throw New Exception("Void of previous benefits failed.")
                End If

            End If
            If mdsCurrentReturns.ScriptItems.Rows.Count > 0 Then
                Me.DoReturn()

            End If
        End If
        ' list still holds the issuance built in CreateDirectShipIssuanceList unless the dialog
        ' supplied another list, so this block runs whenever the EBT step succeeded.
        If list.Count > 0 And bDirectShipSuccessful Then 'this will add 1 or both new direct ship FIsets
            Try
                list = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(list, False)
                cp.PrintDirectShipOrdersAndReceipts(list)
            Catch ex As Exception
                ' A missing-file error from saving or printing is reported but not rethrown, so
                ' removal of the old direct-ship items still runs.
                If ex.Message.Contains("file could not be found") Then
                    HandleException(ex, Me.Text)
                Else
                    Throw ex
                End If
            End Try

            Me.DirectShipRemove() 'this removes old FI items
        End If

        MsgBox("Formula was changed successfully.", MsgBoxStyle.OkOnly, Me.Text) '1046

        ' The prescription is changed after benefits are already sent. Its failure is therefore
        ' logged and shown with the log number, and the send is not undone.
        Try
            Me.CreateNewPrescription() 'not direct ship
        Catch ex As Exception
            Me.HandleConnectionExceptionIfNecessary(ex, Me.Text, False)
            If clsRX IsNot Nothing Then
                ex.Data.Add("Debugvalue", clsRX.DebugValue)
            End If
            Dim z As Integer = LogError(ex)
            MsgBox("Error saving new prescription.  Please enter new prescription manually to complete replacement process.  " & vbNewLine & ex.Message & vbNewLine & z, MsgBoxStyle.OkOnly, Me.Text) '1046
        End Try
    End Sub

    ''' <summary>
    ''' For each current return row with a positive quantity, adds a Recovered item-detail row to
    ''' one benefit message. For each service-site redemption matching the issuance, participant,
    ''' category, subcategory and old formula, it also saves a return redemption.
    ''' </summary>
    Private Sub DoReturn()
        Dim response As String

        Dim ebtIssMess As New EBTBenefitMessage
        ebtIssMess.DataSet = New dsEBTBenefitMessage
        Dim d As Object

        Dim redemptionItems As New ServiceSiteRedemptionItems
        Dim mSqlDbTranslator As New Translator
        Dim BuildServiceSiteXMLResponse As String
        'Fill data for return transaction 'build eb tissuance message
        For i As Integer = 0 To mdsCurrentReturns.ScriptItems.Rows.Count - 1
            Dim scriptRow As dsQUALATIAScriptItem.ScriptItemsRow = CType(mdsCurrentReturns.ScriptItems.Rows(i), dsQUALATIAScriptItem.ScriptItemsRow)
            Dim Issnum As String = scriptRow.IssuanceNumber
            ' Loads the issuance's redemptions, from the earliest date the type allows up to now,
            ' into redemptionItems.
            mSqlDbTranslator.fromXML(ServiceInstance.FoodInstrumentServices.GetServiceSiteRedemptions("", CInt(Issnum), "", "", "", #12:00:00 AM#, Date.Now), CObj(redemptionItems))
            Dim discrepancy As Decimal = CDec(scriptRow.Quantity)
            If discrepancy > 0 Then
                'First handle the updating of the current food instrument set
                ebtIssMess.AddFoodInstrumentItemDetailRow("0", scriptRow.Category, scriptRow.Sub_Cat, scriptRow.DistributionItemId, discrepancy.ToString, CInt(VoidReplaceReturnTypes.Recovered).ToString, _
                 System.Threading.Thread.CurrentPrincipal.Identity.Name, System.Threading.Thread.CurrentPrincipal.Identity.Name, "0", "0", scriptRow.FoodInstrumentId, "0", mParticipant.Household.HouseholdId)
                If redemptionItems.Count > 0 Then
                    For Each item As ServiceSiteRedemptionItem In redemptionItems
                        If Convert.ToDouble(scriptRow.IssuanceNumber) = item.IssuanceNumber And mParticipant.StateWicId = item.StateWicId And scriptRow.Category = item.FoodItemCategory And scriptRow.Sub_Cat = item.FoodItemSubcategory And mOldFormula.FoodItemId = item.FoodItemId Then
                            'Transaction that reduces benefits  
                            ServiceAgents.Instance.FoodInstrumentServiceAgent().SaveServiceSiteRedemption(Convert.ToInt64(Issnum), Convert.ToInt64(mOldFormula.FoodItemId), Convert.ToInt64(scriptRow.DistributionItemId), mAgencyID, mClinicID, Convert.ToDecimal(scriptRow.Quantity), Convert.ToDecimal(item.ClaimAmount), ApplicationManager.CurrentStaffMember.Identity.Name, mParticipant.StateWicId, CType(WIC.Common.Enums.FoodInstrumentItmDtlTransactionType.ReturnItem, Int16), "Return")
                        End If
                    Next
                End If

            End If
        Next
        BuildServiceSiteXMLResponse = ""
        d = ebtIssMess.DataSet
        Dim dTranslator As New WIC.Common.DataSetTranslator
        dTranslator.WriteXMLResponse(d, BuildServiceSiteXMLResponse, "", "")
        ' All the return details gathered in the loop are serialized to XML and saved in this
        ' single call.
        response = ServiceInstance.ParticipantServices.SaveFoodInstrumentItemDetails(BuildServiceSiteXMLResponse, False).ToString
    End Sub

    ''' <summary>
    ''' Returns the saved log number, or 0 when logging itself fails, so the error message can
    ''' always show a number.
    ''' </summary>
    Private Function LogError(ByVal ex As Exception) As Integer
        Try
            Dim rv As Integer = ServiceAgents.Instance.SystemServicesAgent.SaveExceptionLog(New ExceptionLog(ex))
            Return rv
        Catch ex2 As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the prescription. The old formula goes to zero in each period being replaced, and
    ''' the new formula is added with the cans issued for that period. The save is bounded by the
    ''' latest last date to use in mList.
    ''' </summary>
    Private Sub CreateNewPrescription()
        clsRX = New clsAlterPrescription(mParticipant.StateWicId)
        clsRX.SetFormulaForPropogation(mReplacementItem.FoodItemId, mParticipant)

        Dim RxLastDateToRemove As Date
        Dim LDTU_RxFromRemovedFood As New List(Of Date)

        For Each k As Date In mdicNewFood_LDTU.Keys
            Dim ds As NewFood = mdicNewFood_LDTU(k)
            Dim cans As Decimal = mdicNewFood_LDTU(k).Cans
            ' Collects each distinct last date to use of the new food. GetRemoveDatasets adds a
            ' key for every row's LastDateToUse, so each row of mList matches below.
            If Not LDTU_RxFromRemovedFood.Contains(k) Then
                LDTU_RxFromRemovedFood.Add(k)
            End If
        Next
        ' Nothing here is Date.MinValue, so the first row's date always replaces it.
        RxLastDateToRemove = Nothing
        'Remove old formula
        For Each clsb As clsBenefit In mList
            If clsb.LastDateToUse > RxLastDateToRemove Then
                RxLastDateToRemove = clsb.LastDateToUse
            End If
            If LDTU_RxFromRemovedFood.Contains(clsb.LastDateToUse) Then
                ' The old formula is set to quantity zero in that period rather than reduced by
                ' its issued amount.
                Dim CToRemove As Decimal = clsb.Amount_Issued
                CToRemove = 0
                clsRX.ChangeFoodQty(clsb.LastDateToUse, clsb.FirstDateToUse, clsb.FoodItemID, CToRemove, clsb.PrescriptionDate)
                clsRX.RemoveFoodID = clsb.FoodItemID
            End If
        Next

        'Add new formula
        For Each k As Date In mdicNewFood_LDTU.Keys
            Dim ds As NewFood = mdicNewFood_LDTU(k)
            Dim cans As Decimal = mdicNewFood_LDTU(k).Cans
            ' Periods with zero new cans get no new-formula entry.
            If cans > 0 Then
                clsRX.ChangeFoodQty(k, Nothing, mReplacementItem.FoodItemId, cans, Nothing)
            End If
        Next

        clsRX.Save(RxLastDateToRemove)

    End Sub

    ''' <summary>
    ''' Clears every dataset, dictionary and flag first, so a repeated send after a cancel starts
    ''' from scratch, and then fills them from mList.
    ''' </summary>
    Private Sub GetRemoveDatasets()
        mdsCurrentScriptItemsToRemove = New dsQUALATIAScriptItem
        mdsFutureScriptItemsToRemove = New dsQUALATIAScriptItem
        mdsCurrentReturns = New dsQUALATIAScriptItem
        mdicDSRemoved_LDTU.Clear()
        mdicNewFood_LDTU.Clear()
        mdicNewFood_FDTU.Clear()
        mlstLDTUThatNeedToBeReissued.Clear()
        mNeedsToSendEBTData = False

        For Each clsb As clsBenefit In mList
            ' Spreads returned cans over the participant's instruments for the row's period and
            ' category. The first pass covers instruments with a current EBT balance, each taking
            ' at most issued minus still available. For example, with 4 to return and 8 issued
            ' with 5 still available, 3 go on that instrument and 1 moves on.
            If clsb.Amount_Returned > 0 Then
                Dim amountLeftToReturn As Decimal = clsb.Amount_Returned
                Dim lstIssuanceNumbers As New List(Of Int32)
                For Each fs As EBTFoodSet In mPartFoodSets
                    If clsb.LastDateToUse = fs.LASTUSEDATE AndAlso fs.FoodCatSubCat = clsb.CatSubCat AndAlso mdsEBT_AccBal IsNot Nothing Then
                        For Each avl As dsEBTAccountBalance.CurrentRemainingBenefitsRow In mdsEBT_AccBal.CurrentRemainingBenefits
                            'Record scriptitem data for EBTIssuance and voiding
                            If CInt(avl.IssuanceNumber) = fs.EBTISSUANCENBR Then
                                If avl.CatSubcat = fs.FoodCatSubCat Then
                                    lstIssuanceNumbers.Add(fs.EBTISSUANCENBR)
                                    Dim ScrRow As dsQUALATIAScriptItem.ScriptItemsRow = mdsCurrentReturns.ScriptItems.NewScriptItemsRow
                                    ScrRow.IssuanceNumber = avl.IssuanceNumber
                                    ' The combined code is split into two characters of category
                                    ' followed by three of subcategory.
                                    ScrRow.Category = Mid(avl.CatSubcat, 1, 2)
                                    ScrRow.Sub_Cat = Mid(avl.CatSubcat, 3, 3)

                                    ScrRow.DistributionItemId = fs.DISTRIBUTIONITEMID.ToString
                                    ScrRow.FoodInstrumentId = fs.FOODINSTRUMENTID.ToString
                                    ScrRow.FoodInstrumentSetId = fs.FOODINSTRUMENTSETID.ToString

                                    Dim tAmountIssued As Decimal = fs.SumQty
                                    ' GetRemaining gives 0 when no balance row matches, so issued
                                    ' less remaining is then the whole issued quantity.
                                    Dim tRemaining As Decimal = GetRemaining(fs.EBTISSUANCENBR.ToString, fs.FoodCatSubCat)
                                    Dim issuedLessRemaining As Decimal = tAmountIssued - tRemaining
                                    Dim qtyToReturn As Decimal

                                    ' The quantity is capped at what was used on this instrument,
                                    ' and the remainder carries on to the next.
                                    If amountLeftToReturn <= issuedLessRemaining Then
                                        qtyToReturn = amountLeftToReturn
                                    Else
                                        qtyToReturn = issuedLessRemaining
                                    End If
                                    amountLeftToReturn = amountLeftToReturn - qtyToReturn

                                    ScrRow.Quantity = qtyToReturn.ToString
                                    mdsCurrentReturns.ScriptItems.AddScriptItemsRow(ScrRow)
                                End If
                            End If
                        Next
                    End If
                Next
                ' The second pass covers instruments whose issuance had no matching current
                ' balance row, skipping those already booked.
                If amountLeftToReturn > 0 Then
                    For Each fs As EBTFoodSet In mPartFoodSets

                        If lstIssuanceNumbers.Contains(fs.EBTISSUANCENBR) Then
                        ElseIf clsb.LastDateToUse = fs.LASTUSEDATE AndAlso fs.FoodCatSubCat = clsb.CatSubCat Then
                            'Record scriptitem data for EBTIssuance and voiding
                            Dim ScrRow As dsQUALATIAScriptItem.ScriptItemsRow = mdsCurrentReturns.ScriptItems.NewScriptItemsRow
                            ScrRow.IssuanceNumber = fs.EBTISSUANCENBR.ToString
                            ScrRow.Category = Mid(fs.FoodCatSubCat, 1, 2)
                            ScrRow.Sub_Cat = Mid(fs.FoodCatSubCat, 3, 3)

                            ScrRow.DistributionItemId = fs.DISTRIBUTIONITEMID.ToString
                            ScrRow.FoodInstrumentId = fs.FOODINSTRUMENTID.ToString
                            ScrRow.FoodInstrumentSetId = fs.FOODINSTRUMENTSETID.ToString

                            Dim tAmountIssued As Decimal = fs.SumQty
                            Dim tRemaining As Decimal = GetRemaining(fs.EBTISSUANCENBR.ToString, fs.FoodCatSubCat)
                            Dim issuedLessRemaining As Decimal = tAmountIssued - tRemaining
                            Dim qtyToReturn As Decimal

                            If amountLeftToReturn <= issuedLessRemaining Then
                                qtyToReturn = amountLeftToReturn
                            Else
                                qtyToReturn = issuedLessRemaining
                            End If
                            amountLeftToReturn = amountLeftToReturn - qtyToReturn

                            ScrRow.Quantity = qtyToReturn.ToString
                            mdsCurrentReturns.ScriptItems.AddScriptItemsRow(ScrRow)
                        End If
                    Next
                End If
            End If


            ' EBT-origin rows that both recover cans and issue new ones void the whole current
            ' available quantity of each matching instrument. They also mark their last date for
            ' reissue when a future balance exists for that issuance.
            If Not clsb.OrigDirectShip Then  'other states we deal with coil, directship + coil
                If clsb.Amount_Recovered > 0 AndAlso clsb.Cans_to_Issue > 0 Then
                    For Each fs As EBTFoodSet In mPartFoodSets
                        If clsb.LastDateToUse = fs.LASTUSEDATE AndAlso fs.FoodCatSubCat = clsb.CatSubCat Then
                            For Each avl As dsEBTAccountBalance.CurrentRemainingBenefitsRow In mdsEBT_AccBal.CurrentRemainingBenefits
                                'Record scriptitem data for EBTIssuance and voiding
                                If CInt(avl.IssuanceNumber) = fs.EBTISSUANCENBR Then
                                    If avl.CatSubcat = fs.FoodCatSubCat Then
                                        Dim ScrRow As dsQUALATIAScriptItem.ScriptItemsRow = mdsCurrentScriptItemsToRemove.ScriptItems.NewScriptItemsRow
                                        ScrRow.IssuanceNumber = avl.IssuanceNumber
                                        ScrRow.Category = Mid(avl.CatSubcat, 1, 2)
                                        ScrRow.Sub_Cat = Mid(avl.CatSubcat, 3, 3)
                                        ScrRow.DistributionItemId = fs.DISTRIBUTIONITEMID.ToString
                                        ScrRow.FoodInstrumentId = fs.FOODINSTRUMENTID.ToString
                                        ScrRow.FoodInstrumentSetId = fs.FOODINSTRUMENTSETID.ToString
                                        ScrRow.Quantity = (ConvertDoubleToPackedDecimal(CDbl(avl.AvailQuantity), "999v99"))
                                        mdsCurrentScriptItemsToRemove.ScriptItems.AddScriptItemsRow(ScrRow)
                                    End If
                                End If
                            Next
                            For Each avl As dsEBTAccountBalance.FutureRemainingBenefitsRow In mdsEBT_AccBal.FutureRemainingBenefits
                                If avl.IssuanceNumber = fs.EBTISSUANCENBR.ToString AndAlso avl.CatSubcat = fs.FoodCatSubCat AndAlso Not mlstLDTUThatNeedToBeReissued.Contains(fs.LASTUSEDATE) Then
                                    mlstLDTUThatNeedToBeReissued.Add(fs.LASTUSEDATE)
                                End If
                            Next
                        End If
                    Next
                End If
            Else 'the "Amount Returned" value $ was previously converted to this state's currency & should not be convert until the reissue
                ' Originally direct-ship rows are queued for DirectShipRemove by last date. A
                ' second such row with the same LastDateToUse makes Dictionary.Add throw
                ' ArgumentException.
                If clsb.Amount_Recovered + clsb.Amount_Returned > 0 Then
                    Dim dsrimoved As New OldFood(clsb)
                    mdicDSRemoved_LDTU.Add(clsb.LastDateToUse, dsrimoved)
                End If
            End If
            ' Only the first row for each last date creates a NewFood, and later rows with that
            ' date add nothing. The first-date dictionary throws on a repeated FirstDateToUse.
            If Not mdicNewFood_LDTU.ContainsKey(clsb.LastDateToUse) Then
                Dim ds As New NewFood(clsb)
                mdicNewFood_LDTU.Add(ds.LastDateToUse, ds)
                mdicNewFood_FDTU.Add(ds.FirstDateToUse, ds)
            End If
        Next

        ' For this participant's household sets in a marked period, each matching future balance
        ' row becomes a future void item. Its quantity is taken from the set, and category "19"
        ' quantities are divided by 100 first.
        If mEBTHouseHoldSFIets IsNot Nothing Then
            'Set xml for eb tissuance
            For Each fds As EBTFoodSet In mEBTHouseHoldSFIets
                If fds.STATEWICID = mParticipant.StateWicId AndAlso mlstLDTUThatNeedToBeReissued.Contains(fds.LASTUSEDATE) Then
                    For Each avl As dsEBTAccountBalance.FutureRemainingBenefitsRow In mdsEBT_AccBal.FutureRemainingBenefits
                        If CInt(avl.IssuanceNumber) = fds.EBTISSUANCENBR AndAlso avl.CatSubcat = fds.FoodCatSubCat Then
                            Dim ScrRow As dsQUALATIAScriptItem.ScriptItemsRow = mdsFutureScriptItemsToRemove.ScriptItems.NewScriptItemsRow
                            'Future
                            ScrRow.IssuanceNumber = avl.IssuanceNumber
                            ScrRow.Category = Mid(avl.CatSubcat, 1, 2)
                            ScrRow.Sub_Cat = Mid(avl.CatSubcat, 3, 3)

                            ScrRow.DistributionItemId = fds.DISTRIBUTIONITEMID.ToString
                            ScrRow.FoodInstrumentId = fds.FOODINSTRUMENTID.ToString
                            ScrRow.FoodInstrumentSetId = fds.FOODINSTRUMENTSETID.ToString
                            If ScrRow.Category = "19" Then
                                ScrRow.Quantity = ConvertDoubleToPackedDecimal(fds.ITEMQUANTITY / 100, "999v99")
                            Else
                                ScrRow.Quantity = ConvertDoubleToPackedDecimal(fds.ITEMQUANTITY, "999v99")
                            End If
                            mdsFutureScriptItemsToRemove.ScriptItems.AddScriptItemsRow(ScrRow)
                        End If
                    Next
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns the available quantity of the first current balance row matching both issuance
    ''' number and category/subcategory. Returns 0 when none matches or balances were not loaded.
    ''' </summary>
    Private Function GetRemaining(ByVal IssNum As String, ByVal catsubcat As String) As Decimal

        If mdsEBT_AccBal IsNot Nothing Then
            For Each avl As dsEBTAccountBalance.CurrentRemainingBenefitsRow In mdsEBT_AccBal.CurrentRemainingBenefits
                If avl.IssuanceNumber = IssNum Then
                    If avl.CatSubcat = catsubcat Then
                        Return CDec(avl.AvailQuantity)
                    End If
                End If
            Next
        End If
        Return 0
    End Function


#End Region

#Region "Grid"
    ''' <summary>
    ''' Binds the grid straight to mList, so edits write to the clsBenefit objects and the derived
    ''' columns recalculate on refresh.
    ''' </summary>
    Private Sub LoadGrid()
        Try
            dgv.DataSource = mList
            Me.SetupGrid()
            btnSendEbtData.Enabled = Me.ThereIsARowWithDataThatNeedsSending
        Catch ex As Exception
            HandleException(ex, Me.Text) '1046
        End Try
    End Sub

    ''' <summary>
    ''' Greys every cell, then gives each row a whole-number spinner for Cans_to_Issue limited to
    ''' Cans_Available. Current rows also get a spinner on Amount_Recovered capped at its present
    ''' value, so it can only be lowered.
    ''' </summary>
    Private Sub SetupGrid()
        Dim c As DataGridViewColumn
        Dim i As Integer
        For Each c In dgv.Columns
            For i = 0 To dgv.Rows.Count - 1
                dgv.Rows(i).Cells(c.Index).Style = styGrey
            Next i
        Next
        For Each r As DataGridViewRow In dgv.Rows
            Dim v As New WIC.Windows.Common.NumericUpDownCell
            v.DecimalPlaces = 0
            v.Maxvalue = CDec(r.Cells(DgvColumns.Cans_Available).Value)
            v.FormatString = "0"
            r.Cells(DgvColumns.Cans_to_Issue) = v
            r.Cells(DgvColumns.Cans_to_Issue).Style = styWhite

            If CBool(r.Cells(DgvColumns.Current).Value) Then
                Dim w As New WIC.Windows.Common.NumericUpDownCell
                w.DecimalPlaces = 0
                w.Maxvalue = CDec(r.Cells(DgvColumns.Amount_Recovered).Value)
                w.FormatString = "0"
                r.Cells(DgvColumns.Amount_Recovered) = w
                r.Cells(DgvColumns.Amount_Recovered).Style = If(mbSharesItemWithHousehold, styWhite, styGrey)
            End If

            r.Cells(DgvColumns.DirectShip).Style = If(mNewDistItem.AllowDirectShip, styWhite, styGrey)
        Next
    End Sub

    ''' <summary>
    ''' Allows edits only to cans to issue, to amount recovered on current rows with household
    ''' sharing, and to direct ship when the new item allows it; all other edits are cancelled. The
    ''' Cans_to_Issue spinner is rebuilt with the current value and maximum on each edit, since
    ''' Cans_Available may have changed.
    ''' </summary>
    Private Sub dgv_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgv.CellBeginEdit
        Try
            Dim r As DataGridViewRow = dgv.Rows(e.RowIndex)
            Select Case e.ColumnIndex
                Case dgv.Columns(DgvColumns.Cans_to_Issue).Index
                    Dim val As Decimal = CDec(r.Cells(e.ColumnIndex).Value)
                    Dim n As New WIC.Windows.Common.NumericUpDownCell
                    n.DecimalPlaces = 0
                    n.Value = val
                    n.Maxvalue = CDec(r.Cells(DgvColumns.Cans_Available).Value)
                    n.FormatString = "0"
                    r.Cells(DgvColumns.Cans_to_Issue) = n
                    r.Cells(DgvColumns.Cans_to_Issue).Style = styWhite
                    mTimer.Interval = 300
                    mTimer.Enabled = True
                Case dgv.Columns(DgvColumns.Amount_Recovered).Index
                    If CBool(r.Cells(DgvColumns.Current).Value) = False OrElse mbSharesItemWithHousehold = False Then
                        e.Cancel = True
                    End If
                Case dgv.Columns(DgvColumns.DirectShip).Index
                    If mNewDistItem.AllowDirectShip Then
                        mTimer.Interval = 300
                        mTimer.Enabled = True
                    Else
                        e.Cancel = True
                    End If
                Case Else
                    e.Cancel = True
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text) '1046
        End Try
    End Sub

    ''' <summary>
    ''' Re-checks the rows on each 300 ms tick while editing and enables or disables the send button
    ''' to match.
    ''' </summary>
    Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mTimer.Tick
        Try
            btnSendEbtData.Enabled = Me.ThereIsARowWithDataThatNeedsSending
        Catch ex As Exception
            HandleException(ex, Me.Text) '1046
        End Try
    End Sub

    ''' <summary>
    ''' Reads EditedFormattedValue so a value still being typed counts. Val returns 0 for text it
    ''' cannot parse.
    ''' </summary>
    Private Function ThereIsARowWithDataThatNeedsSending() As Boolean
        If mCurrentlySaving = False Then
            For Each r As DataGridViewRow In dgv.Rows
                If Val(r.Cells(DgvColumns.Cans_to_Issue).EditedFormattedValue) > 0 Then
                    Return True
                End If
            Next
        End If
        Return False

    End Function

    ''' <summary>
    ''' Stops polling and refreshes so the clamped and derived columns show updated values.
    ''' </summary>
    Private Sub dgv_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv.CellEndEdit

        Try
            mTimer.Enabled = False

            dgv.Refresh()
        Catch ex As Exception
            HandleException(ex, Me.Text) '1046
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking the Cans_to_Issue header fills every row with its maximum.
    ''' </summary>
    Private Sub dgv_ColumnHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgv.ColumnHeaderMouseDoubleClick

        Try
            Select Case e.ColumnIndex
                Case dgv.Columns(DgvColumns.Cans_to_Issue).Index
                    For Each b As clsBenefit In mList
                        b.Cans_to_Issue = b.Cans_Available

                    Next

                    dgv.Refresh()
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text) '1046
        End Try
    End Sub

#End Region

#Region "Direct Ship"
    ''' <summary>
    ''' Wraps one new food instrument set per direct-ship NewFood into a single issuance. When the
    ''' list has direct-ship items, the user confirms them in a dialog. OK takes the dialog's list;
    ''' any other result clears the list and throws "User Canceled", which the send handler
    ''' recognizes by its text.
    ''' </summary>
    Private Function CreateDirectShipIssuanceList(ByVal lst As List(Of NewFood)) As FoodInstrumentIssuanceList
        Dim list As New FoodInstrumentIssuanceList
        Dim fii As New FoodInstrumentIssuance
        fii.FoodInstrumentSets = New FoodInstrumentSets
        For Each newfood As NewFood In lst
            Dim fis As FoodInstrumentSet = Me.DirectShipCreateNewCheckWithSingleItem(newfood)
            fii.FoodInstrumentSets.Add(fis)
        Next newfood
        list.Add(fii)
        If list.HasDirectShipItems Then
            Using frm As New Windows.FoodInstruments.frmDirectShippedItems(list, False)
                frm.ShowDialog()
                Select Case frm.DialogResult
                    Case System.Windows.Forms.DialogResult.OK
                        list = frm.FoodInstrumentIssuanceList
                    Case Else
                        list.Clear() 'do not want to create any direct ship checks
                        Throw New Exception("User Canceled")
                End Select
            End Using
        End If

        Return list
    End Function

    ''' <summary>
    ''' Clones the set of the first source check as a new set issued today and keeps only the
    ''' instrument whose ID matches that check. That instrument's first item becomes the new formula
    ''' with the NewFood's cans. If no instrument matches, the set holds an empty new instrument.
    ''' </summary>
    Private Function DirectShipCreateNewCheckWithSingleItem(ByVal newfood As NewFood) As FoodInstrumentSet
        Dim sirID As Integer = newfood.SourceChecks(0).SetID

        Dim newfis As FoodInstrumentSet = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFISet(sirID)
        newfis.FoodInstrumentSetID = 0
        modDBHelper.ConvertToNewObject(newfis)
        newfis.IssuedDate = Today

        Dim newfi As New FoodInstrument

        For Each fi As FoodInstrument In newfis.FoodInstruments
            If fi.FoodinstrumentId = newfood.SourceChecks(0).ID Then
                newfi = fi
                newfi.SerialNo = ""
                newfi.FoodinstrumentSetId = 0
                newfi.FoodinstrumentId = 0
                newfi.VoidedDate = Nothing
                modDBHelper.ConvertToNewObject(newfi)

                Dim fitem As FoodInstrumentItem = fi.FoodInstrumentItems.Item(0) 'directship items should only have 1 food item

                newfi.FoodInstrumentItems.Clear()
                newfi.FoodInstrumentItems.Add(fitem)
                modDBHelper.ConvertToNewObject(fitem)
                fitem.FoodInstrumentId = 0
                fitem.DistributionItemId = mNewDistItem.DistributionItemId
                fitem.FoodItemId = mReplacementItem.FoodItemId
                fitem.ItemQuantity = newfood.Cans


                newfi.DeliverySystemType = Enums.DeliverySystemType.DirectShipment
                ' Non-current food leaves the loop here without a paid amount or date. For current
                ' food, 4 cans at a DSPrice of 12.5 give a paid amount of 50.
                If Not newfood.IsCurrent Then Exit For
                newfi.PaidAmount = CDbl(fitem.ItemQuantity * mNewDistItem.DSPrice).ToString
                newfi.PaidDate = Today
                Exit For

            End If
        Next

        newfis.FoodInstruments.Clear()
        ' The returned set holds exactly one instrument, the modified copy.
        newfis.FoodInstruments.Add(newfi)

        Return newfis
    End Function

    ''' <summary>
    ''' Clones a check's set and instrument as new records, dropping every item of the old formula.
    ''' The set keeps the instrument only if other items remain; otherwise it has no instruments.
    ''' </summary>
    Private Function DirectShipCopyFI2(ByVal chk As Check) As FoodInstrumentSet

        Dim sirID As Integer = chk.SetID
        Dim newfis As FoodInstrumentSet = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFISet(sirID)
        newfis.FoodInstrumentSetID = 0
        modDBHelper.ConvertToNewObject(newfis)
        newfis.IssuedDate = Today

        Dim newfi As New FoodInstrument
        For Each fi As FoodInstrument In newfis.FoodInstruments
            If fi.FoodinstrumentId = chk.ID Then
                newfi = fi
                newfi.SerialNo = ""
                newfi.FoodinstrumentId = 0
                newfi.FoodinstrumentSetId = 0
                newfi.VoidedDate = Nothing ' '<- voiding should have not happened yet 

                'copy all but the returned item
                Dim fitems As New FoodInstrumentItems
                For Each item As FoodInstrumentItem In newfi.FoodInstrumentItems
                    item.FoodInstrumentId = 0
                    modDBHelper.ConvertToNewObject(item)
                    If item.FoodItemId <> mOldFormula.FoodItemId Then
                        fitems.Add(item)
                    End If
                Next
                modDBHelper.ConvertToNewObject(newfi)
                newfi.FoodInstrumentItems = fitems

            End If
        Next
        newfis.FoodInstruments.Clear()
        If newfi.FoodInstrumentItems.Count > 0 Then
            newfis.FoodInstruments.Add(newfi)
        End If
        Return newfis
    End Function

    ''' <summary>
    ''' Handles each old direct-ship period with cans to remove. Current food gets item-detail
    ''' transactions spread over its checks. For other food, each check is copied without the old
    ''' formula and the original is voided, and the copies are saved together as one issuance.
    ''' </summary>
    Public Sub DirectShipRemove()
        Dim issuance As New FoodInstrumentIssuance
        issuance.FoodInstrumentSets = New FoodInstrumentSets

        For Each k As Date In mdicDSRemoved_LDTU.Keys
            Dim ds As OldFood = mdicDSRemoved_LDTU(k)
            Dim cans As Decimal = mdicDSRemoved_LDTU(k).CansToRemove
            If cans > 0 Then
                If ds.Current Then '(or it was within the same FoodSet, multiple items)
                    Dim tr As FoodInstrumentItemDetails = ds.GetFoodItemDetails()
                    If tr.Count > 0 Then
                        ServiceAgents.Instance.FoodInstrumentServiceAgent.InsertFoodInstrumentItemDetails(tr)
                    End If
                Else 'direct ship removes old ds benefits (but prob doesn't go thru here cuz havin prev issued q of same and diff formulas, not a big scenario)
                    For Each chk As Check In ds.SourceChecks
                        Dim fis As FoodInstrumentSet = Me.DirectShipCopyFI2(chk)
                        If (fis.FoodInstruments.Count > 0) Then
                            issuance.FoodInstrumentSets.Add(fis)
                        End If
                        ServiceAgents.Instance.FoodInstrumentServiceAgent.VoidFoodInstruments(chk.ID.ToString, Today, "3") 'void entire check, old
                    Next
                End If
            End If
        Next
        If issuance.FoodInstrumentSets.Count > 0 Then
            Dim list As New FoodInstrumentIssuanceList
            list.Add(issuance)
            list = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(list, False)
        End If
    End Sub

#End Region


End Class
