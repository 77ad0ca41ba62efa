' Turns food instrument issuances into printable checks and sends them to a benefit printer or a
' preview window. ProcessChecksForOnsiteHouseholds runs the full cycle for each household in
' arrival order: it builds and saves issuances, calls PrepareForPrint, which fills the shared
' mChecks list and sets mUseCustom, and then calls PrintFoodInstruments, which reads both.
' PrepareForPrint must therefore run before PrintFoodInstruments, because the print side only
' hands over whatever mChecks holds. The class field mIssuanceType decides whether transit and
' on-us values and MICR printing are used. Private helpers build a MICR line, mark today's
' appointments kept and test an infant six-month formula rule.
Imports System.Text
Imports WIC.Windows.FoodInstruments.CheckDocument
Imports System.Drawing.Printing
Imports System.Net
Imports WIC.BusinessRulesEngine
Imports WIC.Common.Enums
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinDesktopAlert
Imports Infragistics.Win.UltraWinStatusBar
Imports WIC.Common
Imports WIC.Common.GridProperties
Imports WIC.Shared.Settings
Imports Infragistics
Imports WIC.Participant.LoadNetShape
Imports WIC.Participant.ParticipantDemoLocalCacheTmp
Imports WIC.Windows.Common
Imports WIC.LocalCache

Partial Public Class CheckProcess

