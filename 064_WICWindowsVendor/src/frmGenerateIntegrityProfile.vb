' Builds the yearly TIP vendor report for one federal fiscal year and writes it as a fixed-width
' text file, with an optional Excel copy. Clicking OK runs Verify, turns the year into an
' October-to-September date range, and calls GenerateReports. GenerateReports checks the output
' folder, fetches the vendor items from the vendor service as XML and fills a TipReportListItems
' collection. It always writes the text file first and offers the Excel copy only after that
' succeeds. Both writers walk the same collection and apply nearly the same field rules. The save
' dialog is shared by the Browse button and the Excel step.
Imports WIC.Vendor
Imports WIC.Common
Imports DRALENIA.BPDS.Windows.Forms

Public Class frmGenerateIntegrityProfile
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Member variables"
    ''' <summary>
    ''' Starting title of the form; the Load handler copies it into Text.
    ''' </summary>
    Private mFormLabel As String = "TIP File – EXCEL Format"
#End Region

#Region "Properties"
    ''' <summary>
    ''' Only a value set before the form loads reaches the title bar, because Load reads mFormLabel
    ''' once and the setter does not touch Text.
    ''' </summary>
    Public Property FormLabel() As String
        Get
            Return mFormLabel
        End Get
        Set(ByVal Value As String)
            mFormLabel = Value
        End Set
    End Property
#End Region

#Region "Event Procedures"
    ''' <summary>
    ''' Runs the whole export on the UI thread: checks the input, disables the controls, builds the
    ''' date range and report type, then generates the files. Any failure, including a verification
    ''' failure, goes to HandleException and the dialog stays open.
    ''' </summary>
    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        Try
            ' Verify throws FormVerificationException when any rule fails, so nothing below runs
            ' until the year and file name are valid.
            Me.Verify()
            Me.EnableControls(False)

            ' A federal fiscal year N runs from October 1 of N−1 through September 30 of N.
            ' September 30 is reached by stepping back one day from October 1 of N.
            Dim federalFiscalYear As Integer = CInt(Me.nudFederalFiscalYear.Text)
            Dim fromDate As DateTime = New DateTime(federalFiscalYear - 1, 10, 1)
            Dim toDate As DateTime = New DateTime(federalFiscalYear, 10, 1)
            toDate = toDate.AddDays(-1)

            ' The chosen type is passed to the vendor service as its high-risk method: "ANALYSIS"
            ' when the high-risk analysis option is checked, otherwise "MONTHEND".
            Dim reportType As String = "MONTHEND"
            If (Me.rbHighRiskAnalysis.Checked) Then reportType = "ANALYSIS"

            Me.GenerateReports(fromDate, toDate, Me.txtOutputFileName.Text.Trim, reportType)
            ' Set only after GenerateReports returns without error. If the form was opened with
            ' ShowDialog, this closes it with OK.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Runs after success and after failure, so the controls never stay disabled.
            Me.EnableControls(True)
        End Try
    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The same dialog is reused by SaveExcelOutput, which changes its FileName and Filter. After
    ''' an Excel export, Browse shows the Excel filter.
    ''' </summary>
    Private Sub butBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBrowse.Click
        If Me.sfdSaveTIPFileDialog.ShowDialog = DialogResult.OK Then
            Me.txtOutputFileName.Text = Me.sfdSaveTIPFileDialog.FileName
        End If
    End Sub

    Private Sub txtOutputFileName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOutputFileName.KeyPress
        ' Setting Handled to True drops the keystroke, so only characters that IsFilePathValid
        ' accepts are typed. Pasted text does not raise KeyPress.
        e.Handled = Not WIC.Common.Utilities.IsFilePathValid(AscW(e.KeyChar))
    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Fetches the report items and writes them. highRiskMethod is the "MONTHEND" or "ANALYSIS"
    ''' value from butOK_Click. The text file is written to filePath, and the Excel copy goes to a
    ''' second path the user picks.
    ''' </summary>
    Private Sub GenerateReports(ByVal fromDate As Date, ByVal toDate As Date, ByVal filePath As String, ByVal highRiskMethod As String)
        Dim tipReportListItems As New TipReportListItems
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            ' Runs before the service call, so a bad output folder fails before any data is
            ' fetched.
            CheckPath(filePath)

            ' The service returns the items as an XML string, and fromXML fills tipReportListItems
            ' from it.
            Dim data As String = WIC.ServiceAgents.ServiceInstance.VendorServices.GetTipReportListItems(fromDate, toDate, highRiskMethod)
            translator.fromXML(data, tipReportListItems)

            SaveTIPReport(tipReportListItems, fromDate, toDate, filePath)

            ' Asked only after the text file has been written. The default button is Yes.
            If MessageBox.Show("Would you like to save a copy of the TIP file in Microsoft Excel format?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                SaveExcelOutput(tipReportListItems, fromDate, toDate)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            translator = Nothing
            tipReportListItems = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Writes one fixed-width line per item, with fields in a fixed order. PadLeft and PadRight
    ''' only pad and never cut, so any value longer than its width makes that line longer and shifts
    ''' every later column. Only the fields noted below are cut to size.
    ''' </summary>
    Private Sub SaveTIPReport(ByVal tipReportListItems As TipReportListItems, ByVal fromDate As Date, ByVal toDate As Date, ByVal filePath As String)

        Dim dataWriter As System.IO.StreamWriter = Nothing
        Dim line As New System.Text.StringBuilder

        Try
            ' This StreamWriter constructor overwrites an existing file at filePath.
            dataWriter = New System.IO.StreamWriter(filePath)

            Dim tipReportListItem As TipReportListItem
            Dim city1 As String
            Dim countyIndex As Integer
            Dim zipCode1, zipCode2 As String
            Dim addressPortion As String
            Dim currencyFractionIndex As Integer
            Dim cashRedeemedCurrencyLength As Integer
            Dim zeros As String

            For Each tipReportListItem In tipReportListItems

                ' One StringBuilder is reused for every item. Setting Length to 0 empties it
                ' before the next line is built.
                line.Length = 0 ' clear content

                ' Agency code takes 2 characters, right-aligned. The year written is the fiscal
                ' year, since toDate always falls in year N. The vendor id is padded to 12
                ' characters.
                line.Append(tipReportListItem.AgencyCode.Trim.PadLeft(2))
                line.Append(toDate.Year.ToString)
                line.Append(tipReportListItem.VendorId.PadRight(12))

                ' VISITED
                If tipReportListItem.ContactInitDate >= fromDate And tipReportListItem.ContactInitDate <= toDate Then
                    ' X when the first contact date lies inside the fiscal year, with both ends
                    ' included. Otherwise a blank.
                    line.Append("X")
                Else
                    line.Append(Space(1))
                End If

                ' TRAINED
                If tipReportListItem.HasPerformedTraining Then
                    If tipReportListItem.HasPerformedInteractiveTraining Then
                        line.Append("I") ' Interactive
                    Else
                        line.Append("A") ' In person
                    End If
                Else
                    line.Append("N")
                End If

                ' TYPE OF VENDOR
                line.Append(tipReportListItem.VendorType)

                ' HIGH RISK
                If tipReportListItem.IsHighRisk Then
                    ' The vendor type is written as is, with no padding. H means high risk and N
                    ' means not.
                    line.Append("H")
                Else
                    line.Append("N")
                End If

                ' FNS NUMBER
                If (tipReportListItem.FSStampAuthorizationNumber.Trim = String.Empty) Then
                    ' A blank or missing FNS number becomes 7 spaces.
                    line.Append(Space(7))
                Else
                    ' The number is cut to its first 7 characters and written back to the item's
                    ' property. It is then trimmed and zero-filled on the left, so "12345" becomes
                    ' "0012345".
                    If tipReportListItem.FSStampAuthorizationNumber.Length > 7 Then tipReportListItem.FSStampAuthorizationNumber = tipReportListItem.FSStampAuthorizationNumber.Substring(0, 7)
                    line.Append(tipReportListItem.FSStampAuthorizationNumber.Trim.PadLeft(7, "0"c))
                End If

                ' VENDOR NAME
                line.Append(tipReportListItem.VendorName.Trim.PadRight(50))

                ' ISOLATE THE STREET NUMBER
                countyIndex = tipReportListItem.PhysicalAddress1.Trim.IndexOf(" "c)
                ' Splits the first address line at its first space. For "123 Main St", index 3
                ' gives a street number of "123" and a street name of "Main St". With no space, or
                ' a leading space removed by Trim, the number is empty.
                If countyIndex > 0 Then
                    city1 = tipReportListItem.PhysicalAddress1.Trim.Substring(0, countyIndex).Trim
                    addressPortion = tipReportListItem.PhysicalAddress1.Trim.Substring(countyIndex).Trim
                Else
                    city1 = ""
                    addressPortion = tipReportListItem.PhysicalAddress1.Trim
                End If

                ' A numeric leading word fills three columns: Street # (8), Street Name (40) and
                ' Address 2 (40), each cut to size first.
                If Not city1 = "" And IsNumeric(city1) Then
                    ' STREET NUMBER and NAME
                    ' vendors street numbers length is no longer restricted to 8, but we have City1 ("STREET #") field and it is of length 8
                    If city1.Length > 8 Then
                        city1 = city1.Substring(0, 8)
                    End If

                    ' vendors street name length is no longer restricted to 40, but we have Address Line 1 ("STREET NAME") field and it is of length 40.
                    If addressPortion.Length > 40 Then
                        addressPortion = addressPortion.Substring(0, 40)
                    End If

                    ' ADDRESS 2
                    ' vendors street name length is no longer restricted to 40, but we have Address Line 2 ("ADDRESS 2") field and it is of length 40.
                    If tipReportListItem.PhysicalAddress2.Trim.Length > 40 Then
                        ' Writes the cut value back to the item's PhysicalAddress2.
                        tipReportListItem.PhysicalAddress2 = tipReportListItem.PhysicalAddress2.Trim.Substring(0, 40)
                    End If

                    line.Append(city1.PadRight(8))
                    line.Append(addressPortion.PadRight(40))
                    line.Append(tipReportListItem.PhysicalAddress2.Trim.PadRight(40))
                Else
                    ' Without a numeric street number, Street # and Street Name stay blank. Both
                    ' address lines are joined with a space into the Address 2 slot and cut to 40
                    ' characters, so "PO Box 5" lands there.
                    line.Append(Space(8))
                    line.Append(Space(40))
                    addressPortion = (tipReportListItem.PhysicalAddress1.Trim & " " & tipReportListItem.PhysicalAddress2.Trim).Trim
                    If addressPortion.Length > 40 Then addressPortion = addressPortion.Substring(0, 40)
                    line.Append(addressPortion.PadRight(40))
                End If

                ' CITY
                line.Append(tipReportListItem.PhysicalCity.Trim.PadRight(30))

                ' STATE
                line.Append(tipReportListItem.StateCode.PadRight(2))

                ' ZIP and ZIP + 4
                zipCode1 = tipReportListItem.PhysicalZipCode.Trim
                ' A 9-digit ZIP such as "123456789" splits into "12345" and "6789". Five digits or
                ' fewer leave ZIP+4 as 4 blanks.
                If zipCode1.Length() > 5 Then
                    zipCode2 = zipCode1.Substring(5)
                    zipCode1 = zipCode1.Substring(0, 5)
                Else
                    zipCode2 = ""
                End If
                line.Append(zipCode1.PadRight(5))
                line.Append(zipCode2.PadRight(4))

                ' CASH REDEEMED
                If tipReportListItem.TotalRedemption = 0 Then
                    ' Zero is written as 15 characters: twelve zeros followed by ".00".
                    line.Append(".00".PadLeft(15, "0"c))
                Else
                    ' The "############.##" format rounds to at most two decimals, drops trailing
                    ' fractional zeros and omits a leading zero. So 1234.5 gives "1234.5" and 0.5
                    ' gives ".5".
                    currencyFractionIndex = tipReportListItem.TotalRedemption.ToString("############.##").IndexOf("."c)
                    cashRedeemedCurrencyLength = tipReportListItem.TotalRedemption.ToString("############.##").Length
                    If currencyFractionIndex = -1 Then
                        zeros = ".00"
                    Else
                        ' Adds the missing decimal zeros. For "1234.5" the length is 6 and the dot
                        ' index is 4, so 3−(6−4)=1 zero is added, giving "1234.50". For "1234.56"
                        ' nothing is added. A whole number with no dot gets ".00".
                        zeros = String.Empty.PadRight(3 - (cashRedeemedCurrencyLength - currencyFractionIndex), "0"c)
                    End If
                    ' The padded amount is always 15 characters when it fits. For example, 1234.5
                    ' is written as "000000001234.50".
                    line.Append((tipReportListItem.TotalRedemption.ToString("############.##") & zeros).PadLeft(15, "0"c))
                End If

                ' ANNUAL MONTHS REDEEMED
                line.Append(tipReportListItem.CountOfRedemptionMonths.ToString.PadLeft(2, "0"c))

                ' HIGH RISK INDICATORS
                If tipReportListItem.HasHighRisk_A Then line.Append("X") Else line.Append(" ") ' REDEMPTION
                ' The 24 high-risk flags A through X each take one column, X when set and a blank
                ' when not. Together they form a 24-character block.
                If tipReportListItem.HasHighRisk_B Then line.Append("X") Else line.Append(" ") ' REDEMPTION
                If tipReportListItem.HasHighRisk_C Then line.Append("X") Else line.Append(" ") ' REDEMPTION
                If tipReportListItem.HasHighRisk_D Then line.Append("X") Else line.Append(" ") ' REDEMPTION
                If tipReportListItem.HasHighRisk_E Then line.Append("X") Else line.Append(" ") ' VOLUME
                If tipReportListItem.HasHighRisk_F Then line.Append("X") Else line.Append(" ") ' VOLUME
                If tipReportListItem.HasHighRisk_G Then line.Append("X") Else line.Append(" ") ' VOLUME
                If tipReportListItem.HasHighRisk_H Then line.Append("X") Else line.Append(" ") ' VOLUME
                If tipReportListItem.HasHighRisk_I Then line.Append("X") Else line.Append(" ") ' VOLUME
                If tipReportListItem.HasHighRisk_J Then line.Append("X") Else line.Append(" ") ' VOLUME
                If tipReportListItem.HasHighRisk_K Then line.Append("X") Else line.Append(" ") ' VOLUME
                If tipReportListItem.HasHighRisk_L Then line.Append("X") Else line.Append(" ") ' PARTICIPANT
                If tipReportListItem.HasHighRisk_M Then line.Append("X") Else line.Append(" ") ' PARTICIPANT
                If tipReportListItem.HasHighRisk_N Then line.Append("X") Else line.Append(" ") ' PARTICIPANT
                If tipReportListItem.HasHighRisk_O Then line.Append("X") Else line.Append(" ") ' PARTICIPANT
                If tipReportListItem.HasHighRisk_P Then line.Append("X") Else line.Append(" ") ' PARTICIPANT
                If tipReportListItem.HasHighRisk_Q Then line.Append("X") Else line.Append(" ") ' OTHER
                If tipReportListItem.HasHighRisk_R Then line.Append("X") Else line.Append(" ") ' OTHER
                If tipReportListItem.HasHighRisk_S Then line.Append("X") Else line.Append(" ") ' OTHER
                If tipReportListItem.HasHighRisk_T Then line.Append("X") Else line.Append(" ") ' OTHER
                If tipReportListItem.HasHighRisk_U Then line.Append("X") Else line.Append(" ") ' OTHER
                If tipReportListItem.HasHighRisk_V Then line.Append("X") Else line.Append(" ") ' OTHER
                If tipReportListItem.HasHighRisk_W Then line.Append("X") Else line.Append(" ") ' OTHER
                If tipReportListItem.HasHighRisk_X Then line.Append("X") Else line.Append(" ") ' OTHER

                ' VISITS
                If tipReportListItem.NumberOfMonitoringVisits = 0 Then
                    ' No visits leaves two blanks. Any other count is zero-filled to two digits,
                    ' so 3 becomes "03".
                    line.Append("  ")
                Else
                    line.Append(tipReportListItem.NumberOfMonitoringVisits.ToString.PadLeft(2, "0"c))
                End If

                ' INVESTIGATION
                line.Append(tipReportListItem.ComplianceInvestigation.ToString.PadLeft(1))

                ' INVESTIGATION OUTSIDE OF SYSTEM
                line.Append(tipReportListItem.FromOutsideOfSystem.ToString.PadLeft(1))

                ' COMPLIANCE BUYS
                line.Append(tipReportListItem.NumComplianceBuys.ToString("D2"))

                ' AUDITS
                line.Append(tipReportListItem.NumInventoryAudits.ToString("D2"))

                ' REASON
                If tipReportListItem.ReasonForSanctionT Then line.Append("X") Else line.Append(" ") ' Trafficking
                ' Each sanction reason is one column, X or a blank, nine columns in all in this
                ' order.
                If tipReportListItem.ReasonForSanctionA Then line.Append("X") Else line.Append(" ") ' Administrative
                If tipReportListItem.ReasonForSanctionI Then line.Append("X") Else line.Append(" ") ' Insufficient Funds
                If tipReportListItem.ReasonForSanctionO Then line.Append("X") Else line.Append(" ") ' Overcharging
                If tipReportListItem.ReasonForSanctionR Then line.Append("X") Else line.Append(" ") ' Fraud
                If tipReportListItem.ReasonForSanctionF Then line.Append("X") Else line.Append(" ") ' Failure To Perform
                ' IIf returns Object, and Append(Object) writes the chosen character's text, so
                ' these match the If/Else lines above.
                line.Append(IIf(tipReportListItem.ReasonForSanctionC, "X"c, " "c)) ' Failure to Exercise Food Instrument Control
                line.Append(IIf(tipReportListItem.ReasonForSanctionU, "X"c, " "c)) ' Unauthorized Food Items
                line.Append(IIf(tipReportListItem.ReasonForSanctionFSP, "X"c, " "c)) ' To Fine or Disqualify From Other FSPs

                ' Reset for each item. It records whether any of the four standard sanction types
                ' (D, C, F, S) is set, which the N/W column below needs.
                Dim hasStandardSanction As Boolean = False

                ' STUCTURE OF TYPE OF SANCTION
                If tipReportListItem.HasSanctionDisqualification Then line.Append("X") : hasStandardSanction = True Else line.Append(Space(1)) ' Disq
                If tipReportListItem.HasSanctionCivilMoneyPenalty Then line.Append("X") : hasStandardSanction = True Else line.Append(Space(1)) ' Penalty
                If tipReportListItem.HasSanctionFine Then line.Append("X") : hasStandardSanction = True Else line.Append(Space(1)) ' Fine
                If tipReportListItem.HasStateSanction Then line.Append("X") : hasStandardSanction = True Else line.Append(Space(1)) ' State
                ' N/W column: W when a warning letter was sent, whatever else is set. Otherwise N
                ' when the investigation code is "C" and no standard sanction was set. Otherwise a
                ' blank.
                If tipReportListItem.HasSanctionWarningLetter Then
                    line.Append("W") ' Warning Letter
                ElseIf tipReportListItem.ComplianceInvestigation = "C" And hasStandardSanction = False Then
                    line.Append("N") ' Conducted
                Else
                    line.Append(Space(1))
                End If

                ' PROGRESSIVE ACTIONS
                line.Append(tipReportListItem.AdministrativeReviews.Trim.PadLeft(1)) ' Administrative Reviews

                ' Expired wins over terminated when both are set.
                If tipReportListItem.HasVendorAgreementExpired Then
                    line.Append("E")
                ElseIf tipReportListItem.HasVendorAgreementTerminated Then
                    line.Append("T")
                Else
                    line.Append(Space(1))
                End If

                ' Date.MinValue means there is no referral date and is written as 8 blanks.
                ' Otherwise the date is written as two-digit month, two-digit day and four-digit
                ' year.
                If tipReportListItem.DateReferredToFoodStamps <> Date.MinValue Then ' Date referred to FSP
                    line.Append(tipReportListItem.DateReferredToFoodStamps.ToString("MMddyyyy"))
                Else
                    line.Append(Space(8))
                End If

                line.Append(IIf(tipReportListItem.ReasonForSanctionV, "X"c, " "c)) ' Reason for Sanction V
                ' Every line ends with one extra blank after the Reason V column.
                line.Append(Space(1))

                ' WriteLine adds the line terminator, so each item becomes exactly one line of the
                ' file.
                dataWriter.WriteLine(line.ToString)
            Next
        Catch ex As Exception
            ' Any write failure is rethrown as ApplicationException carrying only the original
            ' message. GenerateReports then passes it on to butOK_Click.
            Throw New ApplicationException(ex.Message)
        Finally
            ' Closing here releases the file even after an error. Lines already written stay in
            ' the file.
            If dataWriter IsNot Nothing Then
                dataWriter.Close()
            End If

            dataWriter = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds a 65-column worksheet: a bold header row, then one row per item starting at row 2,
    ''' using the same field rules as the text file with the differences noted below. It saves to a
    ''' path chosen in the shared dialog. Excel runs hidden and is always closed and released in
    ''' Finally.
    ''' </summary>
    Private Sub SaveExcelOutput(ByVal tipReportListItems As TipReportListItems, ByVal fromDate As Date, ByVal toDate As Date)
        Dim excelApplication As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim rowCount As Integer = 1
        Dim fileName As String
        Dim outputRange As Microsoft.Office.Interop.Excel.Range
        Dim workbook As Microsoft.Office.Interop.Excel.Workbook
        Dim worksheet As Microsoft.Office.Interop.Excel.Worksheet

        Try
            ' Changes the shared dialog, so this default name and filter stay for later Browse
            ' clicks.
            sfdSaveTIPFileDialog.FileName = "*.xlsx"
            sfdSaveTIPFileDialog.Filter = "Microsoft Excel|*.xls;*.xlsx"

            If sfdSaveTIPFileDialog.ShowDialog() = DialogResult.OK Then
                fileName = sfdSaveTIPFileDialog.FileName
            Else
                ' Cancelling skips the Excel copy. Finally still runs, but Excel was never
                ' started, so nothing is closed.
                Return
            End If

            ' Same folder check as the text file, run before Excel is started.
            CheckPath(fileName)

            ' Any existing file is removed first, so SaveAs writes to a path that no longer
            ' exists.
            If (System.IO.File.Exists(fileName)) Then System.IO.File.Delete(fileName)

            ' Starts a hidden Excel instance through COM. It must be quit and released in Finally,
            ' or its process can keep running.
            excelApplication = New Microsoft.Office.Interop.Excel.Application
            excelApplication.Visible = False

            ' Workbooks.Add opens a new workbook, and ActiveSheet gives its first sheet as the
            ' worksheet to fill.
            workbook = excelApplication.Workbooks.Add

            worksheet = workbook.ActiveSheet

            ' HEADERS START
            ' AGENCY
            worksheet.Cells(rowCount, 1).Value = "Agency Code"
            ' YEAR
            worksheet.Cells(rowCount, 2).Value = "Fiscal Year"
            ' CIS
            worksheet.Cells(rowCount, 3).Value = "Vendor ID"
            ' VISITED
            worksheet.Cells(rowCount, 4).Value = "New Vendor?"
            ' TRAINED          
            worksheet.Cells(rowCount, 5).Value = "Training"
            ' TYPE
            worksheet.Cells(rowCount, 6).Value = "Type of Vendor"
            ' HR
            worksheet.Cells(rowCount, 7).Value = "Risk Designation"
            ' FNS
            worksheet.Cells(rowCount, 8).Value = "FNS Number"
            ' NAME
            worksheet.Cells(rowCount, 9).Value = "Vendor Name"
            ' STREET
            worksheet.Cells(rowCount, 10).Value = "Street #"
            ' STREET
            worksheet.Cells(rowCount, 11).Value = "Street Name"
            ' ADDRESS 2
            worksheet.Cells(rowCount, 12).Value = "Address 2"
            ' CITY
            worksheet.Cells(rowCount, 13).Value = "City"
            ' STATE 
            worksheet.Cells(rowCount, 14).Value = "State"
            ' ZIP
            worksheet.Cells(rowCount, 15).Value = "Zip"
            ' ZIP+4
            worksheet.Cells(rowCount, 16).Value = "Zip +4"
            ' REDEMPTION
            worksheet.Cells(rowCount, 17).Value = "Annual WIC Redemptions"
            ' MONTHS
            worksheet.Cells(rowCount, 18).Value = "Redemption Months"

            ' Redemption Type
            ' A
            worksheet.Cells(rowCount, 19).Value = "Redemption Indicator A"
            ' B
            worksheet.Cells(rowCount, 20).Value = "B"
            ' C
            worksheet.Cells(rowCount, 21).Value = "C"
            ' D
            worksheet.Cells(rowCount, 22).Value = "D"

            ' High Volume Indicators --E thru K--
            ' E
            worksheet.Cells(rowCount, 23).Value = "Volume Indicator E"
            ' F
            worksheet.Cells(rowCount, 24).Value = "F"
            ' G
            worksheet.Cells(rowCount, 25).Value = "G"
            ' H
            worksheet.Cells(rowCount, 26).Value = "H"
            ' I
            worksheet.Cells(rowCount, 27).Value = "I"
            ' J
            worksheet.Cells(rowCount, 28).Value = "J"
            ' K
            worksheet.Cells(rowCount, 29).Value = "K"
            ' L
            worksheet.Cells(rowCount, 30).Value = "Participant Indicator L"
            ' M
            worksheet.Cells(rowCount, 31).Value = "M"
            ' N
            worksheet.Cells(rowCount, 32).Value = "N"
            ' O
            worksheet.Cells(rowCount, 33).Value = "O"
            ' P
            worksheet.Cells(rowCount, 34).Value = "P"

            ' Other Indicators --Q thru X--
            ' Q
            worksheet.Cells(rowCount, 35).Value = "Other Indicator Q"
            ' R
            worksheet.Cells(rowCount, 36).Value = "R"
            ' S
            worksheet.Cells(rowCount, 37).Value = "S"
            ' T
            worksheet.Cells(rowCount, 38).Value = "T"
            ' U
            worksheet.Cells(rowCount, 39).Value = "U"
            ' V
            worksheet.Cells(rowCount, 40).Value = "V"
            ' W
            worksheet.Cells(rowCount, 41).Value = "W"
            ' X
            worksheet.Cells(rowCount, 42).Value = "X"

            ' VISITS
            worksheet.Cells(rowCount, 43).Value = "# of Routine Monitoring Visits"
            ' INVESTIGATION
            worksheet.Cells(rowCount, 44).Value = "Compliance Investigations"

            worksheet.Cells(rowCount, 45).Value = "Investigations by other Entities"

            ' COMPLIANCE BUYS
            worksheet.Cells(rowCount, 46).Value = "# of Compliance Buys"

            ' AUDITS
            worksheet.Cells(rowCount, 47).Value = "# of Inventory Audits"

            ' SANCTIONS REASONS
            ' T
            worksheet.Cells(rowCount, 48).Value = "Reason for Sanction T"
            ' A
            worksheet.Cells(rowCount, 49).Value = "A"
            ' I
            worksheet.Cells(rowCount, 50).Value = "I"
            ' O
            worksheet.Cells(rowCount, 51).Value = "O"
            ' R
            worksheet.Cells(rowCount, 52).Value = "R"
            ' F
            worksheet.Cells(rowCount, 53).Value = "F"
            'C
            worksheet.Cells(rowCount, 54).Value = "C"
            'U
            worksheet.Cells(rowCount, 55).Value = "U"
            'FSP
            worksheet.Cells(rowCount, 56).Value = "FSP"

            ' SANCTIONS TYPE
            ' D
            worksheet.Cells(rowCount, 57).Value = "Type of Sanction D"
            ' C
            worksheet.Cells(rowCount, 58).Value = "C"
            ' F
            worksheet.Cells(rowCount, 59).Value = "F"
            ' S
            worksheet.Cells(rowCount, 60).Value = "S"
            ' N
            worksheet.Cells(rowCount, 61).Value = "N or W"

            ' ADMIN
            worksheet.Cells(rowCount, 62).Value = "Administrative Reviews"

            ' EXPIRED\TIMED OUT
            worksheet.Cells(rowCount, 63).Value = "Vendor Agreement"

            ' Date Refered To FSP
            worksheet.Cells(rowCount, 64).Value = "Date referred to FSP"

            ' Reason for Sanction V
            worksheet.Cells(rowCount, 65).Value = "Reason for Sanction V"
            ' HEADERS STOP

            ' Bold the header line
            With worksheet.Range("A1", "BZ1")
                ' A1:BZ1 covers the 65 headers in A1:BM1 plus empty cells after them.
                .Font.Bold = True
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            End With

            ' Data rows start below the header row, and rowCount moves down one row per item.
            rowCount = 2

            ' Indexes 0 to 60 hold 61 values: columns A through BI. Four more values are appended
            ' later to reach 65.
            Dim tempData(60) As String
            Dim tipReportListItem As TipReportListItem
            Dim city1 As String
            Dim countyIndex As Integer
            Dim zipCode1, zipCode2 As String
            Dim addressPortion As String
            For Each tipReportListItem In tipReportListItems
                ' Same agency, year and vendor id rules as the text file. Visited is X or a blank.
                tempData(0) = tipReportListItem.AgencyCode.Trim.PadLeft(2)
                tempData(1) = toDate.Year.ToString
                tempData(2) = tipReportListItem.VendorId.PadRight(12)
                If tipReportListItem.ContactInitDate >= fromDate And tipReportListItem.ContactInitDate <= toDate Then
                    tempData(3) = "X"
                Else
                    tempData(3) = " "
                End If

                If tipReportListItem.HasPerformedTraining Then
                    If tipReportListItem.HasPerformedInteractiveTraining Then
                        tempData(4) = "I" ' Interactive
                    Else
                        tempData(4) = "A" ' In person
                    End If
                Else
                    tempData(4) = "N"
                End If

                tempData(5) = tipReportListItem.VendorType
                If tipReportListItem.IsHighRisk Then
                    tempData(6) = "H"
                Else
                    tempData(6) = "N"
                End If
                If (tipReportListItem.FSStampAuthorizationNumber.Trim = String.Empty) Then
                    tempData(7) = Space(7)
                Else
                    ' Unlike the text file, the FNS number here is not cut or zero-filled. It is
                    ' padded on the right with spaces.
                    tempData(7) = tipReportListItem.FSStampAuthorizationNumber.Trim.PadRight(7)
                End If

                tempData(8) = tipReportListItem.VendorName.Trim.PadRight(50)

                countyIndex = tipReportListItem.PhysicalAddress1.Trim.IndexOf(" "c)
                If countyIndex > 0 Then
                    city1 = tipReportListItem.PhysicalAddress1.Trim.Substring(0, countyIndex).Trim
                    addressPortion = tipReportListItem.PhysicalAddress1.Trim.Substring(countyIndex).Trim
                Else
                    city1 = ""
                    addressPortion = tipReportListItem.PhysicalAddress1.Trim
                End If

                If Not city1 = "" And IsNumeric(city1) Then
                    ' STREET NUMBER and NAME
                    ' vendors street numbers length is no longer restricted to 8, but we have City1 ("STREET #") field and it is of length 8
                    If city1.Length > 8 Then
                        city1 = city1.Substring(0, 8)
                    End If

                    ' vendors street name length is no longer restricted to 40, but we have Address Line 1 ("STREET NAME") field and it is of length 40.
                    If addressPortion.Length > 40 Then
                        addressPortion = addressPortion.Substring(0, 40)
                    End If

                    ' ADDRESS 2
                    ' vendors street name length is no longer restricted to 40, but we have Address Line 2 ("ADDRESS 2") field and it is of length 40.
                    If tipReportListItem.PhysicalAddress2.Trim.Length > 40 Then
                        tipReportListItem.PhysicalAddress2 = tipReportListItem.PhysicalAddress2.Trim.Substring(0, 40)
                    End If

                    ' Street #
                    tempData(9) = city1.PadRight(8)
                    ' Street Name
                    tempData(10) = addressPortion.PadRight(40)
                    ' Address 2
                    tempData(11) = tipReportListItem.PhysicalAddress2.Trim.PadRight(40)
                Else
                    tempData(9) = Space(8)
                    tempData(10) = Space(40)
                    ' Unlike the text file, the joined address is not cut to 40 characters here.
                    tempData(11) = (tipReportListItem.PhysicalAddress1.Trim & " " & tipReportListItem.PhysicalAddress2.Trim).Trim.PadRight(40)
                End If

                tempData(12) = tipReportListItem.PhysicalCity.Trim.PadRight(30)
                tempData(13) = tipReportListItem.StateCode.PadRight(2)

                zipCode1 = tipReportListItem.PhysicalZipCode.Trim
                If zipCode1.Length() > 5 Then
                    zipCode2 = zipCode1.Substring(5)
                    zipCode1 = zipCode1.Substring(0, 5)
                Else
                    zipCode2 = ""
                End If
                ' Zip
                tempData(14) = zipCode1.PadRight(5)
                ' Zip+4
                tempData(15) = zipCode2.PadRight(4)
                ' The amount is written in its short form, with no zero-filling and no added
                ' decimal zeros, so 1234.5 stays "1234.5".
                tempData(16) = tipReportListItem.TotalRedemption.ToString("############.##")
                tempData(17) = tipReportListItem.CountOfRedemptionMonths.ToString.PadLeft(2, "0"c)

                ' REDEMPTION
                If tipReportListItem.HasHighRisk_A Then tempData(18) = "X" Else tempData(18) = ""
                If tipReportListItem.HasHighRisk_B Then tempData(19) = "X" Else tempData(19) = ""
                If tipReportListItem.HasHighRisk_C Then tempData(20) = "X" Else tempData(20) = ""
                If tipReportListItem.HasHighRisk_D Then tempData(21) = "X" Else tempData(21) = ""

                ' VOLUME
                If tipReportListItem.HasHighRisk_E Then tempData(22) = "X" Else tempData(22) = ""
                If tipReportListItem.HasHighRisk_F Then tempData(23) = "X" Else tempData(23) = ""
                If tipReportListItem.HasHighRisk_G Then tempData(24) = "X" Else tempData(24) = ""
                If tipReportListItem.HasHighRisk_H Then tempData(25) = "X" Else tempData(25) = ""
                If tipReportListItem.HasHighRisk_I Then tempData(26) = "X" Else tempData(26) = ""
                If tipReportListItem.HasHighRisk_J Then tempData(27) = "X" Else tempData(27) = ""
                If tipReportListItem.HasHighRisk_K Then tempData(28) = "X" Else tempData(28) = ""

                ' PARTICIPANT
                If tipReportListItem.HasHighRisk_L Then tempData(29) = "X" Else tempData(29) = ""
                If tipReportListItem.HasHighRisk_M Then tempData(30) = "X" Else tempData(30) = ""
                If tipReportListItem.HasHighRisk_N Then tempData(31) = "X" Else tempData(31) = ""
                If tipReportListItem.HasHighRisk_O Then tempData(32) = "X" Else tempData(32) = ""
                If tipReportListItem.HasHighRisk_P Then tempData(33) = "X" Else tempData(33) = ""

                ' OTHER
                If tipReportListItem.HasHighRisk_Q Then tempData(34) = "X" Else tempData(34) = ""
                If tipReportListItem.HasHighRisk_R Then tempData(35) = "X" Else tempData(35) = ""
                If tipReportListItem.HasHighRisk_S Then tempData(36) = "X" Else tempData(36) = ""
                If tipReportListItem.HasHighRisk_T Then tempData(37) = "X" Else tempData(37) = ""
                If tipReportListItem.HasHighRisk_U Then tempData(38) = "X" Else tempData(38) = ""
                If tipReportListItem.HasHighRisk_V Then tempData(39) = "X" Else tempData(39) = ""
                If tipReportListItem.HasHighRisk_W Then tempData(40) = "X" Else tempData(40) = ""
                If tipReportListItem.HasHighRisk_X Then tempData(41) = "X" Else tempData(41) = ""

                ' Counts are written as plain numbers. No visits gives "0" rather than blanks.
                tempData(42) = tipReportListItem.NumberOfMonitoringVisits.ToString
                tempData(43) = tipReportListItem.ComplianceInvestigation
                tempData(44) = tipReportListItem.FromOutsideOfSystem
                tempData(45) = tipReportListItem.NumComplianceBuys.ToString
                tempData(46) = tipReportListItem.NumInventoryAudits.ToString

                ' REASON
                If tipReportListItem.ReasonForSanctionT <> "0" Then tempData(47) = "X" Else tempData(47) = " "
                If tipReportListItem.ReasonForSanctionA <> "0" Then tempData(48) = "X" Else tempData(48) = " "
                If tipReportListItem.ReasonForSanctionI <> "0" Then tempData(49) = "X" Else tempData(49) = " "
                If tipReportListItem.ReasonForSanctionO <> "0" Then tempData(50) = "X" Else tempData(50) = " "
                If tipReportListItem.ReasonForSanctionR <> "0" Then tempData(51) = "X" Else tempData(51) = " "
                If tipReportListItem.ReasonForSanctionF <> "0" Then tempData(52) = "X" Else tempData(52) = " "
                If tipReportListItem.ReasonForSanctionC <> "0" Then tempData(53) = "X" Else tempData(53) = " "
                If tipReportListItem.ReasonForSanctionU <> "0" Then tempData(54) = "X" Else tempData(54) = " "
                If tipReportListItem.ReasonForSanctionFSP <> "0" Then tempData(55) = "X" Else tempData(55) = " "

                ' TYPE
                Dim hasStandardSanction As Boolean = False
                ' Same D, C, F and S sanction columns as the text file. hasStandardSanction drives
                ' the N/W value that follows.
                If tipReportListItem.HasSanctionDisqualification Then tempData(56) = "X" : hasStandardSanction = True Else tempData(56) = " "
                If tipReportListItem.HasSanctionCivilMoneyPenalty Then tempData(57) = "X" : hasStandardSanction = True Else tempData(57) = " "
                If tipReportListItem.HasSanctionFine Then tempData(58) = "X" : hasStandardSanction = True Else tempData(58) = " "
                If tipReportListItem.HasStateSanction Then tempData(59) = "X" : hasStandardSanction = True Else tempData(59) = " "
                ' Same W, N or blank rule as the text file's N/W column.
                If tipReportListItem.HasSanctionWarningLetter Then
                    tempData(60) = "W"
                ElseIf tipReportListItem.ComplianceInvestigation = "C" And hasStandardSanction = False Then
                    tempData(60) = "N"
                Else
                    tempData(60) = " "
                End If

                ' PROGRESSIVE ACTIONS
                Dim listData As List(Of String) = New List(Of String)(tempData)
                ' Administrative Reviews
                listData.Add(tipReportListItem.AdministrativeReviews)

                ' Expired \ Terminated
                listData.Add(IIf(tipReportListItem.HasVendorAgreementExpired, "E", IIf(tipReportListItem.HasVendorAgreementTerminated, "T", " ")))

                ' Date referred to FSP
                listData.Add(IIf(tipReportListItem.DateReferredToFoodStamps = Date.MinValue, Space(8), tipReportListItem.DateReferredToFoodStamps.ToString("MMddyyyy")))

                ' Reason for Sanction V
                listData.Add(IIf(tipReportListItem.ReasonForSanctionV, "X", String.Empty))

                ' listData now holds 65 values: the 61 in tempData plus Administrative Reviews,
                ' Vendor Agreement, Date referred and Reason V.
                Dim currentRowRange As Microsoft.Office.Interop.Excel.Range
                ' Column BM is the 65th column, so the range A:BM on the current row has one cell
                ' per value.
                currentRowRange = worksheet.Range("A" & rowCount.ToString, "BM" & rowCount.ToString)
                ' Assigning the array fills the whole row in one COM call instead of 65 calls, one
                ' per cell.
                currentRowRange.Value = listData.ToArray
                rowCount += 1
            Next
            ' SaveAs picks the file format from the workbook and the chosen name.
            worksheet.SaveAs(fileName)

        Catch ex As Exception
            Throw ex
        Finally
            outputRange = Nothing
            ' Released in order: worksheet, then workbook, then the application. Each release
            ' drops the runtime's COM reference so Excel can exit.
            If worksheet IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(worksheet) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(worksheet)
            worksheet = Nothing
            If workbook IsNot Nothing Then
                ' Close(False) discards changes, since the workbook has already been saved.
                workbook.Close(False)
                If System.Runtime.InteropServices.Marshal.IsComObject(workbook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(workbook)
            End If
            workbook = Nothing
            If Not excelApplication Is Nothing Then
                ' Quit ends the hidden Excel instance started above.
                excelApplication.Quit()
                If System.Runtime.InteropServices.Marshal.IsComObject(excelApplication) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(excelApplication)
            End If
            excelApplication = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Accepts a path only if it contains a directory separator and the folder before the last
    ''' separator exists. "C:\out\tip.txt" checks that "C:\out" exists. It does not check the file
    ''' name itself.
    ''' </summary>
    Private Sub CheckPath(ByVal filePath As String)
        Dim directory As String
        Dim separatorIndex As Integer

        ' The part before the last separator is the folder. The file name after it is ignored.
        separatorIndex = filePath.LastIndexOf(System.IO.Path.DirectorySeparatorChar)

        If separatorIndex <> -1 Then
            directory = filePath.Substring(0, filePath.LastIndexOf(System.IO.Path.DirectorySeparatorChar))
            If Not System.IO.Directory.Exists(directory) Then
                Throw New System.IO.DirectoryNotFoundException("Directory Not Found; " & directory)
            End If
        Else
            ' A bare name such as "tip.txt" has no separator and is rejected, not treated as the
            ' current folder.
            Throw New System.IO.DirectoryNotFoundException("Invalid Path; " & filePath)
        End If
    End Sub

    ''' <summary>
    ''' Collects every failed rule before throwing, so one FormVerificationException reports all of
    ''' them at once. butOK_Click passes it to HandleException.
    ''' </summary>
    Public Sub Verify()
        Dim rules As New DRALENIA.BPDS.Rules
        Dim resourceManager As New ResourceManager

        Try
            'Clear the halo
            Me.ClearHalo()

            'Clear the rules
            rules.Clear()

            If Me.nudFederalFiscalYear.Text.Trim() = String.Empty Then
                ' The resource message carries a "{Control Label}" placeholder, which is replaced
                ' with the year label's text.
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceManager.GetString(10041D).Replace("{Control Label}", Me.lblFederalFiscalYear.Text), "", Me.nudFederalFiscalYear.Tag))
            Else
                ' Only runs when the year text is not blank. Years below 1900 are rejected.
                If CInt(Me.nudFederalFiscalYear.Text) < 1900 Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceManager.GetString(10376D), "", Me.nudFederalFiscalYear.Tag)
                End If
            End If

            If Me.txtOutputFileName.Text.Trim.Length = 0 Then
                ' A blank or whitespace-only output path is an error. The message names the path
                ' group box.
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceManager.GetString(10032D).Replace("{Control Label}", Me.grpOutputPathAndFileName.Text), "", Me.txtOutputFileName.Name)
            End If

            If rules.Count > 0 Then
                ' Raised only when at least one rule failed. With no rules, Verify returns
                ' normally.
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            resourceManager = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Sets the allowed range of the year picker. The lowest year is the first fiscal year the
    ''' caseload service returns, the highest is the current fiscal year, and the current year is
    ''' selected. Errors are shown through HandleException and the form still opens.
    ''' </summary>
    Private Sub LoadFiscalYears()
        Try
            Dim currentFiscalYear As Integer = 0
            currentFiscalYear = WIC.Common.Utilities.GetCurrentFiscalYear()

            Dim fiscalYearItems As CaseloadMgmt.FiscalYearItems = New CaseloadMgmt.FiscalYearItems()
            Dim translator As DRALENIA.BPDS.DataAccess.Translator = New DRALENIA.BPDS.DataAccess.Translator
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.CaseLoadServices.GetFiscalYears, fiscalYearItems)

            If fiscalYearItems.Count > 0 Then
                ' The first item is taken as the earliest year, so this depends on the order the
                ' service returns them in.
                Me.nudFederalFiscalYear.Minimum = CInt(fiscalYearItems(0).FiscalYearId)
                Me.nudFederalFiscalYear.Maximum = currentFiscalYear
                Me.nudFederalFiscalYear.Text = currentFiscalYear.ToString()
            Else
                ' With no years from the service, the picker allows only the previous and current
                ' fiscal years. If the current year is not positive, the picker keeps its designer
                ' range.
                If currentFiscalYear > 0 Then
                    Me.nudFederalFiscalYear.Minimum = currentFiscalYear - 1
                    Me.nudFederalFiscalYear.Maximum = currentFiscalYear
                    Me.nudFederalFiscalYear.Text = currentFiscalYear.ToString()
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Turns all five input controls on or off together, so the user cannot start a second export
    ''' while one is running.
    ''' </summary>
    Private Sub EnableControls(ByVal Enable As Boolean)
        butBrowse.Enabled = Enable
        butCancel.Enabled = Enable
        butOK.Enabled = Enable
        txtOutputFileName.Enabled = Enable
        nudFederalFiscalYear.Enabled = Enable

        ' The export runs on the UI thread, so Refresh repaints the controls now instead of after
        ' the work finishes.
        butBrowse.Refresh()
        butCancel.Refresh()
        butOK.Refresh()
        txtOutputFileName.Refresh()
        nudFederalFiscalYear.Refresh()

    End Sub
#End Region

    ''' <summary>
    ''' Sets the help file path, sets the title, then fills the fiscal-year range before the user
    ''' can press OK.
    ''' </summary>
    Private Sub frmGenerateIntegrityProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' just the file name is hardcoded in the design window
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Vendor.chm"

        ' Uses the value of FormLabel at load time. Later changes to FormLabel do not update the
        ' title.
        Me.Text = mFormLabel

        ' If this fails, the picker keeps its designer range and value.
        LoadFiscalYears()
    End Sub

End Class
