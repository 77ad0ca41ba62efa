' Issues a stamp to a vendor, or shows an existing stamp issuance read-only and lets the user
' print its letter. On Load, InitializeInterface sets the form up by mode: Edit mode gives
' editable fields with today's dates and OK/Cancel buttons; any other mode fetches the
' occurrence's issuance into mIssueStamp, locks the fields and shows Close/Print. OK runs Verify,
' which collects broken rules (including those added by CheckStampNumberExists) into mBrokenRules
' and throws FormVerificationException if any exist. Only after Verify passes does btnOk_Click
' send the issuance to the vendor service, adopt the returned follow-up activity and open the
' letter.
Imports WIC.Vendor
Imports WIC.Windows.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.Vendor_App
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Common.ApplicationGlobals
Imports WIC.Common.ResourceInterface
Imports WIC.LocalCache
Imports WIC.ServiceAgents

Public Class frmIssueVendorStamp

#Region "Enums"
    'This enumeration is used to define the different id assignment methods for a Vendor
    '1. UseStampNumber  - the stamp number is used as the Vendor Id for identifying the vendor
    '2. UseSequenceNumber  - a sequence number is used as the Vendor Id for identifying the vendor
    Private Enum VendorIDAssignmentMethod
        UseStampNumber = 1
        UseSequenceNumber = 2
    End Enum
#End Region

#Region "Constants"
    Private Const MaxCharacterDigits As String = "aaaaaaaaaaaa"
    ''' <summary>
    ''' Source of the stamp number's input mask: InitializeInterface takes one '9' from here per
    ''' stamp digit.
    ''' </summary>
    Private Const MaxNumericDigits As String = "999999999999"
#End Region


#Region "Class Level Variables"
    Private eVendorIDAssignmentMethod As WIC.LocalCache.BusinessRules.VendorIDAssignmentMethodEnum = BusinessRules.GetVendorIDAssignmentMethod()
    Private Const LetterWindowTitle As String = "Send Vendor Stamp Issuance Letter"
    ''' <summary>
    ''' Holds the issuance XML read in view mode; btnOk_Click also uses it as the buffer for the XML
    ''' it sends to the service.
    ''' </summary>
    Private mIssueStampXml As String
    ''' <summary>
    ''' Filled only in non-Edit mode by InitializeInterface; Print passes it to the letter form.
    ''' </summary>
    Private mIssueStamp As New StampIssuance()
    ''' <summary>
    ''' Shared by Verify and CheckStampNumberExists; it is cleared before each verification so rules
    ''' from an earlier attempt do not carry over.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mResourceManager As New ResourceManager()
    Private IsStateAssignedVendor As Boolean = False
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Only stores the vendor; mode-dependent setup waits for the Load event, so the form mode and
    ''' occurrence must be assigned before the form is shown.
    ''' </summary>
    Public Sub New(ByVal vendorInfo As VendorInfo)
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mVendorInfo = vendorInfo

    End Sub
#End Region

