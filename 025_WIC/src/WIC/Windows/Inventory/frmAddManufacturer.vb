' A dialog for entering a manufacturer's name and mailing address and saving it through the
' inventory service. On load it fills the state list, then either starts a new Manufacturer (Add
' mode) or copies the assigned one into the fields, so FormMode and, outside Add mode,
' Manufacturer must be set before the form loads. OK runs Verify, which throws
' FormVerificationException when any rule fails; otherwise the fields are copied into that same
' Manufacturer, sent to the service as XML, and the returned XML is read back into it for the
' caller. Key and focus handlers filter typed characters and pad a five-digit ZIP.
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Inventory
Imports System.Text
Imports WIC.Utilities
Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports WIC.ServiceAgents

Namespace WIC.Windows.Inventory

    Partial Public Class frmAddManufacturer

        Private Const DialogTitle As String = "Manufacturer"

        ''' <summary>
        ''' Chooses in InitializeInterface between clearing the fields for a new record and showing
        ''' mManufacturer.
        ''' </summary>
        Private mFormMode As FormModeTypeEnum
        ''' <summary>
        ''' Holds the XML built from mManufacturer in btnOK_Click, which is the text sent to
        ''' SaveManufacturer.
        ''' </summary>
        Private mManufacturerxml As String
        ''' <summary>
        ''' In Add mode this is replaced by a new instance on load. After a successful OK it holds
        ''' the values returned by the service.
        ''' </summary>
        Private mManufacturer As Manufacturer
        ''' <summary>
        ''' Shared by Verify, the Load handler and btnOK_Click. Each of them clears it first, so
        ''' rules from an earlier attempt never carry over.
        ''' </summary>
        Private mBrokenRules As New DRALENIA.BPDS.Rules
        Private mResourceManager As New WIC.Common.ResourceManager

        Public Sub New()
            MyBase.New()
            InitializeComponent()
        End Sub

#Region "Properties"

        Public Property FormMode() As FormModeTypeEnum
            Get
                Return mFormMode
            End Get
            Set(ByVal Value As FormModeTypeEnum)
                mFormMode = Value
            End Set
        End Property

        Public Property Manufacturer() As Manufacturer
            Get
                Return Me.mManufacturer
            End Get
            Set(ByVal Value As Manufacturer)
                Me.mManufacturer = Value
            End Set
        End Property

#End Region

#Region "Private Methods"

        ':PURPOSE: This function will gather the data on the form and validate it.
        Private Sub Verify()
            Dim brokenRule As DRALENIA.BPDS.Rule

            Try

                ' Clear and prepare the business rule object
                mBrokenRules.Clear()

                ' Each rule uses the Halt level and passes the control's Tag as its last argument.
                ' The label text replaces "{Control Label}" in the resource message, so the
                ' message names the field shown on screen.
                If Me.txtName.Text.Trim.Length = 0 Then
                    brokenRule = New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Halt, _
                                    mResourceManager.GetString(10024D).Replace("{Control Label}", Me.lblName.Text), "", Me.txtName.Tag)
                    mBrokenRules.Add(brokenRule)
                End If

                If Me.txtAddress1.Text.Trim.Length = 0 Then
                    brokenRule = New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Halt, _
                                    mResourceManager.GetString(10024D).Replace("{Control Label}", Me.lblAddress1.Text), "", Me.txtAddress1.Tag)
                    mBrokenRules.Add(brokenRule)
                End If

                If Me.txtCity.Text.Trim.Length = 0 Then
                    brokenRule = New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Halt, _
                                    mResourceManager.GetString(10024D).Replace("{Control Label}", Me.lblCity.Text), "", Me.txtCity.Tag)
                    mBrokenRules.Add(brokenRule)
                End If

                ' This catches a ZIP whose displayed text is nothing but the mask's hyphen.
                If Me.umeZIP.Text = "-" Then
                    brokenRule = New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Halt, _
                        mResourceManager.GetString(10024D).Replace("{Control Label}", Me.lblZip.Text), "", Me.umeZIP.Tag)
                    mBrokenRules.Add(brokenRule)
                End If

                ' Raw text (no mask literals) of length 5 or 9 passes, and any other length fails.
                ' For example, "12345" passes, "1234567" fails, and "123456789" passes. A
                ' five-digit entry normally reaches here already padded to nine by umeZip_Leave.
                If (Me.umeZIP.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 5 And Me.umeZIP.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9) _
                    Or Me.umeZIP.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 5 Then
                    ' Replace is case-sensitive, so "{control label}" is replaced only if the
                    ' resource text uses that exact lower-case form.
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Halt, _
                        mResourceManager.GetString(10492D).Replace("{control label}", Me.lblZip.Text), "", Me.umeZIP.Tag)
                End If


                If Me.cboState.SelectedIndex = -1 Then
                    brokenRule = New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Halt, _
                                    mResourceManager.GetString(10041D).Replace("{Control Label}", Me.lblState.Text), "", Me.cboState.Tag)
                    mBrokenRules.Add(brokenRule)
                End If

            Catch ex As Exception
                ' An unexpected error becomes one more Halt rule, so the Finally block still
                ' reports it through FormVerificationException.
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Halt, ex.Message, "", "")
            Finally
                ' If there are any broken rules, we will throw an 
                ' exception that contains a reference to the rules collection.
                If DirectCast(mBrokenRules, ArrayList).Count > 0 Then
                    ' Throwing from Finally means any rule, whether it comes from a check or from
                    ' the Catch, stops btnOK_Click before the Manufacturer is changed or saved.
                    ' The dialog then stays open.
                    Throw New FormVerificationException(mBrokenRules)
                End If
            End Try
        End Sub

        Private Sub InitializeInterface()
            Dim t As New DRALENIA.BPDS.DataAccess.Translator

            ' In any mode other than Add, mManufacturer must already be assigned. If it is not,
            ' the next lines throw and the Load handler reports the error.
            If mFormMode = FormModeTypeEnum.Add Then

                Me.mManufacturer = New Manufacturer

                ' Set all fields of the UI
                Me.txtName.Text = ""
                Me.txtAddress1.Text = ""
                Me.txtAddress2.Text = ""
                Me.txtCity.Text = ""
                Me.cboState.SelectedIndex = -1
                ' Zip field
                Me.umeZIP.Value = Nothing

            Else
                Me.txtName.Text = Me.mManufacturer.Name
                Me.txtAddress1.Text = Me.mManufacturer.MailingAddress1
                Me.txtAddress2.Text = Me.mManufacturer.MailingAddress2
                Me.txtCity.Text = Me.mManufacturer.MailingCity
                ' This sets the combo's Text instead of its SelectedValue. It selects the item
                ' whose ExternalID matches, so LoadState must run first.
                Me.cboState.Text = Me.mManufacturer.MailingState
                Me.umeZIP.Value = Me.mManufacturer.MailingZipCode
            End If
        End Sub

