' Handles the high-risk vendor grid's user actions: filtering rows by peer group, vendor, area and
' corporate parent, opening the detail form for one criterion cell, building investigation notes,
' and randomly flagging extra vendors weighted by risk score. Columns from mFirstTipColumn onward
' are criterion columns whose names key mdicCriteriasByTip, and the investigate button and
' GetNotes walk them the same way to turn failing or ticked criteria into note lines. Random picks
' are kept in mlstVendorIdsRandomlySelected, which the investigate button reads to add a "W" entry
' to the vendor's fail list. Each filter combo change reruns ApplyFilters, which then calls
' SelectSomething so a visible row stays current. Closing the form disposes the background workers
' and offers to save when mFormIsDirty is set.
Imports WIC.Shared
Imports WIC.Security
Imports WIC.Windows.Security

Imports DRALENIA.BPDS.Windows.Utilities
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Windows.Common
Imports WIC.Vendor
Imports System.Random
Partial Public Class frmHiRisk_Analysis
    Inherits DRALENIA.BPDS.Windows.Forms.Form


    Private Sub btnViewDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDetails.Click

        Try
            ' Only a single cell in a criterion column can be viewed; cells left of
            ' mFirstTipColumn hold the fixed vendor fields set up by SetUpGrid.
            If dgv.SelectedCells.Count <> 1 OrElse dgv.SelectedCells(0).ColumnIndex < mFirstTipColumn Then
                MsgBox("You must select a high risk criterion to view.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            Dim row = dgv.Rows(dgv.SelectedCells(0).RowIndex)

            If row Is Nothing Then Exit Sub

            ' Read access on the high-risk analysis feature is enough to open the detail view.
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Read, WIC.Security.FeatureTypeEnum.VendorHighRiskAnalysis) Then
                Dim frm As frmHiRisk_AnalysisData
                Dim stampNumber As String
                Dim slTip, slColName As String

                ' The cell's displayed text and its column name are both passed on, and the column
                ' name is the key into mdicCriteriasByTip.
                slTip = dgv.SelectedCells(0).FormattedValue.ToString
                slColName = dgv.Columns(dgv.SelectedCells(0).ColumnIndex).Name
                stampNumber = CStr(dgv.Rows(dgv.SelectedCells(0).RowIndex).Cells(dgvCols.StampNumber.Name).Value)

                ' A missing stamp number is passed as an empty string, so the detail form always
                ' receives a string.
                If stampNumber Is Nothing Then
                    stampNumber = ""
                End If

                ' Columns without a matching criterion are ignored without a message.
                If mdicCriteriasByTip.ContainsKey(slColName) = False Then
                    Exit Sub
                End If

                frm = New frmHiRisk_AnalysisData(row.Cells(dgvCols.Vendor.Name).Value.ToString, slTip, mdicCriteriasByTip(slColName), row.Cells(dgvCols.VendorID.Name).Value.ToString, mdtStart, mdtEnd, stampNumber)

                frm.StartPosition = FormStartPosition.CenterScreen
                frm.ShowDialog()
                ' The detail form is modal, so it is disposed as soon as it closes.
                frm.Dispose()
            Else
                MsgBox("You do not have sufficient permission to View High Risk Vendor Analysis. Please contact your supervisor.", MsgBoxStyle.Exclamation, "View High Risk Vendor Analysis")
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the current selection if its first selected row is still visible; otherwise makes the
    ''' VendorID cell of the first visible row current. When every row is hidden nothing changes.
    ''' </summary>
    Private Sub SelectSomething()
        If dgv.SelectedRows.Count > 0 Then
            If dgv.SelectedRows(0).Visible Then
                Exit Sub
            End If
        End If

        For Each row As DataGridViewRow In dgv.Rows
            If row.Visible Then
                dgv.CurrentCell = row.Cells(dgvCols.VendorID.Name)
                Exit For
            End If
        Next row
    End Sub

    Private Sub cbPeerGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPeerGroups.SelectedIndexChanged
        Try
            ' Changes raised before mFormLoaded is set are ignored; afterwards each change reruns
            ' ApplyFilters under a wait cursor.
            If Not mFormLoaded Then Exit Sub
            Cursor = Cursors.WaitCursor
            ApplyFilters()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub cbVendor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVendor.SelectedIndexChanged
        Try
            ' Same pattern as the peer group handler: ignored until the form is loaded, then
            ' ApplyFilters reapplies all four filters together.
            If Not mFormLoaded Then Exit Sub
            Cursor = Cursors.WaitCursor
            ApplyFilters()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cbArea_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbArea.SelectedIndexChanged
        Try
            ' Same pattern as the other filter combos, so an area change also re-evaluates the
            ' peer group, vendor and corporate parent filters.
            If Not mFormLoaded Then Exit Sub
            Cursor = Cursors.WaitCursor
            ApplyFilters()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub cbCorporateParent_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCorporateParent.SelectedIndexChanged
        Try
            ' Same pattern as the other filter combos.
            If Not mFormLoaded Then Exit Sub
            Cursor = Cursors.WaitCursor
            ApplyFilters()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnInvestigate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestigate.Click
        Try
            ' Starting an investigation needs Execute access on the investigation-initiation
            ' feature, a different right from the one that guards viewing details.
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Execute, WIC.Security.FeatureTypeEnum.VendorComplianceInvestigationInitiation) Then
                Dim resultNotes As String
                Dim slVendorID As String

                ' -1 marks that no vendor is chosen; it stays so when there is no current cell,
                ' and the later check turns that into a prompt.
                slVendorID = "-1"
                resultNotes = ""
                If Not dgv.CurrentCell Is Nothing Then
                    Dim row As DataGridViewRow
                    row = dgv.Rows(dgv.CurrentCell.RowIndex)
                    If Not row Is Nothing Then
                        slVendorID = row.Cells(dgvCols.VendorID.Name).Value.ToString()
                        ' Every criterion column is visited in order, so notes come out in column
                        ' order, one line per failing or ticked criterion.
                        For i As Integer = mFirstTipColumn To dgv.Columns.Count - 1
                            Dim slTip As String
                            slTip = dgv.Columns(i).Name
                            Dim hc As HighRiskCriteria = mdicCriteriasByTip(slTip)

                            ' Auto-assigned criteria hold a number compared against the
                            ' criterion's threshold; the other criteria hold a tick box.
                            If (mdicCriteriasByTip(slTip).AutoAssign = True) Then
                                Dim cellValue As Decimal
                                ' Val reads a leading number from the cell value, so non-numeric
                                ' content becomes 0 before the comparison.
                                cellValue = CDec(Val(row.Cells(i).Value))
                                Dim isFail As Boolean = False

                                ' The vendor fails when the cell satisfies the operator; with
                                ' Operator ">" and Value 5, a cell of 7.5 fails and a cell of 5
                                ' does not.
                                Select Case hc.Operator
                                    Case ">" : isFail = cellValue > hc.Value
                                    Case "<" : isFail = cellValue < hc.Value
                                    Case ">=" : isFail = cellValue >= hc.Value
                                    Case "<=" : isFail = cellValue <= hc.Value
                                    Case Else : Throw New Exception("Invalid Operator: " & hc.Operator)
                                End Select

                                If isFail = True Then

                                    ' The note is the tip code, a period and Description2, with
                                    ' any <val> placeholder replaced by the cell value formatted
                                    ' with ValueFormat; tip "A", Description2 "Score <val>",
                                    ' format "0.00" and cell 7.5 give "A. Score 7.50".
                                    Dim text As String = hc.Tip & ". " & hc.Description2
                                    Dim slVal As String = Format(cellValue, hc.ValueFormat)

                                    resultNotes = resultNotes & text.Replace("<val>", slVal) & vbCrLf
                                End If

                            ElseIf hc.Tip = "W" Then
                                ' The W criterion is the random-selection flag, so a ticked W cell
                                ' is noted as a random pick rather than a manual one.
                                If CType(row.Cells(i).Value, Boolean) = True Then
                                    Dim textWTIP As String = hc.Tip & ". " & "Randomly selected."
                                    resultNotes = resultNotes & textWTIP & vbCrLf
                                End If

                            Else
                                ' Any other ticked criterion that is not auto-assigned is noted as
                                ' set by hand.
                                If CType(row.Cells(i).Value, Boolean) = True Then
                                    Dim text As String = hc.Tip & ". " & "Manually selected."
                                    resultNotes = resultNotes & text & vbCrLf
                                End If
                            End If
                        Next
                    End If
                End If

                If Not slVendorID = "-1" Then
                    Dim frm As New frmHiRisk_InitiateComplianceInvestigation(slVendorID)
                    Dim tiplist As List(Of String)
                    ' tiplist is the list object stored in mdicFail for this vendor, so adding W
                    ' below also changes the stored entry.
                    tiplist = mdicFail(slVendorID)
                    ' Vendors picked by the random button get W in their fail list even if their W
                    ' cell is not ticked, and the Contains check prevents a second W.
                    If mlstVendorIdsRandomlySelected.Contains(slVendorID) AndAlso Not tiplist.Contains("W") Then
                        tiplist.Add("W")
                    End If

                    ' The dialog opens in Add mode with the fail list, the built notes and the
                    ' analysis date range.
                    frm.lstFail = tiplist
                    frm.Notes = resultNotes
                    frm.StartDate = mdtStart
                    frm.EndDate = mdtEnd
                    frm.Mode = FormModeTypeEnum.Add
                    ' The TIP analysis check box and its label are disabled while the modal
                    ' investigation form is open and re-enabled when it closes.
                    Me.chkTIPAnalysis.Enabled = False
                    Me.lblTIPAnalysisFiscalYear.Enabled = False
                    frm.ShowDialog()
                    Me.chkTIPAnalysis.Enabled = True
                    Me.lblTIPAnalysisFiscalYear.Enabled = True
                    frm.Dispose()
                Else
                    MsgBox("Please select a vendor.", MsgBoxStyle.Exclamation, Me.Text)
                End If
            Else
                MsgBox("You do not have sufficient permission to Initiate Compliance Investigation.  Please contact your supervisor.", MsgBoxStyle.Exclamation, "Initiate Compliance Investigation")
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Returns the fail list for the preloaded vendor; unlike the investigate button, it does not
    ''' add W for random picks.
    ''' </summary>
    Public Function GetList() As List(Of String)
        Return mdicFail(mPreloadedVendorid)
    End Function

    ''' <summary>
    ''' Builds the same notes as the investigate button, but for the row of mPreloadedVendorid taken
    ''' from mRows rather than the current grid row.
    ''' </summary>
    Public Function GetNotes() As String
        Dim resultNotes As String
        resultNotes = ""

        Dim row As DataGridViewRow = mRows(mPreloadedVendorid)
        If Not row Is Nothing Then
            ' VendorID is set from the row as a side effect of building the notes.
            VendorID = row.Cells(dgvCols.VendorID.Name).Value.ToString()
            For i As Integer = mFirstTipColumn To dgv.Columns.Count - 1
                Dim slTip As String
                slTip = dgv.Columns(i).Name
                Dim hc As HighRiskCriteria = mdicCriteriasByTip(slTip)

                ' Same threshold, random and manual rules as in btnInvestigate_Click; the two
                ' loops must be changed together to keep their notes alike.
                If (mdicCriteriasByTip(slTip).AutoAssign = True) Then
                    Dim cellValue As Decimal
                    cellValue = CDec(Val(row.Cells(i).Value))
                    Dim isFail As Boolean = False

                    Select Case hc.Operator
                        Case ">" : isFail = cellValue > hc.Value
                        Case "<" : isFail = cellValue < hc.Value
                        Case ">=" : isFail = cellValue >= hc.Value
                        Case "<=" : isFail = cellValue <= hc.Value
                        Case Else : Throw New Exception("Invalid Operator: " & hc.Operator)
                    End Select

                    If isFail = True Then

                        Dim text As String = hc.Tip & ". " & hc.Description2
                        Dim slVal As String = Format(cellValue, hc.ValueFormat)

                        resultNotes = resultNotes & text.Replace("<val>", slVal) & vbCrLf
                    End If

                ElseIf hc.Tip = "W" Then
                    If CType(row.Cells(i).Value, Boolean) = True Then
                        Dim textWTIP As String = hc.Tip & ". " & "Randomly selected."
                        resultNotes = resultNotes & textWTIP & vbCrLf
                    End If

                Else
                    If CType(row.Cells(i).Value, Boolean) = True Then
                        Dim text As String = hc.Tip & ". " & "Manually selected."
                        resultNotes = resultNotes & text & vbCrLf
                    End If
                End If
            Next
        End If

        Return resultNotes
    End Function


    Private Sub btnRandom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRandom.Click

        Try
            ' Assigning random risk needs Approve access on the high-risk analysis feature.
            If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Approve, WIC.Security.FeatureTypeEnum.VendorHighRiskAnalysis) Then
                MsgBox("You do not have sufficient permission to Assign Random Risk.  Please contact your supervisor.", MsgBoxStyle.Exclamation, "Assign Random Risk")
                Exit Sub
            End If
            Dim frm As frmHiRisk_AnalysisRandom = Nothing
            Try

                ' The dialog is seeded with the current high-risk count, vendor count and
                ' high-risk percentage shown in the labels.
                frm = New frmHiRisk_AnalysisRandom(lblHiRiskNum.Text, lblVendorsNum.Text, lblHiRiskPerc.Text)
                frm.StartPosition = FormStartPosition.CenterScreen
                If frm.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
                    Cursor = Cursors.WaitCursor
                    Dim newRiskPercentage As Decimal
                    Dim intVendorsToHaveRiskAssigned As Int32

                    newRiskPercentage = frm.RiskPercentage

                    ' Earlier random picks are discarded, so each run replaces the selection
                    ' rather than adding to it.
                    mlstVendorIdsRandomlySelected.Clear()

                    'Create a weighted value to type dictionary.
                    Dim weights As New SortedDictionary(Of Integer, String)
                    Dim totalWeight As Integer = 0


                    '   Create the weights structure from the vendors that are not high risk.
                    Dim weighedVendorsAdded As New List(Of Integer)
                    For Each row As DataGridViewRow In mRows.Values

                            ' Only vendors whose risk score does not exceed the TOT criterion
                            ' value enter the draw; vendors scoring above it are left out.
                            If CDec(row.Cells(dgvCols.RiskScore.Name).Value) <= mdicCriteriasByTip("TOT").Value Then
                                ' The weight is the score rounded to two decimals times 100; 1.25
                                ' gives 125, while 0.004 rounds to 0 and is skipped.
                                Dim weight As Integer = Convert.ToInt32(Math.Round(CDec(row.Cells(dgvCols.RiskScore.Name).Value), 2) * 100)
                                If weight <> 0 Then
                                totalWeight = totalWeight + weight
                                ' Keys are running totals minus 1, so each vendor owns a block of
                                ' draw values as wide as its weight; with weights 50 and 125 the
                                ' keys are 49 and 174 and totalWeight is 175, so draws 0-49 pick
                                ' the first vendor and 50-174 the second.
                                weights.Add(totalWeight - 1, row.Cells(dgvCols.VendorID.Name).Value.ToString)
                                End If
                            End If

                    Next

                    '   Determine how many random vendors need to be created.
                    intVendorsToHaveRiskAssigned = CInt((newRiskPercentage / 100) * Val(lblVendorsNum.Text) - Val(lblHiRiskNum.Text))

                    ' The target count is the requested percentage of all vendors minus those
                    ' already high risk, rounded by CInt; 10% of 200 vendors with 12 high risk
                    ' gives 20 - 12 = 8. A zero or negative target skips the draw, and a target
                    ' above the number of weighted vendors is reported as an error before drawing.
                    If intVendorsToHaveRiskAssigned > weights.Count Then
                        Throw New Exception("There are not enough vendors with risk scores to reach the required number of random vendors.")
                    End If


                    '   Create Random numbers
                    Dim rnd As New Random
                    ' cnt caps the draws at 100000 so repeated hits on already-picked vendors
                    ' cannot loop forever; reaching the cap leaves fewer picks than requested.
                    Dim cnt As Integer = 0
                    Do While intVendorsToHaveRiskAssigned > 0
                        ' Random.Next excludes its upper bound, so the draw falls in 0 to
                        ' totalWeight - 1. If this loop runs, the count check has already ensured
                        ' that weights is not empty.
                        Dim randomNumber As Integer = rnd.Next(0, totalWeight)
                        ' SortedDictionary yields keys in ascending order, so the first key not
                        ' below the draw belongs to the vendor that owns that draw value.
                        For Each key As Integer In weights.Keys
                            If randomNumber <= key Then
                                ' A draw that lands on an already-chosen vendor is spent without
                                ' reducing the remaining count.
                                If Not mlstVendorIdsRandomlySelected.Contains(weights(key)) Then

                                    mlstVendorIdsRandomlySelected.Add(weights(key))
                                    intVendorsToHaveRiskAssigned -= 1
                                End If
                                Exit For
                            End If
                        Next
                        cnt = cnt + 1
                        If cnt = 100000 Then
                            Exit Do
                        End If
                    Loop
                    ' Every row's Vendor cell is restyled, yellow for picks and white otherwise,
                    ' which also clears highlights left by an earlier run.
                    For Each row As DataGridViewRow In mRows.Values
                        If mlstVendorIdsRandomlySelected.Contains(row.Cells(dgvCols.VendorID.Name).Value.ToString) Then
                            Dim cs As New DataGridViewCellStyle
                            With cs
                                .BackColor = Global.System.Drawing.Color.Yellow
                                .ForeColor = Global.System.Drawing.Color.Black
                                .Alignment = Global.System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                            End With
                            row.Cells(dgvCols.Vendor.Name).Style = cs
                        Else
                            Dim cs As New DataGridViewCellStyle
                            With cs
                                .BackColor = Global.System.Drawing.Color.White
                                .ForeColor = Global.System.Drawing.Color.Black
                                .Alignment = Global.System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                            End With
                            row.Cells(dgvCols.Vendor.Name).Style = cs
                        End If
                    Next
                End If

            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                ' The inner Finally disposes the dialog and resets the cursor whether or not the
                ' draw succeeded.
                If frm IsNot Nothing Then frm.Dispose()
                Cursor = Cursors.Default
            End Try
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
        End Try
    End Sub


    Private Sub btnSaveResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveResults.Click
        Try
            ' Saving is delegated to CommitAnalysisResults, and any failure is reported through
            ' HandleException.
            CommitAnalysisResults()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmHiRisk_Analysis_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If mdicWorkersTestName.Count > 0 Then

            ' The background workers are the keys of mdicWorkersTestName and are disposed before
            ' the save prompt.
            For Each bwk As ComponentModel.BackgroundWorker In mdicWorkersTestName.Keys
                bwk.Dispose()
            Next bwk

        End If

        If mFormIsDirty Then
            ' OkCancel (1) Or AbortRetryIgnore (2) gives 3, the YesNoCancel style, so the prompt
            ' offers Yes, No and Cancel to match the cases below.
            Dim res As MsgBoxResult = MsgBox("Would you like to save your changes?", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, Me.Text)
            Select Case res

                Case MsgBoxResult.Yes
                    btnOK_Click(Nothing, Nothing)
                    ' If saving through btnOK_Click leaves the form dirty, the close is cancelled
                    ' so unsaved changes are kept.
                    If mFormIsDirty Then e.Cancel = True

                Case MsgBoxResult.Cancel
                    e.Cancel = True
                    Exit Sub

                ' No lets the form close without saving.
                Case MsgBoxResult.No

            End Select
        End If

    End Sub

    Private Sub SetUpGrid()


        ' The fixed columns come from dgvCols; mFirstTipColumn records how many there are, so
        ' every column added after this call is treated as a criterion column by the handlers
        ' above.
        DgvColDescription.Setup(dgv, GetType(dgvCols), True, False, False)

        mFirstTipColumn = dgv.ColumnCount
    End Sub

    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown

        Try
            ' Enter acts as OK and Escape clicks the Cancel button.
            Select Case e.KeyCode
                Case Keys.Enter
                    btnOK_Click(Nothing, Nothing)
                Case Keys.Escape
                    btnCancel.PerformClick()
            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' A row is shown only when it passes all four filters, and each later test is skipped once the
    ''' row is already hidden.
    ''' </summary>
    Private Sub ApplyFilters()

        Dim peerGroup As String = cbPeerGroups.Text
        Dim vendorID As String = cbVendor.SelectedValue.ToString
        Dim areaID As Integer = CInt(cbArea.SelectedValue)
        Dim corpParentID As Integer = CInt(cbCorporateParent.SelectedValue)
        Dim visible As Boolean

        For Each row As DataGridViewRow In dgv.Rows

            visible = True

            ' Peer group text starting with "<All", or empty text, means no peer group filter;
            ' otherwise Val reads the leading number of the text and compares it with the row's
            ' peer group.
            If Not peerGroup.StartsWith("<All") And peerGroup <> "" Then
                If Val(peerGroup) <> CDbl(row.Cells(dgvCols.Peergroup.Name).Value) Then
                    visible = False
                End If
            End If
            If visible Then
                ' A vendor value of -1 means all vendors.
                If vendorID <> "-1" Then
                    If vendorID <> row.Cells(dgvCols.VendorID.Name).Value.ToString Then
                        visible = False
                    End If
                End If
            End If

            If visible Then
                ' Area and corporate parent IDs of zero or less mean no filter on that field.
                If areaID > 0 AndAlso areaID <> CType(row.Cells(dgvCols.AreaID.Name).Value, Integer) Then
                    visible = False
                End If
            End If

            If visible Then
                If corpParentID > 0 AndAlso corpParentID <> CType(row.Cells(dgvCols.CorpParentID.Name).Value, Integer) Then
                    visible = False
                End If
            End If


            row.Visible = visible
        Next row

        ' After rows are hidden, a visible row is made current if the old selection is no longer
        ' visible.
        SelectSomething()

    End Sub

End Class
