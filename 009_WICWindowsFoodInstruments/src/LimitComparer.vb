' Decides whether a requested food quantity fits within a participant's limits, and prompts the
' user when it does not. Each constructor does all the work when the object is created. It checks
' the quantity against maxQty, and when that is exceeded but maxRx allows more, it may use modal
' message boxes and the frmFoodPrescriptionItemSpecRX dialog to ask whether to apply an existing
' special prescription found by CheckProcess.GetExistingSpecialRxItem or to enter a new one. The
' caller reads the outcome from OK, NewQty and SRXInfo. The second constructor repeats this for
' several food items listed in a DataTable and writes per-item results into its rows.
Imports Wic.FoodInstruments
Imports Wic.Participant
Imports Wic.Common

Public Class LimitComparer

    ''' <summary>
    ''' True when the requested quantity is accepted; every path through either constructor sets it.
    ''' </summary>
    Private mOK As Boolean
    ''' <summary>
    ''' Starts as the requested quantity and is replaced by maxQty or maxRx whenever the request is
    ''' rejected.
    ''' </summary>
    Private mNewQty As Decimal
    ''' <summary>
    ''' Stays Nothing unless a special prescription is taken from an existing item (single-item
    ''' constructor) or entered in the dialog.
    ''' </summary>
    Private mSRXInfo As Wic.FoodInstruments.SpecialRXInfo = Nothing

    Public ReadOnly Property OK() As Boolean
        Get
            Return mOK
        End Get
    End Property

    Public ReadOnly Property NewQty() As Decimal
        Get
            Return mNewQty
        End Get
    End Property

    Public ReadOnly Property SRXInfo() As Wic.FoodInstruments.SpecialRXInfo
        Get
            Return mSRXInfo
        End Get
    End Property

    ''' <summary>
    ''' Evaluates one food item. Example: foodQty 3, maxQty 2, maxRx 4 with hasSpecRx True skips all
    ''' prompts and ends with OK True and NewQty 3, while foodQty 5 ends with OK False and NewQty 4.
    ''' </summary>
    Public Sub New(ByVal foodQty As Decimal, _
                   ByVal maxQty As Decimal, _
                   ByVal maxRx As Decimal, _
                   ByVal hasSpecRx As Boolean, _
                   ByVal mFormTitle As String, _
                   ByVal srxMessage As String, _
                   ByVal certEndDate As Date, _
                   ByVal rxDate As Date, _
                   ByVal foodItemId As Integer, _
                   ByVal participant As Wic.Participant.Participant)

        mNewQty = foodQty

        If (foodQty).FloorCent <= maxQty Then
            mOK = True
        ElseIf (maxQty).FloorCent = (maxRx).FloorCent Then
            mOK = False
            mNewQty = maxQty
        Else
            'If the participant does not have a special rx, warn the user that he may get one.
            If Not hasSpecRx AndAlso srxMessage <> "" Then
                If MsgBox(srxMessage, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, mFormTitle) = MsgBoxResult.Yes Then
                    Dim foodPI As FoodPrescriptionItem
                    Dim res As MsgBoxResult
                    Dim msg As String
                    Dim bNewSRx As Boolean = False

                    ' An existing special prescription for this food item on rxDate is offered
                    ' first; declining it, or having none, leads to the entry dialog.
                    foodPI = CheckProcess.GetExistingSpecialRxItem(participant, rxDate, foodItemId)
                    If Not foodPI Is Nothing Then
                        msg = "A special prescription exists for this food item valid " & foodPI.SpecialRxStartDate.ToString("MM/dd/yyyy") & " - " & foodPI.SpecialRxEndDate.ToString("MM/dd/yyyy") & ".  Do you want to use this special prescription?"
                        res = MsgBox(msg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, mFormTitle)
                        If res = MsgBoxResult.Yes Then
                            bNewSRx = False
                        Else
                            bNewSRx = True
                        End If
                    Else
                        bNewSRx = True
                    End If

                    If bNewSRx Then
                        Dim frm As New frmFoodPrescriptionItemSpecRX(Nothing, certEndDate, rxDate)
                        If frm.ShowDialog = DialogResult.OK Then
                            Me.mSRXInfo = frm.SpecRx
                        Else
                            ' Cancelling the dialog rejects the request at the normal maximum and
                            ' skips the maxRx check.
                            mOK = False
                            mNewQty = maxQty
                            Exit Sub
                        End If
                    Else
                        ' Copies the found item's dates, reason codes and physician details into a
                        ' new object, so SRXInfo reflects the existing prescription.
                        mSRXInfo = New Wic.FoodInstruments.SpecialRXInfo
                        mSRXInfo.StartDate = foodPI.SpecialRxStartDate
                        mSRXInfo.EndDate = foodPI.SpecialRxEndDate
                        mSRXInfo.ReasonCodes = foodPI.ReasonCodes
                        mSRXInfo.ReasonGivenVerbally = foodPI.ReasonGivenVerbally
                        mSRXInfo.PhysicansName = foodPI.PhysicansName
                    End If

                Else
                    ' Declining the special prescription warning keeps the normal limit and skips
                    ' the maxRx check.
                    mOK = False
                    mNewQty = maxQty
                    Exit Sub
                End If
            End If

            'Set exit code.
            If (foodQty).FloorCent <= maxRx Then
                mOK = True
            Else
                mOK = False
                ' A quantity over maxRx is clamped to maxRx even with a special prescription.
                mNewQty = maxRx
            End If
        End If

    End Sub


    ''' <summary>
    ''' Multi-item version. Each row of foodItemIds needs FoodItemId, SRXInfo and UseCategorySRX
    ''' columns, and rows are updated in place. With an empty table, no per-item prompt or dialog
    ''' appears and SRXInfo stays Nothing.
    ''' </summary>
    Public Sub New(ByVal foodQty As Decimal, _
                   ByVal maxQty As Decimal, _
                   ByVal maxRx As Decimal, _
                   ByVal hasSpecRx As Boolean, _
                   ByVal mFormTitle As String, _
                   ByVal srxMessage As String, _
                   ByVal certEndDate As Date, _
                   ByVal rxDate As Date, _
                   ByRef foodItemIds As DataTable, _
                   ByVal participant As Wic.Participant.Participant)


        mNewQty = foodQty

        If (foodQty).FloorCent <= maxQty Then
            mOK = True
        ElseIf (maxQty).FloorCent = (maxRx).FloorCent Then
            mOK = False
            mNewQty = maxQty
        Else
            'If the participant does not have a special rx, warn the user that he may get one.
            If Not hasSpecRx AndAlso srxMessage <> "" Then
                If MsgBox(srxMessage, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, mFormTitle) = MsgBoxResult.Yes Then
                    For Each PS As DataRow In foodItemIds.Rows


                        Dim foodPI As FoodPrescriptionItem
                        Dim res As MsgBoxResult
                        Dim msg As String
                        Dim bNewSRx As Boolean = False

                        foodPI = CheckProcess.GetExistingSpecialRxItem(participant, rxDate, PS.Item("FoodItemId"))
                        If Not foodPI Is Nothing Then
                            Dim foodInfo As New FoodInfo
                            Dim foodItem As FoodItem
                            ' Looks up the food item's description and id so the prompt can say
                            ' which of the several items it refers to.
                            foodItem = foodInfo.GetFoodItem(foodPI.FoodItemId)
                            msg = "A special prescription exists for " & foodItem.Description & " (" & foodItem.FoodItemId & ") valid " & _
                                foodPI.SpecialRxStartDate.ToString("MM/dd/yyyy") & " - " & _
                                foodPI.SpecialRxEndDate.ToString("MM/dd/yyyy") & _
                                ".  Do you want to use this special prescription?"
                            res = MsgBox(msg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, mFormTitle)
                            If res = MsgBoxResult.Yes Then
                                bNewSRx = False
                            Else
                                bNewSRx = True
                            End If
                        Else
                            bNewSRx = True
                        End If

                        'if the user wants a new special rx, ask for it only once for all food items
                        If bNewSRx Then
                            ' The field acts as a once-only flag: the first row needing a new
                            ' prescription fills it, and later rows reuse that same entry.
                            If mSRXInfo Is Nothing Then
                                Dim frm As New frmFoodPrescriptionItemSpecRX(Nothing, certEndDate, rxDate)
                                If frm.ShowDialog = DialogResult.OK Then
                                    Me.mSRXInfo = frm.SpecRx
                                Else
                                    mOK = False
                                    mNewQty = maxQty
                                    ' When the dialog is cancelled, rows handled earlier in the
                                    ' loop keep the values already written into them.
                                    Exit Sub
                                End If
                            End If
                        Else
                            'if they have an existing special rx
                            Dim mSRXInfo As New Wic.FoodInstruments.SpecialRXInfo
                            ' The local mSRXInfo declared just above hides the field, so these
                            ' assignments build a per-row object and leave the SRXInfo property
                            ' unchanged.
                            mSRXInfo.StartDate = foodPI.SpecialRxStartDate
                            mSRXInfo.EndDate = foodPI.SpecialRxEndDate
                            mSRXInfo.ReasonCodes = foodPI.ReasonCodes
                            mSRXInfo.ReasonGivenVerbally = foodPI.ReasonGivenVerbally
                            mSRXInfo.PhysicansName = foodPI.PhysicansName
                            PS.Item("SRXInfo") = mSRXInfo 'put the special rx into this food item's info to use later
                            ' Marks this row as using its own existing prescription; this code
                            ' leaves the columns of rows that chose a new prescription as they
                            ' were.
                            PS.Item("UseCategorySRX") = False
                        End If
                    Next
                Else
                    mOK = False
                    mNewQty = maxQty
                    Exit Sub
                End If
            End If

            'Set exit code.
            If (foodQty).FloorCent <= maxRx Then
                mOK = True
            Else
                mOK = False
                ' As in the single-item constructor, the whole foodQty is checked once against
                ' maxRx, not row by row.
                mNewQty = maxRx
            End If
        End If

    End Sub

End Class