#Region "Load Dictionary values"

        Private Sub LoadState()
            Dim stateList As DictionaryListItems
            stateList = New DictionaryListItems

            Try
                ' Populate state
                stateList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.StateCode, False, False)
                If stateList.Count > 0 Then
                    With Me.cboState
                        ' A fresh BindingContext gives the combo its own position on the list, so
                        ' its selection is not shared with other controls bound to the same list.
                        .BindingContext = New BindingContext()
                        .DataSource = stateList
                        .ValueMember = "ExternalID"
                        .DisplayMember = "ExternalID"
                        ' Binding a DataSource selects the first item. Resetting to -1 leaves no
                        ' state chosen until the user or InitializeInterface picks one. If the
                        ' list is empty the combo stays unbound, and Verify then reports the
                        ' missing state.
                        .SelectedIndex = -1
                    End With
                End If

            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                stateList = Nothing
            End Try
        End Sub


#End Region

#End Region

#Region "Common Function"

        Private Sub frmAddManufacturer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Me.Cursor = Cursors.WaitCursor

            ' This is set outside the Try, so an error here is not passed to HandleException.
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath( _
                HelpIntegration.MainExecutableEnum.StateOffice, _
                HelpIntegration.MainExecutableModeEnum.NotSet)

            Try

                ' Relay any info received
                Me.Text = DialogTitle
                Me.Icon = mResourceManager.GetIcon(4146D)
                ' Clear all broken rules
                mBrokenRules.Clear()

                ' The order matters: the state list must be bound before InitializeInterface sets
                ' cboState.Text.
                LoadState()
                InitializeInterface()

            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try
            Me.Cursor = Cursors.Default
        End Sub


#End Region

#Region "Button"
        Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
            Dim translator As New DRALENIA.BPDS.DataAccess.Translator
            Dim result As String

            Me.Cursor = Cursors.WaitCursor

            Try
                ' Clear all broken rules
                mBrokenRules.Clear()
                ' Verify data
                Verify()

                ' These values are written into mManufacturer before the save. If the service call
                ' fails, the object keeps the edited values even though the dialog stays open.
                With mManufacturer
                    .Name = txtName.Text
                    .MailingAddress1 = txtAddress1.Text
                    .MailingAddress2 = txtAddress2.Text
                    .MailingCity = txtCity.Text
                    ' SelectedValue is the ExternalID, because ValueMember is set to that in
                    ' LoadState.
                    .MailingState = CType(cboState.SelectedValue, String)
                    .MailingZipCode = umeZIP.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
                End With

                translator.toXML(mManufacturer, mManufacturerxml)
                result = WIC.ServiceAgents.ServiceInstance.InventoryServices().SaveManufacturer(mManufacturerxml)
                ' The service's reply is loaded into the same object, so a caller reading the
                ' Manufacturer property sees the saved result.
                translator.fromXML(result, mManufacturer)
                ' Setting DialogResult closes a form shown with ShowDialog and reports OK to the
                ' caller.
                Me.DialogResult = DialogResult.OK
            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try
            Me.Cursor = Cursors.Default


        End Sub

        Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
            Me.Cursor = Cursors.WaitCursor
            Try
                ' Disposing closes the form without touching mManufacturer.
                Dispose()
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub
#End Region

#Region "Control"

        Private Sub umeZip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeZIP.Leave
            Dim str As System.Text.StringBuilder

            Me.Cursor = Cursors.WaitCursor

            Try
                ' A raw five-digit entry such as "12345" becomes "123450000", which gives it the
                ' nine-digit length Verify accepts. Any other length is left as typed.
                If Me.umeZIP.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 5 Then
                    str = New System.Text.StringBuilder
                    With str
                        .Append(Me.umeZIP.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
                        .Append("0000")
                    End With
                    Me.umeZIP.Text = str.ToString
                    str = Nothing
                End If

            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        Private Sub txtAddress1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress1.KeyPress
            ' The key is suppressed whenever IsAlphanumeric returns False for its character code.
            ' The same filter is used for Address2, City and Name below.
            e.Handled = Not WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))
        End Sub

        Private Sub txtAddress2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress2.KeyPress
            e.Handled = Not WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))
        End Sub

        Private Sub txtCity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCity.KeyPress
            e.Handled = Not WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))
        End Sub

        Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
            e.Handled = Not WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))
        End Sub
#End Region

    End Class

End Namespace
