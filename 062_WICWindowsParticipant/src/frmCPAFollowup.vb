' Lets the user view a member's issuance frequency and, in user-creation mode, change and save it.
' On load the form looks up the member's service site, picks the member's own frequency code or
' the site's code when the member has none, and preselects it in a combo filled from the cached
' Frequencies dictionary. OK validates that a frequency is chosen, writes it to the member, saves
' through the participant service and closes with DialogResult.OK. The Member property must be set
' before the form loads, since Load reads it at once.
Imports System.Windows.Forms
Imports System.Data
Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.LocalCache
Imports DRALENIA.BPDS

Imports WIC.Common.ResourceManager


''' ----------------------------------------------------------------------------
''' Class	 : CPA_Followup_SCREEN
''' 
''' ----------------------------------------------------------------------------
''' <summary>
'''     Handles CPA-determined Follow-up for Member
''' </summary>
''' -----------------------------------------------------------------------------
Public Class frmCPAFollowup

#Region " Class Member Declarations "

    ''' <summary>
    ''' The member being edited; the caller sets it before Load, and it is replaced by the saved
    ''' copy after OK.
    ''' </summary>
    Private mMember As Member

#End Region

#Region " Properties "

    Public Property Member() As Member
        Get
            Return mMember
        End Get

        Set(ByVal Value As Member)
            mMember = Value
        End Set
    End Property

#End Region

#Region " Event Handlers "

#Region " Form "

    ''' <summary>
    '''     This event handler loads combo controls.
    ''' </summary>
    ''' <remarks>
    '''     TFS 15502 Fixed long file name display problem for Help
    ''' </remarks>
    Private Sub frmCPAFollowup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' The help file is found one folder above the application base directory, so it does not
        ' depend on the current working directory.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        Me.HelpProvider1.SetHelpKeyword(Me, "15502")

        Try
            ' TFS 8367: If the participant has not had the CPA-determined frequiency set, use the local freqency. If the member does
            ' have the CPA-determined frequiency set, use it. 
            Dim serviceSiteBO As New ServiceSite
            serviceSiteBO = ServiceAgents.Instance.SystemServicesAgent().GetServiceSite(mMember.AgencyId, mMember.ClinicId)

            Dim agencyIssuanceFrequency As String
            ' A member without its own code falls back to the site's code: an empty member code
            ' with site code "W" preselects "W", while member code "M" preselects "M" whatever the
            ' site holds.
            If CType(mMember.IssuanceFrequencyCode = String.Empty, Boolean) Then
                agencyIssuanceFrequency = serviceSiteBO.IssuanceFrequencyCode
            Else
                agencyIssuanceFrequency = mMember.IssuanceFrequencyCode
            End If

            LoadComboControl(cboIssueFrequency, LocalCache.Dictionary.DictionaryCategoryEnum.Frequencies, agencyIssuanceFrequency)

            ' Only user-creation mode leaves the combo editable; every other mode makes the form
            ' read-only by hiding OK and relabeling Cancel.
            If CType(WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.UserCreation, Boolean) Then
                EnableCPAFollowup()
            Else
                DisableCPAFollowup()
            End If

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region " Button "

    ''' <summary>
    '''     This event handler saves the member issue frequency
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>TFS#8367: Created.</remarks>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Verify throws when nothing is chosen, so the member is neither changed nor saved,
            ' and DialogResult stays unset, which leaves the form open.
            Verify()

            mMember.IssuanceFrequencyCode = CStr(cboIssueFrequency.SelectedValue)

            ' The member returned by the save replaces the local one, so a caller reading Member
            ' afterwards gets the saved object.
            mMember = ServiceAgents.Instance.ParticipantServicesAgent().SaveMember(mMember)

            ' Set last so the dialog reports OK only after the save has succeeded; assigning it
            ' closes a form shown modally.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#End Region

#Region " Methods "

    Private Sub LoadComboControl(ByVal ComboControl As ComboBox, ByVal DictionaryCategory As LocalCache.Dictionary.DictionaryCategoryEnum, ByVal SelectedValue As String)
        Dim dictionaryListBO As New DictionaryListItems

        Try
            dictionaryListBO = LocalCache.Dictionary.GetList(DictionaryCategory, False, False)

            dictionaryListBO.Sort("Description", DataAccess.SortDirection.Ascending)

            With ComboControl
                If dictionaryListBO.Count > 0 Then
                    ' A fresh BindingContext gives this combo its own current position, so it does
                    ' not move with other controls bound to the same list.
                    .BindingContext = New BindingContext
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .DataSource = dictionaryListBO
                    ' Clears the automatic selection of the first item, so the combo shows nothing
                    ' unless a value is passed in.
                    .SelectedIndex = -1
                End If
            End With

            ' An empty value leaves no selection, which Verify rejects on OK if the user then
            ' picks nothing.
            If CType(SelectedValue <> String.Empty, Boolean) Then
                ComboControl.SelectedValue = SelectedValue
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            dictionaryListBO = Nothing
        End Try
    End Sub

    Private Sub Verify()
        Dim validationErrorsBO As Rules = New Rules
        Dim rm As WIC.Common.ResourceManager = New WIC.Common.ResourceManager

        ClearHalo()

        If CType(cboIssueFrequency.Text.Trim.Length = 0, Boolean) Then
            ' Message 10041 has its {Control Label} token replaced by the frequency label's text,
            ' and the rule is tagged "IssueFrequency".
            validationErrorsBO.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10041).Replace("{Control Label}", lblIssueFrequency.Text), "", "IssueFrequency")
        End If

        ' All rules found are thrown together in one FormVerificationException, which btnOK_Click
        ' passes to HandleException.
        If validationErrorsBO.Count > 0 Then
            Throw New FormVerificationException(validationErrorsBO)
        End If

        validationErrorsBO = Nothing
        rm = Nothing
    End Sub

    Private Sub EnableCPAFollowup()
        Try
            EnableControls(enable:=True)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub DisableCPAFollowup()
        Try
            Me.btnOK.Visible = False
            ' With OK hidden, Close is the only way out, so the form offers no save in this mode.
            Me.btnCancel.Text = "Close"

            Me.cboIssueFrequency.Enabled = False
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub EnableControls(ByVal enable As Boolean)
        Try
            Me.cboIssueFrequency.Enabled = enable
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

#End Region
End Class
