' Shows one household's address history in a read-only grid, newest change first. When the form
' loads, it picks a help file for the current application mode, sets up the grid's twelve-column
' layout and then fetches the records from the participant service. SelectedHouseholdId must be
' set before the form loads, because the fetch reads it then. Errors from the setup and the fetch
' are passed back to the Load handler, which reports them with the form title.
Imports WIC.Windows.Common
Imports WIC.Participant
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Shared
Imports WIC.Windows.Common.Utilities

Public Class frmHouseholdHistory

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Private Constants"
    ''' <summary>
    ''' The grid uses the column layout only when this name matches the mapping name of the bound
    ''' HouseholdHistorys list.
    ''' </summary>
    Private Const MappingName As String = "HouseholdHistorys"
    Private Const FormText As String = "Display Household History"
    Private Const WhiteSpace As Char = " "c
    Private Const WhiteSpaceReplacer As Char = "$"c

#End Region
#Region "Private Member Vars"
    ''' <summary>
    ''' Household key passed to the service during Load. The caller sets it before showing the form.
    ''' </summary>
    Private mSelectedHouseholdId As String
    Private mSelectedHouseholdHistory As HouseholdHistory
    ''' <summary>
    ''' Holds the full list as returned and sorted. The grid is bound to a copy, not to this field.
    ''' </summary>
    Private mSelectedHouseholdHistorys As HouseholdHistorys

#End Region

#Region "Public Properties"

    Public Property SelectedHouseholdId() As String
        Get
            Return Me.mSelectedHouseholdId
        End Get
        Set(ByVal value As String)
            Me.mSelectedHouseholdId = value
        End Set
    End Property

    Public Property SelectedHouseholdHistory() As HouseholdHistory
        Get
            Return Me.mSelectedHouseholdHistory
        End Get
        Set(ByVal value As HouseholdHistory)
            Me.mSelectedHouseholdHistory = value
        End Set
    End Property

    Public Property SelectedHouseholdHistorys() As HouseholdHistorys
        Get
            Return Me.mSelectedHouseholdHistorys
        End Get
        Set(ByVal value As HouseholdHistorys)
            Me.mSelectedHouseholdHistorys = value
        End Set
    End Property


#End Region

#Region "Private Methods"


    ''' <summary>
    ''' Builds one table style with twelve columns. Sorting is turned off so that users cannot
    ''' reorder rows away from the newest-first order set by DisplayHouseholdHistory.
    ''' </summary>
    Private Sub BindDataGrid()
        Dim tableStyle As New DataGridTableStyle
        Try
            tableStyle.RowHeadersVisible = False
            tableStyle.MappingName = Me.MappingName
            GuiUtils.AddColumnToTableStyle(tableStyle, "ADDRESS", "Address", 200, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "STATE", "State", 50, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "FORMATTEDZIP", "Zip", 80, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "COUNTYCODE", "County", 50, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "LEGALMUNICIPALITYCODE", "Legal Municipality", 100, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "LOCALMUNICIPALITYCODE", "Local Municipality", 100, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "MAILADDRESS", "Mailing Address", 200, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "MAILCITY", "Mailing City", 70, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "MAILSTATE", "Mailing State", 70, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "FORMATTEDMAILZIP", "Mailing Zip", 80, "#####-9999", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "CREATEUSERID", "Changed By", 100, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "CREATEDTTM", "Change Date", 130, "", HorizontalAlignment.Left, False)
            ' The style is added before any DataSource is set, which is why Load calls this method
            ' before DisplayHouseholdHistory.
            dgHouseholdHistory.TableStyles.Add(tableStyle)

            dgHouseholdHistory.AllowSorting = False
            dgHouseholdHistory.AllowNavigation = False
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the household's records, sorts them by CreateDtTm descending and copies them in that
    ''' order into a new collection that becomes the grid's source. For example, a record changed
    ''' later appears above one changed earlier.
    ''' </summary>
    Private Sub DisplayHouseholdHistory()
        Dim mySelectedHouseholdHistorysByCreateDate As New HouseholdHistorys
        Dim o As HouseholdHistory
        Try
            mSelectedHouseholdHistorys = ServiceAgents.Instance.ParticipantServicesAgent().GetHouseholdHistorys(SelectedHouseholdId, "Address")
            Me.mSelectedHouseholdHistorys.Sort("CreateDtTm", SortDirection.Descending)
            ' SelectedHouseholdHistorys returns the same field that was just sorted, so items are
            ' added in descending order.
            For Each o In SelectedHouseholdHistorys
                mySelectedHouseholdHistorysByCreateDate.Add(o)
            Next
            Me.dgHouseholdHistory.DataSource = mySelectedHouseholdHistorysByCreateDate
        Catch ex As Exception
            Throw ex
        Finally
            ' This only clears the local variable. The grid keeps the collection through its
            ' DataSource.
            mySelectedHouseholdHistorysByCreateDate = Nothing
        End Try
    End Sub

#End Region
#Region "Event Handlers"
    Private Sub frmHouseholdHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'UAT182 bug 726 reopened - change help to the web help - do do only when running as a 'stand alone
        'Help file has new name, help integration uses help file names.
        ' This test is true when this executable is run from WIC workstation
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.WorkstationMode Then
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WORKSTATION, WIC.Common.HelpIntegration.MainExecutableModeEnum.HTMLHELP)
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "7251")
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ServiceDeliveryMode Then
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WORKSTATION, WIC.Common.HelpIntegration.MainExecutableModeEnum.WEBHELP)
            Me.HelpProvider1.SetHelpKeyword(Me, "Common\Display_Household_History__SCREEN.htm")
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.AslCase Then
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WORKSTATION, WIC.Common.HelpIntegration.MainExecutableModeEnum.ASLCASE)
        End If

        ' The wait cursor lasts through layout and fetch. The Finally block restores it even when
        ' either step fails.
        Me.Cursor = Cursors.WaitCursor
        Me.Text = FormText

        Try
            Me.BindDataGrid()
            Me.DisplayHouseholdHistory()

        Catch ex As Exception
            ' Failures from BindDataGrid or DisplayHouseholdHistory end here, so the form still
            ' opens, possibly with an empty grid.
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Setting DialogResult closes the form when it was shown with ShowDialog.
        Me.DialogResult = DialogResult.OK
    End Sub

#End Region

End Class
