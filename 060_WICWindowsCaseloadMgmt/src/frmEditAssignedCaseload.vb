' Loads one caseload as XML from the participant service into a caseload object. Its per-status
' assigned counts are copied into a three-column DataTable bound to the grid, and a label keeps
' their total. On OK the edited counts are written back into that same object by row index, the
' total is set, and the object is saved as XML. ForClinic chooses the clinic or agency path at
' each step, and the form must have loaded before OK, because the table is built on Load. Errors
' go to HandleException and leave the dialog open.
Option Explicit On

Imports WIC.CaseloadMgmt
Imports WIC.Common
Imports WIC.ServiceAgents.ServiceInstance

''' <summary>
''' Edits the assigned caseload of one clinic (IsClinicCaseLoad "True": AgencyId and ClinicId)
''' or of one agency (AgencyId): the assigned count of each WIC status. The total is the sum of
''' the status counts. After OK the saved caseload is read through ClinicCaseLoad or
''' AgencyCaseLoad.
''' </summary>
Partial Public Class frmEditAssignedCaseload
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Column names used both to build the table and to read its cells back.
    ''' </summary>
    Private Const StatusColumnName As String = "WicStatus"
    Private Const BreastfeedingColumnName As String = "IsInfantFullyBreastFeeding"
    Private Const AssignedColumnName As String = "AssignedCaseLoad"
    Private Const TableMappingName As String = "StatusAssignedCaseLoads"

    ''' <summary>
    ''' Defaults to "False", so a form whose IsClinicCaseLoad is never set loads and saves the
    ''' agency caseload.
    ''' </summary>
    Private mIsClinicCaseLoad As String = Boolean.FalseString
    Private mClinicId As String = String.Empty
    Private mAgencyId As String = String.Empty
    ''' <summary>
    ''' Both objects exist from construction. Only the one ForClinic chooses is filled and saved;
    ''' the other keeps its constructed state.
    ''' </summary>
    Private mClinicCaseLoad As New ClinicCaseLoad
    Private mAgencyCaseLoad As New AgencyCaseLoad
    Private mStatusTable As DataTable

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "Properties"

    ''' <summary>"True" edits a clinic's caseload, anything else an agency's.</summary>
    Public Property IsClinicCaseLoad() As String
        Get
            Return mIsClinicCaseLoad
        End Get
        Set(ByVal Value As String)
            mIsClinicCaseLoad = Value
        End Set
    End Property

    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public ReadOnly Property ClinicCaseLoad() As ClinicCaseLoad
        Get
            Return mClinicCaseLoad
        End Get
    End Property

    Public ReadOnly Property AgencyCaseLoad() As AgencyCaseLoad
        Get
            Return mAgencyCaseLoad
        End Get
    End Property

    Private ReadOnly Property ForClinic() As Boolean
        Get
            ' The compare ignores case, so "true" or "TRUE" picks the clinic path; "1", an empty
            ' string or Nothing pick the agency path.
            Return String.Compare(mIsClinicCaseLoad, Boolean.TrueString, True) = 0
        End Get
    End Property

#End Region

