' Validates the three benefit grids, builds the food instrument set and compliance buy objects
' from the form's current state, loads a returned compliance buy for read-only viewing, and
' switches the controls between editable and locked states. VerifyGrids only adds entries to the
' caller's Rules collection and marks bad cells with "!". ConstructFoodInstrumentSet reads the
' grids and the first-date picker. ConstructCompliancebuy takes that set's agency, site and dates,
' so the set must be built first. The isUpdatingData flag and the filtered default views of
' mParticipantsDT and mItems are shared with the rest of the class.
#Region "Imports"

Imports System
Imports System.Collections.Generic
Imports System.Text
Imports System.Data
Imports WIC.Common
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.ServiceAgents.Instance
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.Common
Imports WIC.FoodInstruments

#End Region  'end of Imports

Partial Public Class frmComplianceBuyManagement
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class Constants"
#End Region

#Region "Class Attributes"


#End Region

#Region "Controls"
#End Region

#Region "Class Methods"
#Region "Grid Validation Method"
    ''' <summary>
    ''' Every check reads cells through dgvCheck1's column indexes, so all three grids must keep the
    ''' quantity and item columns in the same positions. Each grid gets at most one rule per error
    ''' kind, plus one more if it has over seven rows.
    ''' </summary>
    Private Sub VerifyGrids(ByRef BrokenRules As Rules)
        Dim Grids As New List(Of EditableDataGridView)
        Grids.Add(dgvCheck1)
        Grids.Add(dgvCheck2)
        Grids.Add(dgvCheck3)

        For Each EditableGrid As EditableDataGridView In Grids
            ' A grid with no rows is skipped entirely, so no rules are added for it and old
            ' ErrorText marks on it are left as they were.
            If EditableGrid.RowCount() <= 0 Then
                Continue For
            End If
            ' Commits the cell being edited, so text still being typed is counted when
            ' FormattedValue is read below.
            EditableGrid.CommitEdit()
            Dim QtyErrorCount As Integer = 0
            Dim QtyZeroCount As Integer = 0
            Dim ItemErrorCount As Integer = 0
            Dim ItemErrorLst As List(Of String)
            ' RowCount includes the new-row placeholder whenever one is shown.
            If EditableGrid.RowCount > 7 Then
                BrokenRules.Add( _
                   DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                   String.Format("Number of records exceeds the maximum of 7 on {0}", BenefitHeader(EditableGrid)), _
                    "", CStr(EditableGrid.Tag))
            End If
            For Each Row As DataGridViewRow In EditableGrid.Rows
                If Not Row.IsNewRow Then
                    ' IsNumeric is tested first, so CDbl only ever sees numeric text. For example,
                    ' "abc" counts as a quantity error, "0" or "-2" counts in QtyZeroCount, and
                    ' "3" clears the mark.
                    If Not IsNumeric(Row.Cells(colCheck1Quantity.Index).FormattedValue) Then
                        QtyErrorCount += 1
                        Row.Cells(colCheck1Quantity.Index).ErrorText = "!"
                    ElseIf CDbl(Row.Cells(colCheck1Quantity.Index).FormattedValue) <= 0 Then
                        QtyZeroCount += 1
                        Row.Cells(colCheck1Quantity.Index).ErrorText = "!"
                    Else
                        Row.Cells(colCheck1Quantity.Index).ErrorText = Nothing
                    End If
                    If String.IsNullOrEmpty(Row.Cells(colCheck1Items.Index).FormattedValue) Then
                        ItemErrorCount += 1
                        Row.Cells(colCheck1Items.Index).ErrorText = "!"
                    Else
                        Row.Cells(colCheck1Items.Index).ErrorText = Nothing
                    End If
                End If
            Next

            ' Finds duplicate items by comparing each row's stored Value with every later row. For
            ' example, if rows 0 and 2 both hold "15", row 2 is marked inside the inner loop and
            ' row 0 after it. If row 3 also holds "15", it is matched again from row 2, but
            ' Contains keeps "15" in the list only once.
            ItemErrorLst = New List(Of String)
            For Each Row As DataGridViewRow In EditableGrid.Rows
                If Row.IsNewRow Then
                    Continue For
                End If
                ' Prepending String.Empty turns a Nothing cell into "", so blank item cells take
                ' part in no duplicate match.
                Dim Items As String = String.Empty & Row.Cells(colCheck1Items.Index).Value
                Dim Matched As Integer = 0
                If Not String.IsNullOrEmpty(Items) Then
                    For J As Integer = Row.Index + 1 To EditableGrid.Rows.Count - 1
                        Dim JRow As DataGridViewRow = EditableGrid.Rows(J)
                        If Not JRow.IsNewRow Then
                            If Items = (String.Empty & JRow.Cells(colCheck1Items.Index).Value) Then
                                Matched += 1
                                JRow.Cells(colCheck1Items.Index).ErrorText = "!"
                            End If
                        End If
                    Next
                End If
                If Matched > 0 Then
                    Row.Cells(colCheck1Items.Index).ErrorText = "!"
                    If Not ItemErrorLst.Contains(Items) Then
                        ItemErrorLst.Add(Items)
                    End If
                End If
            Next

            ' Focus moves at most once per grid, to its first marked cell, before that grid's
            ' messages are added.
            If QtyErrorCount > 0 OrElse QtyZeroCount > 0 OrElse ItemErrorCount > 0 OrElse ItemErrorLst.Count > 0 Then
                EditableGrid.MoveToFirstErrorCell()
            End If

            ' A count of exactly 1 uses the singular resource message and a larger count uses the
            ' plural one. The header text from QtyHeader and BenefitHeader is passed in as the
            ' message argument.
            If QtyErrorCount = 1 Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10604, New String() {QtyHeader(QtyErrorCount) & " on " & BenefitHeader(EditableGrid)}), "", CStr(EditableGrid.Tag))
            ElseIf QtyErrorCount > 1 Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10624, New String() {QtyHeader(QtyErrorCount) & " on " & BenefitHeader(EditableGrid)}), "", CStr(EditableGrid.Tag))
            End If

            ' Unlike the other checks, the zero-quantity messages always pass QtyHeader(1)
            ' whatever the count, with the grid name as a second argument.
            If QtyZeroCount = 1 Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10667, New String() {QtyHeader(1), "zero on " & BenefitHeader(EditableGrid)}), "", CStr(EditableGrid.Tag))
            ElseIf QtyZeroCount > 1 Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10672, New String() {QtyHeader(1), "zero on " & BenefitHeader(EditableGrid)}), "", CStr(EditableGrid.Tag))
            End If

            If ItemErrorCount = 1 Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10603, New String() {ItemHeader(ItemErrorCount) & " on " & BenefitHeader(EditableGrid)}), "", CStr(EditableGrid.Tag))
            ElseIf ItemErrorCount > 1 Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10623, New String() {ItemHeader(ItemErrorCount) & " on " & BenefitHeader(EditableGrid)}), "", CStr(EditableGrid.Tag))
            End If

            ' One rule is added per grid however many distinct values are duplicated.
            If ItemErrorLst.Count > 0 Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10674, New String() {ItemHeader(1), BenefitHeader(EditableGrid)}), "", CStr(EditableGrid.Tag))
            End If
        Next
    End Sub

#End Region
#Region "Event Handlers"
    Private Sub EditingControl_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Limits keystrokes in the editing control to a double between 0.0 and QtyMaxValue. The
        ' method has no Handles clause, so it runs only where it is attached at run time.
        WIC.Common.InputValidator.ValidateDouble_KeyPress(sender, e, 0.0, QtyMaxValue)
    End Sub

    Private Sub uccFDTU_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uccFDTU.ValueChanged
        Me.IssuanceMonthChanged(sender, e)
    End Sub
#End Region
#Region "Clear Halo function"
    ''' <summary>
    ''' Shadows hides the base ClearHalo, so a call made through a base-type reference clears only
    ''' the form and skips the three grids.
    ''' </summary>
    Public Shadows Sub ClearHalo()
        MyBase.ClearHalo()
        dgvCheck1.ClearHalo()
        dgvCheck2.ClearHalo()
        dgvCheck3.ClearHalo()
    End Sub
#End Region
#Region "Suspend/Resume GridPaint"
    ''' <summary>
    ''' Pairs with ResumeGridPaint and must be followed by it, or the grids stay unpainted.
    ''' </summary>
    Private Sub SuspendGridPaint()
        Me.dgvCheck1.SuspendPaint()
        Me.dgvCheck2.SuspendPaint()
        Me.dgvCheck3.SuspendPaint()
    End Sub

    Private Sub ResumeGridPaint()
        Me.dgvCheck1.ResumePaint()
        Me.dgvCheck2.ResumePaint()
        Me.dgvCheck3.ResumePaint()
    End Sub
