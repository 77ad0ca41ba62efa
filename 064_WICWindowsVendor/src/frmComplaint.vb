' Runs a dialog that either records a new vendor complaint or shows an existing one read-only,
' depending on IsAdd. On load it sets up help, fills the staff and complaint-type combo boxes from
' service XML through Translator, and then either clears the inputs or loads the complaint for
' mOccurence.OccurenceID and locks every input. On OK, Verify gathers every broken rule and throws
' them together. A typed complaint type with no match is saved as a new type, then the complaint
' is serialized and saved. The VendorEvent the service returns replaces mOccurence before the
' dialog closes with DialogResult.OK.
Imports WIC.Vendor
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.Common.WindowsIntegration
Imports WIC.ServiceAgents

Public Class frmComplaint
    Inherits WIC.Windows.Vendor.frmDialogBase

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' A Nothing icon leaves the form with the icon set by the designer.
    ''' </summary>
    Public Sub New(ByVal icon As System.Drawing.Icon)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        If Not icon Is Nothing Then
            Me.Icon = icon
        End If
    End Sub

#End Region
#Region " Member Variables "
    Const FormTitle As String = "Complaint"
    Const EnterKey As String = "13"
    ''' <summary>
    ''' Shared by every Verify call; Verify clears it first so rules from an earlier attempt never
    ''' carry over.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Bound to cboComplaintType, and also searched by btnOK_Click to match a typed description
    ''' against the known types.
    ''' </summary>
    Private mComplaintTypes As New ComplaintTypes
#End Region

#Region " Helpers "
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Globalization", "CA1307")> _
    Friend Function MapURL(ByVal Url As String) As String

        ' Only the file name of Url is kept and joined to the configured services base, so any
        ' directory part of Url is dropped; for "x/y/Svc.asmx" the result is the base combined
        ' with "Svc.asmx".
        Return System.IO.Path.Combine( _
            System.Configuration.ConfigurationManager.AppSettings("Wic.ServicesURL"), _
                System.IO.Path.GetFileName(Url))

    End Function

#End Region

