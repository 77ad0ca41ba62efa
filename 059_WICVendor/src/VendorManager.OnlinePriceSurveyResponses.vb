' Records a vendor's online price survey answers, which arrive as an XML string, as that vendor's
' new current prices, then emails the PRICESURVEY recipients. Both public functions follow the
' same path: load the active food distribution items, parse the XML, and open a DBHelper
' transaction. Inside it they mark the vendor's old prices as not current, record a price list
' dated today, write one price per item, and commit. Only after the commit is the notification
' mail sent. One function reads a price per item; the UPC function reads a price per authorized
' UPC and gives each item the highest price among its UPCs.
Imports DRALENIA.BPDS.DataAccess
Imports System.Text
Imports System.Xml
Imports System.Net.Mail

Imports WIC.Common
Imports WIC.Common.Mapping
Imports WIC.FoodInstruments
Imports WIC.FoodInstruments.Mapping

Partial Public Class VendorManager
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Returns True when it succeeds, otherwise throws. The caller supplies the XML text, the SMTP
    ''' host and the sender address.
    ''' </summary>
    Public Function SaveOnlinePriceSurveyResponses(ByVal responses As String, ByVal SmtpServer As String, ByVal FromEmailAddress As String) As Boolean
        'get food distribution items
        Dim localData As New WIC.LocalCache.LocalReferenceData
        Dim foodDists As New FooddistributionItems
        Dim filters As New Filters
        filters.Add(New Filter("Active", OperatorType.Equal, "Y"), ComparerType.And)
        ' Only items whose Active value is "Y" are loaded, and each one gets a price row below.
        localData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.FoodDistributionItem, FoodDistributionItemMapping.GetMappings, foodDists, filters, False)

        'parse responses xml
        Dim ds As New XmlDocument
        ' With no resolver, the XML load does not fetch external DTDs or entities that the
        ' document refers to.
        ds.XmlResolver = Nothing
        ds.LoadXml(responses)

        'create price list
        Call DBHelper.BeginTrans()

        Try
            'get inviteeid
            Dim rd As XmlNodeList = ds.GetElementsByTagName("ResponseDocument")
            ' Exactly one ResponseDocument element is required. Zero or several throw here, which
            ' rolls back the transaction that was just opened.
            If rd.Count <> 1 Then Throw New Exception("Missing ResponseDocument element. Cannot process document.")
            Dim inviteeid As String = GetAttributeValue(rd.Item(0), "inviteeid")
            Dim inviteename As String = GetAttributeValue(rd.Item(0), "inviteename")
            ' Each single quote is doubled so the ID stays inside the quoted SQL literals below,
            ' e.g. O'Neil becomes O''Neil.
            Dim sqlInviteeId As String = Replace(inviteeid, "'", "''")

            'mark existing pricelist for vendor as not current
            Call DBHelper.ExecuteNonQuery("update vendorprice set currentprice = 'N' where vendorid = '" & sqlInviteeId & "' and currentprice = 'Y'")

            'create new list entity
            Dim list As New VendorPriceList
            list.VendorId = inviteeid
            list.PriceListDate = Today

            'save list entity
            Call DBHelper.Save(list)

            'iterate over fdis in reference data
            'create pricing objects with price = 0 if none listed in xml
            Dim p As VendorPrice
            Dim n As XmlNodeList
            For Each fdi As FoodDistributionItem In foodDists
                p = New VendorPrice
                With p
                    .DistributionItemId = fdi.DistributionItemId
                    ' The price element is named after the item ID, so item 12 is read from an
                    ' element named FDI12.
                    n = ds.GetElementsByTagName("FDI" & fdi.DistributionItemId.ToString)
                    ' An item with no matching element, or with two or more, gets a price of 0.
                    ' Text that Decimal.Parse cannot read throws and rolls everything back.
                    If n.Count = 1 Then
                        .VendorPrice = Decimal.Parse(n.Item(0).InnerText)
                    Else
                        .VendorPrice = 0D
                    End If
                    .VendorId = inviteeid
                    .CurrentPrice = "Y"
                    .IsIncludedInAvg = False
                    .PriceListDate = list.PriceListDate
                    Call DBHelper.Save(p)
                End With
            Next

            ' The commit comes before the mail is built. A mail or lookup failure after this point
            ' is still rethrown, but the prices stay saved because inTransaction is no longer set.
            Call DBHelper.CommitTrans()

            'get email recips for price survey notifications
            Dim recips As New EmailRecipients
            filters = New Filters
            filters.Add(New Filter("SystemName", OperatorType.Equal, "PRICESURVEY"), ComparerType.And)
            ' The recipients are the EmailRecipient rows whose SystemName is PRICESURVEY. Their
            ' addresses are joined with a trailing comma, which TrimEnd removes.
            Call DBHelper.Search(EmailRecipientMapping.GetMappings, recips, filters)

            'send email notifying users that we have a new price list 
            'build recips
            Dim emailList As New StringBuilder
            For Each recip As EmailRecipient In recips
                emailList.Append(recip.EmailAddress)
                emailList.Append(",")
            Next

            ' If there are no recipients, no message is built and nothing is sent.
            If recips.Count > 0 Then
            Using msg As New MailMessage(FromEmailAddress, emailList.ToString.TrimEnd(","c))
            With msg
                emailList = New StringBuilder
                .Subject = "Online Price Survey Processed"
                emailList.Append("An online price survey has been processed for ")
                emailList.Append(inviteename)
                emailList.Append(" (")
                emailList.Append(inviteeid)
                emailList.Append(").")
                emailList.Append(ControlChars.NewLine)
                emailList.Append(ControlChars.NewLine)
                emailList.Append("Please complete the survey process by reviewing the price list that has been added to the vendor's folder.")
                emailList.Append(ControlChars.NewLine)
                emailList.Append(ControlChars.NewLine)
                emailList.Append("This message was sent by an automated process. Do not reply to this message.")
                .Body = emailList.ToString
            End With
            'send email
            Using Smtp_Server As New SmtpClient(SmtpServer)
            Smtp_Server.Send(msg)
            End Using
            End Using
            End If

            ' Reaching this line means the prices were committed and any mail was handed to SMTP.
            SaveOnlinePriceSurveyResponses = True
        Catch ex As Exception
            ' Rolls back only if the failure came before the commit. The exception is then
            ' rethrown to the caller.
            If DBHelper.inTransaction Then Call DBHelper.RollbackTrans()
            Throw ex
        Finally
            ' Runs on success and on failure. It closes the shared connection only when no
            ' transaction is still open on it.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then Call DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns False without opening a transaction if the authorized UPC query returns no DataSet.
    ''' Otherwise it returns True or throws, in the same way as SaveOnlinePriceSurveyResponses.
    ''' </summary>
    Public Function SaveOnlineUPCPriceSurveyResponses(ByVal responses As String, ByVal SmtpServer As String, ByVal FromEmailAddress As String) As Boolean
        Dim vendorPrice As Decimal
        'get food distribution items
        Dim localData As New WIC.LocalCache.LocalReferenceData
        Dim foodDists As New FooddistributionItems
        Dim filters As New Filters
        filters.Add(New Filter("Active", OperatorType.Equal, "Y"), ComparerType.And)
        localData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.FoodDistributionItem, FoodDistributionItemMapping.GetMappings, foodDists, filters, False)

        'get EBT UPC's so we can validate the response against the list
        Dim eatList As New DataTable
        Dim tDS As DataSet
        ' Loads only allowable UPCs. A UPC without a distribution item gets -1, which matches no
        ' row in foodList, so its price never feeds an item's maximum.
        tDS = DBHelper.ExecuteDataSet("select UpcCd as UPC, isnull(DistributionItemID, -1) as DistributionItem from EbtAuthorizedUPC Where Allowable = 'Y'")
        If tDS Is Nothing Then
            Return (False)
        Else
            eatList = tDS.Tables(0)
        End If

        Dim foodList As New DataTable
        ' Holds one working row per active item, with MaxPrice starting at 0.0. The UPC loop
        ' raises that value to the highest price found.
        tDS = DBHelper.ExecuteDataSet("Select DistributionItemID as DistributionItem, 0.0 as MaxPrice from FoodDistributionItem Where Active = 'Y'")
        foodList = tDS.Tables(0)
        ' The view is re-filtered to a single item each time a MaxPrice is read or updated.
        Dim foodView As New DataView(foodList)

        'parse responses xml
        Dim ds As New XmlDocument
        ds.XmlResolver = Nothing
        ds.LoadXml(responses)

        'create price list
        Call DBHelper.BeginTrans()

        Try
            'get inviteeid
            Dim rd As XmlNodeList = ds.GetElementsByTagName("ResponseDocument")
            If rd.Count <> 1 Then Throw New Exception("Missing ResponseDocument element. Cannot process document.")
            Dim inviteeid As String = GetAttributeValue(rd.Item(0), "inviteeid")
            Dim inviteename As String = GetAttributeValue(rd.Item(0), "inviteename")
            Dim sqlInviteeId As String = Replace(inviteeid, "'", "''")

            'mark existing pricelists for vendor as not current
            Call DBHelper.ExecuteNonQuery("update vendorprice set currentprice = 'N' where vendorid = '" & sqlInviteeId & "' and currentprice = 'Y'")
            ' Both the per-item and the per-UPC price tables for this vendor stop being current
            ' before the new values are written.
            Call DBHelper.ExecuteNonQuery("update VendorUpcPrice set currentprice = 'N' where vendorid = '" & sqlInviteeId & "' and currentprice = 'Y'")

            ' Counts the vendor's price lists already dated today, so a second submission on the
            ' same day does not save a second list.
            Dim listCount As Integer = CInt(DBHelper.ExecuteScalar("Select count(*) From VendorPriceList Where VendorID = '" & sqlInviteeId & "' and PriceListDate = '" & Today.ToShortDateString & "'"))

            'create new list entity
            Dim list As New VendorPriceList
            With list
                .VendorId = inviteeid
                .PriceListDate = Today

                'save list entity
                If listCount = 0 Then
                    DBHelper.Save(list)
                End If
            End With

            Dim UPCCount As Integer
            ' These SQL templates carry [UPC] and [PRICE] placeholders that are filled in for each
            ' row. The check and update compare UPCCD as a bigint, so a stored 0012345 matches UPC
            ' 12345.
            Dim sqlItemChk As String = "select count(*) from VendorUpcPrice Where VendorID = '" & sqlInviteeId & "' and PriceListDate = '" & list.PriceListDate.ToShortDateString & "' and convert(bigint,UPCCD) = '[UPC]'"

            Dim sqlItemUpd As String = "Update VendorUpcPrice Set ModifyUserID = 'BATCHUSER', ModifyDtTm = getdate(), VendorPrice = [PRICE], CurrentPrice = 'Y' Where VendorID = '" & sqlInviteeId & "' and PriceListDate = '" & list.PriceListDate.ToShortDateString & "' and convert(bigint,UPCCD) = '[UPC]'"

            ' The insert stores the UPC text exactly as EbtAuthorizedUPC holds it, including any
            ' leading zeros.
            Dim sqlItemIns As String = "Insert Into VendorUpcPrice (VendorID, PriceListDate, UpcCd, VendorPrice, CurrentPrice, CreateUserID, CreateDtTm, ModifyUserID, ModifyDtTm) Values ( '" & sqlInviteeId & "', '" & list.PriceListDate.ToShortDateString & "', '[UPC]', [PRICE], 'Y', 'BATCHUSER', getdate(), 'BATCHUSER', getdate() )"

            'Loop through authorized UPCs...
            Dim n As XmlNodeList
            ' Only UPCs in the allowable list are read from the XML. Response elements for any
            ' other UPC are ignored.
            For Each row As DataRow In eatList.Rows
                'Lookup response value for UPC...
                n = ds.GetElementsByTagName("UPC" + row("UPC"))
                If n.Count = 1 Then
                    vendorPrice = Decimal.Parse(n.Item(0).InnerText)
                    ' A UPC row already present for this vendor and date is updated, so a
                    ' resubmission on the same day overwrites that day's price instead of adding a
                    ' row.
                    UPCCount = CInt(DBHelper.ExecuteScalar(sqlItemChk.Replace("[UPC]", Convert.ToInt64(row("UPC")))))
                    If UPCCount > 0 Then
                        DBHelper.ExecuteNonQuery(sqlItemUpd.Replace("[UPC]", Convert.ToInt64(row("UPC"))).Replace("[PRICE]", vendorPrice.ToString))
                    Else
                        DBHelper.ExecuteNonQuery(sqlItemIns.Replace("[UPC]", row("UPC")).Replace("[PRICE]", vendorPrice.ToString))
                    End If
                    'Keep the highest price of the particular Food Item
                    foodView.RowFilter = "DistributionItem = " & row("DistributionItem")
                    ' Keeps the running maximum per item, e.g. UPCs priced 2.50 and 3.10 for item
                    ' 7 leave MaxPrice at 3.10. Because the start value is 0, an item whose UPCs
                    ' were all left unanswered stays at 0.
                    If foodView.Count = 1 Then
                        If vendorPrice > foodView.Item(0).Item("MaxPrice") Then
                            foodView.Item(0).Item("MaxPrice") = vendorPrice
                        End If
                    End If
                End If
            Next

            Dim fdiCount As Integer
            ' The same check-then-update approach is used for per-item prices, keyed by vendor,
            ' today's list date and item ID.
            Dim sqlFdiChk As String = "select count(*) from VendorPrice Where VendorID = '" & sqlInviteeId & "' and PriceListDate = '" & list.PriceListDate.ToShortDateString & "' and DistributionItemID = '[FDI]'"

            Dim sqlFdiUpd As String = "Update VendorPrice Set ModifyUserID = 'BATCHUSER', ModifyDtTm = getdate(), VendorPrice = [PRICE], CurrentPrice = 'Y' Where VendorID = '" & sqlInviteeId & "' and PriceListDate = '" & list.PriceListDate.ToShortDateString & "' and DistributionItemID = '[FDI]'"

            'iterate over fdis in reference data
            'create pricing objects with the highest UPC price, or 0 if none listed
            Dim p As VendorPrice
            For Each fdi As FoodDistributionItem In foodDists
                ' An existing row for today gets its price replaced and CurrentPrice set back to
                ' Y, undoing the earlier reset.
                fdiCount = CInt(DBHelper.ExecuteScalar(sqlFdiChk.Replace("[FDI]", fdi.DistributionItemId)))
                If fdiCount > 0 Then
                    Dim fdiPrice As Decimal = 0D
                    foodView.RowFilter = "DistributionItem = " & fdi.DistributionItemId.ToString
                    If foodView.Count = 1 Then fdiPrice = Decimal.Parse(foodView.Item(0).Item("MaxPrice"))
                    DBHelper.ExecuteNonQuery(sqlFdiUpd.Replace("[FDI]", fdi.DistributionItemId).Replace("[PRICE]", fdiPrice.ToString))
                Else
                    ' With no row for today, a new VendorPrice is saved with the item's maximum
                    ' UPC price, or 0 if the item has no working row.
                    p = New VendorPrice
                    With p
                        .DistributionItemId = fdi.DistributionItemId
                        foodView.RowFilter = "DistributionItem = " + fdi.DistributionItemId.ToString
                        If foodView.Count = 1 Then
                            .VendorPrice = Decimal.Parse(foodView.Item(0).Item("MaxPrice"))
                        Else
                            .VendorPrice = 0D
                        End If
                        .VendorId = inviteeid
                        .CurrentPrice = "Y"
                        .IsIncludedInAvg = False
                        .PriceListDate = list.PriceListDate
                        Call DBHelper.Save(p)
                    End With
                End If
            Next

            ' The notification steps below match those in SaveOnlinePriceSurveyResponses,
            ' including sending only after this commit.
            DBHelper.CommitTrans()

            'get email recips for price survey notifications
            Dim recips As New EmailRecipients
            filters = New Filters
            filters.Add(New Filter("SystemName", OperatorType.Equal, "PRICESURVEY"), ComparerType.And)
            Call DBHelper.Search(EmailRecipientMapping.GetMappings, recips, filters)

            'send email notifying users that we have a new price list 
            'build recips
            Dim emailList As New StringBuilder
            For Each recip As EmailRecipient In recips
                emailList.Append(recip.EmailAddress)
                emailList.Append(",")
            Next

            If recips.Count > 0 Then
            Using msg As New MailMessage(FromEmailAddress, emailList.ToString.TrimEnd(","c))
            With msg
                emailList = New StringBuilder
                .Subject = "Online Price Survey Processed"
                emailList.Append("An online price survey has been processed for ")
                emailList.Append(inviteename)
                emailList.Append(" (")
                emailList.Append(inviteeid)
                emailList.Append(").")
                emailList.Append(ControlChars.NewLine)
                emailList.Append(ControlChars.NewLine)
                emailList.Append("Please complete the survey process by reviewing the price list that has been added to the vendor's folder.")
                emailList.Append(ControlChars.NewLine)
                emailList.Append(ControlChars.NewLine)
                emailList.Append("This message was sent by an automated process. Do not reply to this message.")
                .Body = emailList.ToString
            End With
            'send email
            Using Smtp_Server As New SmtpClient(SmtpServer)
            Smtp_Server.Send(msg)
            End Using
            End Using
            End If

            ' Reaching this line means the UPC and item prices were committed and any mail was
            ' sent.
            SaveOnlineUPCPriceSurveyResponses = True
        Catch ex As Exception
            ' Rolls back only when the failure came before the commit, then rethrows.
            If DBHelper.inTransaction Then Call DBHelper.RollbackTrans()
            Throw ex
        Finally
            ' Closes the connection whenever no transaction is open, on every exit path that
            ' reaches the Try.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then Call DBHelper.DatabaseConnection.Close()
        End Try
    End Function

End Class
