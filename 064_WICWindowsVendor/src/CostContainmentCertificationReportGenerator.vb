' Builds a cost containment certification workbook from vendor service data for a date range
' chosen in a criteria dialog. The dialog's CriteriaProvided event stores the criteria, resolves
' template and output paths and starts the dialog's background worker. GenerateReportData calls
' four service queries and reduces their rows into the single mReportData value: summed vendor
' totals, a per-peer-group list, one average-payment entry per food instrument type and peer group
' run, and joined item descriptions per type. PopulateSheets then writes that data into three
' named template sheets, so it needs GenerateReportData to have run first. The Average Payments
' sheet is cloned once per peer group into added worksheets.
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports WIC.Windows.Common
Imports Wic.Windows.Common.ReportExportProxy
Imports WIC.ServiceAgents
Imports Wic.Common
Imports Microsoft.Office.Interop.Excel
Imports Excel = Microsoft.Office.Interop.Excel


<CLSCompliant(False)> _
Public Class CostContainmentCertificationReportGenerator
    Inherits OldExcelReportGenerator

    ''' <summary>
    ''' Holds every figure the sheets print; GenerateReportData replaces it as a whole, so values
    ''' from an earlier run never carry over.
    ''' </summary>
    Private mReportData As ReportData = New ReportData()
    ''' <summary>
    ''' Defaults to an empty criteria value until the dialog raises CriteriaProvided; every service
    ''' query and sheet header reads its dates.
    ''' </summary>
    Private mReportCriteria As ReportCriteria = New ReportCriteria()

    ''' <summary>
    ''' Declared WithEvents so the CriteriaProvided handler below is wired to this one dialog
    ''' instance for the generator's lifetime.
    ''' </summary>
    Private WithEvents mCriteriaDialog As New frmCostContainmentCertificationCriteria()

    ''' <summary>
    ''' Shows the dialog without blocking; the work continues later in
    ''' mCriteriaDialog_CriteriaProvided, not when this method returns.
    ''' </summary>
    Protected Overrides Sub GetCriteria(owner As System.Windows.Forms.IWin32Window)
        mCriteriaDialog.Show(owner)
        Return
    End Sub

    ''' <summary>
    ''' The worker is owned by the dialog, so the handler below starts the same worker the base
    ''' class receives here.
    ''' </summary>
    Protected Overrides Function GetCriteriaWorker() As System.ComponentModel.BackgroundWorker
        Return mCriteriaDialog.GetCriteriaWorker()
    End Function

    ''' <summary>
    ''' Copies the criteria before GetPaths runs, because the path lookup and every later query
    ''' depend on mReportCriteria. The worker starts only when GetPaths returns True, which is the
    ''' dialog's answer from GetDestinationPath; a False result leaves the report not run.
    ''' </summary>
    Private Sub mCriteriaDialog_CriteriaProvided(ByVal sender As Object, ByVal e As System.EventArgs) Handles mCriteriaDialog.CriteriaProvided
        mReportCriteria = mCriteriaDialog.Criteria

        If GetPaths(SourcePath, DestinationPath) Then
            GetCriteriaWorker().RunWorkerAsync()
        End If
        Return
    End Sub

    ''' <summary>
    ''' Each section walks one service result in row order and turns it into typed lists. The
    ''' grouping loops treat a change of key between consecutive rows as the end of a group, so they
    ''' depend on the queries returning rows already ordered by those keys. failureMessage is not
    ''' set here; failures surface as exceptions from the Get helpers.
    ''' </summary>
    Protected Overrides Function GenerateReportData(ByRef failureMessage As String) As Boolean

        Dim AvgPayerFITs As AvgPayment
        Dim _timer1 As Stopwatch
        Dim NbrofFITs As Int32
        Dim AverageDV As DataView
        Dim FitDV As DataView
        Dim FirstRow As Boolean
        Dim ElapsedTime1 As TimeSpan
        Dim FITypeData As FoodInstTypeData
        Dim FITDescriptions As String
        Dim FITIDNbr As String
        Dim Drv As DataRowView
        Dim Drv2 As DataRowView
        Dim PrevFITypeID As String
        Dim PrevPeerGroup As String

        ' The stopwatch only feeds ElapsedTime1, which nothing else reads.
        _timer1 = Stopwatch.StartNew()

        mReportData = New ReportData()

        'Get the data.
        Dim vendor_DV As New DataView(GetProfileOfVendorsData())
        Dim vendorDRV As DataRowView
        Dim peerGrpDrv As DataRowView
        Dim PeerGrp As PeerGroup

        ' Each vendor row adds to the totals rather than replacing them, so several rows are
        ' summed into one figure. CInt and CDec throw on a DBNull column.
        For Each vendorDRV In vendor_DV

            'Sum Vendor Counts and Payments for Vendor and Non-Pharmacy Vendors
            mReportData.RegularVendorCount += CInt(vendorDRV("RegularVendorCount"))
            mReportData.RegularVendorRedemptions += CDec(vendorDRV("RegularVendorRedemptions"))
            mReportData.Above50PercentVendorCount += CInt(vendorDRV("Above50PercentVendorCount"))
            mReportData.Above50PercentNonPharmacyVendorCount += CInt(vendorDRV("Above50PercentNonPharmacyVendorCount"))
            mReportData.Above50PercentWicNonPharmacyVendorCount += CInt(vendorDRV("Above50PercentWicNonPharmacyVendorCount"))
            mReportData.Above50PercentOtherNonPharmacyVendorCount += CInt(vendorDRV("Above50PercentOtherNonPharmacyVendorCount"))
            mReportData.Above50PercentPharmacyVendorCount += CInt(vendorDRV("Above50PercentPharmacyVendorCount"))
            mReportData.Above50PercentVendorRedemptions += CDec(vendorDRV("Above50PercentVendorRedemptions"))
            mReportData.Above50PercentNonPharmacyVendorRedemptions += CDec(vendorDRV("Above50PercentNonPharmacyVendorRedemptions"))
            mReportData.Above50PercentPharmacyVendorRedemptions += CDec(vendorDRV("Above50PercentPharmacyVendorRedemptions"))

        Next

        'Get the next set of data.
        mReportData.PeerGroups = New List(Of PeerGroup)
        mReportData.AveragePaymentFITypes = New List(Of AvgPayment)
        mReportData.FoodInstrumentTypes = New List(Of FoodInstTypeData)

        'PeerGroupStructureData
        Dim PeerGroup_DV As New DataView(GetPeerGroupStructureData())
        For Each peerGrpDrv In PeerGroup_DV
            PeerGrp = New PeerGroup()

            ' These assignments rely on implicit conversion from the row's Object values into the
            ' Int32 and String fields.
            PeerGrp.PeerGroupID = peerGrpDrv("PeerGroupID")
            PeerGrp.Description = peerGrpDrv("Description")
            PeerGrp.RegularVendorCount = peerGrpDrv("RegularVendorCount")
            PeerGrp.Above50PercentVendorCount = peerGrpDrv("Above50PercentVendorCount")

            ' Counts peer groups that have at least one above-50-percent vendor; groups reporting
            ' zero are listed but not counted.
            If PeerGrp.Above50PercentVendorCount > 0 Then mReportData.Above50PercentPeerGroupCount += 1

            mReportData.PeerGroups.Add(PeerGrp)
        Next

        'Average Amount Paid to Normal Vendors vs.Above 50% Vendors
        FirstRow = True
        PrevFITypeID = String.Empty
        PrevPeerGroup = String.Empty
        AverageDV = New DataView(GetAvgPaymenttoVendorsData())
        AvgPayerFITs = New AvgPayment()
        For Each Drv In AverageDV

            ' Seeds the previous keys from the first row so that the first row is never taken as a
            ' key change.
            If FirstRow = True Then
                FirstRow = False
                PrevFITypeID = CType(Drv("FoodInstrumentType"), String)
                PrevPeerGroup = CType(CInt(Drv("PeerGroup")), String)
            End If
            ' A change in either key closes the current run before this row is added to the next
            ' one.
            If (CType(Drv("FoodInstrumentType"), [String]) <> PrevFITypeID) Or (CInt(Drv("PeerGroup")) <> PrevPeerGroup) Then
                AvgPayerFITs.NbrofFITypesRedeemed = NbrofFITs
                ' AvgPayment is a structure, so Add stores a copy, and the resets that follow
                ' change only the working value, not the stored entry.
                mReportData.AveragePaymentFITypes.Add(AvgPayerFITs)

                NbrofFITs = 0
                AvgPayerFITs.Above50VendorFITypeAvgPrice = 0
                AvgPayerFITs.Above50VendorFITypeStdDev = 0
                AvgPayerFITs.NormalVendorFITypeAvgPrice = 0
                AvgPayerFITs.NormalVendorFITypeStdDev = 0
                PrevFITypeID = CType(Drv("FoodInstrumentType"), [String])
                PrevPeerGroup = CType(CInt(Drv("PeerGroup")), [String])
            End If

            AvgPayerFITs.FoodInstTypeID = CType(Drv("FoodInstrumentType"), [String])
            AvgPayerFITs.PeerGroup = CInt(Drv("PeerGroup"))
            AvgPayerFITs.PeerGroupDesc = CType(Drv("PeerGroupDesc"), [String])

            ' Rows flagged Y fill the above-50 fields and all other rows fill the normal fields.
            ' Both add their redeemed count to one total, so a run with several rows of the same
            ' flag keeps only the last average and deviation for that flag.
            If Drv("Above50PercentVendor") = "Y" Then
                NbrofFITs = NbrofFITs + CInt(Drv("NumberofFIRedeemed"))
                AvgPayerFITs.Above50VendorFITypeAvgPrice = CDec(Drv("Average"))
                AvgPayerFITs.Above50VendorFITypeStdDev = CDec(Drv("StandardDeviation"))
            Else
                NbrofFITs = NbrofFITs + CInt(Drv("NumberofFIRedeemed"))
                AvgPayerFITs.NormalVendorFITypeAvgPrice = CDec(Drv("Average"))
                AvgPayerFITs.NormalVendorFITypeStdDev = CDec(Drv("StandardDeviation"))
            End If
        Next

        ' Stores the final run, which never meets a key change. This also happens when the view
        ' has no rows, in which case a default entry with a zero count is added.
        AvgPayerFITs.NbrofFITypesRedeemed = NbrofFITs
        mReportData.AveragePaymentFITypes.Add(AvgPayerFITs)

        'Food instrument type item fields
        FITIDNbr = String.Empty
        FITDescriptions = String.Empty
        FitDV = New DataView(GetFoodInstrumentTypeItemDescriptionData())
        FITypeData = New FoodInstTypeData
        FirstRow = True
        For Each Drv2 In FitDV
            If FirstRow = True Then
                FirstRow = False
                FITIDNbr = CType(Drv2("FoodInstrumentTypeID"), String)
            End If

            ' A row with a new type ID first stores the finished type, then starts the new
            ' description text with this row.
            If (CType(Drv2("FoodInstrumentTypeID"), [String]) = FITIDNbr) Then
                FITDescriptions = FITDescriptions & CType(Drv2("Description"), String) & ", "
            Else
                FITypeData.FoodInstTypeID = FITIDNbr
                FITypeData.FoodInstDescription = Microsoft.VisualBasic.Left(FITDescriptions, Len(FITDescriptions) - 1)
                mReportData.FoodInstrumentTypes.Add(FITypeData)

                FITDescriptions = CType(Drv2("Description"), String) & ", "
                FITIDNbr = CType(Drv2("FoodInstrumentTypeID"), String)
            End If
        Next

        ' FirstRow stays True only when the view had no rows, so an empty result adds no entry,
        ' while any rows always flush the last type.
        If Not FirstRow Then
            FITypeData.FoodInstTypeID = FITIDNbr
            FITypeData.FoodInstDescription = Microsoft.VisualBasic.Left(FITDescriptions, Len(FITDescriptions) - 1)
            mReportData.FoodInstrumentTypes.Add(FITypeData)
        End If

        ElapsedTime1 = _timer1.Elapsed

        Return True
    End Function

    ''' <summary>
    ''' Each of these fetch helpers passes the criteria dates to one vendor service call and returns
    ''' the first table of the result. On failure it attaches a "Data Access Failure" entry to the
    ''' exception's Data and rethrows it with Throw, which keeps the original stack trace.
    ''' </summary>
    Private Function GetProfileOfVendorsData() As System.Data.DataTable
        Try
            Dim containment_DS As DataSet = ServiceInstance.VendorServices.GetProfileOfVendorsData(mReportCriteria.BeginDate, mReportCriteria.EndDate)

            Return containment_DS.Tables(0)
        Catch ex As System.Exception
            ex.Data.Add("Data Access Failure", "Unable to retrieve the profile of vendors report data.")
            Throw
        End Try

    End Function

    Private Function GetPeerGroupStructureData() As System.Data.DataTable
        Try
            Dim containment_DS As DataSet = ServiceInstance.VendorServices.GetPeerGroupStructureData(mReportCriteria.BeginDate, mReportCriteria.EndDate)

            Return containment_DS.Tables(0)
        Catch ex As System.Exception
            ex.Data.Add("Data Access Failure", "Unable to retrieve the perr group structure report data.")
            Throw
        End Try

    End Function

    Private Function GetAvgPaymenttoVendorsData() As System.Data.DataTable
        Try
            Dim containment_DS As DataSet = ServiceInstance.VendorServices.GetAvgPaymenttoVendorData(mReportCriteria.BeginDate, mReportCriteria.EndDate)

            Return containment_DS.Tables(0)
        Catch ex As System.Exception
            ex.Data.Add("Data Access Failure", "Unable to retrieve the average payment report data.")
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Takes no dates, so the description lookup covers every food instrument type regardless of
    ''' the chosen range.
    ''' </summary>
    Private Function GetFoodInstrumentTypeItemDescriptionData() As System.Data.DataTable
        Try
            Dim containment_DS As DataSet = ServiceInstance.VendorServices.GetFoodInstrumentTypeItemDescriptionData()

            Return containment_DS.Tables(0)
        Catch ex As System.Exception
            ex.Data.Add("Data Access Failure", "Unable to retrieve the food instrument type item description data.")
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Supplies the report template file name that GetPaths uses for both the source and
    ''' destination paths.
    ''' </summary>
    Private Function GetPathData() As System.Data.DataTable
        Try
            Dim costContainmentCert_DS As DataSet = ServiceInstance.VendorServices.GetPathCostContainmentCertificationData()

            Return costContainmentCert_DS.Tables(0)
        Catch ex As System.Exception
            ex.Data.Add("Data Access Failure", "Unable to retrieve the source and destination paths for the report.")
            Throw
        End Try

    End Function

    ''' <summary>
    ''' The three sheets are filled in this order. The Average Payments step adds worksheets and
    ''' deletes the last sheet in the workbook, so any sheet filled later must tolerate that change
    ''' in the workbook.
    ''' </summary>
    Protected Overrides Sub PopulateSheets(excelApp As Excel.Application)

        Dim _timer1 As Stopwatch
        Dim ElapsedTime As TimeSpan

        _timer1 = Stopwatch.StartNew()


        'Populate the worksheets
        PopulateProfileOfVendorsSheet(excelApp)
        PopulatePeerGroupStructureSheet(excelApp)
        PopulateAveragePaymentsToVendorsSheet(excelApp)


        ElapsedTime = _timer1.Elapsed

        Return

    End Sub

    ''' <summary>
    ''' Writes each total into a named range of the template, so renaming a range in the workbook
    ''' breaks the matching line here.
    ''' </summary>
    Private Sub PopulateProfileOfVendorsSheet(excelApp As Excel.Application)

        Dim Sheet As Worksheet = GetSheet(excelApp, DataFilter.ProfileOfVendors)
        With Sheet

            'Run Date and Dates
            .Range("CertificationP1_RunDate").Value = Date.Today.ToShortDateString()
            .Range("CertificationP1_BeginDate").Value = mReportCriteria.BeginDate
            .Range("CertificationP1_EndDate").Value = mReportCriteria.EndDate

            'Report Header
            .Range("CertificationP1_Question1").Value = CStr(.Range("CertificationP1_Question1").Value) & mReportCriteria.BeginDate & " to " & mReportCriteria.EndDate & ":"
            .Range("CertificationP1_Question2").Value = CStr(.Range("CertificationP1_Question2").Value) & mReportCriteria.BeginDate & " to " & mReportCriteria.EndDate & ":"
            .Range("CertificationP1_Question4").Value = CStr(.Range("CertificationP1_Question4").Value) & mReportCriteria.BeginDate & " to " & mReportCriteria.EndDate & ":"

            'Populate Report Profile of vendors data
            .Range("CertificationP1_R6L_NbrRegVendors").Value = mReportData.RegularVendorCount
            .Range("CertificationP1_R7L_AmtPdRegVendors").Value = mReportData.RegularVendorRedemptions
            .Range("CertificationP1_R8L_NbrAbv50Vendors").Value = mReportData.Above50PercentVendorCount
            .Range("CertificationP1_R9C_NbrAbv50NonPhar").Value = mReportData.Above50PercentNonPharmacyVendorCount
            .Range("CertificationP1_R10R_NbrAbv50NonPharWicOnly").Value = mReportData.Above50PercentWicNonPharmacyVendorCount
            .Range("CertificationP1_R11R_NbrAbv50NonPharOther").Value = mReportData.Above50PercentOtherNonPharmacyVendorCount
            .Range("CertificationP1_R12C_NbrAbv50Pharmacy").Value = mReportData.Above50PercentPharmacyVendorCount
            .Range("CertificationP1_R14L_AmtPdAbv50Vendors").Value = mReportData.Above50PercentVendorRedemptions
            .Range("CertificationP1_R15C_AmtPdAbv50NonPhar").Value = mReportData.Above50PercentNonPharmacyVendorRedemptions
            .Range("CertificationP1_R16C_AmtPdAbv50Pharmacy").Value = mReportData.Above50PercentPharmacyVendorRedemptions

            .Range("CertificationP1_R18L_NbrPeerGrpAbv50Vendors").Value = mReportData.Above50PercentPeerGroupCount


        End With

    End Sub

    ''' <summary>
    ''' Writes one row per peer group, starting at row 10, by copying template row 10 so that each
    ''' new row keeps the template's formatting.
    ''' </summary>
    Private Sub PopulatePeerGroupStructureSheet(excelApp As Excel.Application)

        Dim Sheet As Worksheet = GetSheet(excelApp, DataFilter.PeerGroupStructure)

        Dim incRow As Int32
        Dim rngToInsert As Excel.Range
        Dim insRow As Int32
        Dim PeerGrp As PeerGroup

        'Run Date and Dates
        With Sheet
            .Range("CertificationP2_RunDate").Value = Date.Today.ToShortDateString()
            .Range("CertificationP2_BeginDate").Value = mReportCriteria.BeginDate
            .Range("CertificationP2_EndDate").Value = mReportCriteria.EndDate
        End With

        ' Initialize rows
        incRow = 9

        For Each PeerGrp In mReportData.PeerGroups
            ' Establish increment variables
            incRow = incRow + 1
            insRow = 10

            ' Establish rngToInsert dimension and copy row.
            rngToInsert = DirectCast(Sheet.Rows(insRow, Type.Missing), Excel.Range)
            rngToInsert.Copy(Type.Missing)

            ' Establish rngToInsert dimension and insert copied row
            rngToInsert = DirectCast(Sheet.Rows(incRow, Type.Missing), Excel.Range)
            Sheet.Paste(rngToInsert, Type.Missing)
            ' The description spans columns B through F, so the merge has to be redone on every
            ' pasted row.
            Sheet.Cells.Range("B" & incRow & ":" & "F" & incRow, Type.Missing).MergeCells = True

            Sheet.Range("A" & incRow, Type.Missing).Value = PeerGrp.PeerGroupID
            Sheet.Range("B" & incRow, Type.Missing).Value = PeerGrp.Description
            Sheet.Range("G" & incRow, Type.Missing).Value = PeerGrp.RegularVendorCount
            Sheet.Range("H" & incRow, Type.Missing).Value = PeerGrp.Above50PercentVendorCount
            Sheet.Range("I" & incRow, Type.Missing).Value = PeerGrp.RegularVendorCount + PeerGrp.Above50PercentVendorCount

        Next

    End Sub

    ''' <summary>
    ''' Lays out one peer group at a time on the Average Payments template, starting at row 17 and
    ''' copying row 16's format into each row. When the peer group changes, the finished layout is
    ''' copied into a newly added worksheet named for the group, then the template rows are reused
    ''' for the next group. The last group is flushed after the loop.
    ''' </summary>
    Private Sub PopulateAveragePaymentsToVendorsSheet(excelApp As Excel.Application)

        Dim sheet As Worksheet
        Dim AvgFiTisPeerGroup As AvgPayment
        Dim FITDesc As FoodInstTypeData
        Dim Row As Int32
        Dim Rng As Excel.Range
        Dim Row1 As Int32
        Dim FirstRow As Boolean
        Dim Grp As String = String.Empty
        Dim GrpDesc As String = String.Empty
        Dim PeerGroups As Int32 = 0
        Dim ClearRange As String = String.Empty
        ' Replaced by the result of Worksheets.Add before it is ever used.
        Dim MyXL As Excel.Worksheet = New Excel.Worksheet

        ' Row is the last row written for the current group; Row1 stays 16 as the template row
        ' that every new row copies.
        Row = 16
        Row1 = 16

        FirstRow = True

        sheet = GetSheet(excelApp, DataFilter.AveragePaymentsToVendors)

        ' Fixes the selection, the active cell and the copy mode on the template sheet before any
        ' copying begins.
        sheet.Range("A1:N500", Type.Missing).Select()
        sheet.Range("A1", Type.Missing).Activate()
        sheet.Select(Type.Missing)
        excelApp.CutCopyMode = Excel.XlCutCopyMode.xlCopy

        For Each AvgFiTisPeerGroup In mReportData.AveragePaymentFITypes
            ' A different peer group on any entry after the first closes the previous group. Grp
            ' holds that previous group, so the header, tab name and copied layout all describe
            ' the group just finished.
            If (AvgFiTisPeerGroup.PeerGroup <> Grp) And (Not FirstRow) Then

                'Run Date and Dates
                sheet.Range("CertificationP3_RunDate").Value = Date.Today.ToShortDateString()
                sheet.Range("CertificationP3_BeginDate").Value = mReportCriteria.BeginDate
                sheet.Range("CertificationP3_EndDate").Value = mReportCriteria.EndDate

                sheet.Range("A6").Value = "Chart for: Above-50-Percent Vendors in Peer Group No. " & Grp
                sheet.Range("E6").Value = GrpDesc

                ' Add and activate new worksheet for housing new pivot table.
                MyXL = excelApp.Worksheets.Add()
                sheet.Activate()
                ' Clears every template row below the last one written, so rows left over from a
                ' longer group do not reach this copy. Example: a group with 3 entries ends at row
                ' 19 and clears A20:N500.
                ClearRange = "A" & CType(Row + 1, String) & ":" & "N" & "500"
                sheet.Range(ClearRange, Type.Missing).Clear()
                sheet.Range("A1:N500", Type.Missing).Copy(Type.Missing)

                MyXL.Activate()
                MyXL.Name = "Avg. Payments Peer Group " & Grp

                MyXL.Range("A1:N500", Type.Missing).Select()



                ' xlPasteAll carries formatting as well as values into the same A1:N500 block on
                ' the new sheet.
                MyXL.Range("A1:N500", Type.Missing).PasteSpecial(Excel.XlPasteType.xlPasteAll, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)

                MyXL.Range("A1", Type.Missing).Select()

                ' Starts the new group and resets Row, so its rows overwrite the template from row
                ' 17 on.
                Grp = AvgFiTisPeerGroup.PeerGroup
                GrpDesc = AvgFiTisPeerGroup.PeerGroupDesc
                Row = 16
            End If

            ' Establish rngToInsert dimension, copy row, and insert
            Row = Row + 1
            Rng = DirectCast(sheet.Rows(Row1, Type.Missing), Excel.Range)
            Rng.Copy(Type.Missing)
            Rng = DirectCast(sheet.Rows(Row, Type.Missing), Excel.Range)
            sheet.Paste(Rng, Type.Missing)

            'Food Instrument Type ID
            sheet.Range("A" & Row, Type.Missing).Value = AvgFiTisPeerGroup.FoodInstTypeID

            'Food Instrumnet Type Description
            For Each FITDesc In mReportData.FoodInstrumentTypes

                ' Linear search of the description list; a type with no matching entry leaves
                ' column D as it was copied from row 16.
                If AvgFiTisPeerGroup.FoodInstTypeID = FITDesc.FoodInstTypeID Then
                    sheet.Range("D" & Row, Type.Missing).Value = FITDesc.FoodInstDescription
                    Exit For
                End If
            Next

            'Number of Food Intsrument Types
            sheet.Range("E" & Row, Type.Missing).Value = AvgFiTisPeerGroup.NbrofFITypesRedeemed

            'Average amount Paid to Above 50% Vendors
            sheet.Range("F" & Row, Type.Missing).Value = AvgFiTisPeerGroup.Above50VendorFITypeAvgPrice

            'Standard Deviation
            sheet.Range("G" & Row, Type.Missing).Value = AvgFiTisPeerGroup.Above50VendorFITypeStdDev

            'Average amount Paid to Normal Vendors
            sheet.Range("H" & Row, Type.Missing).Value = AvgFiTisPeerGroup.NormalVendorFITypeAvgPrice

            'Standard Deviation
            sheet.Range("I" & Row, Type.Missing).Value = AvgFiTisPeerGroup.NormalVendorFITypeStdDev

            'Comparison of Amount paid (Above50% - Regular)
            sheet.Range("J" & Row, Type.Missing).Value = AvgFiTisPeerGroup.Above50VendorFITypeAvgPrice - AvgFiTisPeerGroup.NormalVendorFITypeAvgPrice


            ' Grp is set only after the first entry has been written, which is why the group check
            ' above skips that first entry.
            If FirstRow = True Then
                FirstRow = False
                Grp = AvgFiTisPeerGroup.PeerGroup
                GrpDesc = AvgFiTisPeerGroup.PeerGroupDesc
            End If
        Next

        'Run Date and Dates
        sheet.Range("CertificationP3_RunDate").Value = Date.Today.ToShortDateString()
        sheet.Range("CertificationP3_BeginDate").Value = mReportCriteria.BeginDate
        sheet.Range("CertificationP3_EndDate").Value = mReportCriteria.EndDate

        sheet.Range("A6").Value = "Chart for: Above-50-Percent Vendors in Peer Group No. " & Grp
        sheet.Range("E6").Value = GrpDesc

        ' Add and activate new worksheet for housing new pivot table.
        MyXL = excelApp.Worksheets.Add()
        sheet.Activate()
        ClearRange = "A" & CType(Row + 1, String) & ":" & "N" & "500"
        sheet.Range(ClearRange, Type.Missing).Clear()
        sheet.Range("A1:N500", Type.Missing).Copy(Type.Missing)

        MyXL.Activate()
        MyXL.Name = "Avg. Payments Peer Group " & Grp

        MyXL.Range("A1:N500", Type.Missing).Select()
        MyXL.Range("A1:N500", Type.Missing).PasteSpecial(Excel.XlPasteType.xlPasteAll, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
        MyXL.Range("A1", Type.Missing).Select()

        ' Turning alerts off stops Excel from asking for confirmation before Delete; alerts are
        ' turned back on right after.
        excelApp.DisplayAlerts = False

        ' Deletes whichever sheet is last in the workbook at this point, found by index rather
        ' than by name.
        MyXL = excelApp.Sheets(excelApp.Sheets.Count)
        MyXL.Activate()
        MyXL.Delete()

        excelApp.DisplayAlerts = True

    End Sub

    ''' <summary>
    ''' Maps each DataFilter to a fixed template sheet name; any other value throws before Excel is
    ''' asked. Excel fails the Sheets lookup if the template lacks the named sheet.
    ''' </summary>
    Private Function GetSheet(excelApp As Excel.Application, filter As DataFilter) As Worksheet

        Dim sheetName As String = String.Empty

        Select Case filter
            Case DataFilter.ProfileOfVendors
                sheetName = "Profile of Vendors"
            Case DataFilter.PeerGroupStructure
                sheetName = "Peer Group Structure"
            Case DataFilter.AveragePaymentsToVendors
                sheetName = "Average Payments"
            Case Else
                Throw New ArgumentException("Insufficient information to detect the correct worksheet to return.")
        End Select

        Return DirectCast(excelApp.Sheets(sheetName), Worksheet)

    End Function

    ''' <summary>
    ''' Both paths are returned ByRef into the base class's SourcePath and DestinationPath. The
    ''' final answer comes from the dialog, which can accept the proposed destination or decline; a
    ''' False result stops the report.
    ''' </summary>
    Private Function GetPaths(ByRef sourcePath As String, ByRef destinationPath As String) As Boolean

        Dim destFile As String
        Dim reportPath As String
        Dim serverDir As DirectoryInfo
        Dim reportName As String
        Dim paths As System.Data.DataTable

        paths = GetPathData()
        ' Only the first row's ReportName is read, so an empty path table throws here.
        reportName = CType(paths(0)("ReportName"), String)

        ' Default to the application directory for server
        serverDir = Directory.GetParent(AppDomain.CurrentDomain.BaseDirectory)

        ' Set source path
        reportPath = serverDir.Parent.FullName.ToString & "\Reports"

        ' set destination path
        destFile = serverDir.Parent.FullName.ToString & "\Output\Vendor\CostContainment"

        ' Creates the output folder, including any missing parent folders, so the workbook can be
        ' saved there on first use.
        If (Not Directory.Exists(destFile)) Then
            Directory.CreateDirectory(destFile)
        End If

        sourcePath = Path.Combine(reportPath, reportName)
        destinationPath = Path.Combine(destFile, Me.GetDestinationFileName(reportName))

        Return mCriteriaDialog.GetDestinationPath(destinationPath, reportName)

    End Function

    ''' <summary>
    ''' Adds a date and time stamp while keeping the template's extension. Example: Cert.xlsx saved
    ''' at 14:05:09 becomes Cert_yyyyMMdd_140509.xlsx, with the date part filled in. The stamp
    ''' separates reports saved within the same day.
    ''' </summary>
    Private Function GetDestinationFileName(reportName As String) As String

        Dim DestDate As String
        Dim DestTime As String
        Dim ReportNameWithoutExtension As String = System.IO.Path.GetFileNameWithoutExtension(reportName)
        Dim DestExtension As String = System.IO.Path.GetExtension(reportName)

        ' The date and the time are read in two separate calls, one from Today and one from Now.
        DestDate = Date.Today.ToString("yyyyMMdd")
        DestTime = Date.Now.ToString("HHmmss")

        Return ReportNameWithoutExtension & "_" & DestDate & "_" & DestTime & DestExtension

    End Function

    Protected Overrides Function GetWindowState() As Microsoft.Office.Interop.Excel.XlWindowState
        Return XlWindowState.xlNormal
    End Function

    ''' <summary>
    ''' A value type, so assigning a new ReportData resets every total and list field at once.
    ''' </summary>
    Private Structure ReportData

        Public RegularVendorCount As Int32
        Public RegularVendorRedemptions As Decimal
        Public Above50PercentVendorCount As Int32
        Public Above50PercentVendorRedemptions As Decimal
        Public Above50PercentNonPharmacyVendorCount As Int32
        Public Above50PercentWicNonPharmacyVendorCount As Int32
        Public Above50PercentOtherNonPharmacyVendorCount As Int32
        Public Above50PercentPharmacyVendorCount As Int32
        Public Above50PercentNonPharmacyVendorRedemptions As Decimal
        Public Above50PercentPharmacyVendorRedemptions As Decimal
        Public PeerGroups As List(Of PeerGroup)
        Public Above50PercentPeerGroupCount As Int32
        Public AveragePaymentFITypes As List(Of AvgPayment)
        Public FoodInstrumentTypes As List(Of FoodInstTypeData)

    End Structure

    Private Structure PeerGroup
        Public PeerGroupID As Int32
        Public Description As String
        Public RegularVendorCount As Int32
        Public Above50PercentVendorCount As Int32
    End Structure

    ''' <summary>
    ''' One entry per food instrument type and peer group run. PeerGroup is stored as text and
    ''' compared as text when the sheets are split into groups.
    ''' </summary>
    Private Structure AvgPayment
        Public FoodInstTypeID As String
        Public PeerGroup As String
        Public PeerGroupDesc As String
        Public Above50VendorFITypeAvgPrice As Decimal
        Public Above50VendorFITypeStdDev As Decimal
        Public NormalVendorFITypeAvgPrice As Decimal
        Public NormalVendorFITypeStdDev As Decimal
        Public NbrofFITypesRedeemed As Int32
        Public FiftyPercentVendor As String
    End Structure

    ''' <summary>
    ''' Both dates are nullable and are passed to the services as they are; the criteria dialog
    ''' supplies them.
    ''' </summary>
    Public Structure ReportCriteria
        Public BeginDate As Date?
        Public EndDate As Date?
    End Structure

    Private Structure FoodInstTypeData
        Public FoodInstTypeID As String
        Public FoodInstDescription As String
    End Structure

    ''' <summary>
    ''' Selects a template sheet in GetSheet; each value maps to exactly one sheet name.
    ''' </summary>
    Private Enum DataFilter
        ProfileOfVendors
        PeerGroupStructure
        AveragePaymentsToVendors
    End Enum

End Class
