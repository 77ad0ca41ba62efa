' Turns issued WIC food instruments into printable check records and then previews or prints them
' with a check document. PrepareForPrint must run before PrintFoodInstruments, because it fills
' mChecks and sets mUseCustom, and the print step relies on both. Data moves from issuance to
' instrument set to instrument to item. Each instrument that is not direct shipment becomes one
' check whose lines are its items. Printing picks the configured default benefit printer and can
' resolve a tray from state printer tables. The output then goes to a preview dialog, a Crystal
' layout, or straight to the printer as a raw string.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.FoodInstruments
Imports WIC.LocalCache

Public Class CheckPrinter
    Public Enum IssuanceTypeEnum
        Checks
        Vouchers
        DirectDistribution
        EBT
    End Enum
    ''' <summary>
    ''' Read when filling Transit and OnUs and when configuring the document, where
    ''' DirectDistribution turns MICR printing off.
    ''' </summary>
    Private mIssuanceType As IssuanceTypeEnum

    ''' <summary>
    ''' Set by PrepareForPrint and reused by PrintFoodInstruments, so the check, item and document
    ''' types always come from the same family, standard or custom.
    ''' </summary>
    Private mUseCustom As Boolean

    ''' <summary>
    ''' Created only when Nothing, so checks keep adding up across repeated PrepareForPrint calls
    ''' until the field is cleared.
    ''' </summary>
    Public mChecks As ArrayList


    ''' <summary>
    ''' Builds one check per instrument across every issuance and appends it to mChecks. The agency
    ''' used for the phone number is looked up once, from the first issuance's first instrument set.
    ''' That agency applies to all checks, so the list needs at least one issuance with one set, and
    ''' a matching agency must exist.
    ''' </summary>
    Public Sub PrepareForPrint(ByVal foodInstrumentIssuanceList As FoodInstrumentIssuanceList)
        Try
            If mChecks Is Nothing Then mChecks = New ArrayList
            Dim d As New LocalCache.BusinessRules

            Dim thisAgency As New Utilities.Agency
            Dim theAgencies As New Utilities.Agencies
            Dim thisFilter As New Filters
            Dim theLocal As New LocalReferenceData

            ' The custom layout is chosen only when CheckDocumentCustom.xml exists in the
            ' application's base directory.
            If System.IO.File.Exists(System.AppDomain.CurrentDomain.BaseDirectory & "CheckDocumentCustom.xml") Then
                mUseCustom = True
            Else
                mUseCustom = False
            End If

            thisFilter.Add(New Filter("AgencyId", OperatorType.Equal, foodInstrumentIssuanceList(0).FoodInstrumentSets(0).AgencyID), ComparerType.And)

            theLocal.GetData(LocalReferenceData.TableEnum.Agency, Utilities.Mapping.AgencyMapping.GetMappings, theAgencies, Nothing, False)
            ' Narrows the cached agency table to the single AgencyId. Indexing (0) below fails if
            ' no agency matches.
            theAgencies = theAgencies.Search(thisFilter)

            thisAgency = theAgencies(0)

            For Each issuance As FoodInstrumentIssuance In foodInstrumentIssuanceList
                For Each instrumentSet As FoodInstrumentSet In issuance.FoodInstrumentSets
                    For Each instrument As FoodInstrument In instrumentSet.FoodInstruments

                        Dim check As CheckDocument.Check
                        ' Direct shipment instruments are skipped entirely and produce no check.
                        If instrument.DeliverySystemType = WIC.Common.Enums.DeliverySystemType.DirectShipment Then Continue For


                        If mUseCustom Then
                            check = New CheckDocumentCustom.CheckCustom
                        Else
                            check = New CheckDocument.Check
                        End If

                        check.ItemsOnCheck = New ArrayList

                        ' An instrument with no items still prints, as a voided check carrying one
                        ' void line. This keeps the run of serial-numbered stock in step with the
                        ' instruments.
                        If instrument.FoodInstrumentItems.Count = 0 Then
                            With check
                                ' Statewide pricing layouts use split name, site, phone and max
                                ' price fields. Other layouts use the single ParticipantName
                                ' field.
                                If WIC.LocalCache.BusinessRules.IsUseStateWidePricing Then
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

                            Dim CheckItem As CheckDocument.CheckItem
                            If mUseCustom Then
                                CheckItem = New CheckDocumentCustom.CheckItemCustom
                            Else
                                CheckItem = New CheckDocument.CheckItem
                            End If

                            CheckItem.Quanity = "000"
                            CheckItem.Description = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID"

                            check.ItemsOnCheck.Add(CheckItem)
                        Else
                            With check
                                If WIC.LocalCache.BusinessRules.IsUseStateWidePricing Then
                                    .ParticipantLastName = issuance.LastName
                                    .ParticipantFirstName = issuance.FirstName
                                    .AgencyServiceSite = issuance.FoodInstrumentSets(0).AgencyID & issuance.FoodInstrumentSets(0).ServiceSiteId
                                    ' Reformats a ten-digit phone, e.g. 1234567890 becomes
                                    ' 123-456-7890. This assumes the stored value is bare digits.
                                    .AgencyPhone = Left(thisAgency.Telephone, 3) & "-" & Mid(thisAgency.Telephone, 4, 3) & "-" & Right(thisAgency.Telephone, 4)
                                    .MaxPrice = instrument.PrintedAmount
                                Else
                                    Dim Profile As WIC.Common.StateProfile

                                    ' Fetched once per instrument. Only the MT state code adds the
                                    ' agency and service site to non-statewide checks.
                                    Profile = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetStateProfile()

                                    If Profile.StateCode = "MT" Then
                                        .AgencyServiceSite = issuance.FoodInstrumentSets(0).AgencyID & issuance.FoodInstrumentSets(0).ServiceSiteId
                                    End If

                                    .ParticipantName = issuance.FirstName & " " & issuance.MI & " " & issuance.LastName
                                End If
                                .Agency = instrumentSet.AgencyID
                                .Clinic = instrumentSet.ServiceSiteId

                                .IsVoided = False
                                .StateWicId = instrumentSet.StateWicId
                                ' Comparing with Nothing checks for the type's default value. When
                                ' no printed first-use date is set, the set's FirstUseDate is
                                ' printed instead.
                                If instrumentSet.PrintedFDTU = Nothing Then
                                    .FDTU = instrumentSet.FirstUseDate
                                Else
                                    .FDTU = instrumentSet.PrintedFDTU
                                End If
                                .LDTU = instrumentSet.LastUseDate
                                .CheckNumber = instrument.SerialNo
                                ' Must follow the CheckNumber assignment, since the aux on-us
                                ' field copies the serial number just set.
                                .AuxOnUs = check.CheckNumber

                                ' Bank routing (transit) and on-us values come from business rules
                                ' and are left unset for direct distribution.
                                If mIssuanceType <> IssuanceTypeEnum.DirectDistribution Then
                                    .Transit = BusinessRules.GetTransitNo
                                    .OnUs = BusinessRules.GetOnus
                                End If
                            End With

                            For Each instrumentItem As FoodInstrumentItem In instrument.FoodInstrumentItems
                                Dim CheckItem As CheckDocument.CheckItem
                                If mUseCustom Then
                                    CheckItem = New CheckDocumentCustom.CheckItemCustom
                                Else
                                    CheckItem = New CheckDocument.CheckItem
                                End If
                                If instrumentItem.IsCashValueFoodItem Then
                                    ' Cash value quantities are stored in cents and shown as
                                    ' currency in the current culture, e.g. 850 becomes 8.5 and
                                    ' prints as $8.50.
                                    CheckItem.Quanity = (CType(instrumentItem.ItemQuantity, Double) / 100).ToString("C")

                                    check.NotToExceedValue = check.NotToExceedValue + CheckItem.Quanity
                                Else
                                    ' Whole quantities print without decimals, e.g. 2.0 becomes 2,
                                    ' while 1.5 stays 1.5.
                                    If instrumentItem.ItemQuantity Mod 1 = 0 Then
                                        CheckItem.Quanity = CType(instrumentItem.ItemQuantity, Int32)
                                    Else
                                        CheckItem.Quanity = instrumentItem.ItemQuantity
                                    End If
                                End If

                                ' Only the custom layout needs the base food category, so the
                                ' extra food item lookup is done just in that case.
                                If mUseCustom Then
                                    Dim fi As New WIC.FoodInstruments.FoodInfo
                                    Dim fd As WIC.FoodInstruments.FoodItem
                                    fd = fi.GetFoodItem(instrumentItem.FoodItemId)
                                    CheckItem.BaseFoodCategoryID = fd.BaseFoodCategoryId
                                End If
                                CheckItem.Description = instrumentItem.Description

                                check.ItemsOnCheck.Add(CheckItem)

                            Next

                        End If

                        ' Voided and normal checks are both added here, in issuance, set and
                        ' instrument order.
                        mChecks.Add(check)
                    Next
                Next
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sends mChecks to a preview dialog or to the printer. It throws an exception with a
    ''' user-facing message when no default benefit printer is set, or when the tray configuration
    ''' cannot be resolved.
    ''' </summary>
    Public Sub PrintFoodInstruments(ByVal toPreview As Boolean)
        Try
            Dim PrintDialog As New PrintDialog
            Dim PrinterSettings As New Drawing.Printing.PrinterSettings
            Dim CheckDocument As CheckDocument
            Dim currentStateProfile As WIC.Common.StateProfile = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetStateProfile()

            ' Must match the check types built in PrepareForPrint, which used the same flag.
            If mUseCustom Then
                CheckDocument = New CheckDocumentCustom
            Else
                CheckDocument = New CheckDocument
            End If

            Dim tmpStr As String
            ' A value of "Y" means the tray must be resolved from the state's printer table rather
            ' than only from local settings.
            tmpStr = BusinessRules.ChequePrinterNameTray()

            Dim defaultPrinterSetting As WIC.Shared.Settings.PrinterSetting
            Dim defaultPrinterName As String

            Dim ChequePrinterNameTray As String

            defaultPrinterSetting = Windows.Common.frmDefaultPrinters.GetReportPrinterName(WIC.Shared.Settings.PrinterType.CheckFoodInstrumentPrinter)


            ''denote any error on print selecting printer from default benefit
            If defaultPrinterSetting Is Nothing = False Then
                defaultPrinterName = defaultPrinterSetting.PrinterName

                ' The locally configured tray kind is cast to the document's paper source
                ' enumeration.
                CheckDocument.PaperSource = CType(Windows.Common.frmDefaultPrinters.GetReportTrayKind(WIC.Shared.Settings.PrinterType.CheckFoodInstrumentPrinter), CheckDocument.PaperSourceType)
            Else
                defaultPrinterName = String.Empty
            End If

            If defaultPrinterName.Length = 0 Then
                ' The [action] placeholder becomes preview or print, depending on the caller's
                ' mode.
                Dim message As String = "No default benefit printer has been selected. Unable to [action] benefits."
                If toPreview Then
                    message = message.Replace("[action]", "preview")
                Else
                    message = message.Replace("[action]", "print")
                End If

                Throw New Exception(message)
            End If

            ' Requires the state printer table to contain a row for the default printer, plus a
            ' tray hex value for that printer and tray number. Any missing piece raises the same
            ' technical support message.
            If tmpStr = "Y" Then
                Dim DataSet As DataSet

                Dim PrinterName As String
                Dim PrinterId As String = String.Empty

                DataSet = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetPrintersForGivenState(currentStateProfile.StateCode)
                If Not DataSet Is Nothing AndAlso DataSet.Tables(0).Rows.Count > 0 Then

                    Dim objDT As DataTable = DataSet.Tables(0)

                    For Each thisRow As DataRow In objDT.Rows
                        If Not IsDBNull(thisRow("PRINTERNAME")) Then
                            PrinterName = CType(thisRow("PRINTERNAME"), String)

                            ' A row matches when its trimmed PRINTERNAME appears anywhere inside
                            ' the default printer name, and the first match wins. For example, a
                            ' row named CHK1 matches a default printer named \\server\CHK1.
                            If InStr(defaultPrinterName, PrinterName.Trim) <> 0 Then
                                PrinterId = thisRow("PRINTERID")
                                Exit For
                            End If
                        End If
                    Next

                    Dim message As String

                    If PrinterId = String.Empty Then
                        message = "The printer configuration settings are unavailable. Please contact technical support."
                        Throw New Exception(message)
                    Else
                        'Get TrayHexvalue for the PrinterId & StateCode.
                        ChequePrinterNameTray = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetPrinterTrayHexValue(PrinterId, currentStateProfile.StateCode, defaultPrinterSetting.TrayNumber)

                        If ChequePrinterNameTray <> String.Empty Then
                            CheckDocument.PaperSourceName = ChequePrinterNameTray
                            CheckDocument.StateCode = currentStateProfile.StateCode
                        Else
                            message = "The printer configuration settings are unavailable. Please contact technical support."
                            Throw New Exception(message)
                        End If
                    End If

                Else
                    Dim message As String
                    message = "The printer configuration settings are unavailable. Please contact technical support."
                    Throw New Exception(message)
                End If
            End If

            ' Preview and print both read the same accumulated check list.
            CheckDocument.Checks = mChecks

            If toPreview Then
                Dim x As New PrintPreviewDialog
                x.Document = CheckDocument
                ' Hides the first button on the preview toolstrip, which in the standard dialog is
                ' the print button, so previewing does not print.
                DirectCast(DirectCast(x.Controls(1), ToolStrip).Items(0), ToolStripButton).Visible = False
                x.StartPosition = FormStartPosition.CenterScreen
                x.Text = "Print Preview"
                x.ShowDialog()
                x.Dispose()

            Else

                CheckDocument.OverlayId = BusinessRules.GetCheckOverlayId()
                CheckDocument.PrinterPassword = "PASSWORD"
                CheckDocument.IncludeCheckDigit = BusinessRules.IsIncludeCheckDigit()

                CheckDocument.PrintMicr = True
                CheckDocument.IssuanceType = mIssuanceType

                ' Direct distribution prints one check per page with no MICR line and empty on-us
                ' text.
                If mIssuanceType = IssuanceTypeEnum.DirectDistribution Then
                    CheckDocument.PrintMicr = False
                    CheckDocument.ChecksPerPage = 1
                    CheckDocument.OnusText = ""
                End If

                currentStateProfile = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetStateProfile()

                ' A business rule chooses between the document's own Crystal layout output and a
                ' raw printer string sent by printer name.
                If BusinessRules.UseCrystalReportCheckLayout Then
                    CheckDocument.PrintChecks_MT()
                Else
                    RawPrinterHelper.SendStringToPrinter(defaultPrinterName, CheckDocument.PrintChecks)
                End If

            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
