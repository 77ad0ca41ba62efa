' Lists the food distribution reports the signed-in staff member may run and produces the chosen
' one when its row is double-clicked. On load it sets up help and the window, then adds either the
' agency entry or the food center entry, depending on one Print permission, and sorts the list. A
' double-click runs the ReportInvoker stored in the row's Tag if there is one. Otherwise it
' matches the row text against the report name constants, checks a permission again and builds a
' FoodCenterUPCReportInvoker with the matching report type.
Option Strict On
Option Explicit On

Imports WIC.Common
Imports WIC.Security
Imports WIC.Participant
Imports WIC.Inventory
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports WIC.Windows.Reporting
Imports WIC.Windows.Common

Public Class frmGenerateReports

    Private mResourceManager As WIC.Common.ResourceManager
    Private mApplicationMode As WIC.Common.Utilities.ApplicationModeType
    ''' <summary>
    ''' Read once from the current staff member's location when the form is constructed, so a
    ''' location change after that is not seen; the agency id is passed to the check pickup lookup
    ''' in ReportDialog_OnRefresh.
    ''' </summary>
    Private mAgencyID As String = ApplicationManager.CurrentStaffMember.Location.AgencyId
    Private mClinicID As String = ApplicationManager.CurrentStaffMember.Location.ClinicId
    Private mReportNameType As ClinicReportTypeEnum
    Private mInventoryLocation As InventoryLocation = New InventoryLocation

    Private Const WindowTitle As String = "Generate Reports"
    ''' <summary>
    ''' These names are both the visible list text and the Select Case keys in
    ''' lstReportSelection_DoubleClick, so editing a name changes which case a row reaches.
    ''' </summary>
    Private Const FoodDistributionReportFoodCenter As String = "Food Distribution Report - Food Center"
    Private Const FoodDistributionReportFoodCenterSubItemText As String = "A report of food distribution by UPC."
    Private Const FoodDistributionReportAgency As String = "Food Distribution Report - Agency"
    Private Const FoodDistributionReportAgencySubItemText As String = "A report of food distribution by UPC."
    Private Const FoodDistributionReportState As String = "Food Distribution Report - State"
    ''' <summary>
    ''' Declared WithEvents so that ReportDialog_OnRefresh is wired to this instance's OnRefresh
    ''' event.
    ''' </summary>
    Private WithEvents ReportDialog As WIC.Windows.Common.frmReportDialogWithStatusInformation = New WIC.Windows.Common.frmReportDialogWithStatusInformation

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Public Property ApplicationMode() As WIC.Common.Utilities.ApplicationModeType
        Get
            Return mApplicationMode
        End Get
        Set(ByVal Value As WIC.Common.Utilities.ApplicationModeType)
            mApplicationMode = Value
        End Set
    End Property

    Public Property ReportNameType() As ClinicReportTypeEnum
        Get
            Return mReportNameType
        End Get
        Set(ByVal Value As ClinicReportTypeEnum)
            mReportNameType = Value
        End Set
    End Property

    Public Property InventoryLocation() As InventoryLocation
        Get
            Return mInventoryLocation
        End Get
        Set(ByVal Value As InventoryLocation)
            mInventoryLocation = Value
        End Set
    End Property
#Region " ReportDialog Setup "

    ''' <summary>
    ''' The parameter shadows the ReportDialog field. Each CType succeeds only if the dialog is, or
    ''' derives from, the named dialog type; a failed cast is rethrown. The Finally still restores
    ''' the default cursor.
    ''' </summary>
    Private Sub SettingReportDialogWithStatusInformation(ByVal ReportDialog As WIC.Windows.Common.frmReportDialogWithStatusInformation)
        Try
            With CType(ReportDialog, WIC.Windows.Common.frmReportDialogWithAddressLabels)
                .CtlAddressLabels.Dock = DockStyle.Bottom
            End With

            With CType(ReportDialog, WIC.Windows.Common.frmReportDialogWithDateRange).grpDateRange
                .Dock = DockStyle.None
                .Location = New System.Drawing.Point(8, 110)
                .Width = 400
            End With

            ' Placed below the date range group, which sits at y 110, so the status panel does not
            ' overlap it.
            ReportDialog.pnlStatusInformation.Location = New System.Drawing.Point(16, 168)

            With CType(ReportDialog, WIC.Windows.Common.frmReportDialogWithDestination)

                .CtlNoticeType.Visible = True
            End With

        Catch exp As System.Exception
            Throw (exp)

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Splits the comma-separated clinic ids, so "12,15" becomes {"12","15"}, and queries check
    ''' pickup items only when the selected row's index is 8. ResultCollectionCount is set only for
    ''' a non-empty result; otherwise it keeps the value it came with. An empty selection makes
    ''' SelectedItems(0) throw, and HandleException reports it.
    ''' </summary>
    Private Sub ReportDialog_OnRefresh(ByVal Sender As Object, ByVal e As WIC.Common.ReportDialogEventArgs) Handles ReportDialog.OnRefresh
        Dim mClinicCollection As WIC.Participant.CheckPickupListItems
        Try
            Dim clinicIds As String = e.SelectedClinicIds
            Dim listClinicIds() As String = clinicIds.Split(New Char() {","c})

            If Me.lstReportSelection.SelectedItems(0).Index = 8 Then
                mClinicCollection = Instance.ParticipantServicesAgent().GetCheckPickupListItems(listClinicIds, e.StartDate, e.EndDate, mAgencyID)
                If Not mClinicCollection Is Nothing AndAlso mClinicCollection.Count > 0 Then
                    e.ResultCollectionCount = mClinicCollection.Count
                End If
            End If
        Catch exp As System.Exception
            HandleException(exp, Me.Text)
        Finally
            mClinicCollection = Nothing
        End Try
    End Sub
    Private Sub GetStaffMember()
        Dim mAuthenticationManager As New AuthenticationManager
        Dim mUserProfile As New UserProfile

        Try
            mUserProfile = Instance.SystemServicesAgent().GetUserProfile(mAuthenticationManager.CurrentUser.UserId)

        Catch exp As System.Exception
            HandleException(exp, Me.Text)
        Finally
            mAuthenticationManager = Nothing
            mUserProfile = Nothing
        End Try
    End Sub
    Private Sub AddItemsToClinicReportList()
        Try

            ' Only one of the two entries is ever added: the agency report needs Print on
            ' FoodDistributionReports, and everyone else sees the food center report.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Print, FeatureTypeEnum.FoodDistributionReports) Then
                AddItemToList(FoodDistributionReportAgency, FoodDistributionReportAgencySubItemText)
            Else
                AddItemToList(FoodDistributionReportFoodCenter, FoodDistributionReportFoodCenterSubItemText)
            End If
            ' Sorts on column 0, the report name, not on the description.
            Me.lstReportSelection.ListViewItemSorter = New ListViewItemComparer(0)
            Me.lstReportSelection.Sort()
        Catch exp As System.Exception
            HandleException(exp, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Rows added without an invoker get a Nothing Tag, which sends lstReportSelection_DoubleClick
    ''' to its Select Case on the row text.
    ''' </summary>
    Private Sub AddItemToList(ByVal reportName As String, ByVal reportDesc As String, Optional ByRef invoker As ReportInvoker = Nothing)
        Try
            Dim lvItem As System.Windows.Forms.ListViewItem = Me.lstReportSelection.Items.Add(reportName, 0)
            lvItem.SubItems.Add(reportDesc)
            lvItem.Tag = invoker
        Catch exp As System.Exception
            HandleException(exp, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Uses the invoker's own name and description and keeps the invoker in the Tag, so a
    ''' double-click calls its CreateReport directly.
    ''' </summary>
    Private Sub AddItemToList(ByVal invoker As ReportInvoker)
        Try
            AddItemToList(invoker.ReportName, invoker.ReportDescription, invoker)
        Catch exp As System.Exception
            HandleException(exp, Me.Text)
        End Try
    End Sub


    Private Sub frmGenerateReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The wait cursor stays on through list building; the Finally resets it even when
        ' HandleException has reported a failure.
        Me.Cursor = Cursors.WaitCursor

        Try
            ' The help file path is relative to the application's base directory, one folder up,
            ' and F1 opens the topic id set on the next lines.
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\directd.chm"
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "800400")

            mResourceManager = New WIC.Common.ResourceManager
            Dim mAuthenticationManager As New AuthenticationManager
            Me.Text = WindowTitle
            Me.Icon = mResourceManager.GetIcon(4042D)
            AddItemsToClinicReportList()


        Catch exp As System.Exception
            HandleException(exp, Me.Text)
        Finally

            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub lstReportSelection_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstReportSelection.DoubleClick
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Throws when no row is selected; the Catch passes that to HandleException and the
            ' Finally restores the cursor.
            Dim lvItem As ListViewItem = lstReportSelection.SelectedItems(0)
            Dim oInvoker As Object = lvItem.Tag
            ' A Tag holding a ReportInvoker takes priority over the text match below.
            If Not oInvoker Is Nothing AndAlso TypeOf (oInvoker) Is WIC.Windows.Reporting.ReportInvoker Then
                CType(oInvoker, WIC.Windows.Reporting.ReportInvoker).CreateReport()
            Else
                Select Case lvItem.Text
                    Case FoodDistributionReportFoodCenter
                        ' Permission is checked again here at run time, not only when the list is
                        ' filled; the food center and state cases both test
                        ' FoodDistributionReportsFoodCenters.
                        If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Print, FeatureTypeEnum.FoodDistributionReportsFoodCenters)) Then
                            GenerateFoodCenterFoodDistributionReport()
                        Else
                            MsgBox(ResourceManager.GetString(5109D, New String() {"Generate", "Reports"}), MsgBoxStyle.Exclamation, Me.Text)
                        End If
                    Case FoodDistributionReportAgency
                        If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Print, FeatureTypeEnum.FoodDistributionReports)) Then
                            GenerateAgencyFoodDistributionReport()
                        Else
                            MsgBox(ResourceManager.GetString(5109D, New String() {"Generate", "Reports"}), MsgBoxStyle.Exclamation, Me.Text)
                        End If
                    Case FoodDistributionReportState
                        If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Print, FeatureTypeEnum.FoodDistributionReportsFoodCenters)) Then
                            GenerateStateFoodDistributionReport()
                        Else
                            MsgBox(ResourceManager.GetString(5109D, New String() {"Generate", "Reports"}), MsgBoxStyle.Exclamation, Me.Text)
                        End If
                End Select
            End If
        Catch exp As System.Exception
            HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Any failure while reading the current user yields an empty string instead of an exception.
    ''' </summary>
    Private Shared Function GetUserName() As String
        Try
            Dim mAuthenticationManager As New AuthenticationManager
            Return (mAuthenticationManager.CurrentUser.FullName)
        Catch exp As System.Exception
            Return (String.Empty)
        End Try
    End Function

    ''' <summary>
    ''' Trims the user name and, when exactly one character lies between the first two spaces, puts
    ''' a period after it. Example: "Ann B Cole" gives 1-based InStr positions 4 and 6; since 6 = 4
    ''' + 2, the 0-based Insert at 5 yields "Ann B. Cole". A name with no space, or with only one
    ''' space, comes back trimmed and otherwise unchanged.
    ''' </summary>
    Private Shared Function GetFullName() As String
        Dim name As String = String.Empty
        Dim nameFirstLast As String = String.Empty
        Dim firstSpace As Int32 = -1
        Dim secondSpace As Int32 = -1

        name = GetUserName()
        If Not String.IsNullOrEmpty(name) Then
            nameFirstLast = Trim(name)
            firstSpace = InStr(1, nameFirstLast, " ")
            ' The length guard keeps the second search from starting past the end when the first
            ' space is the last or next-to-last character; secondSpace then stays -1 and never
            ' matches.
            If firstSpace > 0 AndAlso nameFirstLast.Length > firstSpace + 1 Then
                secondSpace = InStr(firstSpace + 1, nameFirstLast, " ")
            End If
            If secondSpace = firstSpace + 2 Then
                nameFirstLast = nameFirstLast.Insert(firstSpace + 1, ".")
            End If
        End If
        Return (nameFirstLast)
    End Function
    ''' <summary>
    ''' The three Generate methods differ only in the CrystalReportTypeEnum value they pass, and
    ''' each hands the form's icon to the invoker.
    ''' </summary>
    Private Sub GenerateFoodCenterFoodDistributionReport()
        Dim invoker As New WIC.Windows.Participant.FoodCenterUPCReportInvoker(CrystalReportTypeEnum.FoodCenterToAgency, Me.Icon)
        invoker.CreateReport()
    End Sub
    Private Sub GenerateAgencyFoodDistributionReport()
        Dim invoker As New WIC.Windows.Participant.FoodCenterUPCReportInvoker(CrystalReportTypeEnum.AgencyToProxy, Me.Icon)
        invoker.CreateReport()
    End Sub
    Private Sub GenerateStateFoodDistributionReport()
        Dim invoker As New WIC.Windows.Participant.FoodCenterUPCReportInvoker(CrystalReportTypeEnum.StateToAgency, Me.Icon)
        invoker.CreateReport()
    End Sub

End Class
