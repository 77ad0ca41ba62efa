' Lets staff choose which issued formulas to replace for a participant, then runs a single-formula
' return wizard for each one chosen. On load, Initialize walks the participant's formula EBT food
' sets and groups them in mdicFormula by category plus subcategory. For each group it totals the
' issued and redeemed amounts, finds the food item, and finds the matching item in the latest
' prescription seen so far (mCurrentPrescription). The OK handler then passes each selected entry,
' with that shared prescription, to frmEBTFoodAdjWiz_FormulaReturn. Agency and clinic IDs must be
' read before Initialize runs, because the redeemed lookups use them.
Imports WIC.FoodInstruments
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.[Shared].Security
Imports DRALENIA.BPDS.DataAccess
Public Class frmEBTFoodAdjWiz_FormulaReplaceStart
    Private mparticipant As WIC.Participant.Participant

    Private mCurrentPrescription As FoodPrescription
    Private mAllFoodItems As FoodItems
    ''' <summary>
    ''' Set only when loading fails, before the form closes, so the caller can read it through the
    ''' Exception property after the form is gone.
    ''' </summary>
    Private mException As Exception = Nothing

    ''' <summary>
    ''' Keyed by the food set's category plus subcategory string, so several food sets with the same
    ''' key add their amounts into one entry.
    ''' </summary>
    Private mdicFormula As New Dictionary(Of String, FormulaInfo)

    Private Class FormulaInfo
        Public CatSubCat As String
        Public Description As String
        Public RedeemedAmt As Decimal
        Public IssuedAmt As Decimal
        Public OldFormula As WIC.FoodInstruments.FoodItem
        Public OldFormulaPrescriptionItem As WIC.FoodInstruments.FoodPrescriptionItem
        Public CurrentRX As WIC.FoodInstruments.FoodPrescription

        ''' <summary>
        ''' Only what was both issued and redeemed can be returned, so the smaller of the two is
        ''' used; for example, redeemed 3 and issued 5 gives 3.
        ''' </summary>
        Public ReadOnly Property AvailableForReturn() As Decimal
            Get
                Return Math.Min(RedeemedAmt, IssuedAmt)
            End Get
        End Property
        ''' <summary>
        ''' The list box shows this text, and it needs OldFormula set; Initialize only adds entries
        ''' that have one.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return OldFormula.Description
        End Function
    End Class

    Public ReadOnly Property Exception() As Exception
        Get
            Return mException
        End Get
    End Property


    ''' <summary>
    ''' Filled in Load before Initialize runs, then passed to every GetRedeemed call.
    ''' </summary>
    Private mAgencyID As String
    Private mClinicID As String


    Sub New(ByVal P As WIC.Participant.Participant)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mparticipant = P


    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            'set up help
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "500300")
            Cursor = Cursors.WaitCursor
            Dim rm As New WIC.Common.ResourceManager
            Me.Icon = rm.GetIcon(4128D)
            mAgencyID = ApplicationManager.CurrentStaffMember.Location.AgencyId
            mClinicID = ApplicationManager.CurrentStaffMember.Location.ClinicId
            Initialize()
        Catch ex As Exception
            ' Any failure in Load, including "No formula to replace." thrown by Initialize, is
            ' kept for the caller instead of being shown here.
            mException = ex
            Me.Close()

        Finally

            Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Cursor = Cursors.WaitCursor
            If Me.lstFormulas.SelectedItems.Count = 0 Then
                MsgBox("You must select 1 or more formulas to replace before you can continue.", _
                        MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            ' Each selected formula gets its own modal wizard, in selection order. An exception
            ' from a wizard's constructor or dialog disposes that wizard and jumps to the catch,
            ' which skips the remaining formulas and leaves DialogResult unset.
            For Each item As FormulaInfo In Me.lstFormulas.SelectedItems
                ' Set up the replace formula loop to start the single formula replacement screen

                Dim formulaWiz As New frmEBTFoodAdjWiz_FormulaReturn(mparticipant, item.OldFormula, _
                        item.OldFormulaPrescriptionItem, _
                        mCurrentPrescription, item.AvailableForReturn)

                ' check to see if an error has occurred in the constructor
                If formulaWiz.Exception IsNot Nothing Then
                    ' if there was a problem then cause an error and 
                    ' drop into the exception section of the try catch
                    formulaWiz.Dispose()
                    Throw formulaWiz.Exception
                End If

                formulaWiz.ShowDialog()

                ' check to see if an error has occurred in the wizard
                If formulaWiz.Exception IsNot Nothing Then
                    formulaWiz.Dispose()
                    Throw formulaWiz.Exception
                    ' if there was a problem then cause an error and 
                    ' drop into the exception section of the try catch
                End If

                formulaWiz.Dispose()
            Next
            ' OK is reported only after every selected wizard has finished without an exception.
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the food item with the given id, or Nothing if none matches.
    ''' </summary>
    Private Function LoadFoodItem(ByVal foodItemId As Integer) As WIC.FoodInstruments.FoodItem

        Try
            Dim fItems As FoodItems
            ' All food items are read from local reference data once and kept in mAllFoodItems, so
            ' later calls only filter the cached list.
            If mAllFoodItems Is Nothing Then
                mAllFoodItems = New FoodItems
                Dim data As New LocalReferenceData
                data.GetData(LocalReferenceData.TableEnum.FoodItem, WIC.FoodInstruments.Mapping.FoodItemMapping.GetMappings, mAllFoodItems, Nothing, False)
            End If
            fItems = New FoodItems

            ' Apply filter.
            Dim foodFilters As New Filters
            foodFilters.Add(New Filter("FoodItemId", OperatorType.Equal, foodItemId), ComparerType.[And])
            fItems = mAllFoodItems.Search(foodFilters)
            If fItems.Count > 0 Then
                Return fItems(0)   ' in this case we know we will only get one
            End If
            Return Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Works out how much of one category/subcategory was spent for a single EBT issuance.
    ''' </summary>
    Private Function GetRedeemed(ByVal EBTISSUANCENBR As Integer, ByVal foodCatSubcat As String, ByVal SumQty As Decimal, ByVal voidedDate As Date, ByVal clinicId As String, ByVal agencyId As String, ByVal firstDayToUse As Date, ByVal lastDayToUse As Date) As Decimal
        Dim spentAmt As Decimal
        Try
            Dim dsBalance As WIC.Participant.dsEBTAccountBalance
            dsBalance = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetRemainingEbtBenefits(Me.mparticipant.Household.HouseholdId, mparticipant.Member.StateWicId, clinicId, agencyId, False, EBTISSUANCENBR.ToString)
            If dsBalance.CurrentIssuance.Rows.Count > 0 Then
                For Each foodsetting As WIC.Participant.dsEBTAccountBalance.CurrentIssuanceRow In dsBalance.CurrentIssuance.Rows


                    ' Category and subcategory are joined before comparing, so "A" and "12" match
                    ' the key "A12". Every matching row adds Issued minus Remaining; for example,
                    ' 8 issued and 2 remaining adds 6.
                    If (foodsetting.PK_Category & foodsetting.PK_SubCategory) = foodCatSubcat Then

                        spentAmt += CDec(foodsetting.Issued) - CDec(foodsetting.Remaining)

                    End If
                Next
            Else
                ' When the issuance has no current rows, the whole issued quantity counts as
                ' redeemed, but only when voidedDate is the default Date; a voided set adds
                ' nothing.
                If voidedDate = Nothing Then
                    spentAmt += SumQty
                End If
            End If
        Catch wicEx As Exception
            ' A service error whose message contains "DT69" falls back to the same whole-quantity
            ' rule. One containing "DT68" adds nothing. Any other error is rethrown to the caller.
            If wicEx.Message.Contains("DT69") Then
                If voidedDate = Nothing Then
                    spentAmt += SumQty
                End If
            ElseIf wicEx.Message.Contains("DT68") Then
            Else
                Throw wicEx
            End If
        End Try
        GetRedeemed = spentAmt
    End Function
    Private Sub Initialize()

        ' The exception is caught in Load, stored in mException, and the form closes.
        If mparticipant.FoodPrescriptions.Count() = 0 Then
            Throw New Exception("No Prescription for this participant")
            'this should not happen
        End If
        Dim EBTPrescriptions As EBTFoodSets = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEBTFoodSets(mparticipant.StateWicId, WIC.Common.Enums.BaseFoodCategory.Formula, Today)


        ' Sets are handled in ascending FOODINSTRUMENTID order, so for a shared key the last set
        ' processed decides OldFormula and CurrentRX.
        EBTPrescriptions.Sort("FOODINSTRUMENTID", SortDirection.Ascending)

        For Each EBTPrescription As EBTFoodSet In EBTPrescriptions
            ' The first pass covers only current sets with a positive quantity. Their issued and
            ' redeemed amounts are added to the key's entry.
            If EBTPrescription.IsCurrent AndAlso EBTPrescription.SumQty > 0 Then

                'get Issued Amount for current rx
                If mdicFormula.ContainsKey(EBTPrescription.FoodCatSubCat) = False Then
                    mdicFormula.Add(EBTPrescription.FoodCatSubCat, New FormulaInfo)
                End If
                With mdicFormula(EBTPrescription.FoodCatSubCat)
                    .CatSubCat = EBTPrescription.FoodCatSubCat
                    .IssuedAmt += EBTPrescription.SumQty
                End With
                mdicFormula(EBTPrescription.FoodCatSubCat).RedeemedAmt += GetRedeemed(EBTPrescription.EBTISSUANCENBR, EBTPrescription.FoodCatSubCat, EBTPrescription.SumQty, EBTPrescription.VoidedDate, _
                        mClinicID, _
                        mAgencyID, _
                        EBTPrescription.FIRSTUSEDATE, _
                        EBTPrescription.LASTUSEDATE)
                mdicFormula(EBTPrescription.FoodCatSubCat).OldFormula = LoadFoodItem(EBTPrescription.FOODITEMID)
                mdicFormula(EBTPrescription.FoodCatSubCat).CurrentRX = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodPrescription(mparticipant.StateWicId, EBTPrescription.PrescriptionDate)
                ' mCurrentPrescription moves forward to whichever fetched prescription has the
                ' latest PrescriptionDate.
                If mCurrentPrescription Is Nothing OrElse mdicFormula(EBTPrescription.FoodCatSubCat).CurrentRX.PrescriptionDate > mCurrentPrescription.PrescriptionDate Then mCurrentPrescription = mdicFormula(EBTPrescription.FoodCatSubCat).CurrentRX

                ' The prescription item is looked up in the latest prescription so far, not
                ' necessarily in this entry's CurrentRX. If the food item failed to load, the item
                ' stays unset.
                For Each pres As WIC.FoodInstruments.FoodPrescriptionItem In mCurrentPrescription.FoodPrescriptionItems
                    If mdicFormula(EBTPrescription.FoodCatSubCat).OldFormula IsNot Nothing AndAlso pres.FoodItemId = mdicFormula(EBTPrescription.FoodCatSubCat).OldFormula.FoodItemId Then
                        mdicFormula(EBTPrescription.FoodCatSubCat).OldFormulaPrescriptionItem = pres
                        Exit For
                    End If
                Next
            End If
        Next
        'Load formulas issued in future prescription
        For Each EBTPrescription As EBTFoodSet In EBTPrescriptions
            ' The second pass adds future sets only for keys the first pass did not create. These
            ' entries record a redeemed amount of zero.
            If mdicFormula.ContainsKey(EBTPrescription.FoodCatSubCat) Then
                'already in list
            Else
                If EBTPrescription.IsFuture Then
                    If EBTPrescription.SumQty > 0 Then
                        mdicFormula.Add(EBTPrescription.FoodCatSubCat, New FormulaInfo)
                        With mdicFormula(EBTPrescription.FoodCatSubCat)
                            .CatSubCat = EBTPrescription.FoodCatSubCat
                            ' A future set's prescription is fetched only when no current set has
                            ' already supplied one; otherwise the existing latest prescription is
                            ' reused.
                            If mCurrentPrescription Is Nothing Then mCurrentPrescription = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodPrescription(mparticipant.StateWicId, EBTPrescription.PrescriptionDate)
                            .CurrentRX = mCurrentPrescription
                            .RedeemedAmt = 0D
                            .OldFormula = LoadFoodItem(EBTPrescription.FOODITEMID)
                            For Each pres As WIC.FoodInstruments.FoodPrescriptionItem In mCurrentPrescription.FoodPrescriptionItems
                                If .OldFormula IsNot Nothing AndAlso pres.FoodItemId = .OldFormula.FoodItemId Then
                                    .OldFormulaPrescriptionItem = pres
                                    Exit For
                                End If
                            Next
                        End With
                    End If
                End If
            End If
        Next

        Dim key As String
        For Each key In mdicFormula.Keys
            ' An entry whose food item could not be loaded is reported to the user and left out of
            ' the list, so it cannot be selected.
            If mdicFormula(key).OldFormula Is Nothing Then
                MsgBox("Unable to load formula: " & mdicFormula(key).CatSubCat, MsgBoxStyle.Exclamation, Me.Text)
            Else
                Me.lstFormulas.Items.Add(mdicFormula(key))
            End If
        Next

        ' An empty list throws, which Load turns into a stored exception. With one entry, that
        ' entry is selected and an OK click is requested so that formula goes straight to its
        ' wizard. With more entries, the user picks from the list.
        Select Case lstFormulas.Items.Count
            Case 0
                Throw New Exception("No formula to replace.")
            Case 1
                lstFormulas.SelectedIndex = 0
                Me.btnOK.PerformClick()
            Case Else
                'Prompt with Formula Selection.

        End Select
        Exit Sub

    End Sub


End Class