#End Region
 
#Region "VoidComplianceBuy Method"
    ''' <summary>
    ''' The EBT business rule picks which service call is made. Only the non-EBT void passes the
    ''' current staff member's identity name along with the StateWicId.
    ''' </summary>
    Private Sub VoidComplianceBuy()
        If BusinessRules.ComplianceBuyEBT = False Then
            ServiceAgents.ServiceInstance.VendorServices.VoidComplianceBuy(Me.mComplianceBuy.StateWicId, ApplicationManager.CurrentStaffMember.Identity.Name)
        Else
            ServiceAgents.ServiceInstance.VendorServices.VoidEBTComplianceBuy(Me.mComplianceBuy.StateWicId)
        End If
    End Sub
#End Region

#Region "Participant Detail Panel stuff"

#Region "Enable/Disable"
    ''' <summary>
    ''' Locks every input for a saved buy. Void is the one button left visible and enabled.
    ''' </summary>
    Private Sub DisableComplianceBuyManagement()

        cboAgency.Enabled = False
        cboClinic.Enabled = False
        cboInvestigator.Enabled = False
        cboPackage.Enabled = False
        btnPrint.Enabled = False
        btnVoid.Enabled = True
        btnVoid.Visible = True
        btnPackage.Enabled = False

        uccFDTU.Enabled = False
        btnInvestigator.Enabled = False

        rb1Month.Enabled = False
        rb2Month.Enabled = False
        rb3Month.Enabled = False

        dgvCheck1.Enabled = False
        dgvCheck1.ReadOnly = True
        dgvCheck2.Enabled = False
        dgvCheck2.ReadOnly = True
        dgvCheck3.Enabled = False
        dgvCheck3.ReadOnly = True

        dgvCheck1.Refresh()
        dgvCheck2.Refresh()
        dgvCheck3.Refresh()
    End Sub

    ''' <summary>
    ''' Resets the form to a fresh entry. The package combo gets SelectedIndex -1 and then
    ''' SelectedValue 0, the frequency goes back to one month, the first-use date becomes today, and
    ''' every grid row is removed.
    ''' </summary>
    Private Sub ClearComplianceBuyManagement()
        cboAgency.SelectedIndex = -1
        cboClinic.SelectedIndex = -1
        cboPackage.SelectedIndex = -1
        cboPackage.SelectedValue = 0
        cboInvestigator.SelectedIndex = -1
        cboAgency.Enabled = True
        cboClinic.Enabled = True
        cboInvestigator.Enabled = True
        cboPackage.Enabled = True
        btnPrint.Enabled = True
        btnInvestigator.Enabled = True
        btnPackage.Enabled = True
        btnVoid.Enabled = False
        btnVoid.Visible = False

        rb1Month.Checked = True
        rb1Month.Enabled = True
        rb2Month.Enabled = True
        rb3Month.Enabled = True
        lblBenefitNumber1.Text = ""
        lblBenefitNumber2.Text = ""
        lblBenefitNumber3.Text = ""

        uccFDTU.Value = Today
        uccFDTU.Enabled = True
        dgvCheck1.Enabled = True
        dgvCheck1.Rows.Clear()
        dgvCheck1.ReadOnly = False
        dgvCheck2.Enabled = True
        dgvCheck2.Rows.Clear()
        dgvCheck2.ReadOnly = False
        dgvCheck3.Enabled = True
        dgvCheck3.Rows.Clear()
        dgvCheck3.ReadOnly = False
    End Sub

    ''' <summary>
    ''' isUpdatingData is raised only while cboParticipant is synced to the StateWicId shown in
    ''' lblStateWICID.
    ''' </summary>
    Private Sub EnableComplianceBuyManagement()
        isUpdatingData = True

        Me.cboParticipant.SelectedValue = Me.lblStateWICID.Text

        isUpdatingData = False

        uccFDTU.Enabled = True
        rb1Month.Enabled = True
        rb2Month.Enabled = True
        rb3Month.Enabled = True
        cboAgency.Enabled = True
        cboClinic.Enabled = True
        cboInvestigator.Enabled = True
        cboPackage.Enabled = True
        btnPrint.Enabled = True
        btnVoid.Enabled = False
        btnVoid.Visible = False
        btnInvestigator.Enabled = True
        btnPackage.Enabled = True
        dgvCheck1.Enabled = True
        dgvCheck1.ReadOnly = False
        dgvCheck2.Enabled = True
        dgvCheck2.ReadOnly = False
        dgvCheck3.Enabled = True
        dgvCheck3.ReadOnly = False
        dgvCheck1.Refresh()
        dgvCheck2.Refresh()
        dgvCheck3.Refresh()
    End Sub
