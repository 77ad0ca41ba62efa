' Presents a dialog for adding a SNAP action to a vendor occurrence, or for showing an existing
' one read-only. On load, Initialize fills the activity list and title, then the mode decides
' whether the inputs are cleared or filled from the service agent and locked. In Adding mode,
' btnOK_Click copies the inputs into a VendorEventSNAP, runs CheckData and Verify, and saves
' through the service agent. Assigning the VendorEventSNAP property rebuilds its MappingText from
' the current control Tags and label captions, so any object assigned there gets that map.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports WIC.Vendor
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Windows.Common.DialogsAndForms
Imports DRALENIA.BPDS.Rule

Public Class frmSnap

#Region "Declarations"
    Private Const EnterKey As String = "13" 'Used to detect if a user is pressing the enter key

    Private mVendorEventSNAP As VendorEventSNAP = Nothing        'Reference to the selected SNAP object
    ''' <summary>
    ''' Created on first use by the ResourceManager property; nothing else assigns it.
    ''' </summary>
    Private mResourceManager As WIC.Common.ResourceManager = Nothing
#End Region

#Region " Properties "

    ''' <summary>
    ''' The setter clears MappingText before adding, so reassigning the same object does not add the
    ''' seven Tag keys a second time. Each key is a control's Tag, paired with the caption shown
    ''' next to that control. The note box uses the group caption, and the checkbox panel's Tag
    ''' stands in for the checkbox.
    ''' </summary>
    Public Property VendorEventSNAP() As VendorEventSNAP
        Get
            Return mVendorEventSNAP
        End Get
        Set(ByVal value As VendorEventSNAP)
            mVendorEventSNAP = value
            If mVendorEventSNAP IsNot Nothing Then
                mVendorEventSNAP.MappingText.Clear()

                mVendorEventSNAP.MappingText.Add(cboActivity.Tag, Me.lblActivity.Text)
                mVendorEventSNAP.MappingText.Add(uccSnapActionDate.Tag, Me.lblSnapActionDate.Text)
                mVendorEventSNAP.MappingText.Add(uccEffectiveDate.Tag, Me.lblEffectiveDate.Text)
                mVendorEventSNAP.MappingText.Add(uccEndDate.Tag, Me.lblEndDate.Text)
                mVendorEventSNAP.MappingText.Add(uccAmountCollected.Tag, Me.lblAmountCollected.Text)
                mVendorEventSNAP.MappingText.Add(txtNote.Tag, Me.GrpNote.Text)
                mVendorEventSNAP.MappingText.Add(pnlIsPermanentDisqualification.Tag, Me.lblIsPermanentDisqualification.Text)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Lazily creates one ResourceManager per form and reuses it for the icon and message-string
    ''' lookups.
    ''' </summary>
    Private ReadOnly Property ResourceManager() As WIC.Common.ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New WIC.Common.ResourceManager
            End If
            Return mResourceManager
        End Get
    End Property

#End Region

#Region "Form Events"

    ''' <summary>
    ''' LoadSnapActions must run here, before frmSnap_Load's Viewing branch sets
    ''' cboActivity.SelectedValue, or there would be no list to select from. The title comes from
    ''' the dictionary description of the occurrence type.
    ''' </summary>
    Private Sub Initialize()
        Helpprovider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICWinApp, HelpIntegration.MainExecutableModeEnum.Normal)
        Helpprovider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Helpprovider1.SetHelpKeyword(Me, "27500")

        Me.Icon = ResourceManager.GetIcon(4164D)

        LoadSnapActions()

        Me.Text = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.VendorEventLogTypes, mOccurence.Type, False)      'Set the title of the form to reflect what kind of occurence we are dealing with.

    End Sub

    ''' <summary>
    ''' Viewing and the other modes request the VendorSnapActions list with opposite boolean
    ''' arguments. The result is sorted ascending by SortValue before binding.
    ''' </summary>
    Private Sub LoadSnapActions()
        Dim list As DictionaryListItems = New DictionaryListItems
        If Mode = FormModeTypeEnum.Viewing Then
            list = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.VendorSnapActions, False, True)
        Else
            list = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.VendorSnapActions, True, False)
        End If
        'Sort the list
        list.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

        With Me.cboActivity
            ' A fresh BindingContext keeps this combo's current position separate from any other
            ' control bound to the same list.
            .BindingContext = New BindingContext
            .DataSource = list
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With

        list = Nothing

        ' Leaves the combo with no activity selected, so in Adding mode btnOK_Click stores Nothing
        ' as SNAPActionId unless the user picks one.
        cboActivity.SelectedIndex = -1
        cboActivity.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Only Adding and Viewing pass. Editing raises an Info business exception with resource
    ''' message 10616 and then falls through to return False. Any other mode also returns False.
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean
        Select Case Mode
            Case FormModeTypeEnum.Editing
                RaiseBusinessException(LevelTypeEnum.Info, String.Format(ResourceManager.GetString(10616D), "Editing", Me.Text), "", "")
            Case FormModeTypeEnum.Adding
                Return True
            Case FormModeTypeEnum.Viewing
                Return True
        End Select
        Return False 'Default return value.
    End Function

    Private Sub frmSnap_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Try
            ' Asc returns an Integer, and VB converts the string constant "13" to compare it, so a
            ' carriage return calls btnOK_Click. That handler saves only in Adding mode; in any
            ' other mode it throws NotSupportedException, which HandleException receives there.
            If Asc(e.KeyChar) = EnterKey Then
                btnOK_Click(sender, e)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmSnap_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' The Finally block restores the default cursor even if Initialize or the data load
            ' throws.
            Me.Cursor = Cursors.WaitCursor

            Initialize()

            Select Case mFormMode
                Case FormModeTypeEnum.Adding

                    uccSnapActionDate.Value = Nothing
                    uccEffectiveDate.Value = Nothing
                    uccEndDate.Value = Nothing
                    uccAmountCollected.Text = Nothing
                    txtNote.Text = String.Empty

                    Me.AcceptButton = btnOK
                    Me.CancelButton = btnCancel

                Case FormModeTypeEnum.Viewing
                    ' Assigning through the property rather than the field also fills MappingText
                    ' for the loaded object.
                    VendorEventSNAP = Instance.VendorServicesAgent().GetVendorEventSNAP(mOccurence.OccurenceID)
                    If VendorEventSNAP IsNot Nothing Then
                        ' SelectedValue is only set when the bound list has items.
                        If (cboActivity.Items.Count > 0) Then
                            cboActivity.SelectedValue = VendorEventSNAP.SNAPActionId
                        End If
                        uccSnapActionDate.Value = VendorEventSNAP.ActionDate
                        uccEffectiveDate.value = VendorEventSNAP.EffectiveDate
                        uccEndDate.Value = VendorEventSNAP.EffectiveEndDate
                        uccAmountCollected.Value = VendorEventSNAP.AmountCollected
                        txtNote.Text = VendorEventSNAP.Note
                        ' This is set after uccEndDate.Value. When the flag is True, the
                        ' checkbox's CheckedChanged handler runs and clears the end date. For
                        ' example, a record with an end date and IsPermanentDisqualification True
                        ' shows an empty end date.
                        chkIsPermanentDisqualification.Checked = VendorEventSNAP.IsPermanentDisqualification
                    Else
                        Throw New DataException("No data was loaded for the selected item.")
                    End If

                    'Disable all fields here
                    cboActivity.Enabled = False
                    uccSnapActionDate.Enabled = False
                    uccEffectiveDate.Enabled = False
                    chkIsPermanentDisqualification.Enabled = False
                    uccEndDate.Enabled = False
                    uccAmountCollected.Enabled = False

                    txtNote.ReadOnly = True
                    txtNote.SelectionStart = 0
                    txtNote.SelectionLength = 0

                    btnOK.Visible = False

                    ' With no AcceptButton, the hidden OK button is not the default button. The
                    ' relabelled Cancel button only closes the form.
                    Me.AcceptButton = Nothing
                    Me.CancelButton = btnCancel
                    btnCancel.Focus()
                    btnCancel.Text = "Close"

                Case Else
                    ' Reached for Editing and any other mode, with the same Info message that
                    ' CheckPreConditionsOK raises.
                    RaiseBusinessException(LevelTypeEnum.Info, String.Format(ResourceManager.GetString(10616D), "Editing", Me.Text), "", "")
            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)            'Handle any unhandled errors in the application.
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Clears the halo state before any validation runs.
            ClearHalo()

            Select Case mFormMode
                Case FormModeTypeEnum.Adding
                    'Add the object to the database.
                    If mOccurence Is Nothing Then
                        Throw New DataException("Vendor Event Data was not found.")
                    End If
                    ' Reuses the object from an earlier failed attempt. Otherwise it assigns a new
                    ' one through the property, so MappingText is filled before CheckData and
                    ' Verify run.
                    If VendorEventSNAP Is Nothing Then
                        VendorEventSNAP = New VendorEventSNAP
                    End If
                    VendorEventSNAP.VendorId = mOccurence.VendorID
                    ' A SelectedIndex of -1 means no activity was chosen, so SNAPActionId is
                    ' Nothing and is left for validation to judge.
                    VendorEventSNAP.SNAPActionId = If(cboActivity.SelectedIndex >= 0, CStr(cboActivity.SelectedValue), Nothing)
                    VendorEventSNAP.CreateUserId = mOccurence.CreateUserId
                    VendorEventSNAP.ModifyUserId = mOccurence.ModifyUserId
                    VendorEventSNAP.ActionDate = uccSnapActionDate.Value
                    VendorEventSNAP.EffectiveDate = uccEffectiveDate.Value
                    VendorEventSNAP.EffectiveEndDate = uccEndDate.Value
                    VendorEventSNAP.AmountCollected = Me.uccAmountCollected.Value
                    VendorEventSNAP.Note = txtNote.Text.Trim
                    VendorEventSNAP.IsPermanentDisqualification = chkIsPermanentDisqualification.Checked

                    ' CheckData, Verify and the save run in that order. An exception from any of
                    ' them skips setting DialogResult, so the dialog stays open with the user's
                    ' input for another try.
                    VendorEventSNAP.CheckData()
                    VendorEventSNAP.Verify()
                    'Save here.
                    Instance.VendorServicesAgent().SaveVendorEventSNAP(mOccurence, VendorEventSNAP)

                    ' Setting DialogResult is what closes the modal dialog and reports success. It
                    ' is reached only after the save call returns.
                    Me.DialogResult = DialogResult.OK
                Case Else
                    Throw New NotSupportedException("This action is not currently supported.")
            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub chkIsPermanentDisqualification_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsPermanentDisqualification.CheckedChanged
        Try
            ' Checking the box empties and locks the end date. Unchecking only unlocks it, so an
            ' earlier value is not restored.
            If chkIsPermanentDisqualification.Checked Then
                uccEndDate.Enabled = False
                uccEndDate.Value = Nothing
            Else
                uccEndDate.Enabled = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Each date picker's BeforeDropDown clears the halo state and leaves e.Cancel untouched, so
    ''' the calendar still opens. uccAmountCollected has no such handler.
    ''' </summary>
    Private Sub uccEffectiveDate_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uccEffectiveDate.BeforeDropDown
        Try
            ClearHalo()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub uccSnapActionDate_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uccSnapActionDate.BeforeDropDown
        Try
            ClearHalo()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub uccEndDate_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uccEndDate.BeforeDropDown
        Try
            ClearHalo()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
