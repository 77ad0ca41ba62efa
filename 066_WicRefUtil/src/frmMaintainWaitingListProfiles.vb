' Shows every waiting list eligibility profile in a read-only grid and lets a permitted user add
' or edit one through a modal update dialog. DisplayData fetches all profiles from the participant
' service as XML, translates them into a new collection and binds it to the grid. After either
' dialog returns OK, the whole list is fetched again rather than updated in place. The grid's last
' selected row index is kept so each reload can select the same position. Load calls Initialize,
' which builds the column style before the first fill.
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Shared
Imports WIC.Participant

Public Class frmMaintainWaitingListProfiles
    Inherits Form

    Const FormTitle As String = "Waiting List Profiles"

#Region "Calculate Fields External to Form"

    ''' <summary>
    ''' Replaced by a new instance on every DisplayData call, so any reference taken earlier points
    ''' to the previous list.
    ''' </summary>
    Private mWaitingListEligibilityProfiles As New WaitingListEligibilityProfiles

    Private mResourceManager As New ResourceManager
    Private mSelectedRiskFactorReference As New RiskFactorReference
    Private mRiskFactorReferences As New RiskFactorReferences
    Private mUtil As Utilities
    Private mAgeCategories As New AgeCategories
    Private mdicBFA As New Dictionary(Of String, String)
    Private mWicStatuses As New WicStatuses
    Private mFoodPackages As New FoodPackages
    Private mSelectedRow As Int32 = 0
#End Region


    Private Sub frmMaintainWaitingListProfiles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' Initialize assigns HelpNamespace again, so this path stays in effect only if Initialize
        ' throws before that assignment.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & "..\help\RefUtil.chm"
        Try
            ' A separate BindingContext gives the grid its own currency manager rather than
            ' sharing the form's.
            dgWaitingListProfiles.BindingContext = New BindingContext
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmMaintainWaitingListProfiles_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            mWaitingListEligibilityProfiles = Nothing
            mResourceManager = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        ' The check runs before the dialog is created, so a user without Edit access on this
        ' feature gets only the message.
        If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.WaitingListProfiles) Then
            MsgBox(ResourceManager.GetString(5109D, New String() {"add", "Waiting List Profile"}), MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Using objWaitingListProfile As New frmUpdateWaitingListProfile()
        objWaitingListProfile.FormMode = FormModeTypeEnum.Add
        ' The dialog receives the current collection, which a successful DisplayData afterwards
        ' replaces with a freshly fetched one.
        objWaitingListProfile.WaitingListEligibilityProfiles = Me.mWaitingListEligibilityProfiles

        If objWaitingListProfile.ShowDialog() = DialogResult.OK Then
            DisplayData()
        End If
        End Using
    End Sub
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.WaitingListProfiles) Then
            MsgBox(ResourceManager.GetString(5109D, New String() {"edit", "Waiting List Profile"}), MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Using objWaitingListProfile As New frmUpdateWaitingListProfile()
        objWaitingListProfile.FormMode = FormModeTypeEnum.Edit
        ' The grid's current row number is used directly as the collection index, which assumes
        ' grid row order matches collection order.
        objWaitingListProfile.SelectedWaitingListEligibilityProfile = Me.mWaitingListEligibilityProfiles.Item(dgWaitingListProfiles.CurrentCell.RowNumber)
        objWaitingListProfile.WaitingListEligibilityProfiles = Me.mWaitingListEligibilityProfiles


        If objWaitingListProfile.ShowDialog() = DialogResult.OK Then
            DisplayData()
        End If
        End Using
    End Sub

    Private Sub dgWaitingListProfiles_SelectionChanged() Handles dgWaitingListProfiles.SelectionChanged
        ' Stored so DisplayData can select the same row position after reloading.
        mSelectedRow = dgWaitingListProfiles.CurrentCell.RowNumber
    End Sub

#Region "Display Methods"


    Private Sub Initialize()
        Me.Text = FormTitle
        Me.Icon = mResourceManager.GetIcon(4127D)
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath()
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "403500")

        SetDataGridTableStyle()
        DisplayData()
    End Sub

    Private Sub SetDataGridTableStyle()
        Dim grdTS1 As New DataGridTableStyle
        ' The style applies only if this name matches the name the grid uses for the bound
        ' collection; otherwise default columns are shown.
        grdTS1.MappingName = "WaitingListEligibilityProfiles"

        grdTS1.RowHeadersVisible = True 'show current row pointer
        grdTS1.ReadOnly = True

        ' This later assignment wins, so row headers end up hidden.
        grdTS1.RowHeadersVisible = False

        ' Each mapping name is a property of the profile objects; the two date columns use the
        ' given format string, the others none.
        GuiUtils.AddColumnToTableStyle(grdTS1, "WLEligibilityProfileID", "Profile ID " & Chr(3), 70, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(grdTS1, "EffectiveDate", "Effective Date", 90, "MM/dd/yyyy", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(grdTS1, "ExpirationDate", "Expiration Date", 90, "MM/dd/yyyy", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(grdTS1, "LowestUnServedPriority", "Lowest Unserved Priority " & Chr(3), 150, "", HorizontalAlignment.Left, False)

        ' A bool column shows VOCDocument as a check box rather than text.
        Dim VOCDocumentDGBC As New DataGridBoolColumn()
        VOCDocumentDGBC.MappingName = "VOCDocument"
        VOCDocumentDGBC.HeaderText = "Include VOC"
        VOCDocumentDGBC.Width = 90
        grdTS1.GridColumnStyles.Add(VOCDocumentDGBC)


        grdTS1.AllowSorting = True
        grdTS1.ReadOnly = True
        dgWaitingListProfiles.TableStyles.Add(grdTS1)

        ' Turning navigation off stops the grid from offering links to child lists.
        dgWaitingListProfiles.AllowNavigation = False


    End Sub

    Private Sub DisplayData()
        Dim xmlProfiles As String
        xmlProfiles = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetAllWaitingListProfiles()
        Dim oXla As New DRALENIA.BPDS.DataAccess.Translator

        ' The translator fills an empty new collection from the XML rather than adding to the old
        ' one.
        mWaitingListEligibilityProfiles = New WaitingListEligibilityProfiles
        oXla.fromXML(xmlProfiles, mWaitingListEligibilityProfiles)

        Me.dgWaitingListProfiles.DataSource = mWaitingListEligibilityProfiles
        Me.dgWaitingListProfiles.Refresh()
        ' Selection is by position, so after an add the same index may hold a different profile.
        dgWaitingListProfiles.Select(mSelectedRow)
        ' With no visible rows Edit is disabled, so btnEdit_Click never looks up a row in an empty
        ' grid.
        If dgWaitingListProfiles.VisibleRowCount = 0 Then
            Me.btnEdit.Enabled = False
        Else
            Me.btnEdit.Enabled = True
        End If
    End Sub

#End Region

End Class
