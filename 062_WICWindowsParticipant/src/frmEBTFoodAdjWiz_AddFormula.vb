' Lets staff add formula cans to a participant's benefit periods, then sends the change to EBT
' issuance, direct shipment and the food prescription. Loading reads the participant's EBT food
' sets and picks a mode. When a set covering today has base food category "A", it builds one row
' per issued formula period. Otherwise it builds one row for the current period from the current
' prescription's formula item, and mbFromRx stays True. The grid is bound to mList and only
' Additional_Cans is editable. Sending pulls out direct-shipment sets, builds void and reissue
' lists, then issues, voids, saves, prints and saves the altered prescription; mPartFoodSets is
' restored from a copy when nothing changed or a step throws.
Imports WIC
Imports WIC.Participant
Imports WIC.FoodInstruments
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Shared
Public Class frmEBTFoodAdjWiz_AddFormula
    Inherits DRALENIA.BPDS.Windows.Forms.Form


    ''' <summary>
    ''' Names of the grid columns. Because dgv is bound to a list of clsBenefit, its generated
    ''' columns are named after that class's public properties, so each string here must match a
    ''' property name exactly; public fields such as Index or Current get no column.
    ''' </summary>
    Public Class DgvColumns
        Public Shared Benefit_Period As String = "Benefit_Period"
        Public Shared Formula As String = "Formula"
        Public Shared Cans_Issued As String = "Cans_Issued"
        Public Shared Cans_Available As String = "Cans_Available"
        Public Shared Init_Cans_Available As String = "Init_Cans_Available"
        Public Shared Additional_Cans As String = "Additional_Cans"
        Public Shared FoodItemId As String = "FoodItemId"
    End Class
    ''' <summary>
    ''' One grid row: a formula in one benefit period. Cans_Available is not stored but derived from
    ''' Init_Cans_Available minus Additional_Cans, so editing the added cans in the grid lowers the
    ''' available count shown beside it. The send handler reads only Foodset(0).
    ''' </summary>
    Private Class clsBenefit
        Private mBenefit_Period As String
        Private mFormula As String
        Private mCans_Issued As Decimal
        Private mCans_Available As Decimal
        Private mInit_Cans_Available As Decimal
        Private mAdditional_Cans As Decimal
        Public Index As Integer = 0
        Public mList As List(Of clsBenefit)
        ''' <summary>
        ''' Category code plus subcategory code; together with Benefit_Period it decides when a
        ''' further issuance set folds into an existing row.
        ''' </summary>
        Public CatSubCat As String = ""
        Public dgv As DataGridView
        ''' <summary>
        ''' Current rows send only their added cans; non-current rows whose period is in the reissue
        ''' list are sent again with issued plus added cans.
        ''' </summary>
        Public Current As Boolean
        ''' <summary>
        ''' Period end date; it keys the reissue list, the void selection and the prescription
        ''' quantity change.
        ''' </summary>
        Public LastDateToUse As Date
        Public mFoodItemId As Integer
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
        Public Property Cans_Issued() As Decimal
            Get
                Return mCans_Issued
            End Get
            Set(ByVal value As Decimal)
                mCans_Issued = value
            End Set
        End Property
        Public Property Init_Cans_Available() As Decimal
            Get
                Return mInit_Cans_Available
            End Get
            Set(ByVal value As Decimal)
                ' Negative starting counts are stored as 0; an adjusted maximum of 3 against 4
                ' cans already issued would give -1 and becomes 0.
                If value < 0 Then
                    value = 0
                End If
                mInit_Cans_Available = value
            End Set
        End Property
        Public ReadOnly Property Cans_Available() As Decimal
            Get
                ' Example: 8 initial and 3 added give 5 available. It is recomputed on every read,
                ' so it follows grid edits without being set.
                Return mInit_Cans_Available - mAdditional_Cans
            End Get

        End Property
        Public Property Additional_Cans() As Decimal
            Get
                Return mAdditional_Cans
            End Get
            Set(ByVal value As Decimal)
                mAdditional_Cans = value
            End Set
        End Property

        Public Property FoodItemId() As Integer
            Get
                Return mFoodItemId
            End Get
            Set(ByVal Value As Integer)
                mFoodItemId = Value
            End Set
        End Property
        ''' <summary>
        ''' Created with each row so Foodset.Add works without setup; both grid loaders add one
        ''' entry, which the send handler reads as Foodset(0).
        ''' </summary>
        Private mFoodset As New List(Of WIC.FoodInstruments.EBTFoodSet)
        Public Property Foodset() As List(Of WIC.FoodInstruments.EBTFoodSet)
            Get
                Return mFoodset
            End Get
            Set(ByVal Value As List(Of WIC.FoodInstruments.EBTFoodSet))
                mFoodset = Value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Rows bound to the grid; the loaders fill it before binding and the send handler walks it to
    ''' build issuance rows and prescription changes.
    ''' </summary>
    Private mList As New List(Of clsBenefit)
    Private mParticipant As WIC.Participant.Participant
    Private styWhite As New DataGridViewCellStyle
    Private styGrey As New DataGridViewCellStyle
    Private mException As Exception = Nothing
    ''' <summary>
    ''' Every EBT food set fetched for the participant, sorted by last use date. The send handler
    ''' changes quantities and removes direct-shipment entries in place, so it copies the list first
    ''' and puts the copy back on failure or when nothing changed.
    ''' </summary>
    Private mPartFoodSets As WIC.FoodInstruments.EBTFoodSets
    ''' <summary>
    ''' Void rows for the periods being reissued; GetRemoveDatasets replaces this dataset on each
    ''' send that reaches it.
    ''' </summary>
    Private mdsVoidFutureScriptItems As New dsQUALATIAScriptItem
    ''' <summary>
    ''' End dates of periods whose benefits are voided and then issued again with the new totals.
    ''' </summary>
    Private mlstLDTUThatNeedToBeReissued As New List(Of Date)
    Private clsRX As clsAlterPrescription

    ''' <summary>
    ''' Polls RowSelected while a cell is being edited so the send button follows values that are
    ''' typed but not yet committed.
    ''' </summary>
    Private WithEvents mTimer As New Timer
    ''' <summary>
    ''' True for prescription mode, where no current formula issuance exists; LoadGrid sets it.
    ''' </summary>
    Private mbFromRx As Boolean = False
    ''' <summary>
    ''' Read from the signed-in staff member's location at load and passed to CheckProcess for
    ''' voiding and printing.
    ''' </summary>
    Private mAgencyID As String
    Private mClinicID As String
    ''' <summary>
    ''' Food set covering today, chosen by LoadGrid; prescription mode copies its period and uses
    ''' its end date to find later periods to void.
    ''' </summary>
    Private mCurrentFoodSet As WIC.FoodInstruments.EBTFoodSet = Nothing


    ''' <summary>
    ''' Holds the exception that made the form close itself during construction or load, so code
    ''' outside the form can tell that failure from a user cancel.
    ''' </summary>
    Public ReadOnly Property Exception() As Exception
        Get
            Return mException
        End Get

    End Property

    ''' <summary>
    ''' Only stores the participant; the data work waits for Load so a failure there can close the
    ''' form with Cancel.
    ''' </summary>
    Public Sub New(ByVal P As WIC.Participant.Participant)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Try
            mParticipant = P
        Catch ex As Exception
            mException = ex
            Me.Close()
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmEBTFoodAdjWiz_AddFormula_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The enabled send button stands for unsaved edits. Paths that close the form after a send
        ' disable it first, and a load failure sets mException, so neither asks the question.
        If btnSendEbtData.Enabled AndAlso mException Is Nothing Then
            If MsgBox("There are changes to save.  Are you sure you want to close without saving?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                e.Cancel = True
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the staff location, loads and binds the rows, then styles them; SetupGrid must follow
    ''' LoadGrid because it walks rows that exist only once DataSource is set.
    ''' </summary>
    Private Sub frmEBTFoodAdjWiz_ChangeFoodItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            mAgencyID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
            mClinicID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
            LoadGrid()
            SetupGrid()
            Dim ResMgr As New ResourceManager
            Me.Icon = ResMgr.GetIcon(4128)
            ' In prescription mode the row is prefilled, so the button starts enabled. Otherwise
            ' it stays off until the timer or a header double-click finds a cell with cans.
            btnSendEbtData.Enabled = mbFromRx
        Catch ex As Exception
            ' Keeping the exception makes FormClosing skip its prompt and exposes the cause
            ' through the Exception property.
            mException = ex
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try


    End Sub


    ''' <summary>
    ''' Applies the added cans in a fixed order: back up food sets, pull direct-shipment sets out,
    ''' work out voids, build EBT issuance rows and new direct-ship instruments, queue prescription
    ''' changes, then issue, void, save direct shipment, save and print instruments, and save the
    ''' prescription. A throw reaches the outer catch, which restores the food sets and does not
    ''' close the form.
    ''' </summary>
    Private Sub btnSendEbtData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendEbtData.Click
        Dim savedFoodSets As WIC.FoodInstruments.EBTFoodSets = Nothing
        Try
            ' Copies are taken because the steps below change ITEMQUANTITY and remove entries, and
            ' both must be undone on failure.
            Dim copies As New WIC.FoodInstruments.EBTFoodSets
            For Each oSet As WIC.FoodInstruments.EBTFoodSet In mPartFoodSets
                copies.Add(oSet.Copy)
            Next
            savedFoodSets = copies
            clsRX = New clsAlterPrescription(mParticipant.StateWicId)
            Dim tmpEbtFoodSets As New WIC.FoodInstruments.EBTFoodSets
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Walks backwards so RemoveAt does not shift entries not yet visited. Every
            ' direct-shipment set is removed, so later steps see none; one whose row has added
            ' cans is first copied into tmpEbtFoodSets with ITEMQUANTITY set to the added amount.
            For i As Integer = mPartFoodSets.Count - 1 To 0 Step -1
                If mPartFoodSets(i).DELIVERYSYSTEMTYPE = WIC.Common.Enums.DeliverySystemType.DirectShipment Then
                    For Each row As DataGridViewRow In dgv.Rows
                        ' A row matches when its period text, built with the same MM/dd/yyyy
                        ' format the loaders use, and its FoodItemId both equal the set's; the
                        ' search stops at the first matching row.
                        If row.Cells(DgvColumns.Benefit_Period).Value = Format(mPartFoodSets(i).FIRSTUSEDATE, "MM/dd/yyyy") & " - " & Format(mPartFoodSets(i).LASTUSEDATE, "MM/dd/yyyy") And _
                            row.Cells(DgvColumns.FoodItemId).Value = mPartFoodSets(i).FOODITEMID Then
                            If Val(row.Cells(DgvColumns.Additional_Cans).Value) > 0 Then
                                Dim bMatch As Boolean = False
                                For Each foodset As WIC.FoodInstruments.EBTFoodSet In tmpEbtFoodSets
                                    ' Only one direct-shipment set per first use date is copied; a
                                    ' second one with the same date is still removed but not
                                    ' copied.
                                    If foodset.FIRSTUSEDATE = mPartFoodSets(i).FIRSTUSEDATE Then
                                        bMatch = True
                                        Exit For
                                    End If
                                Next
                                If Not bMatch Then
                                    mPartFoodSets(i).ITEMQUANTITY = CInt(row.Cells(DgvColumns.Additional_Cans).Value)
                                    tmpEbtFoodSets.Add(mPartFoodSets(i).Copy)
                                End If
                            End If
                            Exit For
                        End If
                    Next
                    mPartFoodSets.RemoveAt(i)
                End If
            Next

            ' With no food sets left, GetRemoveDatasets is skipped and the void and reissue data
            ' keep what they last held, which is empty before the first send.
            If mPartFoodSets.Count > 0 Then
                GetRemoveDatasets()
            End If

            Dim ds As New dsEBTIssuance
            ' Non-formula sets in a period that will be voided are issued again with their own
            ' quantity, so voiding the whole period keeps them. Prescription mode skips this.
            For Each foodset As WIC.FoodInstruments.EBTFoodSet In mPartFoodSets
                If foodset.STATEWICID = mParticipant.StateWicId Then
                    If foodset.BASEFOODCATEGORYID <> "A" AndAlso mlstLDTUThatNeedToBeReissued.Contains(foodset.LASTUSEDATE) AndAlso Not mbFromRx Then
                        ds.IssuanceList.AddIssuanceListRow(mParticipant.StateWicId, foodset.FIRSTUSEDATE, foodset.LASTUSEDATE, foodset.FOODCATEGORYCD, foodset.FOODSUBCATEGORYCD, foodset.ITEMQUANTITY)
                    End If
                End If
            Next
            Dim tmpDirectShipEbtFoodSets As New WIC.FoodInstruments.EBTFoodSets
            Dim lstLDTU As New List(Of Date)
            ' A row counts when cans were added, or when it is a non-current EBT row whose period
            ' is being voided. Example: a non-current EBT row with 4 issued and 2 added is sent as
            ' 6, while a current EBT row with 2 added sends 2.
            For Each Benefit As clsBenefit In mList
                If Benefit.Additional_Cans > 0 OrElse (Not Benefit.Current AndAlso mlstLDTUThatNeedToBeReissued.Contains(Benefit.LastDateToUse) _
                    AndAlso Benefit.Foodset(0).DELIVERYSYSTEMTYPE = WIC.Common.Enums.DeliverySystemType.EBT) Then
                    If Not lstLDTU.Contains(Benefit.LastDateToUse) Then lstLDTU.Add(Benefit.LastDateToUse)
                    If Benefit.Current Then
                        Dim oFoodset As WIC.FoodInstruments.EBTFoodSet = Benefit.Foodset(0)
                        If oFoodset.DELIVERYSYSTEMTYPE = WIC.Common.Enums.DeliverySystemType.EBT Then
                            ds.IssuanceList.AddIssuanceListRow(mParticipant.StateWicId, oFoodset.FIRSTUSEDATE, oFoodset.LASTUSEDATE, oFoodset.FOODCATEGORYCD, _
                                                       oFoodset.FOODSUBCATEGORYCD, Benefit.Additional_Cans)
                        ElseIf oFoodset.DELIVERYSYSTEMTYPE = WIC.Common.Enums.DeliverySystemType.DirectShipment Then
                            'Add to the direct ship collection unless it's already in there.
                            Dim oFilters As New Filters
                            oFilters.Add(New Filter("FOODITEMID", DRALENIA.BPDS.DataAccess.OperatorType.Equal, oFoodset.FOODITEMID))
                            oFilters.Add(New Filter("FIRSTUSEDATE", DRALENIA.BPDS.DataAccess.OperatorType.Equal, oFoodset.FIRSTUSEDATE))
                            oFilters.Add(New Filter("LASTUSEDATE", DRALENIA.BPDS.DataAccess.OperatorType.Equal, oFoodset.LASTUSEDATE))
                            ' A direct-shipment row becomes a new instrument only when no set with
                            ' the same item and dates was already copied into tmpEbtFoodSets;
                            ' those copies are saved through DirectShipmentHelper instead.
                            Dim oTmp As WIC.FoodInstruments.EBTFoodSets = tmpEbtFoodSets.Search(oFilters)
                            If oTmp.Count = 0 Then
                                ' ITEMQUANTITY is written on the row's own food set object, so the
                                ' added amount travels with it into CreateDirectShipIssuanceList.
                                oFoodset.ITEMQUANTITY = Benefit.Additional_Cans
                                tmpDirectShipEbtFoodSets.Add(oFoodset)
                            End If

                        End If
                    Else
                        Dim oFoodset As WIC.FoodInstruments.EBTFoodSet = Benefit.Foodset(0)
                        If oFoodset.DELIVERYSYSTEMTYPE = WIC.Common.Enums.DeliverySystemType.EBT Then
                            ds.IssuanceList.AddIssuanceListRow(mParticipant.StateWicId, oFoodset.FIRSTUSEDATE, oFoodset.LASTUSEDATE, oFoodset.FOODCATEGORYCD, _
                                                       oFoodset.FOODSUBCATEGORYCD, Benefit.Cans_Issued + Benefit.Additional_Cans)
                        ElseIf oFoodset.DELIVERYSYSTEMTYPE = WIC.Common.Enums.DeliverySystemType.DirectShipment Then
                            Dim oFilters As New Filters
                            oFilters.Add(New Filter("FOODITEMID", DRALENIA.BPDS.DataAccess.OperatorType.Equal, oFoodset.FOODITEMID))
                            oFilters.Add(New Filter("FIRSTUSEDATE", DRALENIA.BPDS.DataAccess.OperatorType.Equal, oFoodset.FIRSTUSEDATE))
                            oFilters.Add(New Filter("LASTUSEDATE", DRALENIA.BPDS.DataAccess.OperatorType.Equal, oFoodset.LASTUSEDATE))
                            Dim oTmp As WIC.FoodInstruments.EBTFoodSets = tmpEbtFoodSets.Search(oFilters)
                            If oTmp.Count = 0 Then
                                ' Direct shipment sends only the added cans here as well, since no
                                ' direct-shipment instrument for this period is voided.
                                oFoodset.ITEMQUANTITY = Benefit.Additional_Cans
                                tmpDirectShipEbtFoodSets.Add(oFoodset)
                            End If
                        End If
                    End If
                End If
            Next
            ' No row was touched, so the copied food sets are put back and nothing is sent or
            ' saved.
            If lstLDTU.Count = 0 Then
                mPartFoodSets = savedFoodSets
                Exit Sub
            End If
            Dim issuanceList As New FoodInstrumentIssuanceList
            If tmpDirectShipEbtFoodSets.Count > 0 Then
                ' May show the direct-ship dialog; cancelling it throws, which reaches the outer
                ' catch and restores the food sets.
                issuanceList = CreateDirectShipIssuanceList(tmpDirectShipEbtFoodSets)
                For Each fii As FoodInstrumentIssuance In issuanceList
                    For Each fiset As FoodInstrumentSet In fii.FoodInstrumentSets
                        If fiset.FoodInstruments.Count > 0 Then
                            Dim fi As FoodInstrument = fiset.FoodInstruments(0)
                            ' Instruments that come back from the dialog as EBT are issued
                            ' electronically. Each is matched to its queued set by item and dates
                            ' to get the category codes and quantity.
                            If fi.DeliverySystemType = WIC.Common.Enums.DeliverySystemType.EBT Then
                                Dim oFilters As New Filters
                                oFilters.Add(New Filter("FOODITEMID", DRALENIA.BPDS.DataAccess.OperatorType.Equal, fi.FoodInstrumentItems(0).FoodItemId))
                                oFilters.Add(New Filter("FIRSTUSEDATE", DRALENIA.BPDS.DataAccess.OperatorType.Equal, fiset.FirstUseDate))
                                oFilters.Add(New Filter("LASTUSEDATE", DRALENIA.BPDS.DataAccess.OperatorType.Equal, fiset.LastUseDate))
                                Dim eSets As WIC.FoodInstruments.EBTFoodSets = tmpDirectShipEbtFoodSets.Search(oFilters)
                                If eSets.Count > 0 Then
                                    Dim eSet As WIC.FoodInstruments.EBTFoodSet = eSets(0)
                                    ds.IssuanceList.AddIssuanceListRow(mParticipant.StateWicId, eSet.FIRSTUSEDATE, eSet.LASTUSEDATE, eSet.FOODCATEGORYCD, _
                                        eSet.FOODSUBCATEGORYCD, eSet.ITEMQUANTITY)
                                End If
                            End If
                        End If
                    Next
                Next
            End If
            'Get highest datetouse
            Dim lastDateToUse As Date = Date.MinValue
            ' Finds the latest period end across all rows for clsRX.Save, and records issued plus
            ' added cans as the new quantity for each touched period; 4 issued and 2 added give 6.
            For Each benefit As clsBenefit In mList
                If benefit.LastDateToUse > lastDateToUse Then lastDateToUse = benefit.LastDateToUse
                If lstLDTU.Contains(benefit.LastDateToUse) Then
                    Dim qty As Decimal = benefit.Additional_Cans + benefit.Cans_Issued
                    clsRX.ChangeFoodQty(benefit.LastDateToUse, benefit.Foodset(0).FIRSTUSEDATE, benefit.Foodset(0).FOODITEMID, qty, benefit.Foodset(0).PrescriptionDate)
                End If

            Next
            Dim bOK As Boolean = True
            ' Nothing is sent when no issuance rows were built, as when the added cans go only to
            ' direct shipment.
            If ds.IssuanceList.Count > 0 Then

                Using EBTIssuance As New WIC.Windows.FoodInstruments.frmEBTIssuance
                    Dim eIssuance As New WIC.FoodInstruments.EBTIssuance
                    eIssuance.DataSet = ds
                    EBTIssuance.EBTIssuance = eIssuance
                    EBTIssuance.EBTIssuanceMode = WIC.Common.Utilities.EBTBenefitMessageMode.FoodPrescriptionActivityAdjust
                    EBTIssuance.SetUp()
                    EBTIssuance.Send()
                    ' A return other than Successful throws, so the catch restores the food sets
                    ' and nothing after this runs, including the prescription save.
                    If EBTIssuance.SendReturnCode <> WIC.Common.Utilities.EBTIssuanceReturnCode.Successful Then
                        bOK = False
                        Throw New Exception("Issuance failed, please try again.")
                    End If
                End Using
            End If
            ' Voiding runs only after any issuance above succeeded. A failed void is reported, the
            ' later saves and the prescription save are skipped, and the dialog closes with
            ' Cancel.
            If bOK AndAlso mdsVoidFutureScriptItems.ScriptItems.Count > 0 Then
                Dim checkProcess As New WIC.Windows.FoodInstruments.CheckProcess(mClinicID, mAgencyID)
                Dim ebtrtncode As WIC.Common.Utilities.EBTIssuanceReturnCode = checkProcess.SendEBTVoid(mParticipant.Member.ClinicId, mParticipant.Household.HouseholdId, _
                                  New dsQUALATIAScriptItem, mdsVoidFutureScriptItems, mParticipant.StateWicId, _
                                  "0", False, False, 2, False)
                If ebtrtncode <> WIC.Common.Utilities.EBTIssuanceReturnCode.Successful Then
                    bOK = False
                    MsgBox("Voiding the existing benefits failed.  The new prescription was not saved.", , Me.Text)
                    btnSendEbtData.Enabled = False
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Me.Close()
                    Exit Sub
                End If
            End If
            ' Existing direct-shipment sets with added cans are saved here. A False return clears
            ' bOK, which skips the instrument save and the success message; the prescription save
            ' and the OK close below still run.
            If bOK AndAlso tmpEbtFoodSets.Count > 0 Then
                If Not DirectShipmentHelper.DoSaveIfDirectShipment(tmpEbtFoodSets) Then
                    bOK = False
                End If
            End If
            If bOK Then
                ' New direct-ship instruments are saved, and the list returned by the save is the
                ' one printed.
                If issuanceList.Count > 0 Then
                    issuanceList = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(issuanceList, False)
                    Dim oCheckProcess As New WIC.Windows.FoodInstruments.CheckProcess(mClinicID, mAgencyID)
                    oCheckProcess.PrintDirectShipOrdersAndReceipts(issuanceList)
                End If
                MsgBox("Formula was added successfully.", , Me.Text)
            End If
            ' A failed prescription save is caught on its own so the cans already issued stand:
            ' the error is logged, its number shown, and the dialog still closes with OK.
            Try
                clsRX.Save(lastDateToUse)
            Catch ex As Exception
                HandleConnectionExceptionIfNecessary(ex, Me.Text, False)
                If clsRX IsNot Nothing Then
                    ' Attaches clsRX.DebugValue to the exception data before it is written to the
                    ' log.
                    ex.Data.Add("Debugvalue", clsRX.DebugValue)
                End If
                Dim errorNum As Integer = LogError(ex)
                MsgBox("Error saving new prescription.  Please enter new prescription manually to complete addition process.  " & vbNewLine & ex.Message & vbNewLine & errorNum, , Me.Text)
            End Try
            ' Disabling the button first keeps FormClosing from asking about unsaved changes.
            btnSendEbtData.Enabled = False
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' savedFoodSets is Nothing only when the copy step itself failed.
            If savedFoodSets IsNot Nothing Then mPartFoodSets = savedFoodSets
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

