' Shows one household's representative-change history in a read-only grid. On load, BindDataGrid
' first defines the columns. DisplayHouseholdHistory then fetches the "Representative" records for
' SelectedHouseholdId through the participant service agent, sorts them and binds them. Any
' failure in either step is reported through HandleException rather than thrown. The OK button
' only sets the dialog result.
Imports WIC.Windows.Common
Imports WIC.Participant
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' Shows the changes made to a household's authorized and alternate representatives, newest
''' first: the household history records of change type "Representative".
''' </summary>
Public Class frmHouseholdHistoryRepresentative

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Private Constants"
    ''' <summary>
    ''' The grid applies a table style only when its MappingName equals the bound list's name, which
    ''' here is the HouseholdHistorys collection type.
    ''' </summary>
    Private Const MappingName As String = "HouseholdHistorys"
    Private Const FormText As String = "Display Household Representative History"
    Private Const RepresentativeChangeType As String = "Representative"
#End Region

#Region "Private Member Vars"
    Private mSelectedHouseholdId As String
#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Must be set before the form loads, because loading fetches the history for this household
    ''' id.
    ''' </summary>
    Public Property SelectedHouseholdId() As String
        Get
            Return Me.mSelectedHouseholdId
        End Get
        Set(ByVal value As String)
            Me.mSelectedHouseholdId = value
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Each column maps a record field to a header and a pixel width. A field name that the records
    ''' do not expose produces a column with no data.
    ''' </summary>
    Private Sub BindDataGrid()
        Dim tableStyle As New DataGridTableStyle
        tableStyle.RowHeadersVisible = False
        tableStyle.MappingName = Me.MappingName
        GuiUtils.AddColumnToTableStyle(tableStyle, "AUTHREPLASTNAME", "Rep. Last Name", 110, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "AUTHREPFIRSTNAME", "Rep. First Name", 110, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "AUTHREPMIDDLEINITIAL", "MI", 30, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "AUTHREPRELATIONSHIPDESC", "Relationship", 100, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "ALTREP1LASTNAME", "Alt. Rep. 1 Last Name", 110, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "ALTREP1FIRSTNAME", "Alt. Rep. 1 First Name", 110, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "ALTREP1RELATIONSHIPDESC", "Alt. Rep. 1 Relationship", 100, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "ALTREP2LASTNAME", "Alt. Rep. 2 Last Name", 110, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "ALTREP2FIRSTNAME", "Alt. Rep. 2 First Name", 110, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "ALTREP2RELATIONSHIPDESC", "Alt. Rep. 2 Relationship", 100, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "CREATEUSERID", "Changed By", 100, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "CREATEDTTM", "Change Date", 130, "", HorizontalAlignment.Left, False)
        dgHouseholdHistory.TableStyles.Add(tableStyle)
        ' Sorting is off so header clicks cannot undo the newest-first order.
        dgHouseholdHistory.AllowSorting = False
        ' With navigation off, the grid shows no child-relation links, so the user stays on the
        ' flat history list.
        dgHouseholdHistory.AllowNavigation = False
    End Sub

    Private Sub DisplayHouseholdHistory()
        ' SelectedHouseholdId is passed through as it is. When it was never set, whatever the
        ' service returns for an empty id is what gets shown.
        Dim histories As HouseholdHistorys = ServiceAgents.Instance.ParticipantServicesAgent().GetHouseholdHistorys(SelectedHouseholdId, RepresentativeChangeType)
        ' Newest change first, by creation date and time.
        histories.Sort("CreateDtTm", SortDirection.Descending)
        Me.dgHouseholdHistory.DataSource = histories
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub frmHouseholdHistoryRepresentative_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The wait cursor is set outside Try, and Finally restores the default cursor whether or
        ' not the fetch succeeds.
        Me.Cursor = Cursors.WaitCursor
        Me.Text = FormText
        Try
            Me.BindDataGrid()
            Me.DisplayHouseholdHistory()
        Catch ex As Exception
            ' A failed load leaves the form open with column headers but no rows.
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Setting DialogResult closes a form shown with ShowDialog and hands OK back to the
        ' caller.
        Me.DialogResult = DialogResult.OK
    End Sub

#End Region

End Class
