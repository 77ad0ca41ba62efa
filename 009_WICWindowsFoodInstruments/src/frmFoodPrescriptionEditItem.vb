' Lets the user edit the quantity of one prescribed food item and attach a special prescription
' when the quantity goes past the regular limit. The constructor sets the spinner range and
' threshold from the calculator and shows any special prescription passed in. After Load, each
' quantity change or validation runs ValueChanged, which either attaches a new or existing special
' prescription or rolls the value back. RefreshReasons turns the reason codes of SpecRx into the
' bound list, Verify checks the quantity, and Qty and SpecRx expose the result once OK closes the
' dialog.
Option Explicit On

Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.LocalCache

Public Class frmFoodPrescriptionEditItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    Private mFIC As FoodItemCalculator2

    Private mFI As FoodItem
    Private mFPI As FoodPrescriptionItem
    ''' <summary>
    ''' Any quantity above this value needs a special prescription; it stays at Decimal.MaxValue, so
    ''' no prompt can fire, unless the constructor finds the prescription maximum above the regular
    ''' maximum.
    ''' </summary>
    Private SpecRXThreshold As Decimal = Decimal.MaxValue
    Private mSpecRx As SpecialRXInfo
    Private mCertStartDate As Date
    Private mCertEndDate As Date
    ''' <summary>
    ''' Stays False until Load, so the value set in the constructor does not trigger the special
    ''' prescription prompt.
    ''' </summary>
    Private mFormLoaded As Boolean = False
    Private mParticipant As WIC.Participant.Participant
    ''' <summary>
    ''' One-column table of reason descriptions, rebuilt by RefreshReasons and bound to lstReason.
    ''' </summary>
    Private specRXReasons As New System.Data.DataTable()

    ''' <summary>
    ''' Only turns the special prescription group on or off.
    ''' </summary>
    Private WriteOnly Property RequiresSpecialRx() As Boolean
        Set(ByVal Value As Boolean)
            If Value Then
                grpSpecialPrescription.Enabled = True
            Else
                grpSpecialPrescription.Enabled = False
            End If
        End Set
    End Property

    Public Property SpecRx() As WIC.FoodInstruments.SpecialRXInfo
        Get
            Return mSpecRx
        End Get
        Set(ByVal value As WIC.FoodInstruments.SpecialRXInfo)
            mSpecRx = value
        End Set
    End Property

    Public Sub New(ByVal fic As FoodItemCalculator2, ByVal fi As FoodItem, ByVal fpi As FoodPrescriptionItem, ByVal quantity As Decimal, ByRef specialRx As SpecialRXInfo, ByVal CertStartDate As Date, ByVal CertendDate As Date, ByVal participant As WIC.Participant.Participant)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        specRXReasons.Columns.Add("Reason", GetType(System.String))
        mFIC = fic
        mFI = fi
        mFPI = fpi
        nupQuantity.Minimum = fic.MinQty
        nupQuantity.Maximum = FloorCent(fic.MaxQty)
        ' When the prescription maximum is above the regular maximum, the regular maximum becomes
        ' the threshold and the spinner is widened to the prescription maximum. For example, if
        ' FloorCent gives 4 for MaxQty and 6 for MaxRX, values up to 4 need nothing and values
        ' above 4 up to 6 need a special prescription.
        If FloorCent(fic.MaxRX) > nupQuantity.Maximum Then
            SpecRXThreshold = nupQuantity.Maximum
            nupQuantity.Maximum = FloorCent(fic.MaxRX)
        End If
        nupQuantity.Increment = fic.IncrementQty
        ' A starting quantity outside the range falls back to the minimum instead of throwing;
        ' setting it fires ValueChanged, which does nothing yet because the form is not loaded.
        If quantity >= nupQuantity.Minimum AndAlso quantity <= nupQuantity.Maximum Then
            nupQuantity.Value = quantity
        Else
            nupQuantity.Value = nupQuantity.Minimum
        End If
        mSpecRx = specialRx
        If Not mSpecRx Is Nothing Then
            ' Date.MinValue marks an unset date and is shown as N/A; a null or empty physician
            ' name is shown the same way.
            lblStartDate.Text = If(specialRx.StartDate = Date.MinValue, "N/A", specialRx.StartDate.ToString("MM/dd/yyyy"))
            lblEndDate.Text = If(specialRx.EndDate = Date.MinValue, "N/A", specialRx.EndDate.ToString("MM/dd/yyyy"))

            lblPhysician.Text = If(specialRx.PhysicansName Is Nothing OrElse specialRx.PhysicansName.ToString = "", "N/A", specialRx.PhysicansName)
            RefreshReasons()
        Else
            lblStartDate.Text = "N/A"
            lblEndDate.Text = "N/A"

            lblPhysician.Text = "N/A"
        End If
        mCertStartDate = CertStartDate
        mCertEndDate = CertendDate
        mParticipant = participant
        lblItemDescriptionVal.Text = fi.Description
        lblDebugInfo.Visible = False    'When set via the designer it does not show in the debugger

    End Sub

    Private Sub frmFoodPrescriptionEditItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.QuantityLimit)
        ' From here on, quantity changes can prompt for a special prescription.
        mFormLoaded = True
    End Sub

    Public Property Qty() As Decimal
        Get
            Return nupQuantity.Value
        End Get
        Set(ByVal Value As Decimal)
            nupQuantity.Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Both handlers share ValueChanged, so the check runs on each change and again when the
    ''' control is validated; errors go to HandleException instead of escaping the event.
    ''' </summary>
    Private Sub nupQuantity_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles nupQuantity.Validated
        Try
            ValueChanged()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub nupQuantity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nupQuantity.ValueChanged
        Try
            ValueChanged()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub ValueChanged()
        ' Once a special prescription with a real start date is attached, no further checks are
        ' made, so raising the quantity up to the maximum no longer prompts.
        If Not mSpecRx Is Nothing AndAlso SpecRx.StartDate > Date.MinValue Then
            Return
        End If
        Static lastAcceptedValue As Decimal = 0
        If Me.mFormLoaded Then
            If nupQuantity.Value > SpecRXThreshold Then
                Dim strPromptText As String = "Increasing the quantity further requires a special prescription.  Would you like to add a special prescription?"
                Dim result As MsgBoxResult
                result = MsgBox(strPromptText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
                If result = MsgBoxResult.Yes Then
                    Dim specRxfound As Boolean = False
                    Dim explainResult As MsgBoxResult

                    ' Looks for a special prescription the participant already has for this food
                    ' item, using the certification start date.
                    Dim fpi As FoodPrescriptionItem = CheckProcess.GetExistingSpecialRxItem(mParticipant, mCertStartDate, mFI.FoodItemId)

                    If Not fpi Is Nothing Then
                        Dim explainText As String = "A special prescription exists for this food item valid " & fpi.SpecialRxStartDate.ToString("MM/dd/yyyy") & " - " & fpi.SpecialRxEndDate.ToString("MM/dd/yyyy") & ".  Do you want to use this special prescription?"
                        explainResult = MsgBox(explainText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
                        If explainResult = MsgBoxResult.Yes Then
                            ' The flag means a new special prescription must be entered: accepting
                            ' the existing one sets it False, while declining it or finding none
                            ' sets it True.
                            specRxfound = False
                        Else
                            specRxfound = True
                        End If
                    Else
                        specRxfound = True
                    End If
                    If specRxfound Then
                        ' The dialog receives the current special prescription, the certification
                        ' end date and the calculation target date.
                        Using FormSpecRxItem As New frmFoodPrescriptionItemSpecRX(Me.mSpecRx, mCertEndDate, mFIC.CalcInput.targetDate)
                        If FormSpecRxItem.ShowDialog() = DialogResult.OK Then
                            Me.mSpecRx = FormSpecRxItem.SpecRx
                            Me.lblStartDate.Text = mSpecRx.StartDate.ToString("MM/dd/yyyy")
                            Me.lblEndDate.Text = mSpecRx.EndDate.ToString("MM/dd/yyyy")

                            Me.lblPhysician.Text = If(SpecRx.PhysicansName Is Nothing OrElse SpecRx.PhysicansName.ToString = "", "N/A", SpecRx.PhysicansName)
                            RefreshReasons()
                        Else
                            ' Cancelling snaps the quantity back to the threshold; this re-enters
                            ' ValueChanged, but the value is no longer above the threshold, so no
                            ' second prompt appears.
                            nupQuantity.Value = SpecRXThreshold
                        End If
                        End Using
                    Else
                        ' Reusing the existing item copies its dates, reason codes, verbal flag
                        ' and physician into a new SpecialRXInfo. mSpecRx is assigned before
                        ' RefreshReasons, which reads it through SpecRx.
                        mSpecRx = New SpecialRXInfo
                        mSpecRx.StartDate = fpi.SpecialRxStartDate
                        lblStartDate.Text = If(fpi.SpecialRxStartDate = Date.MinValue, "N/A", fpi.SpecialRxStartDate.ToString("MM/dd/yyyy"))

                        mSpecRx.EndDate = fpi.SpecialRxEndDate
                        lblEndDate.Text = If(fpi.SpecialRxEndDate = Date.MinValue, "N/A", fpi.SpecialRxEndDate.ToString("MM/dd/yyyy"))
                        mSpecRx.ReasonCodes = fpi.ReasonCodes
                        RefreshReasons()

                        mSpecRx.ReasonGivenVerbally = fpi.ReasonGivenVerbally
                        mSpecRx.PhysicansName = fpi.PhysicansName

                        Me.lblPhysician.Text = If(fpi.PhysicansName Is Nothing OrElse fpi.PhysicansName.ToString = "", "N/A", fpi.PhysicansName)

                    End If
                Else
                    ' Declining keeps the quantity at the regular limit.
                    nupQuantity.Value = SpecRXThreshold
                End If
            End If
            lastAcceptedValue = nupQuantity.Value
        End If

    End Sub
    ''' <summary>
    ''' SpecRx must be set before this runs, since SpecRx.ReasonCodes is read without checking
    ''' SpecRx for null.
    ''' </summary>
    Private Sub RefreshReasons()
        'construct a DataTable to use as the data source for the listbox
        Dim specRXReason As FoodPrescriptionItemReason
        specRXReasons.Rows.Clear()
        If Not SpecRx.ReasonCodes Is Nothing Then
            For Each specRXReason In SpecRx.ReasonCodes
                ' Each reason code is matched against the ReasonCodes dictionary by ExternalID,
                ' and only the first matching description is added; codes with no match are left
                ' out, and repeated codes give repeated rows.
                Dim specRXItems As LocalCache.DictionaryListItems = WIC.LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.ReasonCodes, False, False)
                For Each item As DictionaryListItem In specRXItems
                    If item.ExternalID = specRXReason.ReasonCode Then
                        specRXReasons.Rows.Add(item.Description)
                        Exit For
                    End If
                Next
            Next
        End If

        With lstReason
            .ValueMember = "Reason"
            .DisplayMember = "Reason"
            ' The list shows the reasons and takes no selection (SelectionMode.None): binding selects a row under Mono.
            .SelectionMode = SelectionMode.One
            .DataSource = specRXReasons
            .SelectionMode = SelectionMode.None
        End With
    End Sub
    ''' <summary>
    ''' Collects broken rules and throws a FormVerificationException holding them if there are any,
    ''' so callers detect failure by catching it.
    ''' </summary>
    Public Sub Verify()
        ClearHalo()

        MyBase.mRulesBroken.Clear()
        ' Blank text means the quantity was erased; only non-blank text is checked against the
        ' range.
        If nupQuantity.Text.Trim.Length = 0 Then
            AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.foodPrescriptionItemQtyRequired, nupQuantity, "", "", lblItemQuantity.Text)
        Else
            If nupQuantity.Value > nupQuantity.Maximum Then
                MyBase.mRulesBroken.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.flagError, lblItemQuantity.Text & " range is " & CStr(nupQuantity.Minimum) & " to " & CStr(nupQuantity.Maximum), "", "Quantity")
            End If
        End If

        If mRulesBroken.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mRulesBroken)
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Setting DialogResult to OK before Close lets the code that showed the form see that
            ' the edit was accepted.
            MyBase.DialogResult = System.Windows.Forms.DialogResult.OK

            Me.Close()
        Catch ex As Exception
            HandleException(ex, Text)
        End Try

    End Sub
End Class
