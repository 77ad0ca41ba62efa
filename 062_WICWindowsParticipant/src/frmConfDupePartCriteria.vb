' Shows the duplicate-participant matching criteria in a grid and lets staff edit them, or only
' view them in view mode. The constructor sets the mode, loads the criteria dataset from the
' participant service agent and picks a help file. Load binds the grid. ResetCellsEnabledDisabled
' then locks or unlocks each row's option cells from its data type and include flags, and it runs
' again whenever those flags change. Saving sends only modified rows, and closing offers to save
' when mDataHasChanged is set outside view mode.
Imports WIC.Security
Imports WIC.Windows.Common
Imports WIC.[Shared]
Imports WIC.Common.HelpIntegration
Public Class frmConfDupePartCriteria
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Each value equals a grid column name, so cells and columns can be looked up by name with
    ''' these fields.
    ''' </summary>
    Private Class dgvCols
        Public Shared FieldCriteriaID As String = "FieldCriteriaID"
        Public Shared DisplayName As String = "DisplayName"
        Public Shared TableName As String = "TableName"
        Public Shared ColumnName As String = "ColumnName"
        Public Shared DataType As String = "DataType"
        Public Shared IncludeInDisplay As String = "IncludeInDisplay"
        Public Shared SortOrder As String = "SortOrder"
        Public Shared IncludeInCompare As String = "IncludeInCompare"
        Public Shared CharacterMatchLimit As String = "CharacterMatchLimit"
        Public Shared DateMatchVariance As String = "DateMatchVariance"
        Public Shared RemoveSpacesAndSpecial As String = "RemoveSpacesAndSpecial"
        Public Shared TypeOfCompare As String = "TypeOfCompare"
    End Class

#Region "Properties"

    ''' <summary>
    ''' Loaded in LoadData and bound to the grid in SetData; its row states decide which rows
    ''' SaveChanges sends.
    ''' </summary>
    Private mDS As WIC.Participant.dsDuplicateParticipantConfiguration
    Private mFormMode As FormModeTypeEnum = FormModeTypeEnum.None

    Private Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Private ReadOnly Property CurrentStaffMember() As IStaffMember
        Get
            Return WIC.[Shared].Security.ApplicationManager.CurrentStaffMember
        End Get
    End Property
#End Region

