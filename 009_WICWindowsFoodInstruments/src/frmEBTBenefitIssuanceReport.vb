''' <summary>
''' Builds a benefit issuance report from aggregated EBT issuance rows and an optional set of
''' existing account balances, then sends it to the printer, the screen viewer or an RTF file, as
''' chosen in ctlRepDest. The caller passes both data sources to the constructor. It sets the
''' household and cardholder properties before OK is pressed, because LoadDataset copies them into
''' every report row. LoadDataset first builds date-ordered period labels keyed by last-use date,
''' then uses them to add per-member rows and period totals. The diagnostic fields are updated row
''' by row so a failure can attach them to the exception.
''' </summary>
Public Class frmEBTBenefitIssuanceReport
    Private mStateWicID As String = ""
    Private mHouseholdID As String = ""
    Private mPrimaryCardHolder As String = ""
    Private mPrimaryCardHolderID As String = ""

    Private mEbtAggregatedTbl As Wic.FoodInstruments.dsEBTIssuance.AggregatedDataTable
    Private mdsExisting As Wic.Participant.dsEBTAccountBalance
    ''' <summary>
    ''' These three fields hold the row count, plus the key and PrintedFDTU of the aggregated row
    ''' last read; they are used only as exception data in btnOK_Click.
    ''' </summary>
    Private mRowCnt As Integer = 0
    Private mRowkey As String = ""
    Private mPFDTU As String = ""
    Public Sub New(ByVal ebtAggregatedTbl As Wic.FoodInstruments.dsEBTIssuance.AggregatedDataTable, ByVal dsExisting As Wic.Participant.dsEBTAccountBalance)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mEbtAggregatedTbl = ebtAggregatedTbl
        mdsExisting = dsExisting

    End Sub
    Public Property StateWicID() As String
        Get
            Return mStateWicID
        End Get
        Set(ByVal Value As String)
            mStateWicID = Value
        End Set
    End Property
    Public Property HouseholdID() As String
        Get
            Return mHouseholdID
        End Get
        Set(ByVal Value As String)
            mHouseholdID = Value
        End Set
    End Property
    Public Property PrimaryCardHolder() As String
        Get
            Return mPrimaryCardHolder
        End Get
        Set(ByVal Value As String)
            mPrimaryCardHolder = Value
        End Set
    End Property
    Public Property PrimaryCardHolderID() As String
        Get
            Return mPrimaryCardHolderID
        End Get
        Set(ByVal Value As String)
            mPrimaryCardHolderID = Value
        End Set
    End Property
    Private Sub frmEBTGenerateAccountBalanceReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file path is resolved one directory above the application base directory.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "34800")
        Me.Icon = Wic.Common.ResourceManager.Icons(Wic.Common.ResourceManager.IconResourceLocatorTypeEnum.FormIcon)
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Cursor = Cursors.WaitCursor
            GenerateReport()
            ' The form closes only after the report was produced; on an exception it stays open so
            ' the user can retry or cancel.
            Close()
        Catch ex As Exception
            ' The exception carries the position reached in LoadDataset, so the failing aggregated
            ' row can be identified.
            ex.Data.Add("mRowCnt", mRowCnt)
            ex.Data.Add("mRowkey", mRowkey)
            ex.Data.Add("mPFDTU", mPFDTU)
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try


    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub
    Private Sub GenerateReport()

        Dim rptDs As Wic.FoodInstruments.dsBenefitIssuanceReport = LoadDataset(mEbtAggregatedTbl)

        ' An output destination other than these three cases sends nothing, and the form still
        ' closes.
        Select Case ctlRepDest.OutputDestination
            Case Wic.Reporting.OutputDestination.Printer
                Wic.Windows.Reporting.ReportManager.SendReportToPrinter(New EBT_BenefitIssuance(rptDs), Wic.Shared.Settings.PrinterType.Laser, 1, Wic.Reporting.PaperOrientation.Portrait, _
                                                  Wic.Reporting.DuplexSetting.Simplex)
            Case Wic.Reporting.OutputDestination.Screen
                Wic.Windows.Reporting.ReportManager.SendReportToViewer(New EBT_BenefitIssuance(rptDs), Wic.Shared.Settings.PrinterType.Laser, 1, Wic.Reporting.PaperOrientation.Portrait, False)
            Case Wic.Reporting.OutputDestination.File
                Wic.Windows.Reporting.ReportManager.SendReportToFile(New EBT_BenefitIssuance(rptDs), Wic.Reporting.OutputFileFormat.RTF, Nothing)
        End Select


    End Sub
    Private Function LoadDataset(ByVal tblAggregated As Wic.FoodInstruments.dsEBTIssuance.AggregatedDataTable) As Wic.FoodInstruments.dsBenefitIssuanceReport
        mRowCnt = tblAggregated.Rows.Count
        Dim dsReport As New Wic.FoodInstruments.dsBenefitIssuanceReport
        Dim hasExistingBenefits As Boolean
        Dim existingDateDict As New SortedDictionary(Of Date, String)
        ' First pass: one label per distinct dtLDTU. The SortedDictionary keeps them in ascending
        ' date order for the numbering below.
        For Each row As Wic.FoodInstruments.dsEBTIssuance.AggregatedRow In tblAggregated.Rows
            If row.IsPrintedFDTUNull Then
                mPFDTU = "NULL"
            Else
                mPFDTU = row.PrintedFDTU
            End If
            Try
                ' If reading any of these fields throws, the exception message is kept as the key,
                ' and the loop goes on.
                mRowkey = row.dtFDTU.ToString & row.dtLDTU.ToString & row.Cat & row.SubCat
            Catch ex As Exception
                mRowkey = ex.Message
            End Try
            ' Only the first row seen for each LDTU builds the label; later rows with the same
            ' LDTU reuse it.
            If existingDateDict.Keys.Contains(row.dtLDTU) = False Then
                Dim minStartDateInt As String = "LDTU='" & row.LDTU & "'"
                ' The label uses the earliest PrintedFDTU among all rows with this LDTU, across
                ' every member. If every such row has a null PrintedFDTU, the row's own FDTU is
                ' used instead.
                Dim minStartObj As Object = tblAggregated.Compute("min(PrintedFDTU)", minStartDateInt)
                ' Example: rows with LDTU 03/31/24 having PrintedFDTU 03/05/24 and 03/01/24 give
                ' 03/01/24, so the label becomes "03/01/24", a line break, then " -03/31/24".
                Dim minStartDate As Date = If(IsDBNull(minStartObj), row.dtFDTU, CDate(minStartObj))
                Dim existingMonthDesc As String = MonthDesc(minStartDate, row.dtLDTU)
                existingDateDict.Add(row.dtLDTU, existingMonthDesc)
            End If
        Next

        'Prefix each period description with its position in date order
        For i As Integer = 0 To existingDateDict.Keys.Count - 1
            Dim dt As Date = existingDateDict.Keys(i)
            ' With three periods the labels gain "00", "01" and "02", so the label strings sort in
            ' date order when the report groups by them.
            existingDateDict(dt) = i.ToString("00") & existingDateDict(dt)
        Next

        Dim amtDict As New Dictionary(Of String, Decimal)

        For Each row As Wic.FoodInstruments.dsEBTIssuance.AggregatedRow In tblAggregated.Rows
            ' Unlike the first pass, the earliest start is taken per member (StateWICID) within
            ' the LDTU. A member's detail label can therefore start later than the household
            ' period label.
            Dim zFilter As String = "StateWICID='" & row.StateWICID & "' and LDTU='" & row.LDTU & "'"
            Dim minStartObj As Object = tblAggregated.Compute("min(PrintedFDTU)", zFilter)
            Dim minStartDate As Date = If(IsDBNull(minStartObj), row.dtFDTU, CDate(minStartObj))
            Dim monthText As String = MonthDesc(minStartDate, row.dtLDTU)
            ' The two-digit year of the start date is put in front, e.g. "24" before "03/01/24…",
            ' so detail months order by year first.
            monthText = minStartDate.ToString("yy") & monthText
            ' Group 0 rows are per-member details, and they show the cardholder name with the
            ' cardholder ID.
            dsReport.NameMonthItem.AddNameMonthItemRow(HouseholdID, PrimaryCardHolder & ", " & PrimaryCardHolderID, 0, row.FirstName & " " & row.LastName, monthText, row.Desc, row.Qty)
            ' Totals are keyed by the ordered period label and item description, joined by "|".
            ' Two members with Qty 2 of the same item in the same period sum to 4.
            Dim aDictKey As String = existingDateDict(row.dtLDTU) & "|" & row.Desc
            If amtDict.ContainsKey(aDictKey) Then
                amtDict(aDictKey) += CDec(row.Qty)
            Else
                amtDict.Add(aDictKey, row.Qty)
            End If
        Next
        Dim separators() As Char = {"|"c}
        For Each amtKey As String In amtDict.Keys
            Dim amtKeyArr() As String = amtKey.Split(separators)
            ' Only keys that split into exactly two parts become total rows, so a "|" inside a
            ' label or description drops that total.
            If amtKeyArr.Count = 2 Then
                dsReport.NameMonthItem.AddNameMonthItemRow(HouseholdID, PrimaryCardHolder, 1, "Total New Issuance", amtKeyArr(0), amtKeyArr(1), amtDict(amtKey))
            End If
        Next

        hasExistingBenefits = False
        If Not mdsExisting Is Nothing Then
            Dim ebtFoodSets As New Wic.FoodInstruments.EBTFoodSets
            For Each balance As Wic.Participant.dsEBTAccountBalance.CurrentRemainingBenefitsRow In mdsExisting.CurrentRemainingBenefits
                ' The fetched food sets are reused while consecutive balances share an issuance
                ' number, so the service is called once per run of equal numbers; the cache
                ' carries over into the future-benefits loop.
                If ebtFoodSets.Count = 0 OrElse ebtFoodSets(0).EBTISSUANCENBR <> balance.IssuanceNumber Then
                    ebtFoodSets = Wic.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEBTFoodSetsByIssuanceNumber(balance.IssuanceNumber)
                End If
                For Each foodSet As Wic.FoodInstruments.EBTFoodSet In ebtFoodSets
                    ' Balances match food sets on the concatenated category and subcategory codes.
                    If balance.CatSubcat = foodSet.FOODCATEGORYCD & foodSet.FOODSUBCATEGORYCD Then
                        ' A balance is shown only if its food set's LASTUSEDATE equals a period in
                        ' this issuance; otherwise it is left out. Exit For stops at the first
                        ' match.
                        If existingDateDict.Keys.Contains(foodSet.LASTUSEDATE) = True Then
                            hasExistingBenefits = True
                            dsReport.NameMonthItem.AddNameMonthItemRow(HouseholdID, PrimaryCardHolder, 1, "Existing Benefits", existingDateDict(foodSet.LASTUSEDATE), foodSet.FOODCATEGORYCD & "-" & foodSet.FOODSUBCATEGORYCD & " - " & foodSet.FOODSUBCATDESCRIPTION, balance.AvailQuantity)
                            ' This key merges with a new-issuance total only when row.Desc has
                            ' exactly this "cat-subcat - description" text; otherwise it creates a
                            ' separate total.
                            Dim existKey As String = existingDateDict(foodSet.LASTUSEDATE) & "|" & foodSet.FOODCATEGORYCD & "-" & foodSet.FOODSUBCATEGORYCD & " - " & foodSet.FOODSUBCATDESCRIPTION
                            If amtDict.ContainsKey(existKey) = True Then
                                amtDict(existKey) += balance.AvailQuantity
                            Else
                                amtDict.Add(existKey, balance.AvailQuantity)
                            End If
                            Exit For
                        End If
                    End If
                Next
            Next
            ' Future balances follow the same matching and totalling as current ones.
            For Each balance As Wic.Participant.dsEBTAccountBalance.FutureRemainingBenefitsRow In mdsExisting.FutureRemainingBenefits
                If ebtFoodSets.Count = 0 OrElse ebtFoodSets(0).EBTISSUANCENBR <> balance.IssuanceNumber Then
                    ebtFoodSets = Wic.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEBTFoodSetsByIssuanceNumber(balance.IssuanceNumber)
                End If

                For Each foodSet As Wic.FoodInstruments.EBTFoodSet In ebtFoodSets
                    If balance.CatSubcat = foodSet.FOODCATEGORYCD & foodSet.FOODSUBCATEGORYCD Then
                        If existingDateDict.Keys.Contains(foodSet.LASTUSEDATE) = True Then
                            hasExistingBenefits = True
                            dsReport.NameMonthItem.AddNameMonthItemRow(HouseholdID, PrimaryCardHolder, 1, "Existing Benefits", existingDateDict(foodSet.LASTUSEDATE), foodSet.FOODCATEGORYCD & "-" & foodSet.FOODSUBCATEGORYCD & " - " & foodSet.FOODSUBCATDESCRIPTION, balance.AvailQuantity)
                            Dim existKey As String = existingDateDict(foodSet.LASTUSEDATE) & "|" & foodSet.FOODCATEGORYCD & "-" & foodSet.FOODSUBCATEGORYCD & " - " & foodSet.FOODSUBCATDESCRIPTION
                            If amtDict.ContainsKey(existKey) = True Then
                                amtDict(existKey) += balance.AvailQuantity
                            Else
                                amtDict.Add(existKey, balance.AvailQuantity)
                            End If
                            Exit For
                        End If
                    End If
                Next
            Next

            ' Available totals appear only when at least one balance matched. amtDict then holds
            ' new issuance plus existing quantities per period and item.
            If hasExistingBenefits = True Then
                For Each amtKey As String In amtDict.Keys
                    Dim amtKeyArr() As String = amtKey.Split(separators)
                    If amtKeyArr.Count = 2 Then
                        dsReport.NameMonthItem.AddNameMonthItemRow(HouseholdID, PrimaryCardHolder, 1, "Total Available", amtKeyArr(0), amtKeyArr(1), amtDict(amtKey))
                    End If
                Next
            End If

        End If

        Return dsReport
    End Function
    Private Function MonthDesc(ByVal D1 As Date, ByVal D2 As Date) As String
        ' Example: 03/01/24 and 03/31/24 give "03/01/24", a CrLf, then " -03/31/24", which prints
        ' the period on two lines.
        Return D1.ToString("MM/dd/yy") & vbCrLf & " -" & D2.ToString("MM/dd/yy")
    End Function
End Class