#Region "Public Methods"
    Public Sub InitializeInterface()
        Dim translator As DRALENIA.BPDS.DataAccess.Translator = New DRALENIA.BPDS.DataAccess.Translator()
        Dim issuer As WIC.Vendor.Vendor_App = New WIC.Vendor.Vendor_App

        Try
            ' Set max length for stamp number.
            Dim mask As String = MaxNumericDigits.Substring(1, BusinessRules.GetStampLength)

            umeStampNumber.InputMask = mask
            ' Gives the confirmation box the same length as the masked field so the two entries
            ' can match exactly.
            txtVerifyStampNumber.MaxLength = BusinessRules.GetStampLength()

            If Me.mFormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                Me.btnOk.Visible = True
                Me.btnCancel.Visible = True
                Me.btnClose.Visible = False
                Me.btnPrint.Visible = False
                'set the default values to date field

                Me.uccBankEffectiveDate.Value = DateTime.Today
                Me.uccStampIssuedDate.Value = DateTime.Today
            Else

                ' View mode: the issuance stored for this occurrence is loaded and shown with
                ' every input locked.
                mIssueStampXml = ServiceAgents.ServiceInstance.VendorServices.GetStampIssuance(Me.mOccurence.OccurenceID)
                translator.fromXML(mIssueStampXml, mIssueStamp)
                Me.umeStampNumber.Value = mIssueStamp.StampNumber
                Me.uccStampIssuedDate.Value = mIssueStamp.IssueDate
                Me.uccBankEffectiveDate.Value = mIssueStamp.EffectiveDate

                Me.txtVerifyStampNumber.Text = mIssueStamp.StampNumber
                Me.txtVerifyStampNumber.ReadOnly = True
                Me.umeStampNumber.ReadOnly = True
                Me.umeStampNumber.Enabled = False
                Me.txtVerifyStampNumber.Enabled = False
                Me.uccBankEffectiveDate.ReadOnly = True
                Me.uccStampIssuedDate.ReadOnly = True
                Me.btnOk.Visible = False
                Me.btnCancel.Visible = False
                Me.btnClose.Visible = True
                Me.btnPrint.Visible = True

            End If
            ' Escape is bound to Close only when Close is showing, which happens in view mode.
            If (Me.btnClose.Enabled And Me.btnClose.Visible) Then
                Me.CancelButton = Me.btnClose
            End If
            Select Case mFormMode
                Case FormModeTypeEnum.Edit
                    Me.btnOk.Visible = True
                    Me.btnCancel.Visible = True

                Case Else
                    Me.btnClose.Visible = True
                    Me.btnPrint.Visible = True

            End Select

        Catch ex As Exception
            Throw ex
        Finally
            translator = Nothing
        End Try
    End Sub

    Public Sub ClearControls()
        Try
            CType(umeStampNumber, Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit).Text = ""
            txtVerifyStampNumber.Text = ""
            uccBankEffectiveDate.Text = Date.Today
            uccStampIssuedDate.Text = Date.Today


        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Collects every failed check instead of stopping at the first; the Finally block turns a
    ''' non-empty rule list into a FormVerificationException, which btnOk_Click catches before
    ''' anything is issued. Exceptions from service calls become error rules through the Catch.
    ''' </summary>
    Private Sub Verify()
        Dim stamps As VendorStamps = New VendorStamps
        Dim translator As Translator = New Translator

        Try
            ClearHalo()
            ' Clear any old rules.
            mBrokenRules.Clear()

            ' Both dates must be present. For example, issued 10 March with effective 9 March is
            ' rejected.
            If Not Me.uccBankEffectiveDate.Value Is DBNull.Value AndAlso Not Me.uccStampIssuedDate.Value Is DBNull.Value AndAlso CDate(Me.uccBankEffectiveDate.Value) < Me.uccStampIssuedDate.Value Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10292), "", Me.uccBankEffectiveDate.Tag))
            End If


            ' Resource 10024 is a generic required-field message; the label text replaces its
            ' placeholder so the message names the field.
            If Me.umeStampNumber.Text.Trim.Length = 0 Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024).Replace("{Control Label}", Me.lblStampNumber.Text), "", Me.umeStampNumber.Tag))
            End If
            If Me.txtVerifyStampNumber.Text.Trim.Length = 0 Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024).Replace("{Control Label}", Me.lblVerifyStampNumber.Text), "", Me.txtVerifyStampNumber.Tag))
            End If

            ' Its Boolean result is ignored here; a duplicate is reported only by the rule it
            ' adds.
            CheckStampNumberExists()

            If Me.uccBankEffectiveDate.Value Is System.DBNull.Value Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024).Replace("{Control Label}", Me.lblBankEffectiveDate.Text), "", Me.uccBankEffectiveDate.Tag))
            End If

            If Me.uccStampIssuedDate.Value Is System.DBNull.Value Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024).Replace("{Control Label}", Me.lblStampIssuedDate.Text), "", Me.uccStampIssuedDate.Tag))
            End If


            If Me.umeStampNumber.Text.Trim.Length > 0 And Me.txtVerifyStampNumber.Text.Trim.Length > 0 Then
                ' Exact text comparison. Both boxes are zero-padded when they lose focus, so "123"
                ' typed in each becomes "00000123" for an 8-digit stamp and still matches.
                If Not (Me.txtVerifyStampNumber.Text = Me.umeStampNumber.Text) Then
                    mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10293), "", Me.txtVerifyStampNumber.Tag))
                Else
                    Dim ds As New DataSet
                    ' Only the first row of the returned table is checked. When rows exist, the
                    ' new issued date must not be earlier than that row's ISSUEDDATE (equal dates
                    ' pass), and the stamp number must equal its STAMPNUMBER.
                    ds = ServiceAgents.ServiceInstance.VendorServices.NeedToBeReissuedVendorStamps(mVendorInfo.Vendor.VendorId)
                    If ds.Tables(0).Rows.Count > 0 Then
                        If Not Me.uccBankEffectiveDate.Value Is System.DBNull.Value AndAlso Not Me.uccStampIssuedDate.Value Is System.DBNull.Value AndAlso Date.Compare(CDate(Me.uccStampIssuedDate.Value), CDate(ds.Tables(0).Rows(0).Item("ISSUEDDATE").ToString)) < 0 Then
                            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, "Issued Date must be greater than the previous Issued Date", "", Me.uccStampIssuedDate.Tag))
                        End If

                        If ds.Tables(0).Rows(0).Item("STAMPNUMBER").ToString <> Me.umeStampNumber.Text Then
                            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, "Please enter the correct corresponding Stamp Number for the Vendor", "", Me.umeStampNumber.Tag))
                        End If

                    End If
                End If
            End If

        Catch ex As Exception
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ' Do rule firing.
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If

            stamps = Nothing
            translator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Opens the issuance letter as a modal dialog and always disposes it. Errors are handled here,
    ''' so callers continue and set their DialogResult even if the letter fails.
    ''' </summary>
    Private Sub ShowLetter(ByVal stampIssuance As StampIssuance)
        Dim sendLetterForm As New frmSendLetters(Me.mOccurence, Me.mVendorInfo, VendorLetterTypeEnum.StampIssuance, LetterWindowTitle, Nothing)

        Try

            sendLetterForm.StampIssuance = stampIssuance

            ' Passes this form's mode to the letter form only when the form is view-only.
            If IsViewOnly = True Then
                sendLetterForm.Mode = Me.mFormMode
            End If

            sendLetterForm.ShowDialog()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            sendLetterForm.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Points help at Vendor.chm, resolved relative to the application's base directory, at topic
    ''' 25400, then builds the interface. An exception rethrown by InitializeInterface escapes this
    ''' handler.
    ''' </summary>
    Private Sub frmIssueVendorStamp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "25400")

        InitializeInterface()
        Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.VendorStampIssuance)
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The dialog returns OK only after the letter window closes without an exception reaching this
    ''' handler.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ShowLetter(mIssueStamp)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Downloads every vendor stamp and scans them in order, stopping at the first one whose number
    ''' equals the entered text exactly. The padding applied on Leave therefore matters for a match.
    ''' </summary>
    Private Function CheckStampNumberExists() As Boolean
        Dim stamps As VendorStamps = New VendorStamps
        Dim stampXml As String
        Dim translator As Translator = New Translator

        stampXml = ServiceAgents.ServiceInstance.VendorServices.GetAllVendorStamps()
        translator.fromXML(stampXml, stamps)

        For Each stamp As VendorStamp In stamps
            If stamp.StampNumber = Me.umeStampNumber.Text Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10294), "", Me.umeStampNumber.Tag))
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Any broken rule makes Verify throw, which skips the service call and the letter;
    ''' HandleException reports the rules and the form stays open.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim stamp As New StampIssuance
        Dim xml As String
        Dim translator As New Translator
        Dim vendorId As String = String.Empty
        Dim centerId As Integer = 0
        'Stamp is issued for existing VendorID

        Me.Cursor = Cursors.WaitCursor
        Try
            mBrokenRules.Clear()
            Verify()
            If Me.uccStampIssuedDate.Value Is System.DBNull.Value Then Me.uccStampIssuedDate.Value = DateTime.MinValue
            If Me.uccBankEffectiveDate.Value Is System.DBNull.Value Then Me.uccBankEffectiveDate.Value = DateTime.MinValue
            stamp.StampNumber = CType(Me.umeStampNumber.Value, String)
            stamp.IssueDate = CDate(Me.uccStampIssuedDate.Value)
            stamp.EffectiveDate = CDate(Me.uccBankEffectiveDate.Value)
            stamp.VendorId = mVendorInfo.Vendor.VendorId
            vendorId = mVendorInfo.Vendor.VendorId
            Dim followupActivity As New FollowupActivity

            ' The issuance XML is sent with the occurrence start date and the parent id/event
            ' flag. The service answers with follow-up activity XML.
            translator.toXML(stamp, mIssueStampXml)
            xml = ServiceAgents.ServiceInstance.VendorServices.IssueVendorStamp(mOccurence.StartDate, Me.mParentId, ParentIsAnEvent, mIssueStampXml, vendorId)
            translator.fromXML(xml, followupActivity)
            ' The returned activity replaces the current occurrence, and the vendor id is taken
            ' from it, so the letter and any caller see the values the service assigned.
            mOccurence = followupActivity
            mVendorInfo.Vendor.VendorId = mOccurence.VendorId

            ' The letter opens with the stamp just built, before the form closes with OK.
            ShowLetter(stamp)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            stamp = Nothing
            translator = Nothing
        End Try

    End Sub