#Region " Private Methods "
    Private Sub Initialize()

        ' The complaint date defaults to today only when the cached business rule allows it;
        ' otherwise the control keeps its designer value.
        If WIC.LocalCache.BusinessRules.IsComplaintDateToday() Then
            uccComplaintDate.Value = System.DateTime.Today
        End If

        ' Both lists are loaded here so the load handler can set SelectedValue on them afterwards.
        LoadStaffMembers()
        LoadComplaintTypes()

    End Sub

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Design", "CA1006")> _
    Private Sub LoadStaffMembers()

        LoadUserProfiles(cboReportStaff, cboFollowupStaff)

    End Sub

    Private Sub LoadComplaintTypes()
        ' Clearing first makes the list hold only what the service returns, so a reload after
        ' adding a type shows the service's copy rather than a duplicate.
        mComplaintTypes.Clear()

        Dim lTranslator As New Translator
        lTranslator.fromXML(ServiceInstance.VendorServices.GetComplaintTypes, mComplaintTypes)

        mComplaintTypes.Sort("Description", SortDirection.Ascend)
        With cboComplaintType
            ' A fresh BindingContext gives this combo its own position, independent of any other
            ' control bound to the same list.
            .BindingContext = New BindingContext()
            .DataSource = mComplaintTypes
            .DisplayMember = "Description"
            .ValueMember = "ComplaintTypeId"
            ' Leaves no type chosen, so Verify can tell whether the user picked or typed one.
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub Verify()

        ClearHalo()
        mBrokenRules.Clear()

        ' Concatenating with "" turns a Nothing value into an empty string, so an empty date and a
        ' missing date are treated alike.
        If String.IsNullOrEmpty(Trim("" & uccComplaintDate.Value)) Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Rule, mResourceManager.GetString(mResourceManager.GetText.ErrorMissingDate).Replace("{Control Label}", lblComplaintDate.Text), "", uccComplaintDate.Tag))
        End If

        If String.IsNullOrEmpty(Trim("" & uccIncidentDate.Value)) Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Rule, mResourceManager.GetString(mResourceManager.GetText.ErrorMissingDate).Replace("{Control Label}", lblIncidentDate.Text), "", uccIncidentDate.Tag))
        End If

        ' The type is checked by its text, not by SelectedIndex, because a typed description that
        ' matches no entry is allowed and is saved as a new type in btnOK_Click.
        If cboComplaintType.Text.Trim.Length = 0 Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Rule, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.InvalidSelection).Replace("{Control Label}", lblComplaintType.Text), "", cboComplaintType.Tag))
        End If

        If cboReportStaff.SelectedIndex = -1 Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Rule, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.InvalidSelection).Replace("{Control Label}", lblReportStaffMember.Text), "", cboReportStaff.Tag))
        End If

        If cboFollowupStaff.SelectedIndex = -1 Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Rule, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.InvalidSelection).Replace("{Control Label}", lblFollowupStaff.Text), "", cboFollowupStaff.Tag))
        End If

        ' The future-date test runs only when a date is present, so the comparison is never made
        ' against an empty value.
        If Not String.IsNullOrEmpty(Trim("" & uccComplaintDate.Value)) AndAlso (uccComplaintDate.Value > System.DateTime.Today) Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Rule, mResourceManager.GetString(mResourceManager.GetText.ErrorFutureDate).Replace("{Control Label}", lblComplaintDate.Text), "", uccComplaintDate.Tag))
        End If

        If Not String.IsNullOrEmpty(Trim("" & uccIncidentDate.Value)) AndAlso (uccIncidentDate.Value > System.DateTime.Today) Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Rule, mResourceManager.GetString(mResourceManager.GetText.ErrorFutureDate).Replace("{Control Label}", lblIncidentDate.Text), "", uccIncidentDate.Tag))
        End If

        ' Both dates must be present before they are compared; an incident dated after the
        ' complaint was received is flagged on the incident date, using the message under the
        ' ErrorRetirement resource key.
        If (Not String.IsNullOrEmpty(Trim("" & uccComplaintDate.Value))) And _
         (Not String.IsNullOrEmpty(Trim("" & uccIncidentDate.Value))) Then
            If uccIncidentDate.Value > uccComplaintDate.Value Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Rule, CStr(mResourceManager.GetString(mResourceManager.GetText.ErrorRetirement)), "", uccIncidentDate.Tag))
            End If
        End If

        ' All checks run before this point, so the user sees every failure at once; the exception
        ' stops btnOK_Click before anything is saved.
        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If

    End Sub

    Private Sub LoadUserProfiles( _
            ByVal cboBox1 As ComboBox, _
            ByVal cboBox2 As ComboBox)

        ' The same profile list is bound to both combos. Each gets its own BindingContext so that
        ' choosing a staff member in one does not move the selection in the other.
        Dim lUserProfiles As New WIC.Security.UserProfiles
        Dim lTranslator As New Translator
        Try
            Dim lProfiles As String = ServiceInstance.SecurityServices.GetUserProfiles
            lTranslator.fromXML(lProfiles, lUserProfiles)
            ' With no profiles returned, both combos stay unbound and empty, and Verify will then
            ' reject the dialog.
            If lUserProfiles.Count > 0 Then
                lUserProfiles.Sort("StaffMember", SortDirection.Ascend)
                With cboBox1
                    .BindingContext = New BindingContext()
                    .DataSource = lUserProfiles
                    .DisplayMember = "StaffMember"
                    .ValueMember = "UserId"
                End With
                cboBox1.SelectedIndex = -1

                With cboBox2
                    .BindingContext = New BindingContext()
                    .DataSource = lUserProfiles
                    .DisplayMember = "StaffMember"
                    .ValueMember = "UserId"
                End With
                cboBox2.SelectedIndex = -1
            End If
            Return
        Catch ex As Exception
            ' A failure is reported and the form keeps loading, with the staff combos left empty.
            HandleException(ex, Me.Text)
        Finally
            lUserProfiles = Nothing
        End Try

    End Sub

#End Region

