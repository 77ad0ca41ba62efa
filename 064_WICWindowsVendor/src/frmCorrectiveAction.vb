' Records a corrective action for a vendor occurrence, or shows a saved one read-only. On load it
' fills the action list from the local dictionary cache, then branches on Mode: Add sets the date
' to today, View disables the fields, loads the saved action and leaves only a Close button, and
' Edit raises an error. OK, or Enter in the date field, runs Verify, and only if no rules are
' broken is the action sent to the vendor service and the dialog closed with OK. mOccurence must
' refer to the occurrence before View mode or OK, because both read its IDs.
Imports WIC.Windows.Common
Imports WIC.Vendor
Imports DRALENIA.BPDS
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents
Imports WIC.LocalCache


Public Class frmCorrectiveAction
    Inherits WIC.Windows.Vendor.frmDialogBase
    ''' <summary>
    ''' Reused on every Verify call and cleared at its start, so rules from an earlier attempt never
    ''' carry over.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mComplaintTypes As WIC.Vendor.ComplaintTypes = New WIC.Vendor.ComplaintTypes
    Friend HelpProvider1 As New System.Windows.Forms.HelpProvider



    Private Sub frmCorrectiveAction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.AddCorrectiveAction)
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.VendorControls, WIC.Common.HelpIntegration.MainExecutableModeEnum.None)
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "31700")

            ' Must run before LoadData, because LoadData selects by value and that only works once
            ' the list is bound.
            LoadComboBox()

            Select Case Mode
                Case WIC.Windows.Common.FormModeTypeEnum.Add
                    uccActionDate.Value = Date.Today
                Case WIC.Windows.Common.FormModeTypeEnum.Edit
                    ' Thrown inside the Try, so it is reported through HandleException rather than
                    ' escaping the Load event.
                    Throw New Exception("Edit not supported")
                Case WIC.Windows.Common.FormModeTypeEnum.View
                    EnableAllFields(False)
                    LoadData()
                    btnOK.Visible = False
                    btnCancel.Text = "Close"
                    Me.AcceptButton = btnCancel
                    btnCancel.Focus()
                    btnCancel.Select()

            End Select

        Catch ex As Exception

            HandleException(ex, Me.Text)
        End Try


    End Sub

    Private Sub LoadData()
        Dim lData As WIC.Vendor.CorrectiveAction = ServiceAgents.Instance.VendorServicesAgent.GetCorrectiveAction(Me.mOccurence.OccurenceID)

        'With occurence and corrective action
        Me.uccActionDate.Value = lData.PlanDate
        ' Matched against the ExternalID value member set in LoadComboBox.
        Me.cboAction.SelectedValue = lData.ExternalID


    End Sub

    Private Sub LoadComboBox()
        Dim lList As New WIC.LocalCache.DictionaryListItems
        Dim listtoConvert As List(Of WIC.LocalCache.DictionaryListItem)
        Try

            lList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VendorCorrectiveActionTypes, True, False)


            ''###LINQ Statement
            listtoConvert = (From dli As WIC.LocalCache.DictionaryListItem In lList
                             Order By dli.SortValue, dli.Description
                              Select dli).ToList

            ' A fresh BindingContext keeps this combo's current position separate from any other
            ' control bound to the same list.
            Me.cboAction.BindingContext = New BindingContext
            With Me.cboAction
                .DataSource = listtoConvert
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With

            ' No action is preselected, so Verify sees empty text until the user picks one.
            Me.cboAction.SelectedIndex = -1
        Catch ex As Exception
            ' Rethrows to the caller, so a failure here is reported by the Load handler's
            ' HandleException.
            Throw ex
        Finally
            lList = Nothing
        End Try

    End Sub

#Region "Screen Logic"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Me.Verify()

            Dim lObject As New WIC.Vendor.CorrectiveAction
            lObject.PlanDate = CDate(uccActionDate.Text)
            lObject.VendorID = Me.mOccurence.VendorId
            lObject.ExternalID = CStr(Me.cboAction.SelectedValue)
            ' The service returns the updated occurrence, which replaces mOccurence. If Verify or
            ' the save throws, DialogResult is never set and the dialog stays open.
            mOccurence = ServiceAgents.Instance.VendorServicesAgent.SaveCorrectiveAction(Me.mOccurence.StartDate, Me.mParentId, Me.mParentIsAnEvent, lObject)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

#End Region

#Region "Verify Logic"
    Private Sub Verify()
        Me.ClearHalo()
        Me.mBrokenRules.Clear()


        If uccActionDate.Value Is System.DBNull.Value Then
            ' The resource message's "{Control Label}" placeholder is replaced with the date
            ' label's text.
            mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(WIC.Common.ResourceManager.ResourceMessageEnum.ValueRequired).Replace("{Control Label}", Me.lblDate.Text), "", CStr(uccActionDate.Tag)))
        End If

        If cboAction.Text.Trim.Length = 0 Then
            Dim desc As String = "A selection is required for the {0}."
            mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, String.Format(desc, lblCA.Text), "", CStr(cboAction.Tag)))
        End If


        ' Every check runs before this throw, so a missing date and a missing action are reported
        ' together.
        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

#End Region

    Private Sub uccActionDate_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uccActionDate.BeforeDropDown

    End Sub


    Private Sub uccActionDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccActionDate.KeyDown
        ' Enter acts as OK, which goes through the same Verify checks as a mouse click.
        If e.KeyCode = Keys.Return Then
            btnOK.PerformClick()
        End If
    End Sub

End Class
