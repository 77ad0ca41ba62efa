' Lets the user pick a clinic from a combo and edit, as a checked tree, which other clinics are
' downloaded with it. Picking a clinic runs LoadClinicsToDownload, which fetches that clinic's
' links into mSkeletons and builds the STATE / agency / clinic tree with those links checked. OK
' runs SaveData, which compares each clinic node's check mark against mSkeletons and sends only
' the differences to the service. mIgnoretvChkBoxCheckEvents is shared by the loader and the check
' handlers, so check marks set by code do not run the cascading check logic.
Imports System.Diagnostics
Imports Ralrivel.DataSynchronizationMIMETO
Imports WIC.Common

''' <summary>
''' Sets, for one clinic that can be checked out, which other clinics are downloaded with it. The
''' other clinics are shown as a state / agency / clinic tree; OK adds the newly checked clinics to
''' the selected clinic and removes the unchecked ones.
''' </summary>
Public Class frmClinicToDownload

    ''' <summary>
    ''' Named after the class's full name, taken by reflection in the shared initializer; SaveData
    ''' writes one line per save with the add and remove counts.
    ''' </summary>
    Private Shared mTS As New TraceSource(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.FullName, SourceLevels.All)

    ''' <summary>
    ''' True while code sets check marks (tree build, parent updates); BeforeCheck and AfterCheck
    ''' return at once while it is set, so programmatic changes do not cascade into themselves.
    ''' </summary>
    Private mIgnoretvChkBoxCheckEvents As Boolean = False
    ''' <summary>
    ''' The clinics downloaded with the selected clinic as last loaded, compared with the tree on OK.
    ''' </summary>
    Private mSkeletons As New MIMETO_SkeletonsForSelectedClinics

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()

        Me.Icon = ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.MIMETOIcon, ResourceManager.IconDimension.Large)
    End Sub

    ''' <summary>
    ''' The clinics that can be checked out (downloadable) are the ones a selection is made for.
    ''' </summary>
    Private Sub LoadSelectedClinics()
        Dim oSynServAgent As New WIC.ServiceAgents.DataSyncServicesMIMETOAgent(True)
        ' Detached while the list is bound so that setting DataSource and SelectedIndex does not
        ' build a tree; the handler has no Handles clause, so the AddHandler below is what
        ' connects it.
        RemoveHandler cboSelectedClinic.SelectedIndexChanged, AddressOf cboSelectedClinic_SelectedIndexChanged
        Try
            ' The combo list is fetched with True, while LoadClinicsToDownload fetches the tree's
            ' list with False.
            cboSelectedClinic.DataSource = oSynServAgent.MIMETO_ClinicsGetGeneralList(True)
            cboSelectedClinic.DisplayMember = "ServiceSiteName"
            cboSelectedClinic.ValueMember = "MIMETOClinicID"
            ' Starts with nothing selected, so the tree stays empty until the user picks a clinic.
            cboSelectedClinic.SelectedIndex = -1
        Finally
            ' Reattached in Finally so a failed service call does not leave the combo disconnected
            ' from the tree.
            AddHandler cboSelectedClinic.SelectedIndexChanged, AddressOf cboSelectedClinic_SelectedIndexChanged
        End Try
    End Sub

    Private ReadOnly Property SelectedClinicID() As String
        Get
            ' Convert.ToString turns a Nothing SelectedValue (no selection) into an empty string,
            ' which LoadClinicsToDownload and SaveData treat as no clinic chosen.
            Return Convert.ToString(cboSelectedClinic.SelectedValue)
        End Get
    End Property

    ''' <summary>
    ''' Builds the tree of every other clinic, checked where it is downloaded with the selected one.
    ''' </summary>
    Private Sub LoadClinicsToDownload()
        Dim oSynServAgent As New WIC.ServiceAgents.DataSyncServicesMIMETOAgent(True)
        Dim strCurrentAgency As String = ""
        Dim RootNode As New TreeNode
        Dim AgencyNode As TreeNode = Nothing

        ' Set before clearing so every check mark made below is ignored by the check handlers;
        ' Finally clears it even on the early Exit Sub or an exception.
        mIgnoretvChkBoxCheckEvents = True
        Try
            tvAgenciesAndClinics.Nodes.Clear()
            If SelectedClinicID = "" Then Exit Sub

            ' Replaced on every selection; SaveData diffs the tree against this snapshot, so it
            ' describes the same clinic the tree was built for.
            mSkeletons = oSynServAgent.MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicID(SelectedClinicID)

            RootNode.Text = "STATE"
            RootNode.Name = "STATE"
            tvAgenciesAndClinics.Nodes.Add(RootNode)

            For Each odrClinic As DataRow In oSynServAgent.MIMETO_ClinicsGetGeneralList(False).Rows
                Dim clinicId As String = FixNullString(odrClinic("MIMETOClinicID").ToString)
                ' The selected clinic itself is left out of the tree, compared without regard to
                ' case.
                If clinicId.ToUpper <> SelectedClinicID.ToUpper Then
                    ' Rows come grouped by agency; a new agency node starts when the name changes.
                    If AgencyNode Is Nothing OrElse strCurrentAgency <> CStr(odrClinic("AgencyName")) Then
                        strCurrentAgency = CStr(odrClinic("AgencyName"))
                        AgencyNode = New TreeNode
                        AgencyNode.Text = strCurrentAgency
                        AgencyNode.Name = strCurrentAgency
                        ' An empty Tag marks an agency node; clinic nodes carry their clinic id in
                        ' Tag, which SaveData reads back as the linked clinic id.
                        AgencyNode.Tag = ""
                        RootNode.Nodes.Add(AgencyNode)
                    End If

                    Dim ClinicNode As New TreeNode
                    ClinicNode.Text = CStr(odrClinic("ServiceSiteName"))
                    ClinicNode.Name = clinicId
                    ClinicNode.Tag = clinicId
                    ClinicNode.Checked = mSkeletons.IsSkeletonForASelectedClinic(SelectedClinicID, clinicId)
                    AgencyNode.Nodes.Add(ClinicNode)
                End If
            Next

            tvAgenciesAndClinics.ExpandAll()
            ' Runs once every clinic check mark is in place, still inside the suppressed block.
            modCommon.HandleParentNodeChecking(tvAgenciesAndClinics)
        Finally
            mIgnoretvChkBoxCheckEvents = False
        End Try
    End Sub

    ''' <summary>
    ''' The add and remove tables share this shape: selected clinic id and linked clinic id.
    ''' </summary>
    Private Shared Function NewLinkTable() As DataTable
        Dim dt As New DataTable("MIMETO_SkeletonsForSelectedClinic")
        dt.Columns.Add("SelectedClinicID", GetType(String))
        dt.Columns.Add("SkeletonClinicID", GetType(String))
        Return dt
    End Function

    Private Sub SaveData()
        ' Nothing is saved and no message is shown when no clinic is chosen or the tree was never
        ' built.
        If SelectedClinicID = "" OrElse tvAgenciesAndClinics.Nodes.Count = 0 Then Exit Sub

        Dim aoNodeList As New List(Of TreeNode)
        ' Starts at the STATE root; only nodes gathered here are compared.
        modCommon.BuildFlatNodeListIfNonBlankTagData(tvAgenciesAndClinics.Nodes(0), aoNodeList)

        Dim dtAdd As DataTable = NewLinkTable()
        Dim dtRemove As DataTable = NewLinkTable()
        ' Example: loaded links B and C, checked nodes C and D: D goes to dtAdd, B to dtRemove,
        ' and C is left alone.
        For Each oNode As TreeNode In aoNodeList
            Dim isLinked As Boolean = mSkeletons.IsSkeletonForASelectedClinic(SelectedClinicID, CStr(oNode.Tag))
            If oNode.Checked AndAlso Not isLinked Then
                dtAdd.Rows.Add(SelectedClinicID, CStr(oNode.Tag))
            ElseIf Not oNode.Checked AndAlso isLinked Then
                dtRemove.Rows.Add(SelectedClinicID, CStr(oNode.Tag))
            End If
        Next

        mTS.TraceInformation("SelectedClinicID:{0} adding {1}, removing {2}", SelectedClinicID, dtAdd.Rows.Count, dtRemove.Rows.Count)
        Dim oSynServAgent As New WIC.ServiceAgents.DataSyncServicesMIMETOAgent(True)
        ' Deletes run before inserts, each only when its table has rows; the confirmation below is
        ' shown even when both were empty.
        If dtRemove.Rows.Count > 0 Then oSynServAgent.MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicID(dtRemove)
        If dtAdd.Rows.Count > 0 Then oSynServAgent.MIMETO_SkeletonsForSelectedClinicInsert(dtAdd)

        MsgBox(modMIMETOSaving.MIMETOProgressBarMessages.ProgressBarSavingChangesDone, MsgBoxStyle.OkOnly, Me.Text)
    End Sub

#Region " Events "
    Private Sub frmClinicToDownload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.ManagementConsole)
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "901700")

            LoadSelectedClinics()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub cboSelectedClinic_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            LoadClinicsToDownload()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tvAgenciesAndClinics_BeforeCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvAgenciesAndClinics.BeforeCheck
        If mIgnoretvChkBoxCheckEvents Then Exit Sub
        modCommon.CheckAllChildNodesEvent(e)
    End Sub

    Private Sub tvAgenciesAndClinics_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvAgenciesAndClinics.AfterCheck
        ' TreeViewAction.Unknown marks a check changed by code rather than by mouse or keyboard,
        ' so only user checks update the parents.
        If mIgnoretvChkBoxCheckEvents OrElse e.Action = TreeViewAction.Unknown Then Exit Sub
        ' Set so the parent updates below do not re-enter this handler or BeforeCheck.
        mIgnoretvChkBoxCheckEvents = True
        Try
            modCommon.HandleParentNodeChecking(tvAgenciesAndClinics)
        Finally
            mIgnoretvChkBoxCheckEvents = False
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' If SaveData throws, Close is skipped and the form stays open with the user's check
            ' marks.
            SaveData()
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region

End Class
