' Records the date a vendor's first denial letter came back, the reason it came back and the date
' the second letter was sent, then opens the send-letter window for that event. On load the form
' sets up its buttons for view or add mode and fills the reason combo; in view mode it also
' fetches the saved record for the current occurrence and shows it. In add mode OK runs Verify,
' SetValues and the save in that order, swaps mOccurence for the follow-up activity the service
' returns, then opens the letter. Print skips checking and saving and opens the letter from
' whatever the controls hold. The methods share mVendorInfo, mOccurence and the
' mFirstDenialLetterReturned record.
#Region " Imports "

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms

Imports WIC.Windows.Common
Imports WIC.Vendor
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports WIC.LocalCache

#End Region

Public Class frmFirstDenialLetterReturned
    Inherits frmDialogBase

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Keeps the vendor so SetValues can copy its VendorId and ShowLetter can pass it to the letter
    ''' window.
    ''' </summary>
    Public Sub New(ByVal vendorInfo As VendorInfo)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Save the data
        Me.mVendorInfo = vendorInfo
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    End Sub

#End Region

#Region " Constants and Enumerations "

    Private Const FormTitle As String = "First Denial Letter Returned"
    Private Const LetterWindowTitle As String = "Send Letter"
    ''' <summary>
    ''' Stored as text, so the KeyPress test against Asc's integer code depends on VB turning "13"
    ''' into a number before comparing.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

#Region " Class Member Declarations "

    ''' <summary>
    ''' Filled from the service XML in view mode, or from the controls by SetValues before it is
    ''' serialized and saved.
    ''' </summary>
    Private mFirstDenialLetterReturned As New FirstDenialLetterReturned

#End Region

#Region " Methods "

    ''' <summary>
    ''' Binds the reason list so SelectedValue yields ExternalID, which SetValues saves as the
    ''' reason code, while the user sees Description.
    ''' </summary>
    Private Sub LoadReasonReturned()

        Dim lst As DictionaryListItems

        Try
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'load Reason Returned combo
            lst = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.CategoryVendorReasonReturned, False, False)

            With cboReasonReturned
                .DataSource = lst
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' Starts with no reason chosen, so Verify reports the reason as missing until the
                ' user picks one.
                .SelectedIndex = -1
            End With

            ' The list is sorted by description only after it has been bound to the combo.
            lst.Sort("Description", SortDirection.Ascending)

        Catch rx As Exception
            HandleException(rx, Me.Text)
        Finally
            ' Drops only the local reference; the combo still holds the list as its DataSource.
            lst = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Builds the letter for the current mOccurence, which after a save is the activity the service
    ''' returned.
    ''' </summary>
    Private Sub ShowLetter()

        Dim letter As frmSendLetters
        Dim reasons As DenialReasons
        Dim reason As DenialReason

        letter = New frmSendLetters(Me.mOccurence, Me.mVendorInfo, VendorLetterTypeEnum.VendorLetterFirstDenialLetterReturned, LetterWindowTitle, Nothing)

        reasons = New DenialReasons
        reason = New DenialReason
        ' The letter gets the reason's displayed description, not its ExternalID code, as its
        ' single denial reason.
        reason.Reason = Me.cboReasonReturned.Text
        reasons.Add(reason)
        reason = Nothing

        letter.DenialReasons = reasons

        If Me.IsViewOnly = True Then
            letter.Mode = Common.FormModeTypeEnum.View
        End If

        letter.ShowDialog()

    End Sub

    ''' <summary>
    ''' View mode shows Print and Close and locks every input; add mode shows OK and Cancel and sets
    ''' both dates to today. If neither flag is set, the buttons keep their designer state.
    ''' </summary>
    Private Sub SetControls()

        If Me.IsViewOnly = True Then
            btnPrint.Visible = True
            btnClose.Visible = True
            btnOK.Visible = False
            btnCancel.Visible = False
            uccDateFirstDenialLetterReturned.Enabled = False
            uccDateSecondDenialLetterSent.Enabled = False
            cboReasonReturned.Enabled = False
        ElseIf Me.IsAdd = True Then
            btnOK.Visible = True
            btnCancel.Visible = True
            btnPrint.Visible = False
            btnClose.Visible = False
            Me.uccDateFirstDenialLetterReturned.Value = DateTime.Today()
            Me.uccDateSecondDenialLetterSent.Value = DateTime.Today()
        End If

    End Sub

    ''' <summary>
    ''' Gathers every failed check into one rule set rather than stopping at the first, so the user
    ''' sees all problems at once.
    ''' </summary>
    Private Sub Verify()

        Dim rm As New WIC.Common.ResourceManager
        Dim rules As New DRALENIA.BPDS.Rules

        Try
            ' An empty date control holds DBNull.Value, so that is the test for a missing required
            ' date.
            If Me.uccDateFirstDenialLetterReturned.Value Is DBNull.Value Then
                rules.Add(Rule.LevelTypeEnum.Exception, rm.GetString(10032).Replace("{Control Label}", lblDateFirstDenialLetterReturned.Text()), "", "DateFirstDenialLetterReturned")
            End If

            If Me.uccDateSecondDenialLetterSent.Value Is DBNull.Value Then
                rules.Add(Rule.LevelTypeEnum.Exception, rm.GetString(10032).Replace("{Control Label}", lblDateSecondDenialLetterSent.Text()), "", "DateSecondDenialLetterSent")
            End If

            If Me.cboReasonReturned.SelectedIndex = -1 Then
                rules.Add(Rule.LevelTypeEnum.Exception, rm.GetString(10122).Replace("{Control Label}", lblReasonReturned.Text()), "", "ReasonReturned")
            End If

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'compare dates
            If Me.uccDateFirstDenialLetterReturned.Value IsNot DBNull.Value Then
                ' Only dates after today fail: a return date of tomorrow adds message 10005, with
                ' every "Date" in it replaced by the field's name.
                If Me.uccDateFirstDenialLetterReturned.Value > DateTime.Today Then
                    rules.Add(Rule.LevelTypeEnum.Exception, rm.GetString(10005).Replace("Date", "The Date First Denial Letter Returned"), "", "DateFirstDenialLetterReturned")
                End If
            End If

            If Me.uccDateSecondDenialLetterSent.Value IsNot DBNull.Value Then
                If Me.uccDateSecondDenialLetterSent.Value > DateTime.Today Then
                    rules.Add(Rule.LevelTypeEnum.Exception, rm.GetString(10005).Replace("Date", "The Date Second Denial Letter Sent"), "", "DateSecondDenialLetterSent")
                End If
            End If

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Catch ex As Exception
            ' A failure inside the checks becomes a rule too, so it reaches the user through the
            ' same exception.
            rules.Add(Rule.LevelTypeEnum.Exception, ex.Message, "", "")
        Finally
            rm = Nothing
            ' Throwing here raises one FormVerificationException after all checks have run, and
            ' the caller then skips SetValues and the save.
            If rules.Count > 0 Then
                Me.Focus()
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
            rules = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Copies the controls into the record only when a vendor was supplied; VendorId is set only
    ''' when that vendor also has a Vendor object.
    ''' </summary>
    Private Sub SetValues()

        Try
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'set values
            'set vendor in object
            If Me.mVendorInfo IsNot Nothing Then
                If Me.mVendorInfo.Vendor IsNot Nothing Then
                    mFirstDenialLetterReturned.VendorId = Me.mVendorInfo.Vendor.VendorId
                End If

                'set results values
                mFirstDenialLetterReturned.FirstLetterReturnedDate = Me.uccDateFirstDenialLetterReturned.Value
                mFirstDenialLetterReturned.FirstLetterReturnedReasonCode = CStr(cboReasonReturned.SelectedValue)
                mFirstDenialLetterReturned.SecondLetterSentDate = Me.uccDateSecondDenialLetterSent.Value
            End If

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

#End Region

#Region " Event Code "

    ''' <summary>
    ''' SetControls runs before LoadReasonReturned and before the record is loaded, so in add mode
    ''' the dates already default to today.
    ''' </summary>
    Private Sub frmFirstDenialLetterReturned_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        Dim xml As String
        Dim rm As New WIC.Common.ResourceManager

        '''''''''''''''''''''''''''''''''''
        'help
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.VendorPayments, WIC.Common.HelpIntegration.MainExecutableModeEnum.All)
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        ' The help topic is looked up by topic ID, with this value as the keyword.
        Me.HelpProvider1.SetHelpKeyword(Me, "13100")
        '''''''''''''''''''''''''''''''''''

        Dim translator As New Translator()

        Try
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'load screen

            'set form caption and icon
            Me.Text = FormTitle
            Me.Icon = rm.GetIcon(ResourceIcon.wic)

            SetControls()

            LoadReasonReturned()

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            If btnClose.Enabled = True And btnClose.Visible = True Then
                Me.CancelButton = btnClose
            End If

            If Me.IsViewOnly = True Then
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'load results
                xml = ServiceAgents.ServiceInstance.VendorServices.GetFirstDenialLetterReturned(mOccurence.OccurenceID)
                ' Fills the record from the XML the service returns for this occurrence.
                translator.fromXML(xml, mFirstDenialLetterReturned)

                ' The IsDate checks leave a control as it is when the saved value is not a date.
                If IsDate(mFirstDenialLetterReturned.FirstLetterReturnedDate) Then
                    uccDateFirstDenialLetterReturned.Value = mFirstDenialLetterReturned.FirstLetterReturnedDate
                End If
                If IsDate(mFirstDenialLetterReturned.SecondLetterSentDate) Then
                    uccDateSecondDenialLetterSent.Value = mFirstDenialLetterReturned.SecondLetterSentDate
                End If
                ' An empty reason code leaves the combo with nothing selected.
                If mFirstDenialLetterReturned.FirstLetterReturnedReasonCode <> String.Empty Then
                    cboReasonReturned.SelectedValue = mFirstDenialLetterReturned.FirstLetterReturnedReasonCode
                End If
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            End If

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Catch ex As Exception
            HandleException(ex, Me.Text())
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' If Verify throws, HandleException reports it and DialogResult stays unset, so the dialog
    ''' remains open for corrections.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Dim xml As String = String.Empty
        Dim translator As New Translator
        Dim activityOccurence As FollowupActivity

        Try
            Verify()

            Me.SetValues()

            translator.toXML(Me.mFirstDenialLetterReturned, xml)

            ' The saved record goes up as XML along with the occurrence start date and parent
            ' details, and the XML that comes back describes a FollowupActivity.
            xml = ServiceAgents.ServiceInstance.VendorServices().SaveFirstDenialLetterReturned(mOccurence.StartDate, ParentId, ParentIsAnEvent, xml)

            activityOccurence = New FollowupActivity()
            translator.fromXML(xml, activityOccurence)

            ' mOccurence is replaced before ShowLetter so the letter uses the occurrence the save
            ' returned.
            mOccurence = activityOccurence

            ShowLetter()

            ' The dialog returns OK only after the save and the letter window have both finished
            ' without error.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            translator = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' In view mode this rebuilds the record from the controls and opens the letter; nothing is
    ''' checked or saved, and this handler catches no exceptions.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        SetValues()

        ShowLetter()

    End Sub

    Private Sub frmFirstDenialLetterReturned_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        'Search for the enter key to take action and move to the next control
        If Asc(e.KeyChar) = EnterKey AndAlso Not IsViewOnly Then
            btnOK_Click(sender, e)
        End If

    End Sub

#End Region

End Class
