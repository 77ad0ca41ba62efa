' Collects a special prescription for one food prescription item: one or more reasons from a
' dictionary list, a physician's name, a verbal flag and a start and end date. The caller sets
' FoodPrescriptionItem and CertEndDate, and optionally CheeseMode, before showing the form. Load
' fills the reason list and seeds the start date from the item. OK, or the Enter key, runs Verify,
' which throws FormVerificationException when any rule is broken. That exception is passed to
' HandleException, and DialogResult is left unset. Only a clean pass runs
' UpdateFoodPrescriptionItem, which writes the entries into the item, and then sets DialogResult
' to OK.
Imports WIC.Windows.Utilities
Imports DRALENIA.BPDS
Imports WIC.FoodInstruments
Imports WIC.Participant
Public Class frmSpecialPrescriptionItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constant Declarations"
    Private FormCaption As String = "Special Prescription Item"
    ''' <summary>
    ''' Kept as text and converted with CDbl in the form's KeyPress handler, where it is compared
    ''' with the character code of the pressed key.
    ''' </summary>
    Private Const EnterKey As String = "13"
#End Region

#Region " Member Declarations "
    ''' <summary>
    ''' Date.MinValue counts as unset, and Verify then skips the check that the start date must not
    ''' fall after this date.
    ''' </summary>
    Private mCertEndDate As Date '-- date review was due
    ''' <summary>
    ''' Verify clears and refills this collection, and btnOK_Click reads its Count afterwards to
    ''' decide whether to save.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mFoodItem As WIC.FoodInstruments.FoodPrescriptionItem
    ''' <summary>
    ''' When true, Load reads mFoodItem.ItemQuantity for the info message, so FoodPrescriptionItem
    ''' must be set first.
    ''' </summary>
    Private mCheeseMode As Boolean
    Private mParticipant As WIC.Participant.Participant
#End Region

#Region "Properties"
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property
    Public Property CertEndDate() As Date
        Get
            Return mCertEndDate
        End Get
        Set(ByVal Value As Date)
            mCertEndDate = Value
        End Set
    End Property

    Public Property FoodPrescriptionItem() As WIC.FoodInstruments.FoodPrescriptionItem
        Get
            Return mFoodItem
        End Get
        Set(ByVal Value As WIC.FoodInstruments.FoodPrescriptionItem)
            mFoodItem = Value
        End Set
    End Property

    Public Property CheeseMode() As Boolean
        Get
            Return mCheeseMode
        End Get
        Set(ByVal Value As Boolean)
            mCheeseMode = Value
        End Set
    End Property

#End Region


#Region "Events"
    Private Sub txtPhysiciansName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhysiciansName.KeyPress
        ' A character passes only when one of the two utility checks accepts its code; any other
        ' character is discarded by setting Handled.
        e.Handled = Not (WIC.Common.Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Verify throws when rules are broken, so the Count test below is reached only after a
            ' clean pass, and the throw goes to the Catch block.
            Verify()
            If mBrokenRules.Count = 0 Then
                UpdateFoodPrescriptionItem()
                Me.DialogResult = DialogResult.OK
            End If


        Catch oExcept As Exception
            HandleException(oExcept, FormCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmSpecialPrescriptionItem_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mBrokenRules = Nothing
    End Sub

    Private Sub uccStartDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccStartDate.KeyDown
        ' While the date is empty (DBNull), Up and Down are swallowed, so the arrow keys cannot
        ' change the empty control.
        If (uccStartDate.Value Is System.DBNull.Value) And (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
            e.Handled = True
        End If
    End Sub

    Private Sub uccEndDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccEndDate.KeyDown
        If (uccEndDate.Value Is System.DBNull.Value) And (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmSpecialPrescriptionItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oDictionaryItems As WIC.LocalCache.DictionaryListItems
        Dim oResMgr As New WIC.Common.ResourceManager
        Dim haveEndDate As Boolean = False

        Me.Cursor = Cursors.WaitCursor

        Try      ' clear the datasource before filling it
            ' The old data source is cleared before the list is rebound.
            lstReason.DataSource = Nothing

            Me.Icon = oResMgr.GetIcon(4026)
            Me.Text = FormCaption

            '--- complete the reason ---
            oDictionaryItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.SpecialFoodPrescriptionReasons, False, False)
            With lstReason
                ' A new BindingContext gives the list its own currency manager, so its position is
                ' not shared with other controls bound to the same data.
                .BindingContext = New BindingContext
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .DataSource = oDictionaryItems
                ' Nothing is preselected, so Verify flags a missing reason until the user picks
                ' one.
                .SelectedIndex = -1
            End With

            '--- set the start date, based on the food prescription
            If Not mFoodItem Is Nothing Then
                uccStartDate.Value = mFoodItem.PrescriptionDate
                ' The end calendar cannot go earlier than the seeded start date.
                uccEndDate.CalendarInfo.MinDate = CDate(uccStartDate.Value)
            End If

            ' change label if we are in cheese mode,
            ' indicating the quantity and that they actually ordered cheese.
            If CheeseMode Then
                ' For example, an ItemQuantity of 3 gives "...when issuing 3 pounds of cheese."
                lblInfoMsg1.Text = "A special prescription is required when issuing " & mFoodItem.ItemQuantity & " pounds of cheese."
            End If

        Catch oExcept As Exception
            HandleException(oExcept, FormCaption)
        Finally
            oDictionaryItems = Nothing
            oResMgr = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmSpecialPrescriptionItem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter (code 13) runs the same path as clicking OK, and the KeyPressEventArgs is passed
        ' on as the EventArgs.
        If Asc(e.KeyChar) = CDbl(EnterKey) Then
            btnOK_Click(sender, e)
        End If
    End Sub

#End Region

#Region "Methods"

    Private Sub Verify()
        Dim oResMgr As New WIC.Common.ResourceManager

        ' Results from an earlier click are dropped, so each check reflects only the current
        ' entries.
        mBrokenRules.Clear()
        ClearHalo()

        '--- reason is required ---
        If lstReason.SelectedItems.Count <= 0 Then
            ' The control's Tag travels with the rule, which links the message to that control.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, oResMgr.GetString(10508), , CStr(lstReason.Tag))
        End If

        '--- physician's name is required ---
        If txtPhysiciansName.Text.Trim.Length = 0 Then
            ' The resource text is adjusted so it reads "Physician's".
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, oResMgr.GetString(10509).Replace("Physicians", "Physician's"), , CStr(txtPhysiciansName.Tag))
        End If

        '--- start date is required ---
        If uccStartDate.Value Is System.DBNull.Value Then
            ' The start-date checks form an ElseIf chain, so only the first failure is reported.
            ' For example, a start date that is both before today and after CertEndDate yields
            ' only message 10135.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, oResMgr.GetString(10032).Replace("{Control Label}", lblSpecialStartDate.Text), , CStr(uccStartDate.Tag))
            '--- start date before today is an error ---
        ElseIf uccStartDate.Value < Date.Today Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, oResMgr.GetString(10135), , CStr(uccStartDate.Tag))
            '--- start date before the food prescription date is an error ---
        ElseIf Not mFoodItem Is Nothing AndAlso uccStartDate.Value < mFoodItem.PrescriptionDate Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "Start date must be equal to or greater than the prescription date.", , CStr(uccStartDate.Tag))
            '--- start date after the bc end date is an error ---
        ElseIf CertEndDate <> Date.MinValue AndAlso uccStartDate.Value > CertEndDate Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, oResMgr.GetString(10136), , CStr(uccStartDate.Tag))
        End If

        '--- end date is required ---
        If uccEndDate.Value Is System.DBNull.Value Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, oResMgr.GetString(10032).Replace("{Control Label}", lblSpecialEndDate.Text), , CStr(uccEndDate.Tag))
        End If

        '-- end date cannot be before the start date ---
        If (Not uccStartDate.Value Is System.DBNull.Value) And (Not uccEndDate.Value Is System.DBNull.Value) Then
            ' This check runs only when both dates are present. A start date later than the end
            ' date reuses message 10136 and is tagged to the start control.
            If uccStartDate.Value > uccEndDate.Value Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, oResMgr.GetString(10136), , CStr(uccStartDate.Tag))
            End If
        End If

        oResMgr = Nothing

        ' Throwing here is how Verify signals failure to btnOK_Click; the method returns normally
        ' only when no rule is broken.
        If mBrokenRules.Count > 0 Then
            '--- raise a FormVerificationException ---
            Throw New FormVerificationException(mBrokenRules)
        End If

    End Sub

    Private Sub UpdateFoodPrescriptionItem()
        Dim oPrescriptionItemReason As FoodPrescriptionItemReason
        Dim intIndex As Integer
        Try
            ' Nothing is written to the item when the list is disabled or has no selection.
            If lstReason.Enabled And lstReason.SelectedItems.Count > 0 Then
                ' The collection is created on first use, and new reasons are appended after any
                ' codes it already holds.
                If mFoodItem.ReasonCodes Is Nothing Then
                    mFoodItem.ReasonCodes = New WIC.FoodInstruments.FoodPrescriptionItemReasons
                End If
                For intIndex = 0 To lstReason.SelectedItems.Count - 1
                    oPrescriptionItemReason = New WIC.FoodInstruments.FoodPrescriptionItemReason
                    oPrescriptionItemReason.FoodItemId = mFoodItem.FoodItemId
                    oPrescriptionItemReason.StateWicId = mFoodItem.StateWicId
                    oPrescriptionItemReason.PrescriptionDate = mFoodItem.PrescriptionDate
                    ' Each reason stores the ExternalID of its selected dictionary entry, which
                    ' matches the list's ValueMember.
                    oPrescriptionItemReason.ReasonCode = CType(lstReason.SelectedItems.Item(intIndex), WIC.LocalCache.DictionaryListItem).ExternalID
                    mFoodItem.ReasonCodes.Add(oPrescriptionItemReason)
                    ' The dates, verbal flag and name are assigned on every pass with the same
                    ' values. For example, two selected reasons add two reason objects and write
                    ' these fields twice.
                    mFoodItem.SpecialRxStartDate = CDate(uccStartDate.Value)
                    mFoodItem.SpecialRxEndDate = CDate(uccEndDate.Value)
                    If chkVerbal.Checked Then
                        mFoodItem.ReasonGivenVerbally = True
                    Else
                        mFoodItem.ReasonGivenVerbally = False
                    End If
                    mFoodItem.PhysicansName = txtPhysiciansName.Text
                Next
            End If

        Catch oExcept As Exception
            ' The exception is rethrown unchanged, so btnOK_Click's handler reports it and
            ' DialogResult stays unset.
            Throw
        End Try


    End Sub

#End Region

End Class
