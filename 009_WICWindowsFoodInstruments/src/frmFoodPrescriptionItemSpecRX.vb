Imports WIC.FoodInstruments
Imports WIC.Common
Imports DRALENIA.BPDS
Imports WIC.LocalCache

Public Class frmFoodPrescriptionItemSpecRX

    ' Declare Local variables used in this class
    Private mCertEndDate As Date
    Private mSpecRX As SpecialRXInfo
    Private mRXDate As Date

    ''' <summary>
    ''' A certEndDate of Date.MinValue means no cert end date is set, and the start date then has no
    ''' upper limit.
    ''' </summary>
    Public Sub New(ByVal SpecRX As SpecialRXInfo, ByVal certEndDate As Date, ByVal RXDate As Date)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mRXDate = RXDate
        ' An existing SpecRX is edited in place, so on OK the caller's object receives the new
        ' values.
        If Not (SpecRX Is Nothing) Then
            'Existing Special Prescription information has been passed in, - reference it
            mSpecRX = SpecRX
        Else
            'No special information has been entered yet - create a new instance.
            mSpecRX = New SpecialRXInfo
        End If
        mCertEndDate = certEndDate
    End Sub

    Public ReadOnly Property SpecRx() As SpecialRXInfo
        Get
            Return mSpecRX
        End Get
    End Property

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Verify throws when any rule is broken, so the copy and the OK result are reached
            ' only when every rule passes. Otherwise HandleException shows the failure and the
            ' dialog stays open.
            Verify()
            'Make sure all rules were satisfied before copying the data.
            If Not mRulesBroken.Count > 0 Then
                CopyFormToClass()
                ' Setting DialogResult closes the modal dialog. btnOK has no DialogResult of its
                ' own, so a failed check leaves the dialog open.
                Me.DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmSpecialPrescriptionItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Initialize()
    End Sub

    Private Sub Initialize()
        Dim dlistItems As DictionaryListItems

        Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.IconHcpFI)

        ' Load UI Drop-downs  with Data
        lstReason.DataSource = Nothing
        dlistItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.SpecReason, False, False)
        ' A private BindingContext keeps this list's current position from following other
        ' controls bound to the same list.
        lstReason.BindingContext = New BindingContext()
        lstReason.ValueMember = "ExternalID"
        lstReason.DisplayMember = "Description"
        lstReason.DataSource = dlistItems
        ' Binding selects the first item, so the selection is cleared and no reason is chosen by
        ' default.
        lstReason.SelectedIndex = -1

        'Only Allow Start Date to be the prescription date or today's date, whichever is larger.
        uccStartDate.Value = IIf(mRXDate < Date.Today, Date.Today, mRXDate)
        ' Together with the value above, the start date is never before today. A prescription
        ' dated yesterday starts today, and one dated five days ahead starts on that day.
        uccStartDate.CalendarInfo.MinDate = Date.Today

        'Determine EndDate constraints for this prescription item (since entire service item end date cannot be before today's date.
        If mCertEndDate > Date.MinValue Then
            'The end date is set, only allow the start date to be less than this date)
            If mCertEndDate > uccStartDate.CalendarInfo.MinDate Then
                ' The start date is capped only when the cert end date is after today, so MaxDate
                ' never falls below MinDate.
                uccStartDate.CalendarInfo.MaxDate = mCertEndDate
            End If
            'The User can change the end date, but cannot set the end date less to either the MinDate or the service item end date).
            uccEndDate.CalendarInfo.MinDate = mCertEndDate
        End If

        'Determine EndDate constraints for this prescription item (must be at least a day past the start date).
        uccEndDate.CalendarInfo.MinDate = mRXDate.AddDays(1)
        ' The end date starts empty, so the user has to pick one before the required-date check in
        ' Verify passes.
        uccEndDate.Value = DBNull.Value
    End Sub

    Private Sub txtPhysiciansName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhysiciansName.KeyPress
        ' Setting Handled drops the key, so only characters accepted by one of the two helpers
        ' reach the text box.
        e.Handled = Not (WIC.Common.Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or _
                              WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub Verify()
        With Me
            Dim resourcemgr As New ResourceManager
            Dim ReleaseFailed As Boolean
            mRulesBroken.Clear()
            .ClearHalo()

            'Dates are required - these are a subset of the dates included on the prescription
            ' Determine if any reasons are entered
            If lstReason.SelectedItems.Count <= 0 Then
                mRulesBroken.Add(Rule.LevelTypeEnum.Fail, _
                                  resourcemgr.GetString(10508D), _
                                  "", _
                                  CType(lstReason.Tag, String))
            End If

            ' Physicians Name Must always be entered.
            If txtPhysiciansName.Text.Trim.Length = 0 Then
                ' The resource text is changed to use the possessive form of the word.
                mRulesBroken.Add(Rule.LevelTypeEnum.Fail, _
                                  resourcemgr.GetString(10509D).Replace("Physicians", "Physician's"), _
                                  "", _
                                  CType(txtPhysiciansName.Tag, String))
            End If

            ' ReleaseFailed stays True only while both dates hold values, so the start and end
            ' comparison below never runs against DBNull.
            ReleaseFailed = True
            ' Special Start Date Is required, but SHOULD ALWAYS BE PRE-POPULATED
            If uccStartDate.Value Is DBNull.Value Then
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.EmptyRequiredControl, uccStartDate, "", "", lblSpecialStartDate.Text)
                ReleaseFailed = False
            ElseIf uccStartDate.Value < Date.Today Then
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.SpecialRXStartDateLessThanToday, uccStartDate, "", "", lblSpecialStartDate.Text)
            ElseIf uccStartDate.Value < mRXDate Then
                mRulesBroken.Add(Rule.LevelTypeEnum.Fail, "Start date must be equal to or greater than the prescription date.", "", CType(uccStartDate.Tag, String))
            ElseIf mCertEndDate <> Date.MinValue Then 'Only verify this if the end date has been set.
                If uccStartDate.Value > mCertEndDate Then
                    mRulesBroken.Add(Rule.LevelTypeEnum.Fail, "Start date must be equal to or less than the certification end date.", "", CType(uccStartDate.Tag, String))
                End If
            End If

            ' Special End Date Is required, but SHOULD ALWAYS BE PRE-POPULATED
            If uccEndDate.Value Is DBNull.Value Then
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.EmptyRequiredControl, uccEndDate, "", "", lblSpecialEndDate.Text)
                ReleaseFailed = False
            End If

            ' NOTE:  These DateChange event on uccEndDate forces this condition to be checked, but for safety
            '        add it in again to stop the process if the value (somehow) gets set before the start date.
            If ReleaseFailed Then
                If uccStartDate.Value > uccEndDate.Value Then
                    AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.SpecialRXEndDateLessThanStartDate, uccStartDate, "", "", "")
                End If
            End If

            If mRulesBroken.Count > 0 Then
                Throw New FormVerificationException(mRulesBroken)
            End If
        End With
    End Sub

    Private Sub CopyFormToClass()
        With Me
            If lstReason.Enabled = True Then
                If lstReason.SelectedItems.Count > 0 Then
                    ' ReasonCodes is created anew so that it holds only the reasons selected now.
                    mSpecRX.ReasonCodes = New FoodPrescriptionItemReasons
                    mSpecRX.StartDate = uccStartDate.Value
                    mSpecRX.EndDate = uccEndDate.Value
                    mSpecRX.ReasonGivenVerbally = chkVerbal.Checked
                    mSpecRX.PhysicansName = txtPhysiciansName.Text
                    Dim idx As Integer
                    Dim reason As FoodPrescriptionItemReason
                    For idx = 0 To lstReason.SelectedItems.Count - 1
                        reason = New FoodPrescriptionItemReason
                        reason.ReasonCode = CType(lstReason.SelectedItems.Item(idx), WIC.LocalCache.DictionaryListItem).ExternalID
                        ' Reasons are added to the new ReasonCodes list.
                        mSpecRX.ReasonCodes.Add(reason)
                    Next
                End If
            End If
        End With
    End Sub


End Class
