' Builds an EBT account balance report for the participant assigned to Participant and sends it to
' the printer, the viewer or a PDF file, as chosen in ctlRepDest. Clicking OK runs GenerateReport,
' which calls LoadDataset. LoadDataset fetches the household's current and future remaining
' benefits and uses LoadFoodsets to group the matching food sets by issuance number.
' ProcessRemaining then turns each remaining-benefit row into monthly balance rows and
' per-category item rows. Participant must be set and the form loaded, which captures the agency
' and clinic IDs, before OK is clicked, because the fetch uses all three.
Imports WIC.Common
Imports WIC.[Shared].Security
Imports WIC.Windows.Reporting
Imports WIC.Participant
Imports WIC.FoodInstruments
Imports WIC.Windows.Common
Imports WIC.Reporting
Imports WIC.[Shared].Settings
Public Class frmEBTGenerateAccountBalanceReport

    Private mEBAHousehold As EBAccount
    Private mParticipant As WIC.Participant.Participant
    Private mResourceManager As New ResourceManager()
    Private mAgencyID As String
    Private mClinicID As String

    ''' <summary>
    ''' Must be set before OK is clicked, because LoadDataset and GetCardholderName read it without
    ''' checking for Nothing.
    ''' </summary>
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal value As WIC.Participant.Participant)
            mParticipant = value
        End Set
    End Property

    Private Sub frmEBTGenerateAccountBalanceReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = (New ResourceManager()).GetIcon(4042D)
        ' Taken from the staff member's location and passed to the remaining-benefits fetch in
        ' LoadDataset.
        mAgencyID = ApplicationManager.CurrentStaffMember.Location.AgencyId
        mClinicID = ApplicationManager.CurrentStaffMember.Location.ClinicId
    End Sub

    ''' <summary>
    ''' The form closes whenever GenerateReport returns normally, including after the no-data
    ''' message. On an exception the error is reported and the form stays open, and the Finally
    ''' block restores the cursor and re-enables the button.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try

            Me.Cursor = Cursors.WaitCursor
            btnOK.Enabled = False

            GenerateReport()

            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            btnOK.Enabled = True

        End Try

    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A Nothing dataset means LoadDataset found no current or future balances, so a message is
    ''' shown instead of a report. Each destination builds its own new EBT_AccountBalance over the
    ''' same dataset.
    ''' </summary>
    Private Sub GenerateReport()
        Dim ds As dsEBTAccountBalanceRpt

        ds = LoadDataset()

        Try

            If Not ds Is Nothing Then
                Select Case ctlRepDest.OutputDestination

                    Case OutputDestination.Printer
                        ReportManager.SendReportToPrinter(New EBT_AccountBalance(ds), PrinterType.ANSI_A_SIZE, 1, PaperOrientation.Portrait, DuplexSetting.Simplex)
                    Case OutputDestination.Viewer
                        ReportManager.SendReportToViewer(New EBT_AccountBalance(ds), PrinterType.ANSI_A_SIZE, 1, PaperOrientation.Portrait, False)

                    Case OutputDestination.File
                        ReportManager.SendReportToFile(New EBT_AccountBalance(ds), OutputFileFormat.PDF, Nothing)

                End Select
            Else
                MsgBox(mResourceManager.GetString(10204D), MsgBoxStyle.Exclamation, Me.Text)
            End If


        Catch ex As Exception
            Throw ex
        End Try



    End Sub

    ''' <summary>
    ''' Holds the food sets of one issuance that match one category/subcategory. The date and
    ''' description properties read only the first element, so they work only when Count is above
    ''' zero, which ProcessRemaining checks first.
    ''' </summary>
    Private Class EBTList
        Private mLst As New List(Of EBTFoodSet)

        Public Sub [add](ByVal fs As WIC.FoodInstruments.EBTFoodSet)
            mLst.Add(fs)
        End Sub

        Public ReadOnly Property FIRSTUSEDATE() As DateTime
            Get
                Return mLst(0).FIRSTUSEDATE
            End Get
        End Property
        Public ReadOnly Property LASTUSEDATE() As DateTime
            Get
                Return mLst(0).LASTUSEDATE
            End Get
        End Property
        Public ReadOnly Property FOODSUBCATDESCRIPTION() As String
            Get
                Return mLst(0).FOODSUBCATDESCRIPTION
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return mLst.Count
            End Get
        End Property


    End Class

    ''' <summary>
    ''' Requests the food sets for all issuance numbers in the balance dataset in one call and
    ''' groups them by EBTISSUANCENBR, so ProcessRemaining can look up an issuance's food sets
    ''' directly. An issuance that returns no food sets gets no key.
    ''' </summary>
    Private Function LoadFoodsets(ByVal ab As dsEBTAccountBalance) As Dictionary(Of String, List(Of EBTFoodSet))
        Dim dicFoodsets As New Dictionary(Of String, List(Of EBTFoodSet))
        Dim fs As New WIC.FoodInstruments.EBTFoodSets
        Dim fs1 As WIC.FoodInstruments.EBTFoodSet
        Dim lstFS As List(Of EBTFoodSet)
        fs = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEBTFoodSetsByIssuanceNumbers(ab.GetIssuanceList)


        For Each fs1 In fs
            If dicFoodsets.Keys.Contains(fs1.EBTISSUANCENBR) Then
                dicFoodsets(fs1.EBTISSUANCENBR).Add(fs1)
            Else
                lstFS = New List(Of EBTFoodSet)
                lstFS.Add(fs1)
                dicFoodsets.Add(fs1.EBTISSUANCENBR, lstFS)
            End If
        Next

        Return dicFoodsets
    End Function


    ''' <summary>
    ''' Returns Nothing when both the current and future remaining-benefit tables are empty.
    ''' Otherwise the report dataset holds one AccountBalance row, and every MonthlyBalance row
    ''' added later uses it as its parent.
    ''' </summary>
    Private Function LoadDataset() As dsEBTAccountBalanceRpt
        Dim ds As dsEBTAccountBalance
        Dim dicFoodsetList As Dictionary(Of String, List(Of EBTFoodSet))

        'Get all the remaining balances for this offset date
        ds = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetRemainingEbtBenefits(mParticipant.Household.HouseholdId, mParticipant.Member.StateWicId, mClinicID, mAgencyID, True, "000000000000000")

        Dim dsRtn As New dsEBTAccountBalanceRpt

        If ds.CurrentRemainingBenefits.Count + ds.FutureRemainingBenefits.Count = 0 Then
            dsRtn = Nothing
        Else
            dicFoodsetList = LoadFoodsets(ds)

            Dim dicMonths As New Dictionary(Of Date, Integer)

            dsRtn.AccountBalance.AddAccountBalanceRow(mParticipant.Household.HouseholdId, GetCardholderName)

            ' Starts at -1 so that the first increment in ProcessRemaining gives 0, the index of
            ' the first MonthlyBalance row. It is passed ByRef together with dicMonths, so the
            ' second call continues numbering where the first stopped and each stored index stays
            ' equal to its row's position.
            Dim iFoodsetIDFirstLastUseNegativeCtr As Integer = -1
            Dim iMonthlyBalanceCtr As Integer = 0

            ' Current balances are processed before future ones, so months first seen in current
            ' benefits get the lower indexes.
            If ds.CurrentRemainingBenefits.Count > 0 Then
                Dim dv As New DataView(ds.CurrentRemainingBenefits)
                ProcessRemaining(dv, dsRtn, dicFoodsetList, iFoodsetIDFirstLastUseNegativeCtr, dicMonths)
            End If

            If ds.FutureRemainingBenefits.Count > 0 Then
                Dim dv As New DataView(ds.FutureRemainingBenefits)
                ProcessRemaining(dv, dsRtn, dicFoodsetList, iFoodsetIDFirstLastUseNegativeCtr, dicMonths)
            End If
        End If

        Return dsRtn

    End Function

    ''' <summary>
    ''' Rows whose issuance has no food sets, or whose AvailQuantity is zero, add nothing. For the
    ''' other rows, the month comes from the LASTUSEDATE of the first matching food set. A month
    ''' seen for the first time gets a new MonthlyBalance row and an index in dicMonths.
    ''' </summary>
    Public Sub ProcessRemaining(ByVal dv As DataView, ByRef dsRpt As dsEBTAccountBalanceRpt, ByRef dicFoodsets As Dictionary(Of String, List(Of EBTFoodSet)), ByRef iMonthlyBalanceCtr As Integer, ByRef dicMonths As Dictionary(Of Date, Integer))
        Dim iRow As Integer
        Dim iRowSub As Integer
        Dim dr As DataRow
        Dim lngFoodSetID As Integer
        Dim fs As EBTFoodSet

        Dim ebtl As EBTList

        ' The sort fixes the order in which rows are visited, and that order decides the order in
        ' which new months and items are appended.
        dv.Sort = "IssuanceNumber"

        For iRow = 0 To dv.Count - 1 'rows in curr or fut remaining balance dataset

            dr = dv.Item(iRow).Row
            If dicFoodsets.Keys.Contains(dr.Item("IssuanceNumber")) Then

                If dr.Item("AvailQuantity") = 0 Then
                    lngFoodSetID = dr.Item("IssuanceNumber")
                Else


                    ebtl = New EBTList

                    For Each fs In dicFoodsets.Item(dr.Item("IssuanceNumber"))
                        ' Only food sets whose FOODCATEGORYCD + FOODSUBCATEGORYCD equals the row's
                        ' CatSubcat belong to this balance row. If none match, the row is skipped.
                        If fs.FOODCATEGORYCD + fs.FOODSUBCATEGORYCD = dr.Item("CatSubcat") Then
                            ebtl.add(fs)
                        End If
                    Next

                    If ebtl.Count <> 0 Then

                        If Not dicMonths.Keys.Contains(ebtl.LASTUSEDATE) Then
                            iMonthlyBalanceCtr += 1
                            dicMonths.Add(ebtl.LASTUSEDATE, iMonthlyBalanceCtr)

                            dsRpt.MonthlyBalance.AddMonthlyBalanceRow(ebtl.LASTUSEDATE, dsRpt.AccountBalance.Item(0), GetValidDatesOutput(ebtl.FIRSTUSEDATE, ebtl.LASTUSEDATE))
                        End If

                        ' Searches linearly for an existing item with the same CatSubcat in the
                        ' same benefit month. If the loop finds none, iRowSub ends equal to
                        ' Items.Count, and the next test uses that as the not-found signal.
                        For iRowSub = 0 To dsRpt.Items.Count - 1
                            If dsRpt.Items.Item(iRowSub).CatSubCat = dr.Item("CatSubcat") AndAlso _
                                dsRpt.Items.Item(iRowSub).BenefitMonth = dsRpt.MonthlyBalance.Item(dicMonths.Item(ebtl.LASTUSEDATE)).BenefitMonth Then
                                Exit For
                            End If
                        Next

                        ' Example: two rows with the same CatSubcat whose food sets share one
                        ' LASTUSEDATE, with quantities 2 and 3, produce one item row with Qty 5.
                        If iRowSub = dsRpt.Items.Count Then
                            dsRpt.Items.AddItemsRow(dsRpt.MonthlyBalance(dicMonths.Item(ebtl.LASTUSEDATE)), ebtl.FOODSUBCATDESCRIPTION, dr.Item("AvailQuantity"), dr.Item("CatSubcat"))
                        Else
                            dsRpt.Items(iRowSub).Qty += dr.Item("AvailQuantity")
                        End If
                    End If

                End If


            End If
        Next

    End Sub

    ''' <summary>
    ''' Builds the valid-dates text as "MM/dd/yy thru MM/dd/yy" from the first and last use dates.
    ''' </summary>
    Private Function GetValidDatesOutput(ByVal dIn As Date, ByVal dOut As Date) As String
        Dim str As String = ""
        str += Format(dIn, "MM/dd/yy")
        str += " thru "
        str += Format(dOut, "MM/dd/yy")
        Return str
    End Function

    ''' <summary>
    ''' The primary cardholder ID may end in an underscore and a number that selects whose name is
    ''' shown. No suffix or 0 gives the member's own name and the cardholder's StateWicId. 1 gives
    ''' the authorized representative, and 2 and 3 give the first and second alternate
    ''' representatives, each followed by the member's StateWicId. For example, an ID ending in _2
    ''' yields the AltRep1 name.
    ''' </summary>
    Public Function GetCardholderName() As String

        Dim hhPrtcpntId As String = Participant.Household.EbtPrimaryCardholderID
        Dim cardholder As WIC.Participant.Participant
        ' Descriptions:    Db Side
        '               Member 2 Id will stored as 0000000001
        '               Member 3 Id will stored as 0000000002
        '               Primary Cardholder stored as 0000000003
        'check for alt rep#
        Dim iAltRepNum As Integer

        Try
            If hhPrtcpntId.Contains("_") = True Then   'check for alt rep#
                iAltRepNum = CInt(hhPrtcpntId.Substring(hhPrtcpntId.IndexOf("_") + 1))
                hhPrtcpntId = hhPrtcpntId.Substring(0, hhPrtcpntId.IndexOf("_"))

            Else
                iAltRepNum = 0
            End If

            ' Val returns 0 for an ID with no leading number. Such an ID, like one equal to the
            ' current participant's StateWicId, uses the current participant without a service
            ' call.
            If Val(hhPrtcpntId) > 0 AndAlso hhPrtcpntId <> mParticipant.StateWicId Then
                cardholder = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(hhPrtcpntId)
            Else
                cardholder = mParticipant
            End If

            Dim mem As Member = cardholder.Member


            ' Any suffix number other than 0 through 3 returns the not-found text.
            Select Case iAltRepNum
                Case 0
                    Return cardholder.Member.FirstName & " " & cardholder.Member.LastName & ", " & cardholder.StateWicId
                Case 1
                    Return cardholder.Household.AuthRepFirstName & " " & cardholder.Household.AuthRepMiddleInitial & " " & cardholder.Household.AuthRepLastName & ", " & mem.StateWicId
                Case 2
                    Return cardholder.Household.AltRep1FirstName & " " & cardholder.Household.AltRep1MiddleInitial & " " & cardholder.Household.AltRep1LastName & ", " & mem.StateWicId
                Case 3
                    Return cardholder.Household.AltRep2FirstName & " " & cardholder.Household.AltRep2MiddleInitial & " " & cardholder.Household.AltRep2LastName & ", " & mem.StateWicId
                Case Else
                    Return "Primary card holder not found."
            End Select
        Catch ex As Exception

        End Try

        ' Reached after any exception above, such as a missing cardholder ID or a suffix that CInt
        ' cannot convert, so callers always get a string.
        Return "Primary card holder not found."

    End Function

End Class
