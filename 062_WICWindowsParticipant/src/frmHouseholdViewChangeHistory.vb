' Shows the household ID changes recorded for one state WIC ID in a grid. On load the form sets
' its icon and title, empties the grid, and adds a four-column table style. It then fetches the
' changes through the participant services agent, replaces each reason code with its description,
' cuts each date to the day, sorts the list and binds it. StateWicId must be set before the form
' loads, because the fetch reads it during Load.
Imports WIC.Participant
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports DRALENIA.BPDS


Partial Public Class frmHouseholdViewChangeHistory
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region "MemberVariable"
    ''' <summary>
    ''' Identifies whose history is fetched; it is read only when the grid is populated during Load.
    ''' </summary>
    Private mStateWicId As String

    Private Const FormTitle As String = "View Household ID Change History"
    ''' <summary>
    ''' The grid applies the style only when this name matches the name it uses for the bound
    ''' HouseholdIdChanges list.
    ''' </summary>
    Private Const TableMappingName As String = "HouseholdIdChanges"
    Private Const CreateDateColumnWidth As Integer = 90
    Private Const OldHouseholdIdColumnWidth As Integer = 125
    Private Const NewHouseholdIdColumnWidth As Integer = 125
    Private Const ReasonForChangeColumnWidth As Integer = 175
    ''' <summary>
    ''' These four names must match properties of HouseholdIdChange, because each grid column binds
    ''' to one.
    ''' </summary>
    Private Const CreateDateColumnName As String = "CreateDate"
    Private Const OldHouseholdIdColumnName As String = "OldHouseholdId"
    Private Const NewHouseholdIdColumnName As String = "NewHouseholdId"
    Private Const ReasonForChangeColumnName As String = "ChangeReasonCode"
    Private Const CreateDateDisplayName As String = "Date"
    Private Const OldHouseholdIdDisplayName As String = "Old Household ID"
    Private Const NewHouseholdIdDisplayName As String = "New Household ID"
    Private Const ReasonForChangeDisplayName As String = "Reason for Change"
#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

#Region "Properties"
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value

        End Set
    End Property
#End Region

#Region "Methods"

    ''' <summary>
    ''' Unbinds the old data and drops old styles, so the style added next is the only one.
    ''' </summary>
    Private Sub ClearDataGrid()
        Try
            dgHouseholdIdChangeHis.DataSource = Nothing
            dgHouseholdIdChangeHis.TableStyles.Clear()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    Private Sub AddHouseholdIdChangeGrid()
        Dim tableStyle As DataGridTableStyle = New DataGridTableStyle
        Try

            tableStyle.RowHeadersVisible = False
            tableStyle.MappingName = TableMappingName
            ' Dates show as month/day/year and are centered; the three text columns have no format
            ' string.
            Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, CreateDateColumnName, CreateDateDisplayName, CreateDateColumnWidth, "MM/dd/yyyy", HorizontalAlignment.Center, False)
            Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, OldHouseholdIdColumnName, OldHouseholdIdDisplayName, OldHouseholdIdColumnWidth, "", HorizontalAlignment.Left, False)
            Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, NewHouseholdIdColumnName, NewHouseholdIdDisplayName, NewHouseholdIdColumnWidth, "", HorizontalAlignment.Left, False)
            Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, ReasonForChangeColumnName, ReasonForChangeDisplayName, ReasonForChangeColumnWidth, "", HorizontalAlignment.Left, False)

            dgHouseholdIdChangeHis.TableStyles.Add(tableStyle)
            ' Stops the user from following child relations out of this list.
            dgHouseholdIdChangeHis.AllowNavigation = False

            tableStyle = Nothing
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    Private Sub PopulateHouseholdIdChangeGrid()
        Dim myHouseholdIdChanges As WIC.Participant.HouseholdIdChanges
        Try
            ' StateWicId is passed as it stands, so it must be set before Load runs.
            myHouseholdIdChanges = ServiceAgents.Instance.ParticipantServicesAgent.GetHouseholdIdChanges(StateWicId)

            Dim myHouseholdIdChange As WIC.Participant.HouseholdIdChange
            For Each myHouseholdIdChange In myHouseholdIdChanges
                ' Overwrites the code in place with its dictionary description, so the
                ' ChangeReasonCode column shows readable text.
                myHouseholdIdChange.ChangeReasonCode = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ChangeReason, myHouseholdIdChange.ChangeReasonCode, False)
                ' The round trip through the short date string drops the time of day, so 3:15 PM
                ' on a date becomes midnight of that date.
                myHouseholdIdChange.CreateDate = CDate(myHouseholdIdChange.CreateDate.ToShortDateString)
            Next

            ' Sorts by CreateDate ascending, so the oldest change is listed first.
            myHouseholdIdChanges.Sort(CreateDateColumnName, SortDirection.Ascending)

            dgHouseholdIdChangeHis.DataSource = myHouseholdIdChanges

            ' Highlights the first row, but only when at least one change exists.
            If myHouseholdIdChanges.Count > 0 Then
                dgHouseholdIdChangeHis.Select( 0 )
            End If

            dgHouseholdIdChangeHis.Refresh()
        Catch ex As Exception
            Throw (ex)
        Finally
            myHouseholdIdChanges = Nothing
        End Try
    End Sub

#End Region

#Region "Form Events"
    Private Sub frmViewHouseholdIDChangeHis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Finally block restores the cursor even if loading fails.
        Cursor = Cursors.WaitCursor
        Dim myResourceManager As New WIC.Common.ResourceManager
        Try
            Me.Icon = myResourceManager.GetIcon(4003)
            Me.Text = FormTitle
            ' The order matters: the grid is cleared before the style is added, and the style is
            ' added before the data is bound.
            ClearDataGrid()
            AddHouseholdIdChangeGrid()
            PopulateHouseholdIdChangeGrid()
        Catch ex As Exception
            ' Exceptions rethrown by the helpers are all reported here under the form's title.
            HandleException(ex, Me.Text)
        Finally
            myResourceManager = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
