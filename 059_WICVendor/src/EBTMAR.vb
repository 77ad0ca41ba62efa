' Recalculates MAR prices per peer group from recent redemptions, saves them to dbo.EBTMAR and
' emails the recipients whose ProcessType is "EBT MAR". CalculateMARs holds the flow. When the
' interval has passed or is overridden, it builds a session temp table of per-unit redeemed items,
' runs CalculateAverages for each PEERGROUP row, drops the temp table, persists the newEBTMAR rows
' through SaveNewMARs and stamps the calculation time. GetAveragesSql writes the statistics
' queries that read that temp table, and AddNewEBTMARRow queues the rows that SaveNewMARs inserts.
' The ds dataset and mMARVariables are shared state, and mMARVariables must be loaded before
' CreateRedeemedTempTable reads its day window.
Partial Public Class EBTMAR
    Inherits WIC.Common.BusinessManagerBase

    ''' <summary>
    ''' Shared by every instance method: CurrentEBTMAR backs GetView, PEERGROUP drives the per-group
    ''' loop, and newEBTMAR holds the rows waiting for SaveNewMARs.
    ''' </summary>
    Private ds As WIC.Vendor.dsEBTMAR
    ''' <summary>
    ''' Stays Nothing until CalculateMARs loads it, so CreateRedeemedTempTable, which reads
    ''' DaysInPastToEvaluate from it, only works after that load.
    ''' </summary>
    Private mMARVariables As WIC.Vendor.dsEBTMARVariables.MARVariablesRow
    ''' <summary>
    ''' Set at the start of each SaveNewMARs call and written into both the create and modify user
    ''' columns of every inserted row.
    ''' </summary>
    Private mUserID As String

    Private Const TEMP_REDEEMED_TABLE_NAME As String = "#TEMP_FOODINSTRUMENTITEMREDEEMED"
    ''' <summary>
    ''' Same code that the temp-table query excludes as the literal '19' in its UPC join.
    ''' </summary>
    Private Const CVB_CATEGORY As String = "19"
    Private Const PRODUCT_ONLY As String = "2"
    Private Const CAT_SUBCAT_ONLY As String = "3"

    ''' <summary>
    ''' Replacing the dataset changes what GetView, the peer-group loop and SaveNewMARs work on from
    ''' then on.
    ''' </summary>
    Public Property DataSet() As WIC.Vendor.dsEBTMAR
        Get
            Return ds
        End Get
        Set(ByVal value As WIC.Vendor.dsEBTMAR)
            ds = value
        End Set
    End Property

    ''' <summary>
    ''' Only keeps the dataset reference; nothing is loaded from the database here.
    ''' </summary>
    Public Sub New(ByVal EBTMARDataSet As dsEBTMAR)
        ds = EBTMARDataSet
    End Sub


    ''' <summary>
    ''' Queues one MAR row in memory; nothing reaches the database until SaveNewMARs runs. The
    ''' active date picks the delete that runs before the insert there: a date at or before now
    ''' replaces the peer group's current rows for the UPC, and the year-2099 placeholder replaces
    ''' the existing placeholder row.
    ''' </summary>
    Public Sub AddNewEBTMARRow( _
                               ByVal peerGroup As Integer, _
                               ByVal upcCD As Long, _
                               ByVal categoryCD As String, _
                               ByVal subcategoryCD As String, _
                               ByVal activeDate As Date, _
                               ByVal marUPC As Decimal, _
                               ByVal marCatSubcat As Decimal, _
                               ByVal calculateDate As Date, _
                               ByVal marCalcMethod As String)

        Dim newRow As WIC.Vendor.dsEBTMAR.newEBTMARRow

        newRow = ds.newEBTMAR.NewnewEBTMARRow()

        ' The Long is turned into text for the UPCCD column, so leading zeros are lost: a UPC of
        ' 0041234 is stored as 41234.
        newRow.UPCCD = upcCD
        newRow.PEERGROUP = peerGroup
        newRow.CAT = categoryCD
        newRow.SUBCAT = subcategoryCD
        newRow.ACTIVEDATE = activeDate
        newRow.MARUPC = marUPC
        newRow.MARCATSUBCAT = marCatSubcat
        newRow.CALCULATEDATE = calculateDate
        ' "I" is the only flag SaveNewMARs acts on; rows carrying any other flag are skipped
        ' there.
        newRow.Flag = "I"
        newRow.MarCalcMethod = marCalcMethod
        ds.newEBTMAR.Rows.Add(newRow)

    End Sub

    ''' <summary>
    ''' Returns the MARUPC of the newest current row for the UPC and peer group, and 0 when there is
    ''' none. It works through GetView, which leaves this filter and sort on the shared
    ''' CurrentEBTMAR view for later readers.
    ''' </summary>
    Private Function GetCurrentMAR(ByVal UPC As Long, ByVal peerGroup As Integer) As Decimal

        Dim dvCurrentMARs As DataView
        Dim currentMARValue As Decimal

        ' For UPC 41234 and peer group 3 the filter reads UPCCD = '41234' and peergroup = 3 and
        ' activedate before the 2099 placeholder date, in the current culture's short date format.
        ' Sorting ACTIVEDATE DESC puts the latest row at index 0, and the placeholder rows fall
        ' outside the filter.
        dvCurrentMARs = Me.GetView("UPCCD = '" & UPC.ToString() + "' and peergroup = " & peerGroup & " and activedate < '" & New Date(2099, 1, 1).ToShortDateString() + "'", "ACTIVEDATE DESC")
        If dvCurrentMARs.Count > 0 Then
            currentMARValue = dvCurrentMARs(0).Item("MARUPC")
        Else
            currentMARValue = 0
        End If

        Return currentMARValue

    End Function

    ''' <summary>
    ''' Hands back the table's own DefaultView, not a fresh view, so a filter or sort set here stays
    ''' on it for every later caller. Passing empty arguments keeps the previous filter and sort
    ''' rather than clearing them.
    ''' </summary>
    Public Function GetView(Optional ByVal filter As String = "", Optional ByVal sort As String = "") As DataView
        Dim dv As DataView
        dv = ds.CurrentEBTMAR.DefaultView

        If filter.Length > 0 Then
            dv.RowFilter = filter
        End If

        If sort.Length > 0 Then
            dv.Sort = sort
        End If

        Return dv
    End Function

    Public Sub CalculateMARs(Optional ByVal overrideInterval As Boolean = False)
        Dim largePercentageChanges As Integer = 0
        Dim emv As WIC.Vendor.EBTMARVariables
        Try
            emv = New WIC.Vendor.EBTMARVariables(New WIC.Vendor.dsEBTMARVariables())
            emv.LoadMARVariables()
            mMARVariables = emv.MarVariables(False)

            ' With DaysBetweenRecalculations of 30 and a last run 20 days ago, the sum is still in
            ' the future, so the recalculation is skipped unless overrideInterval is True.
            If (overrideInterval) Or (mMARVariables.LastMARCalculation.AddDays(mMARVariables.DaysBetweenRecalculations) < Now) Then
                ' The three loads run before the temp table is created, and the per-group averages
                ' below read both the dataset and the temp table.
                LoadPeerGroups()
                LoadActiveUPCs()
                LoadCurrentMARs()
                CreateRedeemedTempTable()

                Dim peerGroup As dsEBTMAR.PEERGROUPRow
                Dim notificationDS As dsEBTNotification
                Dim decryptKey As String
                Dim applicationName As String
                Dim currentSession As WIC.Common.SessionSettings
                Dim exchangeServer As String
                Dim systemEmailAddress As String
                Dim cryptoProvider As DRALENIA.BPDS.Security.CryptographicProvider

                Dim notificationEMARTable As dsEBTNotification.EBTNotificationRow

                Dim emailAddress As String

                ' ISOVER50 is text turned into a Boolean; each CalculateAverages call returns a
                ' count that is added to the large-change total.
                For Each peerGroup In Me.ds.PEERGROUP.Rows
                    largePercentageChanges += CalculateAverages(CInt(peerGroup.PEERGROUP), Common.Utilities.ConvertStringToBoolean(peerGroup.ISOVER50))
                Next
                ' The temp table is dropped before saving; its Finally may close the connection
                ' when no transaction is open, and SaveNewMARs works on the connection after that.
                DropRedeemedTempTable()
                SaveNewMARs()
                ' The timestamp is written only after the save; an exception before this point
                ' leaves the old timestamp, so the next call sees the interval as passed again.
                emv.UpdateLastMARCalculation(Date.Now)
                emv.SaveMARVariables()

                ' Send notifications about MARs
                Dim emailText As String

                If largePercentageChanges > 0 Then
                    ' With 3 changes and MaxPercentTolerance 0.15 the mail reports 3 large
                    ' percentage changes and a tolerance of 15%.
                    emailText = "The MAR calculation encountered " + largePercentageChanges.ToString() + " large percentage changes. " & vbCrLf & "The percentage tolerance is currently " & (mMARVariables.MaxPercentTolerance * 100).ToString() & "%. " & vbCrLf & "The changes will need to be approved using the Approve New MARs dialog in the UPC MAR Price Management dialog. "
                    If largePercentageChanges = 1 Then
                        ' Replace hits every occurrence of "changes", so with one change the text
                        ' reads "1 large percentage change" and "The change will need to be
                        ' approved".
                        emailText = emailText.Replace("changes", "change")
                    End If
                Else
                    emailText = "The MAR calculation completed successfully.  All new MARs are in effect. No approval is necessary. "
                End If


                currentSession = Common.SessionSettings.Load()

                cryptoProvider = New DRALENIA.BPDS.Security.CryptographicProvider()
                decryptKey = String.Empty
                applicationName = String.Empty
                ' GetParts receives the two empty strings, and they are then passed to Decrypt as
                ' the key and application name.
                Common.Utilities.GetParts(decryptKey, applicationName)

                ' The mail server name and the sender address both come from encrypted session
                ' settings, S1 and S2.
                exchangeServer = cryptoProvider.Decrypt(currentSession.S1, decryptKey, applicationName)

                systemEmailAddress = cryptoProvider.Decrypt(currentSession.S2, decryptKey, applicationName)

                Dim eBTNotification As New EBTNotification(New dsEBTNotification())
                eBTNotification.LoadEBTNotification()

                ' One mail per notification row whose ProcessType is exactly "EBT MAR"; other rows
                ' send nothing. The shared ExchangeServerName is set again before each send.
                For Each notificationEMARTable In eBTNotification.DataSet.EBTNotification.Rows
                    emailAddress = notificationEMARTable.Email


                    Select Case notificationEMARTable.ProcessType
                        Case "EBT MAR"
                            WIC.Common.EMailSendor.ExchangeServerName = exchangeServer
                            WIC.Common.EMailSendor.SendMail(systemEmailAddress, emailAddress, "", "", "MAR Calculation", emailText, Common.EMailPriorityTypeEnum.Normal, "")
                    End Select

                Next

            End If

            ' Runs on every call, even when the recalculation was skipped, using the variables
            ' loaded above.
            CheckForNewProducts(mMARVariables)

        Catch ex As Exception
            Throw ex
        Finally
            emv = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Shared, so it can run without an EBTMAR instance, given a loaded variables row. It loads
    ''' MARCats rows for the last DaysInPastToEvaluate days, totals their Cnt per CatDesc and mails
    ''' that list to the "EBT MAR" recipients. No mail is sent when no rows come back.
    ''' </summary>
    Public Shared Sub CheckForNewProducts(ByVal mMARVariables As dsEBTMARVariables.MARVariablesRow)
        Dim adStrMsg As String
        Dim adStrDataRow As WIC.Vendor.dsEBTMARCats.MARCatsRow

        Dim catDesc As String
        Dim dictOfMissingCatBySubcat As Dictionary(Of String, Integer)

        Dim ebtNotificationEMARTable As dsEBTNotification.EBTNotificationRow
        Dim emailAddress As String
        Try

            ' get new categories activated in the past x number of day 
            Dim ebtMarCats As WIC.Vendor.EBTMARCats
            Dim systemEmailAddress As String
            Dim decryptKey As String
            Dim applicationName As String

            Dim exchangeServer As String
            Dim currentSession As WIC.Common.SessionSettings
            Dim cryptoProvider As DRALENIA.BPDS.Security.CryptographicProvider
            Dim adDate = Now()
            ' With DaysInPastToEvaluate of 90, LoadMARCats gets the window running from 90 days
            ' before now up to now.
            Dim dDate As Date = adDate.AddDays(-mMARVariables.DaysInPastToEvaluate)
            ebtMarCats = New WIC.Vendor.EBTMARCats(New WIC.Vendor.dsEBTMARCats())
            ebtMarCats.LoadMARCats(dDate, adDate)

            ' Tables(0) must be the MARCats table, because its rows are cast to MARCatsRow in the
            ' loop below.
            If ebtMarCats.DataSet.Tables(0).Rows.Count > 0 Then   ' There are MARs that need to be set

                adStrMsg = "The following categories have MAR values that need to be set:" & vbNewLine
                adStrMsg += "Category - Desc - MAR values needed" & vbNewLine
                adStrMsg += "---------------------------------------------------------" & vbNewLine

                dictOfMissingCatBySubcat = New Dictionary(Of String, Integer)

                For Each adStrDataRow In ebtMarCats.DataSet.Tables(0).Rows

                    ' Rows (Milk, 2), (Milk, 3) and (Cheese, 1) become Milk 5 and Cheese 1, which
                    ' appear as lines such as "Milk - 5".
                    If dictOfMissingCatBySubcat.ContainsKey(adStrDataRow.CatDesc) Then
                        dictOfMissingCatBySubcat(adStrDataRow.CatDesc) += adStrDataRow.Cnt
                    Else
                        dictOfMissingCatBySubcat.Add(adStrDataRow.CatDesc, adStrDataRow.Cnt)
                    End If
                Next

                For Each catDesc In dictOfMissingCatBySubcat.Keys

                    adStrMsg += catDesc & " - " & dictOfMissingCatBySubcat(catDesc).ToString & vbNewLine
                Next

                adStrMsg += "The values may be set from the Vendor List, UPC Maximum Allowable Reimbursement (MAR) Price Management dialog under the management menu.  To set the values individually for each peer group select the MAR Override menu item.  To set the values at the category level select the set initial MAR Values menu item."

                ' Server and sender are decrypted the same way as in CalculateMARs.
                currentSession = Common.SessionSettings.Load()

                cryptoProvider = New DRALENIA.BPDS.Security.CryptographicProvider()
                decryptKey = String.Empty
                applicationName = String.Empty
                Common.Utilities.GetParts(decryptKey, applicationName)

                exchangeServer = cryptoProvider.Decrypt(currentSession.S1, decryptKey, applicationName)

                systemEmailAddress = cryptoProvider.Decrypt(currentSession.S2, decryptKey, applicationName)

                Dim eBTNotification As New EBTNotification(New dsEBTNotification())
                eBTNotification.LoadEBTNotification()
                ' Only rows whose ProcessType is "EBT MAR" get this mail.
                For Each ebtNotificationEMARTable In eBTNotification.DataSet.EBTNotification.Rows
                    emailAddress = ebtNotificationEMARTable.Email
                    Select Case ebtNotificationEMARTable.ProcessType


                        Case "EBT MAR"
                            WIC.Common.EMailSendor.ExchangeServerName = exchangeServer
                            WIC.Common.EMailSendor.SendMail(systemEmailAddress, emailAddress, "", "", "EBT MAR Values need to be set", adStrMsg, Common.EMailPriorityTypeEnum.Normal, "")

                    End Select

                Next


            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds the statistics query over the temp table. byUPC groups per UPC and the category and
    ''' subcategory; otherwise it groups per category and subcategory only. Placeholder tokens are
    ''' filled in at the end. Because every temp row holds one unit with a per-unit claim, the
    ''' count, average and standard deviation are weighted by units sold.
    ''' </summary>
    Private Function GetAveragesSql(ByVal byUPC As Boolean, ByVal over50Vendor As Boolean, ByVal stdDevAboveMean As Double, ByVal startDate As Date, ByVal endDate As Date, ByVal peerGroup As Integer) As String
        Dim averagesSql As New Text.StringBuilder
        Dim priceCol As String

        ' Temp rows have UPCPACKAGESIZEUNITS = 1 and REDEEMEDQUANTITY = the UPC's QUANTITY. A temp
        ' row with claim 2.00 prices at 2.00 per UPC, and at 4.00 per category unit when QUANTITY
        ' is 0.5.
        If byUPC Then
            priceCol = "RED.claimamount / RED.upcpackagesizeunits"
        Else
            priceCol = "RED.claimamount / RED.redeemedquantity / RED.upcpackagesizeunits"
        End If

        averagesSql.Append("SELECT ")

        If byUPC Then
            averagesSql.Append(" convert(bigint, RED.upccd) as UPC, " & vbNewLine)
        End If

        averagesSql.Append("	UPC.foodcategorycd as cat,  " & vbNewLine)
        averagesSql.Append("	UPC.foodsubcategorycd as subcat,  " & vbNewLine)
        averagesSql.Append("	count(" & priceCol & ") as Ct, " & vbNewLine)
        averagesSql.Append("	avg(" & priceCol & ") as AvgClaimedPrice, " & vbNewLine)
        ' stdev of a single-row group is NULL, so coalesce makes it 0 and the AvgPlus columns then
        ' equal the average.
        averagesSql.Append("	coalesce( stdev(" & priceCol & "), 0) as AvgClaimedPriceStdev, " & vbNewLine)
        averagesSql.Append("	stdevp(" & priceCol & ") as AvgClaimedPriceStdevP, " & vbNewLine)

        ' Over-50 groups get both AvgPlus columns equal to the plain average and, further down,
        ' lose the peer group filter, so all groups are pooled. Otherwise, with average 2.00,
        ' stdev 0.25 and stdDevAboveMean 2, AvgPlus1 is 2.25 and AvgPlus2 is 2.50.
        If over50Vendor Then
            averagesSql.Append("	avg(" & priceCol & ") as AvgPlus1, " & vbNewLine)
            averagesSql.Append("	avg(" & priceCol & ") as AvgPlus2 " & vbNewLine)
        Else
            averagesSql.Append("	avg(" & priceCol & ")  " & vbNewLine)
            averagesSql.Append("		+ coalesce( stdev(" & priceCol & "), 0) as AvgPlus1, " & vbNewLine)
            averagesSql.Append("	avg(" & priceCol & ")  " & vbNewLine)
            averagesSql.Append("		+ ( {NumStdDev} * coalesce( stdev(" & priceCol & "), 0) ) as AvgPlus2 " & vbNewLine)
        End If

        averagesSql.Append("from #TEMP_FOODINSTRUMENTITEMREDEEMED RED  " & vbNewLine)
        ' The vendor ID is left-padded with zeros to seven characters to match the temp table's
        ' VENDORID: 1234 becomes 0001234.
        averagesSql.Append("inner join VENDOR ven on REPLICATE('0',7-len(ven.vendorid)) + ven.VENDORID = red.vendorid " & vbNewLine)
        averagesSql.Append("inner join (Select  " & vbNewLine)
        ' For PLU rows the first character is dropped, and both sides are compared as bigint, so
        ' leading zeros on either side do not matter.
        averagesSql.Append("			CASE WHEN pluind = 'Y' THEN " & vbNewLine)
        averagesSql.Append("			 SUBSTRING(UPCCD,2,LEN(UPCCD)-1)  " & vbNewLine)
        averagesSql.Append("			ELSE UPCCD END as UPCCD, " & vbNewLine)
        averagesSql.Append("			FOODCATEGORYCD, " & vbNewLine)
        averagesSql.Append("			FOODSUBCATEGORYCD " & vbNewLine)
        averagesSql.Append("			from dbo.EBTAUTHORIZEDUPC " & vbNewLine)
        averagesSql.Append("            where FOODCATEGORYCD Is Not null " & vbNewLine)
        averagesSql.Append("            and FOODSUBCATEGORYCD Is Not null) UPC on convert(bigint,UPC.UPCCD) = convert(bigint,RED.UPCCD) " & vbNewLine)
        ' Both dates are date-only strings, which convert to midnight: purchases later in the day
        ' of endDate fail the upper bound.
        averagesSql.Append("where purchasedate >= convert(datetime,'{StartDt}') and purchasedate <= convert(datetime,'{EndDt}')  " & vbNewLine)
        If Not over50Vendor Then
            ' The zero checks keep priceCol from dividing by zero.
            averagesSql.Append("and PeerGroup = {PeerGroup} and redeemedquantity <> 0  and UPCPACKAGESIZEUNITS <> 0 and CLAIMAMOUNT <> 0 " & vbNewLine)
        Else
            averagesSql.Append("and redeemedquantity <> 0  and UPCPACKAGESIZEUNITS <> 0 and CLAIMAMOUNT <> 0 " & vbNewLine)
        End If
        If byUPC Then
            averagesSql.Append("group by RED.upccd, UPC.foodcategorycd, UPC.foodsubcategorycd " & vbNewLine)
        Else
            averagesSql.Append("group by UPC.foodcategorycd, UPC.foodsubcategorycd " & vbNewLine)
        End If
        averagesSql.Append("order by UPC.foodcategorycd, UPC.foodsubcategorycd " & vbNewLine)

        ' Replace on a missing token does nothing, so {NumStdDev} and {PeerGroup} only change the
        ' non-over-50 text, where they appear.
        averagesSql.Replace("{NumStdDev}", CStr(stdDevAboveMean))
        averagesSql.Replace("{StartDt}", startDate.ToShortDateString())
        averagesSql.Replace("{EndDt}", endDate.ToShortDateString())
        averagesSql.Replace("{PeerGroup}", CStr(peerGroup))

        Return averagesSql.ToString()

    End Function

    ''' <summary>
    ''' Fills a session temp table with one row per package unit of each redeemed purchase in the
    ''' evaluation window. A '411' row removes the matching earlier '305' purchase. The later
    ''' averages queries and the drop read this same temp table.
    ''' </summary>
    Private Sub CreateRedeemedTempTable()
        Dim createTempSql As New Text.StringBuilder
        Dim endDate As Date = Now
        ' mMARVariables must already be loaded here.
        Dim startDate As Date = endDate.AddDays(-mMARVariables.DaysInPastToEvaluate)

        ' Both bounds are date-only, so @EndDate is midnight of today and BETWEEN leaves out
        ' today's purchases after midnight.
        createTempSql.Append("declare @StartDate datetime = '{StartDt}'; " & vbNewLine)
        createTempSql.Append("declare @EndDate datetime = '{EndDt}'; " & vbNewLine)
        createTempSql.Append(" " & vbNewLine)
        createTempSql.Append("BEGIN " & vbNewLine)
        createTempSql.Append("	DECLARE	@REDEEMEDITEMID	numeric(10,0); " & vbNewLine)
        createTempSql.Append("	DECLARE	@FOODINSTRUMENTID numeric(10,0); " & vbNewLine)
        createTempSql.Append("	DECLARE	@FOODCATEGORYCD char(2); " & vbNewLine)
        createTempSql.Append("	DECLARE @FOODSUBCATEGORYCD char(3); " & vbNewLine)
        createTempSql.Append("	DECLARE @DISTRIBUTIONITEMID numeric(10,0); " & vbNewLine)
        createTempSql.Append("	DECLARE @REDEEMEDQUANTITY numeric(7,0); " & vbNewLine)
        createTempSql.Append("	DECLARE @UPCCD varchar(20); " & vbNewLine)
        createTempSql.Append("	DECLARE @UPCPACKAGESIZEUNITS numeric(7,0); " & vbNewLine)
        createTempSql.Append("	DECLARE @CLAIMAMOUNT numeric(7,2); " & vbNewLine)
        createTempSql.Append("	DECLARE @PAIDAMOUNT numeric(7,2); " & vbNewLine)
        createTempSql.Append("	DECLARE @CARDNUMBER varchar(16); " & vbNewLine)
        createTempSql.Append("	DECLARE @PURCHASEDATE datetime; " & vbNewLine)
        createTempSql.Append("	DECLARE @VENDORID varchar(7); " & vbNewLine)
        createTempSql.Append("	DECLARE @TRANSACTIONCODE varchar(10); " & vbNewLine)
        createTempSql.Append("	DECLARE @UPCQuantity numeric(5,3); " & vbNewLine)
        createTempSql.Append("	 " & vbNewLine)
        createTempSql.Append("	/*Create cursor*/ " & vbNewLine)
        createTempSql.Append("	DECLARE redeemed_cursor CURSOR FOR   " & vbNewLine)
        createTempSql.Append("	SELECT  " & vbNewLine)
        ' Lines that share card, UPC, purchase time, vendor, transaction code and distribution
        ' item merge into one cursor row, with quantities and amounts summed and the lowest IDs
        ' kept.
        createTempSql.Append("	  Min(RED.REDEEMEDITEMID) as REDEEMEDITEMID, " & vbNewLine)
        createTempSql.Append("	  Min(RED.FOODINSTRUMENTID) as FOODINSTRUMENTID, " & vbNewLine)
        createTempSql.Append("	  RED.FOODCATEGORYCD,RED.FOODSUBCATEGORYCD,RED.DISTRIBUTIONITEMID, " & vbNewLine)
        createTempSql.Append("	  Sum(RED.REDEEMEDQUANTITY) as REDEEMEDQUANTITY, " & vbNewLine)
        createTempSql.Append("	  RED.UPCCD, " & vbNewLine)
        createTempSql.Append("	  Sum(RED.UPCPACKAGESIZEUNITS) as UPCPACKAGESIZEUNITS, " & vbNewLine)
        createTempSql.Append("	  Sum(RED.CLAIMAMOUNT) as CLAIMAMOUNT, " & vbNewLine)
        createTempSql.Append("	  Sum(RED.PAIDAMOUNT) as PAIDAMOUNT, " & vbNewLine)
        createTempSql.Append("	  RED.CARDNUMBER, " & vbNewLine)
        createTempSql.Append("	  RED.PURCHASEDATE, RED.VENDORID, RED.TRANSACTIONCODE, UPC.QUANTITY  " & vbNewLine)
        createTempSql.Append("	FROM dbo.FOODINSTRUMENTITEMREDEEMED RED " & vbNewLine)
        createTempSql.Append("	INNER JOIN dbo.EBTAUTHORIZEDUPC UPC ON CAST(UPC.UPCCD as bigint) = CAST(RED.UPCCD as bigint) " & vbNewLine)
        createTempSql.Append("	AND UPC.FOODCATEGORYCD <> '19' " & vbNewLine)
        createTempSql.Append("    AND RED.PURCHASEDATE  between @StartDate and @EndDate " & vbNewLine)
        createTempSql.Append("	 Group by RED.FOODCATEGORYCD,RED.FOODSUBCATEGORYCD,RED.DISTRIBUTIONITEMID " & vbNewLine)
        createTempSql.Append("	 	,RED.UPCCD,RED.CARDNUMBER ,RED.PURCHASEDATE,  " & vbNewLine)
        createTempSql.Append("	     RED.VENDORID, RED.TRANSACTIONCODE, upc.quantity " & vbNewLine)
        createTempSql.Append("	ORDER BY RED.PURCHASEDATE; " & vbNewLine)
        createTempSql.Append("     " & vbNewLine)
        createTempSql.Append("	/*Create temp table*/ " & vbNewLine)
        createTempSql.Append("	CREATE TABLE #TEMP_FOODINSTRUMENTITEMREDEEMED( " & vbNewLine)
        createTempSql.Append("		[REDEEMEDITEMID] [numeric](10, 0) NOT NULL, " & vbNewLine)
        createTempSql.Append("		[FOODINSTRUMENTID] [numeric](10, 0) NOT NULL, " & vbNewLine)
        createTempSql.Append("		[FOODCATEGORYCD] [char](2) NULL, " & vbNewLine)
        createTempSql.Append("		[FOODSUBCATEGORYCD] [char](3) NULL, " & vbNewLine)
        createTempSql.Append("		[DISTRIBUTIONITEMID] [numeric](10, 0) NOT NULL, " & vbNewLine)
        ' This column is numeric(7,2) but takes the numeric(5,3) UPC quantity, so a quantity of
        ' 0.125 is stored rounded to two decimals.
        createTempSql.Append("		[REDEEMEDQUANTITY] [numeric](7, 2) NOT NULL, " & vbNewLine)
        createTempSql.Append("		[UPCCD] [varchar](20) NOT NULL, " & vbNewLine)
        createTempSql.Append("		[UPCPACKAGESIZEUNITS] [numeric](7, 2) NULL, " & vbNewLine)
        createTempSql.Append("		[CLAIMAMOUNT] [numeric](7, 2) NULL, " & vbNewLine)
        createTempSql.Append("		[PAIDAMOUNT] [numeric](7, 2) NULL, " & vbNewLine)
        createTempSql.Append("		[CARDNUMBER] [varchar](16) NOT NULL, " & vbNewLine)
        createTempSql.Append("		[PURCHASEDATE] [datetime] NOT NULL, " & vbNewLine)
        createTempSql.Append("		[VENDORID] [varchar](7) NULL, " & vbNewLine)
        createTempSql.Append("		[TRANSACTIONCODE] [varchar](10) NULL		 " & vbNewLine)
        createTempSql.Append("	) ON [PRIMARY]; " & vbNewLine)
        createTempSql.Append("	 " & vbNewLine)
        createTempSql.Append("	OPEN redeemed_cursor    " & vbNewLine)
        createTempSql.Append("	 " & vbNewLine)
        createTempSql.Append("	FETCH NEXT FROM redeemed_cursor INTO @REDEEMEDITEMID,@FOODINSTRUMENTID,@FOODCATEGORYCD, " & vbNewLine)
        createTempSql.Append("		@FOODSUBCATEGORYCD,@DISTRIBUTIONITEMID,@REDEEMEDQUANTITY,@UPCCD,@UPCPACKAGESIZEUNITS, " & vbNewLine)
        createTempSql.Append("		@CLAIMAMOUNT,@PAIDAMOUNT,@CARDNUMBER,@PURCHASEDATE,@VENDORID,@TRANSACTIONCODE,@UPCQuantity; " & vbNewLine)
        createTempSql.Append("		 " & vbNewLine)
        createTempSql.Append("	DECLARE @x int = 0; " & vbNewLine)
        createTempSql.Append("	 " & vbNewLine)
        createTempSql.Append("	WHILE @@FETCH_STATUS = 0    " & vbNewLine)
        createTempSql.Append("	BEGIN    " & vbNewLine)
        ' All expanded copies of an item share one REDEEMEDITEMID, so deleting by the MAX ID
        ' removes every unit row of that purchase at once. When no '305' row matches, the subquery
        ' is NULL and nothing is deleted.
        createTempSql.Append("		   IF @TRANSACTIONCODE = '411'  " & vbNewLine)
        createTempSql.Append("			BEGIN /* Delete reversed transactions */		 " & vbNewLine)
        createTempSql.Append("				 " & vbNewLine)
        createTempSql.Append("				DELETE FROM #TEMP_FOODINSTRUMENTITEMREDEEMED " & vbNewLine)
        createTempSql.Append("				/* Get the max redeemed ID with matching values that has a purchase date before the reversal. " & vbNewLine)
        createTempSql.Append("				   This makes sure the record has already been inserted into the temp table, because the cursor " & vbNewLine)
        createTempSql.Append("				   is ordered by purchase date */ " & vbNewLine)
        createTempSql.Append("			    WHERE REDEEMEDITEMID = (select MAX(REDEEMEDITEMID)  " & vbNewLine)
        createTempSql.Append("									    from #TEMP_FOODINSTRUMENTITEMREDEEMED  " & vbNewLine)
        createTempSql.Append("									    where UPCCD = @UPCCD " & vbNewLine)
        createTempSql.Append("									    and PAIDAMOUNT = @PAIDAMOUNT " & vbNewLine)
        createTempSql.Append("									    and VENDORID = @VENDORID " & vbNewLine)
        createTempSql.Append("									    and CARDNUMBER = @CARDNUMBER " & vbNewLine)
        createTempSql.Append("									    and PURCHASEDATE < @PURCHASEDATE " & vbNewLine)
        createTempSql.Append("									    and TRANSACTIONCODE='305'); " & vbNewLine)
        createTempSql.Append("					 " & vbNewLine)
        createTempSql.Append("			END; /* END: Delete reversed transactions. */	 " & vbNewLine)
        createTempSql.Append("		   ELSE 	 " & vbNewLine)
        createTempSql.Append("			BEGIN	/* Insert record(s) into temp table. */			    " & vbNewLine)
        createTempSql.Append("			   SET @x = 0; " & vbNewLine)
        ' Package units of 3 with a claim of 6.00 give three rows at 2.00 each. Units of 2.5 run x
        ' = 0, 1, 2, so three rows at 6.00/2.5 each, and zero or NULL units insert nothing.
        createTempSql.Append("			   WHILE @x < @UPCPACKAGESIZEUNITS " & vbNewLine)
        createTempSql.Append("			   BEGIN " & vbNewLine)
        createTempSql.Append("				 /* Creating multiple records from single records with multiple items so the weighted average and  " & vbNewLine)
        createTempSql.Append("					standard deviation works out. */ " & vbNewLine)
        createTempSql.Append("				INSERT INTO #TEMP_FOODINSTRUMENTITEMREDEEMED(REDEEMEDITEMID,FOODINSTRUMENTID,FOODCATEGORYCD, " & vbNewLine)
        createTempSql.Append("					FOODSUBCATEGORYCD,DISTRIBUTIONITEMID,REDEEMEDQUANTITY,UPCCD,UPCPACKAGESIZEUNITS, " & vbNewLine)
        createTempSql.Append("					CLAIMAMOUNT,PAIDAMOUNT,CARDNUMBER,PURCHASEDATE,VENDORID,TRANSACTIONCODE) " & vbNewLine)
        createTempSql.Append("				VALUES(@REDEEMEDITEMID,@FOODINSTRUMENTID,@FOODCATEGORYCD, " & vbNewLine)
        ' The UPC's QUANTITY takes the place of the redeemed quantity, and package units become 1,
        ' which is what the price expressions in GetAveragesSql rely on.
        createTempSql.Append("					@FOODSUBCATEGORYCD,@DISTRIBUTIONITEMID,@UPCQuantity,@UPCCD,1, " & vbNewLine)
        ' Only the claim is split per unit; PAIDAMOUNT keeps the full value, which is what the
        ' '411' match compares.
        createTempSql.Append("					@CLAIMAMOUNT/@UPCPACKAGESIZEUNITS,@PAIDAMOUNT,@CARDNUMBER,@PURCHASEDATE,@VENDORID,@TRANSACTIONCODE)		    " & vbNewLine)
        createTempSql.Append("			    " & vbNewLine)
        createTempSql.Append("				SET @x = @x + 1; " & vbNewLine)
        createTempSql.Append("			   END " & vbNewLine)
        createTempSql.Append("			END; /* END: Insert record(s) into temp table. */			 " & vbNewLine)
        createTempSql.Append(" " & vbNewLine)
        createTempSql.Append("		   FETCH NEXT FROM redeemed_cursor INTO @REDEEMEDITEMID,@FOODINSTRUMENTID,@FOODCATEGORYCD, " & vbNewLine)
        createTempSql.Append("			@FOODSUBCATEGORYCD,@DISTRIBUTIONITEMID,@REDEEMEDQUANTITY,@UPCCD,@UPCPACKAGESIZEUNITS, " & vbNewLine)
        createTempSql.Append("			@CLAIMAMOUNT,@PAIDAMOUNT,@CARDNUMBER,@PURCHASEDATE,@VENDORID,@TRANSACTIONCODE,@UPCQuantity; " & vbNewLine)
        createTempSql.Append("	END    " & vbNewLine)
        createTempSql.Append(" " & vbNewLine)
        createTempSql.Append("	CLOSE redeemed_cursor    " & vbNewLine)
        createTempSql.Append("	DEALLOCATE redeemed_cursor  " & vbNewLine)
        createTempSql.Append("	 " & vbNewLine)
        createTempSql.Append("END; " & vbNewLine)

        createTempSql.Replace("{StartDt}", startDate.ToShortDateString())
        createTempSql.Replace("{EndDt}", endDate.ToShortDateString())

        ' The whole script runs as one batch, and the temp table it creates is left in place for
        ' the averages queries.
        DBHelper.ExecuteNonQuery(createTempSql.ToString())

    End Sub

    ''' <summary>
    ''' The Finally closes the connection even if the drop throws, but only when no transaction is
    ''' open, so a transaction keeps its connection.
    ''' </summary>
    Private Sub DropRedeemedTempTable()
        Try
            DBHelper.ExecuteNonQuery("drop table #TEMP_FOODINSTRUMENTITEMREDEEMED")
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value fits in a quoted SQL literal: O'Hara becomes O''Hara.
    ''' Nothing comes back unchanged, and StringBuilder.Replace then treats it as an empty string.
    ''' </summary>
    Private Shared Function EscapeSqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return value
        End If
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Each queued row with Flag "I" gets its own delete-and-insert batch. Without an outer
    ''' transaction, a failure partway through leaves the earlier rows saved. The connection is
    ''' closed at the end when no transaction holds it.
    ''' </summary>
    Public Sub SaveNewMARs()
        Dim sqlStmt As System.Text.StringBuilder
        Dim ND As dsEBTMAR.newEBTMARRow
        Try
            mUserID = DBHelper.User

            ' A blank database user is recorded as BATCHUSER.
            If mUserID.Trim().Length = 0 Then
                mUserID = "BATCHUSER"
            End If

            For Each ND In ds.newEBTMAR.Rows

                sqlStmt = New System.Text.StringBuilder

                If ND.Flag = "I" Then
                    ' For a date at or before now, every row already active for the peer group and
                    ' UPC is deleted, not just the latest one. Other future dates get no delete
                    ' and are inserted only.
                    If ND.ACTIVEDATE <= System.DateTime.Now Then
                        sqlStmt.Append("DELETE FROM dbo.ebtmar " & vbNewLine)
                        sqlStmt.Append("WHERE peergroup = {PeerGroup}  " & vbNewLine)
                        sqlStmt.Append("AND upccd='{UPCCD}' " & vbNewLine)
                        sqlStmt.Append("AND activedate <= GetDate() " & vbNewLine)
                    ElseIf ND.ACTIVEDATE = New Date(2099, 1, 1) Then
                        sqlStmt.Append("DELETE FROM dbo.ebtmar " & vbNewLine)
                        sqlStmt.Append("WHERE peergroup = {PeerGroup}  " & vbNewLine)
                        sqlStmt.Append("AND upccd='{UPCCD}' " & vbNewLine)
                        sqlStmt.Append("AND activedate = convert(datetime,'{EBTMARFutureDatePlaceholder}')" & vbNewLine)
                    End If

                    sqlStmt.Append("INSERT INTO dbo.EBTMAR (PEERGROUP,UPCCD,CAT,SUBCAT, " & vbNewLine)
                    sqlStmt.Append("		   ACTIVEDATE,MARUPC,MARCATSUBCAT,CALCULATEDATE, " & vbNewLine)
                    sqlStmt.Append("           CREATEUSERID,CREATEDTTM,MODIFYUSERID,MODIFYDTTM,MarCalcMethod) " & vbNewLine)
                    sqlStmt.Append("     VALUES " & vbNewLine)
                    sqlStmt.Append("           ({PeerGroup},'{UPCCD}','{Cat}','{Subcat}', " & vbNewLine)
                    sqlStmt.Append("            convert(datetime,'{ActiveDate}'),{MARUPC},{MARCatSubcat},convert(datetime,'{CalculateDate}'), " & vbNewLine)
                    sqlStmt.Append("            '{UserID}',GetDate(),'{UserID}',GetDate(),'{MARCalMethod}') " & vbNewLine)

                    ' The same tokens appear in the delete and the insert, so each Replace fills
                    ' both.
                    sqlStmt.Replace("{PeerGroup}", CStr(ND.PEERGROUP))
                    sqlStmt.Replace("{UPCCD}", EscapeSqlText(ND.UPCCD))
                    sqlStmt.Replace("{Cat}", EscapeSqlText(ND.CAT))
                    sqlStmt.Replace("{Subcat}", EscapeSqlText(ND.SUBCAT))
                    ' ActiveDate is written date-only, while CStr keeps the time of day in
                    ' CalculateDate.
                    sqlStmt.Replace("{ActiveDate}", ND.ACTIVEDATE.ToShortDateString)
                    ' Math.Round defaults to banker's rounding: 2.345 becomes 2.34 and 2.355
                    ' becomes 2.36.
                    sqlStmt.Replace("{MARUPC}", CStr(Math.Round(ND.MARUPC, 2)))
                    sqlStmt.Replace("{MARCatSubcat}", CStr(Math.Round(ND.MARCATSUBCAT, 2)))
                    sqlStmt.Replace("{CalculateDate}", CStr(ND.CALCULATEDATE))
                    sqlStmt.Replace("{UserID}", EscapeSqlText(Me.mUserID))
                    sqlStmt.Replace("{EBTMARFutureDatePlaceholder}", New System.DateTime(2099, 1, 1).ToShortDateString)
                    sqlStmt.Replace("{MARCalMethod}", EscapeSqlText(ND.MarCalcMethod))

                    DBHelper.ExecuteNonQuery(sqlStmt.ToString)

                End If

            Next
        Finally
            ' Runs even after a failed statement, so a connection opened without a transaction is
            ' not left open.
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub


End Class
