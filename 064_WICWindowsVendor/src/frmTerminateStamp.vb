' Shows a dialog that either records a new stamp termination for a vendor or displays an existing
' one. In Create mode it fills the stamp list from the vendor service and offers OK and Cancel. In
' any other mode it loads the termination for mOccurence as XML and shows it read-only with only
' Close. OK runs Verify, which throws a FormVerificationException when any rule breaks. Otherwise
' OK copies the controls into TerminateStamp, sends it to TerminateVendorStamp and replaces
' mOccurence with the returned event. mFormMode, mOccurence and mVendorInfo must be set before the
' form loads, because the Load handler reads them.
Option Explicit On 

Imports DRALENIA.BPDS

Imports WIC
Imports WIC.Vendor
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.ServiceAgents


Public Class frmTerminateStamp
    Inherits WIC.Windows.Vendor.frmDialogBase

#Region " Private Constants"
    ''' <summary>
    ''' Holds the carriage-return character code as a string, which VB converts when the KeyPress
    ''' handler compares it with the integer from Asc.
    ''' </summary>
    Private Const EnterKey As String = "13"
#End Region

#Region " Private Member Vars "
    ''' <summary>
    ''' Filled from service XML in view mode, or from the controls when OK is pressed, and then
    ''' serialized for the termination call.
    ''' </summary>
    Private TerminateStamp As New TerminateStampItem
    ''' <summary>
    ''' Shared by Verify and btnOK_Click and cleared by both, so rules never carry over from an
    ''' earlier attempt.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New ResourceManager
#End Region

#Region " Constructors "
    Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call
    End Sub
#End Region

    ''' <summary>
    ''' The vendorInfo passed here supplies the VendorId for the stamp lookup and the save, and the
    ''' current StampNumber that Verify rejects.
    ''' </summary>
    Public Sub New(ByVal vendorInfo As VendorInfo)
        MyBase.New()
        InitializeComponent()
        mVendorInfo = vendorInfo
    End Sub

#Region " Public Methods "
    Public Overloads Sub InitializeInterface()
        Dim mTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            If mFormMode = FormModeTypeEnum.Create Then
                LoadStampNumber()
                btnOK.Visible = True
                btnCancel.Visible = True
                btnClose.Visible = False
            Else
                ' View mode loads the saved termination by the occurrence id and shows its single
                ' stamp and its dates.
                Dim mXMLString As String = _
                ServiceInstance.VendorServices.GetStampTermination(mOccurence.OccurenceID)
                mTranslator.fromXML(mXMLString, TerminateStamp)

                uccBankTerminationDate.Value = TerminateStamp.BankEffectiveDate
                uccDateOfTermination.Value = TerminateStamp.TerminationDate
                cboStampNumber.Items.Add(TerminateStamp.StampNumber)
                ' Selecting index 0 makes the only added stamp visible in the combo, which is then
                ' disabled.
                cboStampNumber.SelectedIndex = 0

                cboStampNumber.Enabled = False
                uccBankTerminationDate.ReadOnly = True
                uccDateOfTermination.ReadOnly = True

                btnOK.Visible = False
                btnCancel.Visible = False
                btnClose.Visible = True

            End If

            ' In view mode Close becomes the form's CancelButton, so Esc closes the dialog.
            If btnClose.Enabled And mFormMode <> FormModeTypeEnum.Create Then Me.CancelButton = btnClose
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    Public Sub ClearControls()
        Try
            ' Resets both dates to today's date, written as text.
            uccBankTerminationDate.Text = CStr(Date.Today)
            uccDateOfTermination.Text = CStr(Date.Today)
            Me.cboStampNumber.Text = ""
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub Verify()
        Try

            ClearHalo()
            mBrokenRules.Clear()

            ' An index of -1 means no stamp was chosen, which LoadStampNumber makes the starting
            ' state.
            If cboStampNumber.SelectedIndex = -1 Then
                mBrokenRules.Add( _
                    New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                        mResourceManager.GetString(10041D) _
                        .Replace("{Control Label}", lblStampNumber.Text), _
                        "", CStr(cboStampNumber.Tag)))
            End If

            ' Checking for DBNull first keeps the CDate in the ElseIf from running on an empty
            ' date.
            If uccDateOfTermination.Value Is DBNull.Value Then
                mBrokenRules.Add( _
                    New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                        mResourceManager.GetString(10024D) _
                        .Replace("{Control Label}", lblDateOfTermination.Text), _
                            "", CStr(uccDateOfTermination.Tag)))
            ElseIf DateTime.Compare(CDate(uccDateOfTermination.Value), Date.Today()) < 0 Then
                ' Only dates before today are rejected, because Compare returns 0 when the date is
                ' today.
                mBrokenRules.Add( _
                    New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                        mResourceManager.GetString(10550D) _
                        .Replace("{Control Label}", lblDateOfTermination.Text), _
                        "", CStr(uccDateOfTermination.Tag)))
            End If

            If uccBankTerminationDate.Value Is DBNull.Value Then
                mBrokenRules.Add( _
                    New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                        mResourceManager.GetString(10024D) _
                        .Replace("{Control Label}", lblBankTerminationDate.Text), _
                            "", CStr(uccBankTerminationDate.Tag)))
            ElseIf DateTime.Compare(CDate(uccBankTerminationDate.Value), Date.Today()) < 0 Then
                mBrokenRules.Add( _
                    New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                        mResourceManager.GetString(10550D) _
                        .Replace("{Control Label}", lblBankTerminationDate.Text), _
                        "", CStr(uccBankTerminationDate.Tag)))
            End If

            ' The cross-field checks run only when every field passed, so both CDate calls have
            ' real dates. For example, a bank date of the 1st and a termination date of the 5th
            ' give Compare < 0, which adds rule 10298.
            If mBrokenRules.Count = 0 Then
                If DateTime.Compare(CDate(uccBankTerminationDate.Value), CDate(uccDateOfTermination.Value)) < 0 Then
                    mBrokenRules.Add( _
                        New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                        mResourceManager.GetString(10298D), _
                        "", CStr(uccBankTerminationDate.Tag)))
                End If

                ' Choosing the stamp held in mVendorInfo.Vendor.StampNumber is rejected.
                If cboStampNumber.SelectedValue = mVendorInfo.Vendor.StampNumber Then
                    mBrokenRules.Add( _
                     New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                         mResourceManager.GetString(10299D) _
                         .Replace("{Control Label}", lblStampNumber.Text), _
                         "", CStr(cboStampNumber.Tag)))

                End If
            End If

        Catch ex As Exception
            ' An unexpected error becomes a rule, so the Finally block still raises one
            ' FormVerificationException.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                ex.Message, "", "")
        Finally
            ' Throwing here sends the failure to btnOK_Click's handler, which skips the save and
            ' leaves the dialog open.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

    Private Sub LoadStampNumber()
        Dim mXMLString As String
        Dim mTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            Dim mVendorStamps As New VendorStamps

            mXMLString = ServiceInstance.VendorServices.GetVendorStamps( _
                                    mVendorInfo.Vendor.VendorId)

            mTranslator.fromXML(mXMLString, mVendorStamps)

            With cboStampNumber
                ' A fresh BindingContext gives the combo its own position over the list, and the
                ' -1 set after binding clears the first item that binding selects automatically.
                .BindingContext = New BindingContext
                .ValueMember = "StampNumber"
                .DisplayMember = "StampNumber"
                .DataSource = mVendorStamps
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub frmTerminateStamp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file is found relative to the application's base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"

        InitializeInterface()

        ' Set the form icon
        Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.TerminateStampIcon)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Close and Cancel both end the dialog with Cancel and save nothing.
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim eventXMLString As String = String.Empty
        Dim mEventDescription As String = mOccurence.Description
        Dim mTranslator As New DRALENIA.BPDS.DataAccess.Translator

        Me.Cursor = Cursors.WaitCursor

        Try
            mBrokenRules.Clear()

            ' Verify throws on any broken rule, so none of the steps below run until the input is
            ' valid.
            Verify()

            With TerminateStamp
                .StampNumber = CStr(cboStampNumber.SelectedValue)
                .TerminationDate = CDate(uccDateOfTermination.Value)
                .BankEffectiveDate = CDate(uccBankTerminationDate.Value)
                .VendorId = mVendorInfo.Vendor.VendorId
            End With
            ' Val reads the leading number from the combo text. When it equals TerminateStampId,
            ' the service call is skipped, but the dialog still returns OK.
            If Val(cboStampNumber.Text) <> TerminateStamp.TerminateStampId Then
                mTranslator.toXML(TerminateStamp, eventXMLString)
                Dim mEvent As New VendorEvent

                Dim mXMLString As String = _
                    ServiceInstance.VendorServices.TerminateVendorStamp( _
                        mOccurence.StartDate, mEventDescription, eventXMLString, False)

                mTranslator.fromXML(mXMLString, mEvent)
                ' The event returned by the service replaces mOccurence, so the caller can read
                ' the new occurrence after OK.
                mOccurence = mEvent
            End If

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmTerminateStamp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter acts as OK only while OK is visible, which is only in Create mode.
        If Asc(e.KeyChar) = EnterKey AndAlso btnOK.Visible Then
            btnOK_Click(sender, e)
        End If
    End Sub

#End Region

End Class