#End Region

#Region "Control Events"
    ''' <summary>
    ''' Suppresses any key that is not numeric, so only digits reach the confirmation box; the stamp
    ''' field relies on its mask instead.
    ''' </summary>
    Private Sub txtVerifyStampNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVerifyStampNumber.KeyPress
        Try

            e.Handled = Not (WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar)))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Enter in either date field runs the same verification and issue path as the OK button.
    ''' </summary>
    Private Sub uccStampIssuedDate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccStampIssuedDate.KeyUp
        If e.KeyCode = Keys.Enter Then
            btnOk_Click(sender, e)
        End If
    End Sub
    Private Sub uccBankEffectiveDate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccBankEffectiveDate.KeyUp
        If e.KeyCode = Keys.Enter Then
            btnOk_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Shared Leave handler for both stamp boxes, reached through a late-bound sender. With a stamp
    ''' length of 8, "123" becomes "00000123"; an empty box is left empty so the required-field rule
    ''' still fires, and a full-length entry is unchanged.
    ''' </summary>
    Private Sub txtStampNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeStampNumber.Leave, txtVerifyStampNumber.Leave

        Try
            ' Pad leading zeros to fill the number up to the stamp length.
            If sender.Text.Length < BusinessRules.GetStampLength And sender.Text.Length > 0 Then
                sender.Text = sender.Text.PadLeft(BusinessRules.GetStampLength, "0"c)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