#Region "Methods"

    Private Sub LoadCaseLoad()
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim statuses As IList

        If ForClinic Then
            translator.fromXML(ParticipantServices.GetClinicCaseLoad(mAgencyId, mClinicId), CType(mClinicCaseLoad, Object))
            statuses = mClinicCaseLoad.ClinicStatusAssignedCaseLoads
            Me.Text = "Edit Assigned Caseload(Clinic) " & mClinicId
        Else
            translator.fromXML(ParticipantServices.GetAgencyCaseLoad(mAgencyId), CType(mAgencyCaseLoad, Object))
            statuses = mAgencyCaseLoad.StatusAssignedCaseLoads
            Me.Text = "Edit Assigned Caseload(Agency) " & mAgencyId
        End If

        ' Rows are added in list order, and btnOK_Click relies on row i matching status item i.
        mStatusTable = New DataTable(TableMappingName)
        ' Only the count column is editable, and it rejects DBNull, so CInt in TotalOfStatuses and
        ' btnOK_Click never meets an empty cell.
        mStatusTable.Columns.Add(StatusColumnName, GetType(String)).ReadOnly = True
        mStatusTable.Columns.Add(BreastfeedingColumnName, GetType(Boolean)).ReadOnly = True
        mStatusTable.Columns.Add(AssignedColumnName, GetType(Integer)).AllowDBNull = False
        For Each status As Object In statuses
            ' The list items are Object, so their members are read by late binding.
            mStatusTable.Rows.Add(New Object() {status.WicStatus, status.IsInfantFullyBreastFeeding, status.AssignedCaseLoad})
        Next
        dgStatusCaseload.DataSource = mStatusTable
        ShowTotal()
    End Sub

    Private Function TotalOfStatuses() As Integer
        ' Sums every row, so counts 120, 45 and 0 give 165 and an empty list gives 0; negative
        ' counts are summed too until Verify rejects them.
        Dim total As Integer = 0
        For Each row As DataRow In mStatusTable.Rows
            total += CInt(row(AssignedColumnName))
        Next
        Return total
    End Function

    Private Sub ShowTotal()
        ' The format adds group separators, so 1234 shows as "1,234" and 0 as "0".
        lblTotalValue.Text = Format(TotalOfStatuses(), "#,##0")
    End Sub

    Private Sub Verify()
        Dim rules As New DRALENIA.BPDS.Rules
        ClearHalo()
        ' Only negative counts are rejected, and the loop stops at the first one, so several
        ' negative rows still produce a single message.
        For Each row As DataRow In mStatusTable.Rows
            If CInt(row(AssignedColumnName)) < 0 Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                    ResourceManager.GetString(10139D).Replace("{control label}", "Assigned caseload of " & CStr(row(StatusColumnName))), _
                    "", CStr(dgStatusCaseload.Tag)))
                Exit For
            End If
        Next
        If rules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(rules)
        End If
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub frmEditAssignedCaseload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            LoadCaseLoad()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The total refreshes only when the current cell moves. The check covers the event firing
    ''' before Load has built the table, or after a failed load.
    ''' </summary>
    Private Sub dgStatusCaseload_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgStatusCaseload.CurrentCellChanged
        If Not mStatusTable Is Nothing Then ShowTotal()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim xml As String = String.Empty
        Dim statuses As IList
        Dim assigned As AssignedCaseLoad

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Ends an edit still open in the grid, so its value is in the table.
            Me.BindingContext(mStatusTable).EndCurrentEdit()
            ' Verify throws before anything is copied, so invalid input leaves the caseload object
            ' unchanged.
            Verify()

            If ForClinic Then
                statuses = mClinicCaseLoad.ClinicStatusAssignedCaseLoads
                assigned = mClinicCaseLoad.ClinicAssignedCaseLoad
            Else
                statuses = mAgencyCaseLoad.StatusAssignedCaseLoads
                assigned = mAgencyCaseLoad.AssignedCaseLoad
            End If
            ' Copies by position. This holds only while the table keeps the list's rows, count and
            ' order; if the table has fewer rows, Rows(i) throws.
            For i As Integer = 0 To statuses.Count - 1
                statuses(i).AssignedCaseLoad = CInt(mStatusTable.Rows(i)(AssignedColumnName))
            Next
            ' The stored total is always recomputed from the rows, not taken from the label.
            assigned.TotalAssignedCaseLoad = TotalOfStatuses()

            If ForClinic Then
                translator.toXML(CType(mClinicCaseLoad, Object), xml)
                ParticipantServices.SaveClinicCaseLoad(xml)
            Else
                ' The object is already updated in memory, so if the save throws, AgencyCaseLoad
                ' or ClinicCaseLoad still returns the unsaved edits.
                translator.toXML(CType(mAgencyCaseLoad, Object), xml)
                ParticipantServices.SaveAgencyCaseLoad(xml)
            End If

            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
            ' None keeps the modal dialog open after an error, so the user can correct the counts
            ' and retry.
            Me.DialogResult = DialogResult.None
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
