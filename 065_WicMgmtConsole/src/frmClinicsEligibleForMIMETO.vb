' The form lists the MIMETO clinics as a tree (a STATE root, then agencies, then clinics) and lets
' the user choose which clinics are downloadable. On load it fills the tree, checking each clinic
' from its IsDownloadable column, while check events are suppressed. While the user works,
' AfterCheck carries a node's check down to its children and then calls the parent-checking
' routine. OK calls SaveData, which collects the clinic nodes, compares each check with the stored
' flag, marks changed clinics Dirty and sends the whole collection to MIMETO_ClinicsUpdate through
' a background progress worker.
Imports System.Diagnostics
Imports cBO = WIC.BusinessObjects
Imports Ralrivel.DataSynchronizationMIMETO
Imports Wic.Reporting
Imports cSvcAgts = WIC.ServiceAgents
Imports Wic.Windows.Common
Imports WIC.Common
Imports WIC.Client.SessionCache


Public Class frmClinicsEligibleForMIMETO


    ''' <summary>
    ''' One trace source is shared by every instance, named after this class's full type name, with
    ''' all levels enabled.
    ''' </summary>
    Private Shared mTS As New TraceSource(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.FullName, SourceLevels.All)

    ''' <summary>
    ''' True while code, not the user, is changing check states, so that AfterCheck returns at once
    ''' and does not react to its own changes.
    ''' </summary>
    Private mIgnoretvChkBoxCheckEvents As Boolean = False

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mTS.TraceInformation("{0} New()", Now)
        Me.Icon = ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.MIMETOIcon, ResourceManager.IconDimension.Large)
    End Sub

    Private Sub frmClinicsEligibleForCheckOut_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.ManagementConsole, WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal)
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "901300")

            ' Check events are suppressed while the tree is filled, and the Finally clears the
            ' flag even when loading throws.
            mIgnoretvChkBoxCheckEvents = True

            Try
                LoadAgenciesAndClinicList(Me.tvAgenciesAndClinics, "IsDownloadable")
            Finally
                mIgnoretvChkBoxCheckEvents = False
            End Try

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            SaveData()

            Me.Close()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Try

            Me.Close()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub
  
    Private Sub tvAgenciesAndClinics_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvAgenciesAndClinics.AfterCheck
        Try


            ' Returns early both during loading and during the propagation below, where each child
            ' that CheckAllChildNodes changes raises its own AfterCheck.
            If mIgnoretvChkBoxCheckEvents Then Exit Sub

            ' Unknown means the check was set by code, so only mouse or keyboard changes are
            ' propagated to child and parent nodes.
            If e.Action <> TreeViewAction.Unknown Then
                mIgnoretvChkBoxCheckEvents = True

                If e.Node.Nodes.Count > 0 Then
                    WicMgmtConsole.modCommon.CheckAllChildNodes(e.Node, e.Node.Checked)
                End If

                modCommon.HandleParentNodeChecking(Me.tvAgenciesAndClinics)

                mIgnoretvChkBoxCheckEvents = False

            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch. A new agency node starts whenever AgencyName differs from
    ''' the previous row's, so rows must arrive grouped by agency: rows A, A, B, A give three agency
    ''' nodes, A, B and A again. Agency nodes get an empty Tag and clinic nodes get their ID, which
    ''' is how BuildNodeList later tells them apart.
    ''' </summary>
    Public Sub LoadAgenciesAndClinicList(ByVal tvControl As TreeView, ByVal strSetCheckedColumn As String, Optional ByVal sExcludeText As String = "")

        Try
            Dim oSynServAgent As New WIC.ServiceAgents.DataSyncServicesMIMETOAgent(True)

            Dim strCurrentAgency As String = ""

            Dim RootNode As TreeNode = Nothing
            Dim AgencyNode As TreeNode = Nothing
            Dim ClinicNode As TreeNode = Nothing

            tvControl.Nodes.Clear()

            Dim loRootNode As TreeNode
            loRootNode = New TreeNode
            loRootNode.Text = "STATE"
            loRootNode.Name = "STATE"
            RootNode = loRootNode

            tvControl.Nodes.Add(RootNode)


            For Each odrClinic As DataRow In oSynServAgent.MIMETO_ClinicsGetGeneralList(False).Rows


                ' A non-empty sExcludeText drops every row whose ServiceSiteName equals it. With
                ' the default "", no rows are dropped.
                If sExcludeText > "" AndAlso sExcludeText = odrClinic("ServiceSiteName") Then
                    ' exclude this site
                Else
                    If strCurrentAgency <> odrClinic("AgencyName") Then

                        strCurrentAgency = odrClinic("AgencyName")

                        Dim NewAgencyNode As TreeNode

                        NewAgencyNode = New TreeNode
                        NewAgencyNode.Text = strCurrentAgency
                        NewAgencyNode.Name = strCurrentAgency
                        NewAgencyNode.Tag = ""
                        AgencyNode = NewAgencyNode

                        RootNode.Nodes.Add(AgencyNode)
                    End If

                    ClinicNode = New TreeNode
                    ClinicNode.Text = odrClinic("ServiceSiteName")
                    ClinicNode.Name = odrClinic("MIMETOClinicID").ToString
                    ' The Tag is both the key SaveData uses to look up the clinic and the marker
                    ' BuildNodeList uses to collect clinic nodes.
                    ClinicNode.Tag = FixNullString(odrClinic("MIMETOClinicID").ToString)

                    If strSetCheckedColumn > "" Then
                        ' The named column's value is converted with CBool, so a stored 1 checks
                        ' the node and 0 leaves it unchecked.
                        ClinicNode.Checked = CBool(odrClinic(strSetCheckedColumn))
                    End If
                    AgencyNode.Nodes.Add(ClinicNode)
                End If

            Next

            tvControl.ExpandAll()

            modCommon.HandleParentNodeChecking(tvControl)

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, System.Reflection.MethodBase.GetCurrentMethod.Name & Constants.vbNewLine & "" & ex.Message)
            If Debugger.IsAttached Then
                MsgBox(ex.Message)
            End If
            ' The error is traced, and shown in a message box only under a debugger, before it is
            ' rethrown to the caller, such as the Load handler.
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' The tree's checks are compared with a fresh copy of all clinics from the service, not with
    ''' the values read at load time.
    ''' </summary>
    Public Sub SaveData()

        Try

            Dim aoNodeList As List(Of TreeNode)
            aoNodeList = New List(Of TreeNode)

            For Each oNode As TreeNode In Me.tvAgenciesAndClinics.Nodes
                BuildNodeList(oNode, aoNodeList)
            Next

            Dim oSynServAgent As New WIC.ServiceAgents.DataSyncServicesMIMETOAgent(True)

            Dim aoMIMETOClinics As MIMETO_Clinics = oSynServAgent.MIMETO_ClinicsGetAll(False)

            Dim oClinic As MIMETO_Clinic

            For Each oNode As TreeNode In aoNodeList

                ' The node's Tag, a clinic ID, indexes the collection, and entries with an empty
                ' MimetoClinicId are skipped.
                oClinic = aoMIMETOClinics(oNode.Tag)

                If oClinic.MimetoClinicId <> "" Then

                    ' The checkbox maps to 1 or 0. For example, stored 0 and now checked gives 1
                    ' and also sets UpdatePreloadTables, while stored 1 and now unchecked gives 0
                    ' with no preload flag. Clinics whose flag is unchanged are left untouched.
                    If oClinic.IsDownloadable <> IIf(oNode.Checked, 1, 0) Then

                        mTS.TraceInformation("MimetoClinicId:{0} Data Has Changed, flagging for save.", oClinic.MimetoClinicId)

                        If oClinic.IsDownloadable = 0 AndAlso oNode.Checked Then
                            mTS.TraceInformation("Flagging to Update Preload Tables.", oClinic.MimetoClinicId)
                            oClinic.UpdatePreloadTables = True
                        End If
                        oClinic.IsDownloadable = IIf(oNode.Checked, 1, 0)

                        oClinic.Dirty = True

                    End If

                End If
            Next

            ' The collection travels to SaveDataWhileShowingProgressBar as element 0 of the
            ' argument array handed to RunWorker.
            Dim oProgressBarWorker As New BackgroundProgressWorker(CType(Me.Icon.Clone(), Icon), Me.Text, BackgroundProgressDialog.DialogOptions.ShowAllProgressInfo)

            AddHandler oProgressBarWorker.ProcessData, AddressOf SaveDataWhileShowingProgressBar
            oProgressBarWorker.RunWorker(New Object() {aoMIMETOClinics})

            MsgBox(modMIMETOSaving.MIMETOProgressBarMessages.ProgressBarSavingChangesDone, MsgBoxStyle.OkOnly, Me.Text)

            mTS.TraceEvent(TraceEventType.Verbose, 0, "Done Updating BO")

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, System.Reflection.MethodBase.GetCurrentMethod.Name & Constants.vbNewLine & "" & ex.Message)
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Runs as the worker's ProcessData handler and sends the entire collection, unchanged clinics
    ''' included, to MIMETO_ClinicsUpdate through its own agent.
    ''' </summary>
    Private Sub SaveDataWhileShowingProgressBar(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim oWorker As BackgroundProgressWorker = CType(sender, BackgroundProgressWorker)
        oWorker.SetLabel(modMIMETOSaving.MIMETOProgressBarMessages.ProgressBarSavingMessage)

        Dim aoMIMETOClinics As MIMETO_Clinics = CType(e.Argument(0), MIMETO_Clinics)

        Dim oSynServAgent As New WIC.ServiceAgents.DataSyncServicesMIMETOAgent(True)

        oSynServAgent.MIMETO_ClinicsUpdate(aoMIMETOClinics)

    End Sub

    ''' <summary>
    ''' Walks the tree depth-first, appending each qualifying node before its children.
    ''' </summary>
    Private Sub BuildNodeList(ByVal oTVNode As TreeNode, ByVal oNodeList As List(Of TreeNode))

        Try

            ' The root's Tag is never set and agency Tags are "", so neither passes and only
            ' clinic nodes are collected.
            If oTVNode.Tag > "" Then
                oNodeList.Add(oTVNode)
            End If

            For Each oNode As TreeNode In oTVNode.Nodes
                BuildNodeList(oNode, oNodeList)
            Next


        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, System.Reflection.MethodBase.GetCurrentMethod.Name & Constants.vbNewLine & "" & ex.Message)
            Throw ex
        End Try

    End Sub

End Class
