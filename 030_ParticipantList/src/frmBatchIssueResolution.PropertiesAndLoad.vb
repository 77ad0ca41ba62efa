' Sets up a batch issue resolution form for the signed-in staff member. At construction it records
' the member's agency, clinic and user name. On load it wires the agency, clinic and city combos,
' closes the form if the locked selections don't match the staff location, then fills the filter
' combos and the grid's lookup columns and starts the refresh timer. The filter properties turn
' combo selections into values that other members of the partial class read. RefreshHouseholdID
' queues a household for refresh only if it is in the current set.
Imports Wic.Common
Imports System.ComponentModel
Imports Wic.Windows.CaseloadMgmt.IssueResolutionConstants
Imports Wic.Shared.Security

Partial Public Class frmBatchIssueResolution
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Variables"

    ''' <summary>
    ''' These initializers run once, when the form is constructed, so later changes to the staff
    ''' member's location are not seen by this form.
    ''' </summary>
    Private mAgencyID As String = ApplicationManager.CurrentStaffMember.Location.AgencyId
    Private mClinicId As String = ApplicationManager.CurrentStaffMember.Location.ClinicId
    Private mLocalReferenceData As New Wic.LocalCache.LocalReferenceData
    ''' <summary>
    ''' The identity name of the staff principal is passed to the agency/clinic combo controller in
    ''' Load.
    ''' </summary>
    Private MSearch_Userid As String = CType(ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name

    Private mCurrentHouseholds As New ThreadSafeList(Of String)
    ''' <summary>
    ''' Only IDs already present in mCurrentHouseholds are added here, by RefreshHouseholdID.
    ''' </summary>
    Private mHouseholdsToRefresh As New ThreadSafeList(Of String)

    Private mBindingSource As New BindingSource

    Private mdicTermReasons As New Dictionary(Of String, String)

    Private mResourceManager As New ResourceManager
    Private StateWicIDCollection As New Hashtable
    Private mRebinding As Boolean = False

    Private lstET As New List(Of TimeElapsed)
    Private mSkipCounting As Boolean = False

#End Region

#Region "Public Variables"

#End Region

#Region "Public Methods"

    Public Sub RefreshHouseholdID(ByVal HouseholdID As String)
        Try
            ' An ID that is not in the current set is ignored, and AddUnique keeps a household
            ' from being queued twice when several calls name it.
            If mCurrentHouseholds.Contains(HouseholdID) Then
                mHouseholdsToRefresh.AddUnique(HouseholdID)
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

#End Region

#Region "Private Properties"

    ''' <summary>
    ''' Falls back to 3 when nothing is selected, which is the key of the "All" entry loaded in
    ''' Load, so an unbound combo behaves like "All".
    ''' </summary>
    Private ReadOnly Property SelectedIssuanceType() As Integer
        Get
            If Not cboIssuanceType.SelectedValue Is Nothing Then
                Return CType(cboIssuanceType.SelectedValue, Integer)
            End If
            Return 3
        End Get
    End Property

    ''' <summary>
    ''' Returns "" when there is no filter; otherwise it returns the selected status key, one of A,
    ''' S or N.
    ''' </summary>
    Private ReadOnly Property ReadyStatusFilter() As String
        Get
            If Not UsesReadyStatusFilter() Then
                Return ""
            Else
                Return CType(cboStatus.SelectedValue, String)
            End If
        End Get
    End Property

    Private ReadOnly Property UsesReadyStatusFilter() As Boolean
        Get
            ' Both Nothing and "" mean no filter, and "" is the key of the status combo's "All"
            ' entry.
            If Not cboStatus.SelectedValue Is Nothing Then
                If cboStatus.SelectedValue <> "" Then
                    Return True
                End If
            End If
            Return False
        End Get
    End Property

    Private ReadOnly Property MaxRows() As Integer
        Get
            Return 10000
        End Get
    End Property

#End Region

#Region "Form Level Methods"

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmBatchIssueResolution_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Stops before any service calls or security checks when the form is hosted in design
            ' mode.
            If modDBHelper.SpiritDesignMode Then
                Exit Sub
            End If

            Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.FormIcon)


            ' Only the columns defined on the grid are shown; data source fields do not add new
            ' columns.
            DGV.AutoGenerateColumns = False

            mACC = New Wic.Windows.Common.AgencyClinicComboBoxController(MSearch_Userid, cboAgency, cboClinic, cboCity)
            mACC.Intialize()

            ' In Normal mode the user is pinned to their own agency and clinic, and both combos
            ' are disabled so the choice can't change.
            If Utilities.ApplicationMode = Utilities.ApplicationModeType.Normal Then
                mACC.SelectedAgencyID = mAgencyID
                mACC.SelectedClinicID = mClinicId
                cboAgency.Enabled = False
                cboClinic.Enabled = False
            End If

            ' The form closes if a disabled combo ends up holding a different ID than the staff
            ' location, or if the controller offers no agency at all. For example, if clinic C is
            ' assigned but SelectedClinicID still reads differently, the unauthorized message is
            ' shown.
            If ((cboAgency.Enabled = False And mACC.SelectedAgencyID <> mAgencyID) _
                 Or (mACC.NoAgencyChoices) _
                 Or (cboClinic.Enabled = False And mACC.SelectedClinicID <> mClinicId)) Then
                'Don't have all the required security rights
                'Someone messing with security
                MsgBox(ResourceManager.GetString(CType(MessageEnum.ErrSecUnauthorizedView, Decimal), New String() {"View", "Participant Management Demographics"}), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Text)
                Me.Close()
                Exit Sub
            End If

            'Termination Reasons
            LoadTerminationReason()

            ' Issuance Type
            Dim issuanceTypes = New Dictionary(Of Integer, String) _
            From {{3, "All"}, _
                  {1, "Pick up"}, _
                  {2, "Batch"}}
            ' Binding the KeyValuePair array with Key as the value lets SelectedIssuanceType cast
            ' SelectedValue straight to an Integer.
            cboIssuanceType.DataSource = issuanceTypes.ToArray
            cboIssuanceType.ValueMember = "Key"
            cboIssuanceType.DisplayMember = "Value"

            ' Status
            Dim statusOptions As New Dictionary(Of String, String) From {{"", "All"}, {"A", "All Benefits"}, {"S", "Some Benefits"}, {"N", "No Benefits"}}
            cboStatus.DataSource = statusOptions.ToArray
            cboStatus.ValueMember = "Key"
            cboStatus.DisplayMember = "Value"

            'Get and load the list of mailing cities
            Dim dataMailCities As DataSet
            dataMailCities = Wic.ServiceAgents.Instance.ParticipantServicesAgent.GetMailCitiesByLocation

            grpDebug.Visible = False
            txtErrors2.Visible = False

            ' Only Normal and State modes set a help file path; any other mode leaves
            ' HelpNamespace unset.
            If Utilities.ApplicationMode = Utilities.ApplicationModeType.Normal Then
                HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Spirit, HelpIntegration.MainExecutableModeEnum.WIC)
            ElseIf Utilities.ApplicationMode = Utilities.ApplicationModeType.State Then
                HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Spirit, HelpIntegration.MainExecutableModeEnum.State)
            End If
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "96500")

            'Set Up DataGridView
            LoadWicStatusInGrid()
            LoadTermReasonsInGrid()
            LoadYesNoInGrid()
            LoadIssuanceFrequencyInGrid()
            LoadAgencyInGrid()
            LoadIssuanceTypeInGrid()
            LoadReadyInGrid()
            LoadTermReasonsInGrid()

            'Determine which buttons are enabled
            SetButtonsState()

            ' The timer is started only after the combos and grid columns are ready.
            tmrRefresh.Enabled = True
            NumberOfCheckedRows = "0"
            lblRecordsCountValue.Text = ""
            lblRecordsCheckedValue.Text = ""

        Catch ex As Exception
            ' Any failure during load is reported and the form is closed instead of left half set
            ' up.
            HandleException(ex, Text)
            Close()
        End Try
    End Sub

    Private Sub frmBatchIssueResolution_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape goes through the Close button handler, so it follows the same close path as a
        ' click.
        If e.KeyData = Keys.Escape Then
            btnClose_Click(sender, e)
        End If
    End Sub

#End Region

End Class