#Region " Form Methods "
    Private Sub frmComplaintADD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor


        ' Help File Code
        HelpProvider1.HelpNamespace = _
          System.AppDomain.CurrentDomain.BaseDirectory & _
          WIC.Common.HelpIntegration.GetHelpPath( _
                  WIC.Common.HelpIntegration.MainExecutableEnum.Windows, _
                  WIC.Common.HelpIntegration.MainExecutableModeEnum.SingleFile)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "14000")

        ' Initialize runs before the mode branch so the combo lists exist when the view branch
        ' assigns SelectedValue.
        Try
            Call Initialize()
            Me.Text = FormTitle

            If IsAdd Then
                ' Add mode starts with an empty incident date but keeps any complaint date that
                ' Initialize set.
                uccIncidentDate.Value = ""
                txtComments.Text = ""
                txtComments.ReadOnly = False
                cboComplaintType.SelectedIndex = -1
                cboFollowupStaff.SelectedIndex = -1
                cboReportStaff.SelectedIndex = -1

                Me.AcceptButton = btnOK
                Me.CancelButton = btnCancel

            Else
                'Loads the existing Complaint
                Dim lComplaint As New Complaint()
                ' View mode: the stored complaint for the current occurrence is fetched and shown
                ' without any way to edit it.
                Dim lData As String = ServiceInstance.VendorServices.GetComplaint(mOccurence.OccurenceID)
                Dim lTranslator As New Translator
                lTranslator.fromXML(lData, lComplaint)


                'Populate the fields
                uccComplaintDate.Enabled = False
                uccComplaintDate.Value = lComplaint.ReceivedDate
                uccIncidentDate.Enabled = False
                uccIncidentDate.Value = lComplaint.IncidentDate
                cboComplaintType.SelectedValue = lComplaint.ComplaintTypeId
                cboFollowupStaff.SelectedValue = lComplaint.FollowupStaff
                cboReportStaff.SelectedValue = lComplaint.ReportStaff
                ' Line breaks are stored as the two-character sequence \n and turned back into
                ' CRLF for display; btnOK_Click does the reverse before saving.
                txtComments.Text = lComplaint.ComplaintDescription.Replace("\n", vbCrLf)
                If lComplaint.HighRisk Then
                    chkHighRisk.Checked = True
                Else
                    chkHighRisk.Checked = False
                End If

                ' Every input is disabled and OK is hidden, so the only action left is closing
                ' through the relabelled Cancel button.
                cboReportStaff.Enabled = False
                chkHighRisk.Enabled = False
                cboFollowupStaff.Enabled = False
                cboComplaintType.Enabled = False
                txtComments.ReadOnly = True
                btnOK.Visible = False

                Me.CancelButton = btnCancel   ' Need cancel button as Close button
                btnCancel.Text = "Close"
                lTranslator = Nothing
                lComplaint = Nothing

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim found As Boolean

        Me.Cursor = Cursors.WaitCursor

        found = False

        Try
            ' If Verify throws, the catch reports it and DialogResult is not set, so the dialog
            ' stays open for correction.
            Verify()

            ' The match ignores case and surrounding spaces: typing " food " matches an entry
            ' "Food". When nothing is selected, the match is selected so its id is used later.
            For Each lComplaintType As ComplaintType In mComplaintTypes
                If (cboComplaintType.Text <> String.Empty) And _
                        (lComplaintType.Description.Trim.ToUpper.Equals(cboComplaintType.Text.Trim.ToUpper)) Then
                    found = True
                    If cboComplaintType.SelectedIndex = -1 Then cboComplaintType.SelectedValue = lComplaintType.ComplaintTypeId
                    Exit For
                End If
            Next

            ' No match: the typed text is saved as a new type, and the service's reply is read
            ' back into the same object to get its assigned id. The list is then reloaded and the
            ' new id selected.
            If (found = False And cboComplaintType.Text <> String.Empty) Then
                Dim newComplaintType As New ComplaintType

                newComplaintType.Description = cboComplaintType.Text

                Dim newComplaintTypeString As String = String.Empty
                Dim lTypeTranslator As New Translator()
                lTypeTranslator.toXML(newComplaintType, newComplaintTypeString)
                lTypeTranslator.fromXML(ServiceInstance.VendorServices.SaveComplaintType(newComplaintTypeString), newComplaintType)


                mComplaintTypes.Add(newComplaintType)
                LoadComplaintTypes()
                cboComplaintType.SelectedValue = newComplaintType.ComplaintTypeId

            End If

            Dim lComplaint As New Complaint

            lComplaint.ReceivedDate = uccComplaintDate.Value
            lComplaint.IncidentDate = uccIncidentDate.Value
            lComplaint.VendorId = mOccurence.VendorId
            lComplaint.HighRisk = chkHighRisk.Checked
            ' CRLF is stored as the literal sequence \n, matching the conversion in the load
            ' handler.
            lComplaint.ComplaintDescription = txtComments.Text.Replace(vbCrLf, "\n")
            lComplaint.ComplaintTypeId = CInt(cboComplaintType.SelectedValue)
            lComplaint.ReportStaff = CStr(cboReportStaff.SelectedValue)
            lComplaint.FollowupStaff = CStr(cboFollowupStaff.SelectedValue)
            lComplaint.ComplaintTypeId = CInt(cboComplaintType.SelectedValue)

            Dim lData As String = String.Empty
            Dim lTranslator As New Translator
            lTranslator.toXML(lComplaint, lData)

            ' The save sends the current occurrence's start date and description along with the
            ' complaint XML, and returns the resulting vendor event as XML.
            Dim lEvent As String = ServiceInstance.VendorServices.SaveComplaint(mOccurence.StartDate, mOccurence.Description, lData)

            Dim lVendorEvent As New VendorEvent
            lTranslator = New Translator
            lTranslator.fromXML(lEvent, lVendorEvent)

            ' Replacing mOccurence hands the saved event back to whoever opened the dialog.
            mOccurence = lVendorEvent

            ' Setting DialogResult closes the modal dialog with a success result.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
