' Lets the user view, edit, add and delete either compliance buy participants or investigators in
' one grid, depending on ManagementMode, which must be set before the form loads. Load fetches the
' matching DataTable from VendorServices and binds it to dgvPeople, so all edits, additions and
' removals collect in that table. OK commits any pending row edit, runs Verify, and sends only the
' changed rows to the matching save call. Cancel reuses OK when the user chooses to save. Verify
' reports missing names by throwing, and OK's handler catches this so the form stays open.
Imports WIC.Common
Imports WIC.ServiceAgents

''' -----------------------------------------------------------------------------
''' <summary>
''' This form manages Compliance Buy other records.
''' </summary>
''' -----------------------------------------------------------------------------
Public Class frmComplianceBuySubManagement

#Region "Type Variables"

  ''' <summary>
  ''' Selected mode; it decides which service calls Load and btnOK_Click make.
  ''' </summary>
  Private mMode As SubManagementMode
  ''' <summary>
  ''' Noun placed into the in-use and delete prompts; only the ManagementMode setter assigns it, so
  ''' it stays Nothing if the property is never set.
  ''' </summary>
  Private mRecordType As String
  ''' <summary>
  ''' Table bound to the grid; its pending changes decide whether Cancel prompts and what OK saves.
  ''' </summary>
  Private mdtData As DataTable

#End Region


#Region " Event Handlers "

  ''' -----------------------------------------------------------------------------
  ''' <summary>
  ''' This Sub initializes the form.
  ''' </summary>
  ''' -----------------------------------------------------------------------------
  Private Sub frmComplianceBuySubManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.ComplianceButton)

    HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
    HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

    'Bind columns to DataTable schema.
    dgvPeople.AutoGenerateColumns = False

    ' These names must match the column names of the table the service returns; with
    ' AutoGenerateColumns off, a column with a wrong name stays empty.
    colFirstName.DataPropertyName = "FirstName"
    colMiddleInitial.DataPropertyName = "MiddleInitial"
    colLastName.DataPropertyName = "LastName"
    colKey.DataPropertyName = "PKey"
    colInUse.DataPropertyName = "InUse"

    ' The enum's aliases share the values of these two cases, so every defined mode loads one of
    ' the two tables.
    Select Case Me.ManagementMode

      Case frmComplianceBuySubManagement.SubManagementMode.Participants

        HelpProvider1.SetHelpKeyword(Me, "19200")
        Me.Text = "Compliance Participants"
        mdtData = ServiceInstance.VendorServices.GetComplianceBuyParticipants()

      Case frmComplianceBuySubManagement.SubManagementMode.Investigators

        HelpProvider1.SetHelpKeyword(Me, "22700")
        Me.Text = "Compliance Investigators"
        mdtData = ServiceInstance.VendorServices.GetComplianceBuyInvestigators()

    End Select

    dgvPeople.DataSource = mdtData

    ' Tags each control and its direct children with their own names, two levels deep only; Verify
    ' passes dgvPeople.Tag to each rule it adds.
    For Each c As Control In Me.Controls
      c.Tag = c.Name
      For Each cc As Control In c.Controls
        cc.Tag = cc.Name
      Next
    Next
  End Sub

  ''' -----------------------------------------------------------------------------
  ''' <summary>
  ''' This Sub cancels any changes made to the DataTable and closes the form.
  ''' </summary>
  ''' -----------------------------------------------------------------------------
  Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click

    ' Commits the cell edit and then the row edit on the bound item, so a value still being typed
    ' reaches mdtData before GetChanges is checked.
    dgvPeople.EndEdit()

    If Not IsNothing(dgvPeople.CurrentRow) AndAlso _
    dgvPeople.CurrentRow.DataBoundItem.IsEdit Then

      dgvPeople.CurrentRow.DataBoundItem.EndEdit()
    End If

    ' GetChanges returns Nothing when no row was added, modified or deleted, so the form closes
    ' without asking.
    If IsNothing(mdtData.GetChanges()) Then
      Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Else
      Select Case MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, Me.Text)
        Case MsgBoxResult.Yes
          ' None is set first so that if verification or the save fails inside btnOK_Click the
          ' dialog stays open; on success btnOK_Click sets OK.
          Me.DialogResult = System.Windows.Forms.DialogResult.None
          btnOK_Click(Nothing, Nothing)
        Case MsgBoxResult.No
          Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Case MsgBoxResult.Cancel
          ' Leaves the form open with the edits intact.
          Me.DialogResult = System.Windows.Forms.DialogResult.None
      End Select
    End If

  End Sub

  ''' -----------------------------------------------------------------------------
  ''' <summary>
  ''' This Sub verifies the data, updates and closes the form.
  ''' </summary>
  ''' -----------------------------------------------------------------------------
  Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click

    Try

      dgvPeople.EndEdit()

      If Not IsNothing(dgvPeople.CurrentRow) AndAlso _
      dgvPeople.CurrentRow.DataBoundItem.IsEdit Then

        dgvPeople.CurrentRow.DataBoundItem.EndEdit()
      End If

      ' When a name is missing, Verify throws; the save and the OK result are skipped and the
      ' Catch reports the problem.
      Verify()

      'Update only if changes occurred...
      If Not IsNothing(mdtData.GetChanges()) Then
        Select Case Me.ManagementMode
          Case frmComplianceBuySubManagement.SubManagementMode.Participants
            ' GetChanges passes only the added, modified and deleted rows, not the whole table.
            ServiceInstance.VendorServices.SaveComplianceBuyParticipants(mdtData.GetChanges())
          Case frmComplianceBuySubManagement.SubManagementMode.Investigators
            ServiceInstance.VendorServices.SaveComplianceBuyInvestigators(mdtData.GetChanges())
        End Select
      End If

      ' Reached only after verification and any save succeed.
      Me.DialogResult = System.Windows.Forms.DialogResult.OK

    Catch ex As Exception

      HandleException(ex, Me.Text)
    End Try

  End Sub

  ''' -----------------------------------------------------------------------------
  ''' <summary>
  ''' This Sub removes the row if the Delete button was clicked.
  ''' </summary>
  ''' -----------------------------------------------------------------------------
  Private Sub dgvPeople_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPeople.CellContentClick

    ' RowIndex -1 is the header row; only clicks on a delete-column cell of a data row act.
    If e.RowIndex <> -1 AndAlso e.ColumnIndex = colDelete.Index Then

      ' The uncommitted new row has no data row to remove.
      If Not dgvPeople.CurrentRow.IsNewRow Then

        ' A DBNull InUse counts as not in use; a row flagged True cannot be deleted.
        If Not IsDBNull(dgvPeople.CurrentRow.Cells(colInUse.Index).Value) AndAlso _
        dgvPeople.CurrentRow.Cells(colInUse.Index).Value = True Then

          MsgBox(String.Format(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.InUseCannotDelete), mRecordType), MsgBoxStyle.Information, Me.Text)
          Exit Sub

        ElseIf AskQuestion(String.Format(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.DeleteQuestion), "delete", mRecordType), Me.Text) = System.Windows.Forms.DialogResult.Yes Then

          ' The grid removes the row through its bound table, so the deletion shows in GetChanges
          ' and is saved on OK.
          sender.Rows.RemoveAt(e.RowIndex)
        End If
      End If
    End If

  End Sub

#End Region

#Region "Methods"

  ''' -----------------------------------------------------------------------------
  ''' <summary>
  ''' This Sub manages the EditingControl.
  ''' Attaches the key press handler only if the editing control is a textbox.
  ''' </summary>
  ''' -----------------------------------------------------------------------------
  Private Sub dgvPeople_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgvPeople.EditingControlShowing

    'remove handler, if it was attached
    RemoveHandler e.Control.KeyPress, AddressOf EditingControl_KeyPress
    'Now look to reattach
    If TypeOf e.Control Is TextBox Then
      ' Editing controls are reused from cell to cell, so the handler is removed first to avoid
      ' attaching it twice; editors that are not text boxes get no handler.
      AddHandler CType(e.Control, TextBox).KeyPress, AddressOf EditingControl_KeyPress
    End If

  End Sub

  ''' -----------------------------------------------------------------------------
  ''' <summary>
  ''' This method handles the key press event of the editing control.
  ''' </summary>
  ''' -----------------------------------------------------------------------------
  Private Sub EditingControl_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
    ' Setting Handled drops the keystroke, so any character whose code IsNameValid rejects is
    ' never typed into a cell.
    e.Handled = Not WIC.Common.Utilities.IsNameValid(AscW(e.KeyChar))
  End Sub

  ''' -----------------------------------------------------------------------------
  ''' <summary>
  ''' This Sub validates the form and populates the Rules Collection.
  ''' </summary>
  ''' -----------------------------------------------------------------------------
  Private Sub Verify()

    ' Despite its name, this collects the first-name warning, the last-name warning and any fatal
    ' error.
    Dim wrnNoFirstName As New DRALENIA.BPDS.Rules
    ' These flags ensure that each missing field is warned about at most once, however many rows
    ' lack it.
    Dim bolNoWarnFirstName As Boolean = False
    Dim bolNoWarnLastName As Boolean = False

    Try

      For i = 0 To dgvPeople.Rows.Count - 1

        ' Cells 1 and 3 are taken to be the first and last name columns, so moving grid columns
        ' changes what is checked; only those two indexes are ever read.
        For ii = 1 To dgvPeople.Columns.Count

          If Not dgvPeople.Rows(i).IsNewRow Then

            Select Case ii

              Case 1 'colFirstName

                ' Example: first names "Ann", "  " and DBNull give one warning, raised at the
                ' second row, because Trim reduces "  " to length 0.
                If Not bolNoWarnFirstName AndAlso (IsDBNull(dgvPeople.Rows(i).Cells(ii).Value) OrElse Trim(dgvPeople.Rows(i).Cells(ii).Value).Length = 0) Then

                  bolNoWarnFirstName = True

                  wrnNoFirstName.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Warning, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldMissing).Replace("{Control Label}", colFirstName.HeaderText), "", dgvPeople.Tag)

                End If

              Case 3 'colLastName

                If Not bolNoWarnLastName AndAlso (IsDBNull(dgvPeople.Rows(i).Cells(ii).Value) OrElse Trim(dgvPeople.Rows(i).Cells(ii).Value).Length = 0) Then

                  bolNoWarnLastName = True

                  wrnNoFirstName.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Warning, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldMissing).Replace("{Control Label}", colLastName.HeaderText), "", dgvPeople.Tag)
                End If

            End Select

          End If

          ' Once both warnings are recorded nothing more can be added; Exit Sub still runs
          ' Finally, which throws.
          If bolNoWarnFirstName AndAlso bolNoWarnLastName Then
            Exit Sub
          End If

        Next

      Next

    Catch ex As Exception

      ' An unexpected error becomes a Fatal rule, so it is reported through the same exception.
      wrnNoFirstName.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, ex.Message, "", "")

    Finally

      ' Any rule makes Verify throw FormVerificationException; ClearHalo runs only when no rule
      ' was added.
      If wrnNoFirstName.Count > 0 Then
        Throw New DRALENIA.BPDS.FormVerificationException(wrnNoFirstName)
      Else
        ClearHalo()
      End If

      wrnNoFirstName = Nothing

    End Try

  End Sub

#End Region

#Region "Member Enumerations"

  ''' -----------------------------------------------------------------------------
  ''' <summary>
  ''' This enum lists the management modes of the form.
  ''' </summary>
  ''' -----------------------------------------------------------------------------
  Public Enum SubManagementMode
    Participants
    Investigators
    ''' <summary>
    ''' Investigator equals Participants (0) and BuyType equals Investigators (1), so setting
    ''' Investigator loads participants and uses "Participant".
    ''' </summary>
    Investigator = Participants
    BuyType = Investigators
  End Enum

#End Region

#Region "Member Properties"

  ''' -----------------------------------------------------------------------------
  ''' <summary>
  ''' This property allows access to the management mode of the form.
  ''' </summary>
  ''' -----------------------------------------------------------------------------
  Public Property ManagementMode() As SubManagementMode
    Get
      Return mMode
    End Get

    Set(ByVal Value As SubManagementMode)
      mMode = Value

      ' Investigators and its alias BuyType give "Investigator"; Participants and its alias
      ' Investigator fall to Case Else.
      Select Case Value
        Case SubManagementMode.Investigators
          mRecordType = "Investigator"
        Case Else
          mRecordType = "Participant"
      End Select

    End Set
  End Property

#End Region
End Class
