Imports System.Windows.Forms

''' <summary>Buttons and labels a user could not see.</summary>
Public Class UnseenControlsTests

    ''' <summary>VF2 compliance investigation > Run Analysis, V9 (064 frmHiRisk_Analysis): OK and Cancel lie within the window
    ''' (at y 611 they lay below a client area 609 high, so the analysis never went back to the investigation).</summary>
    <Fact>
    Public Sub TheAnalysisOkAndCancelLieWithinTheWindow()
        Using analysis As New WIC.Windows.Vendor.frmHiRisk_Analysis()
            For Each name In {"btnOK", "btnCancel"}
                Assert.True(analysis.Controls.Find(name, False).Single().Bottom <= analysis.ClientSize.Height, name)
            Next
        End Using
    End Sub

    ''' <summary>P7 Documents > Queued Ineligibility / Non-participation Reminder Notices (062 frmGenerateDocuments): the
    ''' report destination these notices place at (1, 401) leaves the OK/Cancel panel below it uncovered.</summary>
    <Fact>
    Public Sub TheNoticesReportDestinationLeavesOkAndCancelUncovered()
        Using documents As New WIC.Windows.Participant.frmGenerateDocuments(), dialog As New WIC.Windows.Common.frmReportDialogWithStatusInformation()
            GetType(WIC.Windows.Participant.frmGenerateDocuments).GetMethod("SettingReportDialogWithStatusInformation", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(documents, {dialog})
            dialog.CtlReportDestination.Dock = DockStyle.None
            dialog.CtlReportDestination.Location = New Drawing.Point(1, 401)
            dialog.PerformLayout()

            Assert.True(dialog.CtlReportDestination.Bottom <= dialog.pnlOKCancel.Top)
            Assert.True(dialog.pnlOKCancel.Bottom <= dialog.ClientSize.Height)
        End Using
    End Sub

    ''' <summary>P8 Client Summary by Service Type, Referrals (061 frmReportDialogWithDateRange with its clinic list shown, as
    ''' the invokers open it): the clinic list and date range end above the report destination and OK (at 256 high they covered them).</summary>
    <Fact>
    Public Sub TheDateRangeDialogsClinicListLeavesDestinationAndOkUncovered()
        Using dialog As New WIC.Windows.Common.frmReportDialogWithDateRange()
            dialog.ShowAvailableClinics = True
            dialog.PerformLayout()

            Assert.True(dialog.grpDateRange.Bottom <= dialog.CtlReportDestination.Top AndAlso dialog.CtlAvailableClinics.Bottom <= dialog.CtlReportDestination.Top)
            Assert.True(dialog.pnlOKCancel.Top + dialog.btnOK.Bottom <= dialog.ClientSize.Height)
        End Using
    End Sub

    ''' <summary>VF2 monitoring visit > Add Activity > Fine (064 frmFine): its three captions are each taller than a line of
    ''' their font (Mono draws no line taller than its label; at 13 pixels none showed).</summary>
    <Fact>
    Public Sub TheFineCaptionsHoldALineOfTheirText()
        Using fine As New WIC.Windows.Vendor.frmFine(Nothing, Nothing)
            For Each name In {"lblDateOfFine", "lblTotalFineAssessed", "lblStaffMember"}
                Dim caption = fine.Controls.Find(name, True).Single()
                Assert.True(caption.Height > caption.Font.Height, name)
            Next
        End Using
    End Sub

    ''' <summary>The lists of the P8 Formula Usage, report period/agency, FI redemption and outreach listing dialogs
    ''' and the vendor Special Training window (061, 064): each list's entries are taller than a line of their font (Mono
    ''' draws no entry of a ComboBox whose ItemHeight is 13; the lists opened blank).</summary>
    <Fact>
    Public Sub TheDropDownListsDrawTheirEntries()
        For Each window As Control In {New WIC.Windows.Common.frmFormulaUsage(), New WIC.Windows.Common.frmReportDialogWithReportPeriodAgency(), New WIC.Windows.Common.frmFIRedemptionDialog(), New WIC.Windows.Common.frmOutreachListingDialog(), New WIC.Windows.Vendor.frmSpecialTraining()}
            Dim pending As New Stack(Of Control)({window})
            Do While pending.Count > 0
                Dim item = pending.Pop()
                For Each child As Control In item.Controls : pending.Push(child) : Next
                If TypeOf item Is ComboBox Then Assert.True(DirectCast(item, ComboBox).ItemHeight > item.Font.Height, window.Name & "." & item.Name)
            Loop
            window.Dispose()
        Next
    End Sub

    ''' <summary>A participant folder's Appointments tab (005 ctlAppointments): its five buttons each hold a line of
    ''' their caption inside their border (Mono draws a button's caption within 4 pixels of each edge, and no line taller
    ''' than that room: at 20 pixels high none showed).</summary>
    <Fact>
    Public Sub TheAppointmentsButtonsHoldALineOfTheirCaption()
        Using appointments As New WIC.Windows.Calendar.ctlAppointments()
            For Each name In {"btnPrintSchedule", "btnApptNotice", "btnRescheduleAppt", "btnDeleteAppointment", "btnViewAll"}
                Dim button = appointments.Controls.Find(name, True).Single()
                Assert.True(button.Height - 8 > button.Font.Height, name)
            Next
        End Using
    End Sub

    ''' <summary>The appointment confirmation's, the block reschedule's, View Appointments for Date's and the direct
    ''' shipment redemption's captions each hold a line of their font (Mono draws no line taller than its label: at 12 and 13
    ''' pixels high none showed).</summary>
    <Fact>
    Public Sub TheAppointmentAndRedemptionCaptionsHoldALineOfTheirText()
        For Each window As Form In {New WIC.Windows.Calendar.frmConfirmAppointment(), New WIC.Windows.Calendar.frmRescheduleBlockOfAppointments(), New WIC.Windows.Calendar.frmViewAppointments(), New WIC.Windows.FoodInstruments.frmDirectShipmentItemRedemption()}
            Dim controls As New Stack(Of Control)(window.Controls.Cast(Of Control)())
            Do While controls.Count > 0
                Dim c = controls.Pop()
                For Each child As Control In c.Controls : controls.Push(child) : Next
                If TypeOf c Is Label AndAlso Not c.AutoSize AndAlso c.Text <> "" Then Assert.True(c.Height > c.Font.Height, c.Name)
            Loop
            window.Dispose()
        Next
    End Sub

    ''' <summary>VendorList Send Form Letters: the Custom Letter Sent Summary (064 frmLettersSentSummary), the letter
    ''' window's Letter Type (frmSendLetters) and the letter generation's Progress Status (frmVendorLetterGenerationCustom):
    ''' each caption holds a line of its font (Mono draws no line taller than its label: at 13 and 16 pixels high none showed).</summary>
    <Fact>
    Public Sub TheLetterWindowsCaptionsHoldALineOfTheirText()
        For Each window As Form In {New WIC.Windows.Vendor.frmLettersSentSummary(Nothing, "Summary", "Letter", "Vendors", "2", "0", "0", "2", "0"), New WIC.Windows.Vendor.frmSendLetters(), New WIC.Windows.Vendor.frmVendorLetterGenerationCustom(Nothing, "Custom")}
            Dim controls As New Stack(Of Control)(window.Controls.Cast(Of Control)())
            Do While controls.Count > 0
                Dim c = controls.Pop()
                For Each child As Control In c.Controls : controls.Push(child) : Next
                If TypeOf c Is Label AndAlso Not c.AutoSize AndAlso c.Text <> "" Then Assert.True(c.Height > c.Font.Height, window.Name & "." & c.Name)
            Loop
            window.Dispose()
        Next
    End Sub

    ''' <summary>Nutrition Assessment's Summary of Selected Contact (062 ctlInterviewAgencyTab.LoadContactText)
    ''' puts each Q: and A: on a line of its own, answers blue (Mono's RichTextBox breaks no line on a lone CR).</summary>
    <Fact>
    Public Sub TheContactSummaryPutsEachQuestionAndAnswerOnALine()
        Using tab As New WIC.Windows.Participant.ctlInterviewAgencyTab(), rows As New Data.DataTable()
            rows.Columns.Add("DisplayType") : rows.Columns.Add("Description")
            For Each row In {"Q|Eat?", "A|Cereal", "Q|Vitamin?", "A|Yes"} : rows.Rows.Add(row.Split("|"c)) : Next
            tab.GetType().GetMethod("LoadContactText", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tab, {rows})
            Dim summary = DirectCast(tab.Controls.Find("rtbQuestionsAndAnswers", True).Single(), RichTextBox)
            Assert.Equal({"Q: Eat?", "A: Cereal", "", "Q: Vitamin?", "A: Yes"}, summary.Lines)
            summary.Select(summary.Text.IndexOf("A: Yes"), 6)
            Assert.Equal(Drawing.Color.Blue.ToArgb(), summary.SelectionColor.ToArgb())
        End Using
    End Sub

End Class