#Region " Windows Form Designer generated code "

    Public Sub New(ByVal FormIcon As System.Drawing.Icon, ByVal FormTitle As String, ByVal ViewMode As Boolean, ByVal StateOffice As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The null-conditional gives Nothing when no icon is passed; otherwise the form gets its
        ' own copy of the caller's icon.
        Me.Icon = CType(FormIcon?.Clone, System.Drawing.Icon)
        Me.Text = FormTitle
        ' Runs after the title is set, so in view mode the fixed view title replaces FormTitle.
        Me.SetFormMode(ViewMode)
        Call LoadData()

        ' These styles are assigned per cell by DisableEnableCell: grey for locked cells, white
        ' for editable ones.
        StyleRO.BackColor = System.Drawing.Color.Gainsboro
        StyleNorm.BackColor = System.Drawing.Color.White

        ' ** context sensitive help **
        Dim FormHelpProvider As New HelpProvider
        ' View mode uses the office or web help file depending on StateOffice. Edit mode uses the
        ' admin help file. Each case opens a fixed topic ID.
        If ViewMode Then
            If StateOffice Then
                FormHelpProvider.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(MainExecutableEnum.WICOffice, MainExecutableModeEnum.Normal)
            Else
                FormHelpProvider.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(MainExecutableEnum.WICWeb, MainExecutableModeEnum.Normal)
            End If
            FormHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            FormHelpProvider.SetHelpKeyword(Me, "97000")
        Else
            FormHelpProvider.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(MainExecutableEnum.WICAdmin, MainExecutableModeEnum.Normal)
            FormHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            FormHelpProvider.SetHelpKeyword(Me, "403100")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Only the true case changes anything; otherwise FormMode stays None, which the close prompt
    ''' still treats as editable.
    ''' </summary>
    Private Sub SetFormMode(ByVal ViewMode As Boolean)
        If ViewMode Then
            Me.FormMode = FormModeTypeEnum.ViewMode
            Me.Text = "View Duplicate Participant Criteria"
            Me.btnOK.Visible = False
            Me.btnCancel.Text = "Close"
            Me.DGV.ReadOnly = True
            Me.ChkIncludeInDisplay.Enabled = False
        End If
    End Sub
    Private Sub LoadData()
        Dim DT As New DataTable
        DT.Columns.Add(New DataColumn("Key"))
        DT.Columns.Add(New DataColumn("Value"))
        ' Key and display text are the same, so the TypeOfCompare cell stores the visible text,
        ' for example "Soundex".
        DT.Rows.Add(New String() {"Exact", "Exact"})
        DT.Rows.Add(New String() {"Soundex", "Soundex"})
        DT.Rows.Add(New String() {"Double Metaphone", "Double Metaphone"})

        Me.TypeOfCompare.DataSource = DT
        Me.TypeOfCompare.DisplayMember = "Value"
        Me.TypeOfCompare.ValueMember = "Key"

        mDS = ServiceAgents.Instance.ParticipantServicesAgent.GetDuplicatePartCriteria
        ' Clears the row states of the fetched rows so that none count as Modified before the user
        ' edits.
        mDS.AcceptChanges()
    End Sub

    Private Sub frmConfDupePartCriteria_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
#Region "CheckChanges"
        ' The prompt appears only when the form is editable and an edit was flagged. A failed save
        ' is reported, and the form still closes because the close is not cancelled.
        If FormMode <> FormModeTypeEnum.ViewMode AndAlso _
            Me.mDataHasChanged AndAlso _
            Me.AskSaveChanges(WIC.Common.ResourceManager.GetString(10640D), Me.Text) = System.Windows.Forms.DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Try
                Call SaveChanges()
            Catch ex As Exception
                Me.HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
#End Region
    End Sub

    Private Sub frmConfDupePartCriteria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        For Each VCol As DataGridViewColumn In Me.DGV.Columns
            VCol.HeaderCell.Style.Alignment = VCol.DefaultCellStyle.Alignment
        Next
        SetData()
        ' Resets row states again after binding, so SaveChanges sees only edits made from here on.
        Me.mDS.AcceptChanges()
        ResetCellsEnabledDisabled()
    End Sub
    Private Sub SetData()
        Me.DGV.DataSource = mDS.Tables(0)
        ResetCellsEnabledDisabled()
    End Sub
    Private Sub ResetCellsEnabledDisabled()
        Dim dLocked As Boolean
        Dim CurrDataType As String
        Dim CurrIncludeInCompare As String
        Dim CurrIncludeInDisplay As String
        For Each dr As DataGridViewRow In Me.DGV.Rows
            CurrIncludeInDisplay = dr.Cells(dgvCols.IncludeInDisplay).Value

            CurrIncludeInCompare = dr.Cells(dgvCols.IncludeInCompare).Value
            CurrDataType = dr.Cells(dgvCols.DataType).Value

            ' Rules for each row: CharacterMatchLimit is editable only for String rows compared
            ' with "Y", and DateMatchVariance only for Date rows compared. RemoveSpacesAndSpecial
            ' needs a String row that is displayed or compared. TypeOfCompare needs a non-Date row
            ' that is displayed or compared. Example: String, compare "N", display "Y" leaves the
            ' match limit locked while RemoveSpacesAndSpecial and TypeOfCompare are editable.
            dLocked = (CurrDataType <> "String" OrElse CurrIncludeInCompare <> "Y")
            DisableEnableCell(dr, dgvCols.CharacterMatchLimit, Not dLocked)

            dLocked = (CurrDataType <> "Date" OrElse CurrIncludeInCompare <> "Y")
            DisableEnableCell(dr, dgvCols.DateMatchVariance, Not dLocked)

            dLocked = (CurrDataType <> "String") OrElse _
                      (CurrIncludeInDisplay <> "Y" AndAlso CurrIncludeInCompare <> "Y")
            DisableEnableCell(dr, dgvCols.RemoveSpacesAndSpecial, Not dLocked)

            dLocked = (CurrIncludeInDisplay <> "Y" AndAlso CurrIncludeInCompare <> "Y") OrElse _
                      (CurrDataType = "Date")
            DisableEnableCell(dr, dgvCols.TypeOfCompare, Not dLocked)
        Next
    End Sub

    Private ReadOnly StyleRO As New DataGridViewCellStyle
    Private ReadOnly StyleNorm As New DataGridViewCellStyle
    Private mDataHasChanged As Boolean = False
    ''' <summary>
    ''' Locking sets ReadOnly and the grey style together, so a grey cell cannot be edited.
    ''' </summary>
    Private Sub DisableEnableCell(ByVal R As DataGridViewRow, ByVal ColName As String, ByVal Enable As Boolean)
        If Enable Then
            R.Cells(ColName).ReadOnly = False
            R.Cells(ColName).Style = StyleNorm
        Else
            R.Cells(ColName).ReadOnly = True
            R.Cells(ColName).Style = StyleRO
        End If
    End Sub
    Private Sub DGV_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellValueChanged
        ' Static, so the flag persists between calls; it stops the handler reacting to the
        ' sort-order values it changes itself.
        Static IsRecursing As Boolean = False

        If IsRecursing Then
            Exit Sub
        End If

        ' A negative row index is the header row, so there is no data to react to.
        If e.RowIndex < 0 Then Exit Sub
        mDataHasChanged = True
        Try
            Select Case e.ColumnIndex
                Case Me.DGV.Columns(dgvCols.IncludeInCompare).Index, _
                        Me.DGV.Columns(dgvCols.IncludeInDisplay).Index
                    ' Changing an include flag can lock or unlock other cells in the row, so the
                    ' locks are recomputed.
                    ResetCellsEnabledDisabled()
                    Exit Sub
                Case Me.DGV.Columns(dgvCols.SortOrder).Index
                    IsRecursing = True
                    Try
                        Dim NewSortOrderValue As Integer = CInt(Me.DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)

                        Dim RowsToAdjust As New List(Of Integer)
                        Dim ConflictSortOrderValue As Boolean = False
                        ' Finds whether another row already has the new order and collects every
                        ' other row whose order is equal or higher.
                        For Each dr As DataGridViewRow In Me.DGV.Rows
                            If dr.Index <> e.RowIndex Then
                                If Me.DGV.Rows(dr.Index).Cells(e.ColumnIndex).Value = NewSortOrderValue Then
                                    ConflictSortOrderValue = True
                                End If
                                If Me.DGV.Rows(dr.Index).Cells(e.ColumnIndex).Value >= NewSortOrderValue Then
                                    RowsToAdjust.Add(dr.Index)
                                End If
                            End If
                        Next

                        ' Rows shift only on a clash. Example: orders 1,2,3,4 with the fourth set
                        ' to 2 gives 1,3,4,2. Setting it to 5 instead shifts nothing.
                        If ConflictSortOrderValue Then
                            For Each row As Integer In RowsToAdjust
                                With Me.DGV.Rows(row).Cells(e.ColumnIndex)
                                    .Value += 1
                                End With
                            Next
                        End If
                    Catch ex As Exception
                        Me.HandleException(ex, Me.Text)
                    Finally
                        IsRecursing = False
                    End Try
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A checkbox cell normally commits only when the user leaves it. Committing while it is dirty
    ''' fires CellValueChanged at once, so the locks update as soon as the box is clicked.
    ''' </summary>
    Private Sub dgvSelect_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.CurrentCellDirtyStateChanged
        '' Commit the current cell
        Try
            Dim ColN As Integer = DGV.CurrentCellAddress.X
            Select Case ColN
                Case Me.DGV.Columns(dgvCols.IncludeInCompare).Index, _
                        Me.DGV.Columns(dgvCols.IncludeInDisplay).Index
                    If DGV.IsCurrentCellDirty Then
                        DGV.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Call SaveChanges()
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub SaveChanges()
        ' Pushes an unfinished cell edit into the dataset before row states are read.
        If DGV.IsCurrentCellInEditMode Then
            DGV.EndEdit()
        End If
        Dim ChangedDS As New WIC.Participant.dsDuplicateParticipantConfiguration
        For Each DR As WIC.Participant.dsDuplicateParticipantConfiguration.dtDuplicateParticipantConfigurationRow In mDS.Tables(0).Rows
            ' Only Modified rows are copied into a fresh dataset, and nothing is sent when none
            ' changed.
            If DR.RowState = DataRowState.Modified Then
                ChangedDS.dtDuplicateParticipantConfiguration.ImportRow(DR)
            End If
        Next
        If ChangedDS.Tables(0).Rows.Count > 0 Then
            ServiceAgents.Instance.ParticipantServicesAgent.SaveDuplicatePartCriteria(ChangedDS)
        End If
        mDataHasChanged = False
    End Sub
    Private Sub btnRunEOD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ServiceAgents.Instance.ParticipantServicesAgent.FindDuplicateParticipants()
    End Sub

    Private Sub DGV_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DGV.ColumnWidthChanged
        SetFloatingCheckboxPosition()
    End Sub

    Private Sub DGV_ColumnHeadersHeightChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.ColumnHeadersHeightChanged
        SetFloatingCheckboxPosition()
    End Sub
    ''' <summary>
    ''' Centres the header checkbox over the IncludeInDisplay column. It adds the widths and
    ''' dividers of visible columns shown before that column. Example: two 100-pixel columns with no
    ''' divider, an 80-pixel column and a 14-pixel box give DGV.Left + 200 + 40 - 7 + 2. The top
    ''' lines the box's bottom up with the bottom of the header.
    ''' </summary>
    Private Sub SetFloatingCheckboxPosition()
        Try
            Dim C As DataGridViewColumn = Me.DGV.Columns("IncludeInDisplay")
            If C Is Nothing Then Exit Sub
            Dim LeftPos As Integer = 0
            For Each C2 As DataGridViewColumn In Me.DGV.Columns
                If C2.Visible AndAlso C2.DisplayIndex < C.DisplayIndex Then
                    LeftPos += C2.Width + C2.DividerWidth
                End If
            Next
            Me.ChkIncludeInDisplay.Left = Me.DGV.Left + LeftPos + C.Width \ 2 - ChkIncludeInDisplay.Width \ 2 + 2
            Me.ChkIncludeInDisplay.Top = Me.DGV.Top + C.HeaderCell.Size.Height - ChkIncludeInDisplay.Height
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the flag on every dataset row. The bound grid shows the change, and the locks are then
    ''' recomputed for the new flags.
    ''' </summary>
    Private Sub ChkIncludeInDisplay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkIncludeInDisplay.CheckedChanged
        Try
            Dim IncludeInDisplay As String = If(ChkIncludeInDisplay.Checked, "Y", "N")
            For Each DR As WIC.Participant.dsDuplicateParticipantConfiguration.dtDuplicateParticipantConfigurationRow In mDS.Tables(0).Rows
                DR.IncludeInDisplay = IncludeInDisplay
            Next
            ResetCellsEnabledDisabled()
            mDataHasChanged = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Handling this event, even with an empty body, stops the grid showing its default error
    ''' dialog for bad cell values.
    ''' </summary>
    Private Sub DGV_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGV.DataError

    End Sub

    ''' <summary>
    ''' Times a direct search for duplicates and shows the elapsed span as a time of day. For
    ''' example, 75 seconds shows as 00:01:15; a run of a day or more shows only the hours past
    ''' whole days.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim StartTime As DateTime = Now
        Dim PM As New WIC.Participant.ParticipantManager()
        PM.FindDuplicateParticipants()
        Dim TD As TimeSpan = Now - StartTime
        MsgBox("Fin. " & Format(DateTime.MinValue + TD, "HH:mm:ss"))
    End Sub
End Class