#End Region

    ''' <summary>
    ''' The agency, site and use dates are copied from FIS, so the set from
    ''' ConstructFoodInstrumentSet must be passed in. The participant must be present in
    ''' mParticipantsDT, or DefaultView(0) throws.
    ''' </summary>
    Private Function ConstructCompliancebuy(ByVal FIS As WIC.FoodInstruments.FoodInstrumentSet) As WIC.Vendor.ComplianceBuy

        Dim CB As New WIC.Vendor.ComplianceBuy

        With CB
            .ActionDate = Today
            .ProgramCode = "0"
            .VendorId = Nothing
            .UpdateRecordCode = Nothing

            .StateWicId = Me.lblStateWICID.Text
            .InvestigatorID = Me.cboInvestigator.SelectedValue
            .FoodPackageID = Me.cboPackage.SelectedValue
            .AgencyId = FIS.AgencyID
            .ServiceSiteId = FIS.ServiceSiteId

            isUpdatingData = True
            ' The label text goes unquoted into the filter expression. The filter is still applied
            ' to mParticipantsDT's default view after the method returns.
            Me.mParticipantsDT.DefaultView.RowFilter = "StateWicID = " & Me.lblStateWICID.Text
            .FirstName = Me.mParticipantsDT.DefaultView(0)("FirstName")
            .LastName = Me.mParticipantsDT.DefaultView(0)("LastName")
            ' Database nulls become "" for the middle initial and household ID, and Nothing for
            ' the date of birth.
            .MI = IIf(IsDBNull(Me.mParticipantsDT.DefaultView(0)("MiddleInitial")), "", Me.mParticipantsDT.DefaultView(0)("MiddleInitial"))
            .HouseHoldID = IIf(IsDBNull(Me.mParticipantsDT.DefaultView(0)("HOUSEHOLDID")), "", Me.mParticipantsDT.DefaultView(0)("HOUSEHOLDID"))
            .DateOfBirth = IIf(IsDBNull(Me.mParticipantsDT.DefaultView(0)("DATEOFBIRTH")), Nothing, Me.mParticipantsDT.DefaultView(0)("DATEOFBIRTH"))
            .FirstDateToUse = FIS.FirstUseDate
            .LastDateToUse = FIS.LastUseDate
            isUpdatingData = False
            Dim Frequency As String = ""
            ' Select Case True takes the first checked button, giving M, B or T. If none is
            ' checked, IssuanceFrequency stays "".
            Select Case True
                Case rb1Month.Checked : Frequency = "M"
                Case rb2Month.Checked : Frequency = "B"
                Case rb3Month.Checked : Frequency = "T"
            End Select
            .IssuanceFrequency = Frequency
        End With

        Return CB

    End Function

    ''' <summary>
    ''' Builds a compliance-buy set with one FoodInstrument for each grid that holds data, using the
    ''' fixed flags and priority set below.
    ''' </summary>
    Private Function ConstructFoodInstrumentSet(ByVal mAgencyID As String, ByVal mClinicID As String, ByVal mStateWicID As String) As FoodInstrumentSet

        Dim FIS As New FoodInstrumentSet
        With FIS
            .IsComplianceBuy = True
            .UsesDistributionRules = False
            .AgencyID = mAgencyID
            .ServiceSiteId = mClinicID
            .StateWicId = mStateWicID
            .PackageSize = "0"
            .Mailed = "N"
            .ParticipationDate = DateTime.Now.ToString("yyyyMM")
            .Priority = 3
            .IssuedDate = Today
            .UpdateRecord = "N"

            Dim Grids As New List(Of DataGridView)
            Grids.Add(Me.dgvCheck1)
            Grids.Add(Me.dgvCheck2)
            Grids.Add(Me.dgvCheck3)

            ' Steps back one day at a time to the 1st of the month. For example, a date of the
            ' 17th loops 16 times.
            If BusinessRules.GetBenefitsStartOnFirstDayOfMonth = True Then
                Dim d As Date = uccFDTU.Value
                Do Until DatePart(DateInterval.Day, d) = 1
                    d = DateAdd(DateInterval.Day, -1, d)
                Loop

                .FirstUseDate = d

                ' Traced for February: in 2023 (Mod 4 <> 0), Feb 1 plus one month plus one day
                ' gives Mar 2, while in 2024 it gives Mar 1. For other months, Apr 1 gives Apr 30.
                If Month(d) = 2 Then
                    If Year(d) Mod 4 <> 0 Then
                        .LastUseDate = d.AddMonths(1).AddDays(1)
                    Else
                        .LastUseDate = d.AddMonths(1)
                    End If
                Else
                    .LastUseDate = .FirstUseDate.AddMonths(1).AddDays(-1)
                End If
            Else
                ' Without the first-of-month rule, the period runs one month less a day from the
                ' picked date, for example Jan 17 to Feb 16.
                .FirstUseDate = uccFDTU.Value
                .LastUseDate = .FirstUseDate.AddMonths(1).AddDays(-1)
            End If

            For Pos As Integer = 0 To Grids.Count - 1
                Dim DataGrid As DataGridView = Grids(Pos)
                ' A grid with one row or fewer is skipped. Instruments are added in grid order, so
                ' if dgvCheck1 is empty, dgvCheck2's items become the first instrument.
                If DataGrid.RowCount <= 1 Then
                    Continue For
                End If
                Dim FI As New WIC.FoodInstruments.FoodInstrument
                For i As Integer = 0 To DataGrid.RowCount - 1
                    Dim qty As Object = DirectCast(DataGrid.Rows(i), DataGridViewRow).Cells(colCheck1Quantity.Index).Value
                    ' Rows with an empty quantity, including the new-row placeholder whose Value
                    ' is Nothing, add no item.
                    If Not qty Is Nothing AndAlso qty.ToString <> String.Empty Then
                        Dim aFII As New FoodInstrumentItem
                        aFII.ItemQuantity = qty
                        aFII.DistributionItemId = DirectCast(DataGrid.Rows(i), DataGridViewRow).Cells(colCheck1Items.Index).Value
                        aFII.Description = DirectCast(DataGrid.Rows(i), DataGridViewRow).Cells(colCheck1Items.Index).FormattedValue
                        ' The item's distribution ID is looked up through a temporary filter on
                        ' mItems, which is cleared again before the next row. If no row matches,
                        ' DefaultView(0) throws and the filter stays set.
                        Me.mItems.DefaultView.RowFilter = "DISTRIBUTIONITEMID=" & aFII.DistributionItemId
                        aFII.FoodItemId = Me.mItems.DefaultView(0)("FOODITEMID")
                        aFII.SetCashValue(Me.mItems.DefaultView(0)("BASEFOODCATEGORYID"))
                        Me.mItems.DefaultView.RowFilter = ""
                        FI.FoodInstrumentItems.Add(aFII)
                    End If
                Next
                ' Each instrument expires GetFIExpirationDays days after the set's last use date.
                FI.ExpirationDate = DateAdd(DateInterval.Day, BusinessRules.GetFIExpirationDays(), FIS.LastUseDate)
                FIS.FoodInstruments.Add(FI)
            Next
        End With

        Return FIS

    End Function

    ''' <summary>
    ''' Fetches the returned FI using the mReturnedComplianceBuyFIId field, fills the form from its
    ''' compliance buy and food instrument set, then locks the form.
    ''' </summary>
    Private Sub LoadReturnedComplianceBuy(ByVal returnedComplianceBuyFIId As Integer)
        Dim CB As WIC.Vendor.ComplianceBuy
        Dim FI As New WIC.FoodInstruments.ComplianceBuyFI
        Dim strBT As String
        Dim strComplianceBuy As String
        Dim cnt As Integer
        Dim FIS As WIC.FoodInstruments.FoodInstrumentSet
        Dim Instruments As WIC.FoodInstruments.FoodInstruments
        Dim FIS_FI As WIC.FoodInstruments.FoodInstrument
        Dim FIItems As WIC.FoodInstruments.FoodInstrumentItems
        Dim aFIItem As WIC.FoodInstruments.FoodInstrumentItem

        Dim dataAccess As New Translator
        btnCancel.Text = "Close"
        strBT = WIC.ServiceAgents.ServiceInstance.VendorServices.GetComplianceBuyFI(mReturnedComplianceBuyFIId)
        dataAccess.fromXML(strBT, FI)

        CB = New WIC.Vendor.ComplianceBuy

        cnt = 0

        If Not FI Is Nothing Then
            ' A ComplianceBuyId of 0 skips all loading, but the form is still locked at the end.
            If FI.ComplianceBuyId <> 0 Then
                strComplianceBuy = WIC.ServiceAgents.ServiceInstance.VendorServices.GetComplianceBuy(FI.ComplianceBuyId)
                dataAccess.ReadXMLResponse(strComplianceBuy, CB, "", "")

                cboParticipant.SelectedValue = CB.StateWicId
                cboParticipant.Enabled = False
                cboInvestigator.SelectedValue = CB.InvestigatorID
                cboAgency.SelectedValue = CB.AgencyId
                cboClinic.SelectedValue = CB.ServiceSiteId
                cboPackage.SelectedValue = CB.FoodPackageID
                lblStateWICID.Text = CB.StateWicId

                FIS = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentSet(FI.SerialNo)

                ' The grids are cleared before any instruments are read, so rows from an earlier
                ' load never mix in.
                dgvCheck1.Rows.Clear()
                dgvCheck2.Rows.Clear()
                dgvCheck3.Rows.Clear()

                Instruments = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentsByFoodInstrumentSetID(FIS.FoodInstrumentSetID)
                lblLDTU.Text = FIS.LastUseDate.ToString("MM/dd/yyyy")
                uccFDTU.Value = FIS.FirstUseDate

                ' cnt counts instruments, not items. The first three instruments fill grids 1 to 3
                ' and any later ones are dropped. Each row is added as quantity followed by item
                ' ID text, matching the grid column order.
                For Each FIS_FI In Instruments
                    FIItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentItemsWithLinkedItems(FIS_FI.FoodinstrumentId, True)
                    For Each aFIItem In FIItems
                        If cnt = 0 Then
                            dgvCheck1.Rows.Add(New Object() {aFIItem.ItemQuantity, aFIItem.DistributionItemId.ToString})
                            lblBenefitNumber1.Text = FIS_FI.SerialNo
                        ElseIf cnt = 1 Then
                            dgvCheck2.Rows.Add(New Object() {aFIItem.ItemQuantity, aFIItem.DistributionItemId.ToString})
                            lblBenefitNumber2.Text = FIS_FI.SerialNo
                        ElseIf cnt = 2 Then
                            dgvCheck3.Rows.Add(New Object() {aFIItem.ItemQuantity, aFIItem.DistributionItemId.ToString})
                            lblBenefitNumber3.Text = FIS_FI.SerialNo
                        End If
                    Next
                    cnt = cnt + 1
                Next

                ' T selects three months, B selects two, and any other non-empty code selects one.
                ' An empty code leaves the radio buttons as they are.
                If CB.IssuanceFrequency <> "" Then
                    If CB.IssuanceFrequency = "T" Then
                        rb3Month.Checked = True
                    ElseIf CB.IssuanceFrequency = "B" Then
                        rb2Month.Checked = True
                    Else
                        rb1Month.Checked = True
                    End If
                End If
            End If
        End If

        ' DisableComplianceBuyManagement shows Void, so Void and Print must be hidden after it for
        ' a returned buy.
        DisableComplianceBuyManagement()
        btnVoid.Enabled = False
        btnVoid.Visible = False
        btnPrint.Enabled = False
        btnPrint.Visible = False

    End Sub


#End Region
#End Region
End Class