#Region "Direct Shipment Methods"
    ''' <summary>
    ''' Wraps one new instrument set per food set in a single issuance. When the list has
    ''' direct-ship items the user confirms them in frmDirectShippedItems, and the list that dialog
    ''' returns replaces the built one; any other result clears the list and throws "User Canceled".
    ''' </summary>
    Private Function CreateDirectShipIssuanceList(ByVal foodSets As WIC.FoodInstruments.EBTFoodSets) As FoodInstrumentIssuanceList
        Dim directShipList As New FoodInstrumentIssuanceList
        Dim directShipIssuance As New FoodInstrumentIssuance
        directShipIssuance.FoodInstrumentSets = New FoodInstrumentSets
        For Each foodset As WIC.FoodInstruments.EBTFoodSet In foodSets
            Dim newSet As FoodInstrumentSet = DirectShipCreateNewCheckWithSingleItem(foodset)
            directShipIssuance.FoodInstrumentSets.Add(newSet)
        Next
        directShipList.Add(directShipIssuance)

        If directShipList.HasDirectShipItems Then
            Using frm As New WIC.Windows.FoodInstruments.frmDirectShippedItems(directShipList, True)
                frm.ShowDialog()
                If frm.DialogResult = System.Windows.Forms.DialogResult.OK Then
                    directShipList = frm.FoodInstrumentIssuanceList
                Else
                    directShipList.Clear()
                    Throw New Exception("User Canceled")
                End If
            End Using
        End If

        Return directShipList
    End Function

    ''' <summary>
    ''' Builds a new instrument set from the fetched instrument set of the first participant food
    ''' set with the same last use date. Only the first instrument and its first item are kept; the
    ''' item takes the food set's distribution item, food item and quantity, and the instrument is
    ''' marked as direct shipment.
    ''' </summary>
    Private Function DirectShipCreateNewCheckWithSingleItem(ByVal foodSet As WIC.FoodInstruments.EBTFoodSet) As FoodInstrumentSet

        Dim qualifier As New Filters
        qualifier.Add(New Filter("LASTUSEDATE", DRALENIA.BPDS.DataAccess.OperatorType.Equal, foodSet.LASTUSEDATE))
        ' mPartFoodSets holds no direct-shipment sets by now, so the template comes from a set of
        ' another delivery type in the same period.
        Dim foodSets As WIC.FoodInstruments.EBTFoodSets = mPartFoodSets.Search(qualifier)
        Dim fSet As WIC.FoodInstruments.EBTFoodSet = New WIC.FoodInstruments.EBTFoodSet
        If foodSets.Count > 0 Then
            fSet = foodSets(0)
        End If
        If fSet IsNot Nothing Then
            Dim directShipSetID As Integer = fSet.FOODINSTRUMENTSETID
            'Get the food instrument set
            Dim newFiSet As FoodInstrumentSet

            newFiSet = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFISet(directShipSetID)

            ' Ids are zeroed, the serial number is cleared and the void date is reset, so the copy
            ' keeps none of the fetched records' identity.
            newFiSet.FoodInstrumentSetID = 0
            modDBHelper.ConvertToNewObject(newFiSet)
            newFiSet.IssuedDate = DateAndTime.Today

            Dim newFi As FoodInstrument = newFiSet.FoodInstruments(0)
            newFi.SerialNo = ""
            newFi.FoodinstrumentSetId = 0
            newFi.FoodinstrumentId = 0
            newFi.VoidedDate = DateTime.MinValue
            modDBHelper.ConvertToNewObject(newFi)


            ' The item is taken before the list is cleared and then put back as the only item.
            Dim directShipItem As FoodInstrumentItem = newFiSet.FoodInstruments(0).FoodInstrumentItems(0)
            newFi.FoodInstrumentItems.Clear()
            newFi.FoodInstrumentItems.Add(directShipItem)

            modDBHelper.ConvertToNewObject(directShipItem)
            directShipItem.FoodInstrumentId = 0

            directShipItem.DistributionItemId = foodSet.DISTRIBUTIONITEMID
            directShipItem.FoodItemId = foodSet.FOODITEMID
            directShipItem.ItemQuantity = foodSet.ITEMQUANTITY
            newFi.DeliverySystemType = WIC.Common.Enums.DeliverySystemType.DirectShipment

            ' Current food sets are recorded as paid today at quantity times DSPrice; 3 cans at
            ' 12.50 give a PaidAmount of "37.5".
            If foodSet.IsCurrent Then
                Dim paidAmount As Double = CType(directShipItem.ItemQuantity * foodSet.DSPrice, Double)
                newFi.PaidAmount = paidAmount.ToString
                newFi.PaidDate = DateAndTime.Today
            End If

            newFiSet.FoodInstruments.Clear()
            newFiSet.FoodInstruments.Add(newFi)

            Return newFiSet
        End If
    End Function
#End Region
    ''' <summary>
    ''' Returns the log number from SaveExceptionLog, or 0 when logging itself fails, so the caller
    ''' can still show its message.
    ''' </summary>
    Private Function LogError(ByVal ex As Exception) As Integer
        Try
            Dim errorNum As Integer = WIC.ServiceAgents.Instance.SystemServicesAgent.SaveExceptionLog(New WIC.Common.ExceptionLog(ex))
            Return errorNum
        Catch exlog As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Ending an edit stops the polling timer; Refresh repaints so Cans_Available shows the value
    ''' recomputed from the committed edit.
    ''' </summary>
    Private Sub dgv_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellEndEdit
        Try
            mTimer.Enabled = False
            dgv.Refresh()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Sets each row's added cans to its available count. Available is read before the assignment,
    ''' so a row with 8 initial and 0 added ends with 8 added and 0 available, and a row with 3
    ''' already added ends with 5 added.
    ''' </summary>
    Private Sub dgv_ColumnHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv.ColumnHeaderMouseDoubleClick
        Try
            If e.ColumnIndex = dgv.Columns(DgvColumns.Additional_Cans).Index Then
                For Each Benefit As clsBenefit In mList
                    Benefit.Additional_Cans = Benefit.Cans_Available
                Next
                dgv.Refresh()
                btnSendEbtData.Enabled = RowSelected()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the reissue end-date list and the void rows from scratch. Non-current rows with
    ''' added cans mark their periods. In prescription mode every participant set ending after the
    ''' current set's period is marked too. Each participant food set whose end date is marked gets
    ''' one void row.
    ''' </summary>
    Private Sub GetRemoveDatasets()
        mlstLDTUThatNeedToBeReissued.Clear()
        mdsVoidFutureScriptItems = New dsQUALATIAScriptItem
        For Each benefit As clsBenefit In mList
            If Not benefit.Current And benefit.Additional_Cans > 0 Then
                mlstLDTUThatNeedToBeReissued.Add(benefit.LastDateToUse)
            End If
        Next
        If mbFromRx Then
            For Each foodset As WIC.FoodInstruments.EBTFoodSet In mPartFoodSets
                If foodset.STATEWICID = mParticipant.StateWicId Then
                    ' mCurrentFoodSet is set in prescription mode, because LoadGridFromRx throws
                    ' when it is missing.
                    If foodset.LASTUSEDATE > mCurrentFoodSet.LASTUSEDATE Then
                        mlstLDTUThatNeedToBeReissued.Add(foodset.LASTUSEDATE)
                    End If
                End If
            Next
        End If

        For Each foodset As WIC.FoodInstruments.EBTFoodSet In mPartFoodSets
            If foodset.STATEWICID = mParticipant.StateWicId Then
                If mlstLDTUThatNeedToBeReissued.Contains(foodset.LASTUSEDATE) Then
                    Dim scriptItemsRow As dsQUALATIAScriptItem.ScriptItemsRow
                    scriptItemsRow = mdsVoidFutureScriptItems.ScriptItems.NewScriptItemsRow
                    scriptItemsRow.IssuanceNumber = foodset.EBTISSUANCENBR
                    scriptItemsRow.Category = foodset.FOODCATEGORYCD
                    scriptItemsRow.Sub_Cat = foodset.FOODSUBCATEGORYCD
                    scriptItemsRow.DistributionItemId = foodset.DISTRIBUTIONITEMID
                    scriptItemsRow.FoodInstrumentId = foodset.FOODINSTRUMENTID
                    scriptItemsRow.FoodInstrumentSetId = foodset.FOODINSTRUMENTSETID
                    ' Category "19" quantities are divided by 100 before packing, so an
                    ' ITEMQUANTITY of 250 is packed as 2.5; other categories pass 250 unchanged.
                    ' Both use the "999v99" format.
                    If scriptItemsRow.Category = "19" Then
                        scriptItemsRow.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal((foodset.ITEMQUANTITY / 100), "999v99")
                    Else
                        scriptItemsRow.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal(foodset.ITEMQUANTITY, "999v99")
                    End If
                    mdsVoidFutureScriptItems.ScriptItems.AddScriptItemsRow(scriptItemsRow)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Loads the full food item list and filters it by id, returning the first match or Nothing;
    ''' the Catch only rethrows.
    ''' </summary>
    Private Function GetFoodItem(ByVal foodItemId As Integer) As FoodItem
        Try
            Dim Trans As New Translator
            Dim fiset As New FoodItems
            Dim fiSets As New FoodItems
            Dim qual As New Filters
            qual.Add(New Filter("FoodItemId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, foodItemId))
            fiset = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetAllFoodItems
            fiSets = fiset.Search(qual)
            If fiSets.Count > 0 Then
                Return fiSets(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Matches the prescription date exactly; returns Nothing when none matches, which
    ''' LoadGridFromIssuance turns into an error.
    ''' </summary>
    Private Function GetFoodPrescription(ByVal PrescriptionDate As Date) As FoodPrescription
        For Each oPrescription As FoodPrescription In mParticipant.FoodPrescriptions
            If oPrescription.PrescriptionDate = PrescriptionDate Then
                Return oPrescription
            End If
        Next
        Return Nothing

    End Function
    ''' <summary>
    ''' Returns the latest prescription dated now or earlier, or Nothing when all are later. With
    ''' prescriptions from two months ago, last month and next month, last month's is returned. The
    ''' sort also reorders the participant's own collection.
    ''' </summary>
    Private Function GetCurrentFoodPrescription() As WIC.FoodInstruments.FoodPrescription
        Dim CurrentFoodPrescription As WIC.FoodInstruments.FoodPrescription = Nothing
        mParticipant.FoodPrescriptions.Sort("PrescriptionDate", SortDirection.Ascending)
        For Each oPrescription As FoodPrescription In mParticipant.FoodPrescriptions
            If oPrescription.PrescriptionDate <= Now Then
                If CurrentFoodPrescription Is Nothing Then
                    CurrentFoodPrescription = oPrescription
                Else
                    If CurrentFoodPrescription.PrescriptionDate < oPrescription.PrescriptionDate Then
                        CurrentFoodPrescription = oPrescription
                    End If
                End If
            End If
        Next
        Return CurrentFoodPrescription
    End Function
    ''' <summary>
    ''' Fetches the participant's food sets sorted by last use date, picks the mode, builds the rows
    ''' and binds mList. Any exception is rethrown to the Load handler, which closes the form.
    ''' </summary>
    Private Sub LoadGrid()
        Try
            mPartFoodSets = New WIC.FoodInstruments.EBTFoodSets
            mPartFoodSets = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEBTFoodSets(mParticipant.StateWicId, "", Date.MinValue)
            mPartFoodSets.Sort("LASTUSEDATE", SortDirection.Ascending)
            mbFromRx = True
            ' Scans from the latest end date down and skips other participants. A current set with
            ' base category "A" ends the scan in issuance mode; otherwise mCurrentFoodSet ends on
            ' the current set with the earliest end date, and prescription mode stays on.
            For i As Integer = mPartFoodSets.Count - 1 To 0 Step -1
                Dim foodSet As WIC.FoodInstruments.EBTFoodSet = mPartFoodSets(i)
                If foodSet.STATEWICID <> mParticipant.StateWicId Then Continue For


                If foodSet.FIRSTUSEDATE <= Today And foodSet.LASTUSEDATE >= Today Then
                    mCurrentFoodSet = foodSet
                    If foodSet.BASEFOODCATEGORYID = "A" Then
                        mbFromRx = False
                        Exit For
                    End If
                End If


            Next
            If Not mbFromRx Then
                LoadGridFromIssuance()
            Else
                LoadGridFromRx()
            End If
            dgv.RowTemplate.Height = 17
            dgv.DataSource = mList

            ' When every fetched set has delivery type "S", the send button is relabelled "OK".
            If mPartFoodSets.Count > 0 Then
                Dim ct As Integer = 0
                For Each foodSet As WIC.FoodInstruments.EBTFoodSet In mPartFoodSets
                    If foodSet.DELIVERYSYSTEMTYPE = "S" Then
                        ct += 1
                    End If
                Next
                If ct = mPartFoodSets.Count Then
                    btnSendEbtData.Text = "OK"
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try


    End Sub
    ''' <summary>
    ''' Prescription mode: builds one row for the current period from the first formula item in the
    ''' current prescription, with no cans issued yet.
    ''' </summary>
    Private Sub LoadGridFromRx()
        If mCurrentFoodSet Is Nothing Then
            Throw New Exception("No current issuance.")
        End If
        Dim curRx As FoodPrescription = GetCurrentFoodPrescription()
        Dim rxItem As WIC.FoodInstruments.FoodPrescriptionItem = Nothing
        Dim fi As WIC.FoodInstruments.FoodItem = Nothing

        ' Exit For leaves rxItem on the matching formula item; its prescription date and quantity
        ' are used below.
        For Each rxItem In curRx.FoodPrescriptionItems
            fi = GetFoodItem(rxItem.FoodItemId)
            If fi.BaseFoodCategoryId = "A" Then Exit For
            fi = Nothing
        Next
        If fi Is Nothing Then
            Throw New Exception("No formula has been issued and no formula has been prescribed for the current month.")
        End If
        Dim fds As FooddistributionItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodDistributionItemsForFoodItem(fi.FoodItemId, False)
        Dim fd As FoodDistributionItem
        ' The formula's food item must map to exactly one distribution item; zero or several
        ' throw, and the form closes.
        Select Case fds.Count
            Case 1
                fd = fds(0)
            Case 0
                Throw New Exception("Could not load Food Distribution Item for this Fooditem ID.")
            Case Else
                Throw New Exception("Food Item for formula has multiple distribution ID's.")
        End Select

        Dim eBT As New WIC.FoodInstruments.EBTFoodSet
        eBT.FIRSTUSEDATE = mCurrentFoodSet.FIRSTUSEDATE
        eBT.LASTUSEDATE = mCurrentFoodSet.LASTUSEDATE
        eBT.FOODCATEGORYCD = fd.FoodCategoryCd
        eBT.FOODSUBCATEGORYCD = fd.FoodSubcategoryCd
        eBT.FOODITEMID = fi.FoodItemId
        eBT.PrescriptionDate = rxItem.PrescriptionDate
        If fds.Count = 1 Then
            eBT.DISTRIBUTIONITEMID = fds(0).DistributionItemId
            ' Formula allowed for direct shipment goes that way with its price, which later sets
            ' the paid amount; other formula goes by EBT.
            If fds(0).AllowDirectShip Then
                eBT.DELIVERYSYSTEMTYPE = WIC.Common.Enums.DeliverySystemType.DirectShipment
                eBT.DSPrice = fds(0).DSPrice
            Else
                eBT.DELIVERYSYSTEMTYPE = WIC.Common.Enums.DeliverySystemType.EBT
            End If
        Else
            eBT.DELIVERYSYSTEMTYPE = WIC.Common.Enums.DeliverySystemType.EBT
        End If
        Dim bene As New clsBenefit
        bene.Current = True
        bene.Benefit_Period = Format(mCurrentFoodSet.FIRSTUSEDATE, "MM/dd/yyyy") & " - " & Format(mCurrentFoodSet.LASTUSEDATE, "MM/dd/yyyy")
        bene.Formula = fd.Description
        bene.Cans_Issued = 0


        ' The calculator is given the item, then results for the period start, and its maximum is
        ' adjusted over the current period; with nothing issued, that adjusted maximum becomes the
        ' whole initial count.
        Dim FoodCalc As New FoodCalculator(mParticipant, curRx)
        FoodCalc.CheckItem(rxItem.FoodItemId)
        FoodCalc.GetResults(eBT.FIRSTUSEDATE)
        Dim AdjustedMaxQty As Decimal = FoodCalc.GetAdjustedMax(mCurrentFoodSet.FIRSTUSEDATE, mCurrentFoodSet.LASTUSEDATE, FoodCalc.Results.MaximumQty)
        bene.Init_Cans_Available = AdjustedMaxQty
        bene.mList = mList
        bene.Index = 0
        bene.CatSubCat = fd.FoodCategoryCd & fd.FoodSubcategoryCd
        bene.dgv = dgv
        bene.LastDateToUse = mCurrentFoodSet.LASTUSEDATE
        bene.FoodItemId = fi.FoodItemId
        bene.Foodset.Add(eBT)
        ' Prefills the added cans with the prescribed quantity, capped at what is available: with
        ' 9 available, 6 prescribed fills 6 and 12 prescribed fills 9.
        If rxItem.ItemQuantity <= bene.Cans_Available Then
            bene.Additional_Cans = rxItem.ItemQuantity
        Else
            bene.Additional_Cans = bene.Cans_Available
        End If
        mList.Add(bene)
    End Sub

    ''' <summary>
    ''' Issuance mode: one row per period and category/subcategory, built from the food sets with
    ''' base category "A", taken in end-date order.
    ''' </summary>
    Private Sub LoadGridFromIssuance()
        Dim iBenefitRowCount As Integer = 0

        Dim iFoodSetStartScanIndex As Integer = 0
        For iFoodSetIndex As Integer = iFoodSetStartScanIndex To mPartFoodSets.Count - 1
            Dim foodSet As WIC.FoodInstruments.EBTFoodSet = mPartFoodSets(iFoodSetIndex)
            If foodSet.BASEFOODCATEGORYID <> "A" Then Continue For

            Dim Benefit As New clsBenefit
            Benefit.Current = If(Today >= foodSet.FIRSTUSEDATE AndAlso Today <= foodSet.LASTUSEDATE, 1, 0)
            Benefit.Benefit_Period = Format(foodSet.FIRSTUSEDATE, "MM/dd/yyyy") & " - " & Format(foodSet.LASTUSEDATE, "MM/dd/yyyy")
            Benefit.Formula = foodSet.FOODSUBCATDESCRIPTION
            ' Cans_Issued starts from SumQty, while the initial available count subtracts this
            ' set's ITEMQUANTITY from the adjusted maximum: a maximum of 10 and 4 cans leave 6
            ' available.
            Benefit.Cans_Issued = foodSet.SumQty
            Dim oPrescription As FoodPrescription = GetFoodPrescription(foodSet.PrescriptionDate)
            If oPrescription Is Nothing Then
                Throw New Exception("Couldn't find matching prescription")
            End If
            Dim FoodCalc As New FoodCalculator(mParticipant, oPrescription)
            FoodCalc.CheckItem(foodSet.FOODITEMID)
            FoodCalc.GetResults(foodSet.FIRSTUSEDATE)
            Dim AdjustedMaxQty As Decimal = FoodCalc.GetAdjustedMax(foodSet.FIRSTUSEDATE, foodSet.LASTUSEDATE, FoodCalc.Results.MaximumQty)
            Benefit.Init_Cans_Available = AdjustedMaxQty - foodSet.ITEMQUANTITY
            Benefit.mList = mList
            Benefit.Index = iBenefitRowCount
            Benefit.CatSubCat = foodSet.FoodCatSubCat
            Benefit.dgv = dgv
            Benefit.LastDateToUse = foodSet.LASTUSEDATE
            Benefit.FoodItemId = foodSet.FOODITEMID
            Benefit.Foodset.Add(foodSet)
            ' Sets with the same period text and category/subcategory fold into one row. Their
            ' quantities add up, and available is recomputed from the adjusted maximum.
            For Each oBen As clsBenefit In mList
                If oBen.Benefit_Period = Benefit.Benefit_Period AndAlso oBen.CatSubCat = Benefit.CatSubCat Then
                    'Add the cans issued to the other entry and get remaining available cans
                    oBen.Cans_Issued += foodSet.ITEMQUANTITY
                    ' Example: with a maximum of 10, a row already at 4 issued and a further set
                    ' of 3 give 7 issued and 3 available.
                    oBen.Init_Cans_Available = AdjustedMaxQty - oBen.Cans_Issued
                    Benefit = Nothing
                    Exit For
                End If
            Next
            ' Rows with no cans issued are dropped, and Index counts only the rows kept.
            If Benefit IsNot Nothing AndAlso Benefit.Cans_Issued > 0 Then
                mList.Add(Benefit)
                iBenefitRowCount += 1
            End If
        Next

    End Sub

    ''' <summary>
    ''' Styles the bound rows: every cell is grey, then each Additional_Cans cell is replaced by a
    ''' white NumericUpDownCell. Underscores in header texts become spaces, and the
    ''' Init_Cans_Available and FoodItemId columns are hidden.
    ''' </summary>
    Private Sub SetupGrid()
        'Fix the headertexts for display
        Try
            Dim objColumnTmp As DataGridViewColumn
            styWhite.BackColor = Color.White
            styWhite.ForeColor = Color.Black
            styGrey.BackColor = Color.Gainsboro
            styGrey.ForeColor = Color.Black
            For Each objColumnTmp In dgv.Columns
                objColumnTmp.HeaderText = objColumnTmp.HeaderText.Replace("_", " ")

                For j1 As Integer = 0 To dgv.Rows.Count - 1
                    dgv.Rows(j1).Cells(objColumnTmp.Index).Style = styGrey
                Next
            Next
            For j1 As Integer = 0 To dgv.Rows.Count - 1
                Dim cell As New WIC.Windows.Common.NumericUpDownCell
                cell.DecimalPlaces = 0
                cell.FormatString = "0"
                dgv.Rows(j1).Cells(DgvColumns.Additional_Cans) = cell
                dgv.Rows(j1).Cells(DgvColumns.Additional_Cans).Style = styWhite
                ' Cans_Available plus Additional_Cans equals Init_Cans_Available, so the spinner's
                ' maximum is the row's full initial count; 5 available and 3 added give 8.
                cell.Maxvalue = dgv.Rows(j1).Cells(DgvColumns.Cans_Available).Value + dgv.Rows(j1).Cells(DgvColumns.Additional_Cans).Value
            Next

            dgv.Columns(DgvColumns.Cans_Available).HeaderText = "Cans Available to Issue"
            dgv.Columns(DgvColumns.Benefit_Period).Width = 130
            dgv.Columns(DgvColumns.Formula).Width = 230
            dgv.Columns(DgvColumns.Cans_Issued).Width = 60
            dgv.Columns(DgvColumns.Additional_Cans).Width = 70
            dgv.Columns(DgvColumns.Cans_Available).Width = 80
            dgv.Columns(DgvColumns.Init_Cans_Available).Visible = False
            dgv.Columns(DgvColumns.FoodItemId).Visible = False
            dgv.Columns(DgvColumns.Cans_Available).DefaultCellStyle.Format = "0"
            dgv.Columns(DgvColumns.Cans_Issued).DefaultCellStyle.Format = "0"
            dgv.Columns(DgvColumns.Additional_Cans).DefaultCellStyle.Format = "0"
            dgv.MultiSelect = False
            dgv.AllowUserToResizeRows = False
            dgv.RowHeadersVisible = False


        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Cancels edits outside Additional_Cans and starts the 300 ms timer that keeps the send button
    ''' in step while typing.
    ''' </summary>
    Private Sub dgv_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgv.CellBeginEdit
        Try
            If e.ColumnIndex <> dgv.Columns(DgvColumns.Additional_Cans).Index Then
                e.Cancel = True
            End If
            mTimer.Interval = 300
            mTimer.Enabled = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mTimer.Tick
        Try
            btnSendEbtData.Enabled = RowSelected()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Reads EditedFormattedValue so a value still being typed counts. Val turns blank text or text
    ''' without a leading number into 0, so only a positive number enables sending.
    ''' </summary>
    Private Function RowSelected() As Boolean
        For Each row As DataGridViewRow In dgv.Rows
            If Val(row.Cells(DgvColumns.Additional_Cans).EditedFormattedValue) > 0 Then
                Return True
            End If
        Next
        Return False
    End Function

End Class