#Region " Class Declarations "

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Processes the checks for the given OnPremisesList.
    ''' </summary>
    ''' <param name="onSiteListItems">The on premises list items.</param>
    ''' <remarks>
    ''' Checks are issued in the order a customer arrives onsite
    ''' </remarks>
    Public Sub ProcessChecksForOnsiteHouseholds(ByVal onSiteListItems As WIC.Participant.OnSiteListItems)
        Try

            ' Sorting ascending by OnPremisesDateTime makes the earliest arrival print and sign
            ' first, because each household blocks on its signature dialog before the next one
            ' starts.
            onSiteListItems.Sort("OnPremisesDateTime", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            For Each item As WIC.Participant.OnSiteListItem In onSiteListItems

                ' The member list is narrowed to qualified members, and households with none are
                ' skipped entirely with no save, print or signature.
                Dim members As WIC.FoodInstruments.MemberIssuanceList = GetMembersInfos(item.HouseholdId)
                members = GetQualifiedMembers(members, False, True)
                If members.Count > 0 Then
                    DetermineBenefits(members, Date.MinValue, True, True)
                    ' Benefits are determined in place on the members before distribution, so the
                    ' issuances built here reflect those benefit results.
                    Dim issuances As WIC.FoodInstruments.FoodInstrumentIssuanceList = DistributeFoodInstrumentsForHousehold(members, False)
                    If issuances.Count > 0 Then
                        ' The list returned by the save replaces the local one, so the printed
                        ' checks and the signature form both use what the save returned rather
                        ' than the unsaved objects.
                        issuances = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().SaveFoodInstrumentIssuances(issuances, False)
                        PrepareForPrint(issuances)
                        ' Printing here is never a preview, so it takes the real print branch with
                        ' overlay, MICR and raw printer output.
                        PrintFoodInstruments(False)
                        Dim captureSignature As New frmCaptureSignature
                        captureSignature.FoodInstrumentIssuanceList = issuances
                        captureSignature.StateWicId = item.StateWicId
                        ' ShowDialog is modal, so the loop waits for the signature of this
                        ' household before it processes the next arrival.
                        captureSignature.ShowDialog()
                        captureSignature.Dispose()
                    End If
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Prepares for print.
    ''' </summary>
    ''' <param name="foodInstrumentIssuanceList">The food instrument issuance list.</param>
    ''' <remarks></remarks>
    Public Sub PrepareForPrint(ByVal foodInstrumentIssuanceList As WIC.FoodInstruments.FoodInstrumentIssuanceList)
        Try
            ' mChecks is replaced on every call rather than appended to, so each print run holds
            ' only the checks built from the list passed in.
            mChecks = New ArrayList
            Dim Rules As New WIC.LocalCache.BusinessRules

            Dim agency As New WIC.Utilities.Agency()
            Dim agencies As New WIC.Utilities.Agencies()

            Dim Filters As New DRALENIA.BPDS.DataAccess.Filters()
            Dim lrd As New WIC.LocalCache.LocalReferenceData()

            ' Custom cheque: use the custom payee print process when its layout file is present
            If (System.IO.File.Exists(System.AppDomain.CurrentDomain.BaseDirectory + "CheckDocumentCustom.xml")) Then
                mUseCustom = True
            Else
                mUseCustom = False
            End If

            ' The agency comes from the first set of the first issuance, and that one agency
            ' supplies the phone number for every check in the list. The list and its first
            ' issuance must each hold at least one entry, or the indexing fails.
            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equals, foodInstrumentIssuanceList(0).FoodInstrumentSets(0).AgencyID), DRALENIA.BPDS.DataAccess.ComparerType.And)

            lrd.GetData(LocalCache.LocalReferenceData.TableEnum.Agency, Utilities.Mapping.AgencyMapping.GetMappings(), agencies, Nothing, False)

            agencies = agencies.Search(Filters)
            ' Search must return at least one agency with the matching AgencyId, since index 0 is
            ' read without a count check.
            agency = agencies(0)

            For Each foodInstrumentIssuance As WIC.FoodInstruments.FoodInstrumentIssuance In foodInstrumentIssuanceList
                For Each foodInstrumentSet As WIC.FoodInstruments.FoodInstrumentSet In foodInstrumentIssuance.FoodInstrumentSets
                    For Each foodInstrument As WIC.FoodInstruments.FoodInstrument In foodInstrumentSet.FoodInstruments

                        ' if delivery system type is direct shipment no check needs to be printed for this food instrument 
                        If foodInstrument.DeliverySystemType = Enums.DeliverySystemType.DirectShipment Then
                            ' Direct shipment instruments are skipped before a Check is created,
                            ' so they add nothing to mChecks and the printed count can be lower
                            ' than the instrument count.
                            Continue For
                        End If

                        ' Custom cheque: custom payee print process
                        Dim check As Check
                        If (mUseCustom) Then
                            check = New CheckDocumentCustom.CheckCustom
                        Else
                            check = New Check
                        End If

                        check.ItemsOnCheck = New ArrayList
                        ' An instrument with no items still produces a check, but every printable
                        ' field is filled with VOID text and IsVoided is set, so the serial
                        ' sequence on the stock stays in step.
                        If foodInstrument.FoodInstrumentItems.Count = 0 Then
                            With check
                                ' Statewide pricing layouts use separate first and last name
                                ' fields plus site, phone and price fields. Other layouts use a
                                ' single ParticipantName, so only the fields that the active
                                ' layout prints are filled.
                                If BusinessRules.IsUseStateWidePricing() Then
                                    .ParticipantFirstName = "VOID VOID VOID"
                                    .ParticipantLastName = "VOID VOID VOID"
                                    .AgencyServiceSite = "VOID"
                                    .AgencyPhone = "VOID"
                                    .MaxPrice = "VOID"
                                Else
                                    .ParticipantName = "VOID VOID VOID VOID"
                                End If

                                .IsVoided = True
                                .StateWicId = "VOID"
                                .FDTU = "VOID"
                                .LDTU = "VOID"
                                .CheckNumber = "VOID"
                                .AuxOnUs = "VOID"
                                .Transit = "VOID"
                                .OnUs = "VOID"

                            End With

                            ' Custom cheque: custom payee print process
                            Dim checkItem As CheckItem
                            If (mUseCustom) Then
                                checkItem = New CheckDocumentCustom.CheckItemCustom
                            Else
                                checkItem = New CheckItem
                            End If

                            ' A voided check carries exactly one placeholder line item with a
                            ' quantity of zero.
                            checkItem.Quanity = "000"
                            checkItem.Description = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID" ' prints 50 characters for both a line if foodpackage and other food instruments
                            check.ItemsOnCheck.Add(checkItem)
                        Else
                            With check
                                If BusinessRules.IsUseStateWidePricing() Then
                                    .ParticipantLastName = foodInstrumentIssuance.LastName
                                    .ParticipantFirstName = foodInstrumentIssuance.FirstName
                                    ' The agency and service site ids are joined with no
                                    ' separator. For example, agency 12 and site 3 give the string
                                    ' "123".
                                    .AgencyServiceSite = foodInstrumentIssuance.FoodInstrumentSets(0).AgencyID & foodInstrumentIssuance.FoodInstrumentSets(0).ServiceSiteId
                                    ' The phone number is split 3-3-4, so a 10-digit value such as
                                    ' 1234567890 prints as 123-456-7890. The code assumes a bare
                                    ' 10-digit string.
                                    .AgencyPhone = Left(agency.Telephone, 3) & "-" & Mid(agency.Telephone, 4, 3) & "-" & Right(agency.Telephone, 4)
                                    .MaxPrice = foodInstrument.PrintedAmount
                                Else
                                    Dim stateProfile = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetStateProfile()
                                    ' Outside statewide pricing, the agency and site value is
                                    ' filled only for the MT state code, and other states leave it
                                    ' unset.
                                    If (stateProfile.StateCode = "MT") Then
                                        .AgencyServiceSite = foodInstrumentIssuance.FoodInstrumentSets(0).AgencyID & foodInstrumentIssuance.FoodInstrumentSets(0).ServiceSiteId
                                    End If
                                    .ParticipantName = foodInstrumentIssuance.FirstName & " " & foodInstrumentIssuance.MI & " " & foodInstrumentIssuance.LastName
                                End If
                                .Agency = foodInstrumentSet.AgencyID
                                .Clinic = foodInstrumentSet.ServiceSiteId
                                .IsVoided = False
                                .StateWicId = foodInstrumentSet.StateWicId
                                ' A PrintedFDTU of Date.MinValue means no printed first-use date
                                ' was recorded, so the set's FirstUseDate is used instead.
                                If foodInstrumentSet.PrintedFDTU = Date.MinValue Then
                                    .FDTU = foodInstrumentSet.FirstUseDate
                                Else
                                    .FDTU = foodInstrumentSet.PrintedFDTU
                                End If
                                .LDTU = foodInstrumentSet.LastUseDate

                                .CheckNumber = foodInstrument.SerialNo

                                ' AuxOnUs copies the CheckNumber assigned just above, so it always
                                ' equals the instrument serial number. Moving this line above that
                                ' assignment would copy the old value.
                                .AuxOnUs = check.CheckNumber


                                ' Direct distribution leaves Transit and OnUs unset, which matches
                                ' the print step turning off MICR output for that issuance type.
                                If mIssuanceType <> IssuanceTypeEnum.DirectDistribution Then
                                    .Transit = BusinessRules.GetTransitNo
                                    .OnUs = BusinessRules.GetOnus()
                                End If
                            End With
                            For Each foodInstrumentItem As WIC.FoodInstruments.FoodInstrumentItem In foodInstrument.FoodInstrumentItems

                                ' Custom cheque: custom payee print process
                                Dim checkItem As CheckItem
                                If (mUseCustom) Then
                                    checkItem = New CheckDocumentCustom.CheckItemCustom
                                Else
                                    checkItem = New CheckItem
                                End If

                                ' Cash value quantities are divided by 100 and formatted as
                                ' currency in the current culture, so 1100 prints as 11.00 with
                                ' the currency symbol. That formatted amount is also added into
                                ' NotToExceedValue.
                                If foodInstrumentItem.IsCashValueFoodItem Then
                                    checkItem.Quanity = (Convert.ToDouble(foodInstrumentItem.ItemQuantity) / 100).ToString("C")
                                    check.NotToExceedValue += checkItem.Quanity

                                Else
                                    ' Whole quantities print without decimals, so 2.0 becomes 2,
                                    ' while fractional ones such as 1.5 print as they are.
                                    If foodInstrumentItem.ItemQuantity Mod 1 = 0 Then
                                        checkItem.Quanity = Convert.ToInt32(foodInstrumentItem.ItemQuantity)
                                    Else
                                        checkItem.Quanity = foodInstrumentItem.ItemQuantity
                                    End If
                                End If

                                ' Custom cheque: custom payee print process
                                If (mUseCustom) Then
                                    ' Custom checks need each item's base food category, which is
                                    ' looked up once per item through FoodInfo by FoodItemId.
                                    Dim foodInfo As WIC.FoodInstruments.FoodInfo = New WIC.FoodInstruments.FoodInfo
                                    Dim foodItem As WIC.FoodInstruments.FoodItem

                                    ' Get Base Food Category
                                    foodItem = foodInfo.GetFoodItem(foodInstrumentItem.FoodItemId)
                                    Dim baseCatg As String = foodItem.BaseFoodCategoryId
                                    checkItem.BaseFoodCategoryID = baseCatg
                                End If
                                checkItem.Description = foodInstrumentItem.Description

                                check.ItemsOnCheck.Add(checkItem)

                            Next

                        End If
                        ' Voided and normal checks both reach this line, so mChecks holds one
                        ' entry for every instrument that is not direct shipment, in issuance, set
                        ' and instrument order.
                        mChecks.Add(check)
                    Next
                Next
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Prints the food instruments.
    ''' </summary>
    ''' <param name="toPreview">if set to <c>true</c> [to preview].</param>
    ''' <remarks></remarks>
    Public Sub PrintFoodInstruments(ByVal toPreview As Boolean)
        Try
            Dim checkDocument As CheckDocument
            Dim oPrinterPartyId As String
            Dim stateProfile As WIC.Common.StateProfile

            Dim printDialog As New PrintDialog()

            Dim prnPrinterSettings As New System.Drawing.Printing.PrinterSettings()
            Dim printerName As String
            Dim reportPrinter As PrinterSetting

            stateProfile = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetStateProfile()

            ' Custom cheque: custom payee print process
            If (mUseCustom) Then
                checkDocument = New CheckDocumentCustom
            Else
                checkDocument = New CheckDocument
            End If

            ' A value of "Y" turns on the server-side tray lookup further down. Any other value
            ' skips it and keeps the tray kind taken from the local printer configuration.
            oPrinterPartyId = BusinessRules.ChequePrinterNameTray

            'If default printers has been selected use the name of the selected default printer
            'If reportPrinter is nothing, use the default checkdocument printer
            reportPrinter = frmDefaultPrinters.GetReportPrinterName(WIC.Shared.Settings.PrinterType.BenefitPrinting)
            If reportPrinter IsNot Nothing Then
                printerName = reportPrinter.PrinterName
                ' Get the PaperSourceType base on the printer tray selected from Printer configuration screen
                checkDocument.PaperSource = frmDefaultPrinters.GetReportTrayKind(WIC.Shared.Settings.PrinterType.BenefitPrinting)
            Else
                printerName = String.Empty
            End If

            ' With no configured printer the method stops before any output. The message names
            ' preview or print depending on the mode the caller asked for.
            If printerName.Length = 0 Then
                Dim msg As String = "No default benefit printer has been selected. Unable to [action] benefits."
                If toPreview Then
                    msg = msg.Replace("[action]", "preview")
                Else
                    msg = msg.Replace("[action]", "print")
                End If
                Throw New Exception(msg)
            End If
            If oPrinterPartyId = "Y" Then
                ' Only the first table of the returned set is read. A null set or an empty table
                ' is reported as unavailable printer configuration.
                Dim ds As DataSet = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetPrintersForGivenState(stateProfile.StateCode)
                If ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
                    Dim Dt As DataTable
                    Dim printerId As String = String.Empty
                    Dt = ds.Tables(0)
                    For Each row As DataRow In Dt.Rows
                        If Not IsDBNull(row("PRINTERNAME")) Then
                            Dim ServPrinter As String = CStr(row("PRINTERNAME"))
                            ' A server row matches when its trimmed PRINTERNAME appears anywhere
                            ' in the local printer name. InStr returns the position found, and any
                            ' nonzero value counts as true, so "CHK01" matches a local name of
                            ' "\\server\CHK01". The first match wins.
                            If InStr(printerName, ServPrinter.Trim) Then
                                printerId = CStr(row("PRINTERID"))

                                Exit For
                            End If
                        End If
                    Next
                    If printerId = String.Empty Then
                        Dim printerMSG As String = "The printer configuration settings are unavailable. Please contact technical support."
                        Throw New Exception(printerMSG)
                    End If
                    ' reportPrinter is known to be set here, since an empty printer name has
                    ' already thrown. Its TrayNumber, the printer id and the state code select the
                    ' tray value.
                    Dim sPrinterTrayHexValue As String = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetPrinterTrayHexValue(printerId, stateProfile.StateCode, reportPrinter.TrayNumber)
                    If sPrinterTrayHexValue <> String.Empty Then
                        ' An empty tray value is treated as a configuration failure, the same as
                        ' finding no matching printer.
                        checkDocument.PaperSourceName = sPrinterTrayHexValue
                        checkDocument.StateCode = stateProfile.StateCode
                    Else
                        Dim printerMSG As String = "The printer configuration settings are unavailable. Please contact technical support."
                        Throw New Exception(printerMSG)
                    End If
                Else
                    Dim printerMSG As String = "The printer configuration settings are unavailable. Please contact technical support."
                    Throw New Exception(printerMSG)
                End If
            End If

            ' The document prints whatever PrepareForPrint last placed in mChecks.
            checkDocument.Checks = mChecks

            ' Preview only shows the checks on screen. Overlay, check digit and MICR settings are
            ' applied only in the real print branch below.
            If toPreview Then 'Create PrintPreviewDialog
                Dim ppdPrintPreviewDialog As New PrintPreviewDialog()
                ppdPrintPreviewDialog.Document = checkDocument
                ' This hides the first toolstrip button, the Print button, so preview cannot send
                ' checks to the printer. It depends on the dialog's control and item order (Mono's
                ' dialog holds its buttons in a ToolBar, its first control).
                If TypeOf ppdPrintPreviewDialog.Controls(0) Is ToolBar Then DirectCast(ppdPrintPreviewDialog.Controls(0), ToolBar).Buttons(0).Visible = False Else DirectCast(DirectCast(ppdPrintPreviewDialog.Controls(1), ToolStrip).Items(0), ToolStripButton).Visible = False
                ppdPrintPreviewDialog.StartPosition = FormStartPosition.CenterScreen
                ppdPrintPreviewDialog.Text = "Print Preview"
                ppdPrintPreviewDialog.ShowDialog()
                ppdPrintPreviewDialog.Dispose()
            Else
                ' These settings apply only to printed output, and IssuanceType lets the document
                ' follow the same issuance mode used when the checks were built.
                checkDocument.OverlayId = BusinessRules.GetCheckOverlayId()
                checkDocument.PrinterPassword = "PASSWORD"
                checkDocument.IncludeCheckDigit = BusinessRules.IsIncludeCheckDigit()
                checkDocument.PrintMicr = True
                checkDocument.IssuanceType = mIssuanceType


                ' Direct distribution overrides the defaults set just above, so MICR is turned
                ' off, one check goes on each page and the on-us text is empty.
                If mIssuanceType = IssuanceTypeEnum.DirectDistribution Then
                    checkDocument.PrintMicr = False
                    checkDocument.ChecksPerPage = 1
                    checkDocument.OnusText = ""
                End If

                stateProfile = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetStateProfile()

                ' One branch lets the document print itself through PrintChecks_MT. The other
                ' sends the string from PrintChecks straight to the named printer through
                ' RawPrinterHelper.
                If BusinessRules.UseCrystalReportCheckLayout() Then
                    checkDocument.PrintChecks_MT()
                Else
                    RawPrinterHelper.SendStringToPrinter(printerName, checkDocument.PrintChecks())
                End If
            End If


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Marks the appointment kept for member during check issuance.
    ''' </summary>
    ''' <remarks>
    ''' Also marks a class enrollment for today as kept.
    ''' </remarks>
    Private Sub MarkAppointmentKeptForMemberDuringCheckIssuance(ByVal ForStateWicID As String)
        Dim oSchedule As Calendar.ParticipantScheduleListItems

        ' The schedule is fetched by the state WIC id alone, and a null result means nothing is
        ' marked.
        oSchedule = ServiceAgents.Instance.CalendarServicesAgent.GetParticipantAppointmentSchedule("", ForStateWicID)
        If oSchedule IsNot Nothing Then
            For Each item As Calendar.ParticipantScheduleListItem In oSchedule
                ' Dates are compared as short date strings, so only the calendar day matters and
                ' the time of the appointment is ignored.
                If item.ScheduleDate.ToShortDateString = Today.ToShortDateString AndAlso item.Type = "APT" Then
                    ' Items without a positive AppointmentID are skipped for both appointment and
                    ' class types.
                    If item.AppointmentID > 0 Then
                        WIC.ServiceAgents.Instance.CalendarServicesAgent.MarkApptKept(item.AppointmentID, False)
                    End If
                ElseIf item.Type = "CE" Then
                    If item.AppointmentID > 0 Then
                        If item.ScheduleDate.ToShortDateString = Today.ToShortDateString Then
                            WIC.ServiceAgents.Instance.CalendarServicesAgent.MarkClassEnrollmentKept(item.AppointmentID)
                        End If
                    End If
                End If
            Next
        End If

    End Sub


    ''' <summary>
    ''' Builds the MICR line and returns as a string
    ''' </summary>
    ''' <param name="SerialNumber"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function BuildMICRLine(ByVal SerialNumber As String) As String
        Try
            Dim MICR As New StringBuilder
            Dim diff As Long
            ' Only the Checks issuance type builds a line. Any other type returns an empty string.
            If mIssuanceType = IssuanceTypeEnum.Checks Then
                MICR.Append("C")
                MICR.Append(SerialNumber)
                ' The digit after the serial is 9 minus the serial mod 9. For example, serial
                ' 12345 gives a mod of 6 and a digit of 3. A serial divisible by 9 gives 9, never
                ' 0. The serial must parse as a number for CLng.
                diff = (9 - (CLng(SerialNumber) Mod 9))
                MICR.Append(CStr(diff))
                MICR.Append("C ")
                ' The transit number sits between "T" letters and the on-us value ends with "C",
                ' each group separated by a space, in the order serial, transit, on-us.
                MICR.Append("T")
                MICR.Append(BusinessRules.GetTransitNo)
                MICR.Append("T ")
                MICR.Append(BusinessRules.GetOnus())
                MICR.Append("C")
            End If
            BuildMICRLine = MICR.ToString()

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Are infant Six Month Birthday End Month Plus with a FDUT past today
    ''' </summary>
    ''' <param name="StateWicId"></param>
    ''' <returns>Boolean </returns>
    ''' <remarks></remarks>
    Private Function IsFDTUAfterInfSixMonthBdayEndMonthPlusWithGreaterThanMaxFormula(ByVal StateWicId As String, ByVal FDTU As DateTime) As Boolean
        Try
            Dim DoBIsBefore As DateTime
            Dim isUnderSixMonthsFirstUseDate As Boolean = False
            Dim participant As WIC.Participant.Participant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(StateWicId)
            Dim infant As WIC.Participant.Member
            Dim lineItemFDTU As DateTime
            Dim dayInMonthColl As WIC.Participant.PostPartumInfants
            Dim dayInMonthItem As WIC.Participant.PostPartumInfant
            ' With no postpartum record, or with no postpartum infants, the flag stays False and
            ' the function returns True.
            If participant.Postpartum IsNot Nothing Then
                dayInMonthColl = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetPostpartumInfants(participant.Postpartum.PostpartumId, "", "")
                If dayInMonthColl IsNot Nothing AndAlso dayInMonthColl.Count > 0 Then
                    For Each dayInMonthItem In dayInMonthColl

                        ' This compares strings, not numbers, so any code that sorts at or before
                        ' "2" sets the flag and ends the loop at once.
                        If dayInMonthItem.AmountBreastfeedingCode <= "2" Then
                            isUnderSixMonthsFirstUseDate = True
                            Exit For
                        Else

                            infant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetMember(dayInMonthItem.StateWicId)

                            ' The cutoff is the last day of the month in which the infant turns
                            ' six months. A birth on the 10th of month M gives the last day of
                            ' month M plus 6.
                            DoBIsBefore = DateAdd(DateInterval.Month, 6, infant.DateOfBirth)

                            ' The code builds the first day of the six-month month, adds one month
                            ' and subtracts one day, which gives that month's last day whatever
                            ' its length.
                            lineItemFDTU = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, New DateTime(DoBIsBefore.Year, DoBIsBefore.Month, 1)))

                            ' Only code "5" with an FDTU on or before the cutoff sets the flag.
                            ' The loop keeps going after that, so any later matching infant leaves
                            ' the flag True, and no infant ever clears it.
                            If FDTU <= lineItemFDTU And dayInMonthItem.AmountBreastfeedingCode = "5" Then
                                isUnderSixMonthsFirstUseDate = True
                            End If
                        End If


                    Next
                End If
            End If
            participant = Nothing
            dayInMonthColl = Nothing
            infant = Nothing

            ' The result is the inverse of the flag, so True means no infant met either condition
            ' above.
            Return Not isUnderSixMonthsFirstUseDate
        Catch oWebExcept As WebException
            ' Web failures are rethrown unchanged. Any other exception is caught and the function
            ' falls through to the default Boolean return of False.
            Throw
        Catch ex As Exception
        End Try


    End Function


#End Region

End Class
