' Builds XML questionnaire files for an external survey system and writes them into an import
' folder, one file per call. SendOnlinePriceSurvey builds a price survey with a section per base
' food category and invitees with prefilled prices. SendOnlineApplication splices extra questions
' and invitees into a template file. SendInvitationToApplyOnline writes a single-invitee
' application profile and then updates that vendor's stored email. All three share the DBHelper
' connection and close it in Finally unless a transaction is open, and all name their files with a
' prefix plus a timestamp to the second.
Imports System.IO
Imports System.Xml
Imports System.Text
Imports System.Configuration
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.Mapping
Imports WIC.FoodInstruments
Imports WIC.FoodInstruments.Mapping
Imports WIC.LocalCache

Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region "Online Price Survey"

    ''' <summary>
    ''' Returns True once the survey file is saved and rethrows any failure. Vendors with an empty
    ''' Email get no Invitee element, and the questions come either from authorized UPCs or from
    ''' food distribution items, depending on a state business rule.
    ''' </summary>
    Public Function SendOnlinePriceSurvey(ByVal vendors As VendorListItems) As Boolean

        Try

            Dim vesdis As New FooddistributionItems
            Dim vescats As New BaseFoodCategories

            Dim searchFilters As New Filters

            Dim surveydoc As XmlDocument
            Dim profileelement As XmlElement
            Dim invitationselement, invitedelement As XmlElement
            Dim sectionelement As XmlElement
            Dim questionelement As XmlElement
            Dim captionelement As XmlElement

            Dim localRef As LocalReferenceData = New LocalReferenceData
            Dim recipients As EmailRecipients
            Dim recipient As EmailRecipient
            Dim clientemailaddr As StringBuilder
            Dim outdir As String
            Dim prgInstance As String

            surveydoc = New XmlDocument()

            ' Get email recipients

            recipients = New EmailRecipients()

            ' Only recipients registered under the PRICESURVEY system name are loaded. Each
            ' address is followed by ";", so two recipients give "first;second;" and no recipients
            ' give an empty clientemailaddr attribute.
            searchFilters = New Filters()
            searchFilters.Add(New Filter("SystemName", OperatorType.Equal, "PRICESURVEY"))
            DBHelper.Search(EmailRecipientMapping.GetMappings(), recipients, searchFilters)

            clientemailaddr = New StringBuilder()

            For Each recipient In recipients
                clientemailaddr.Append(recipient.EmailAddress)
                clientemailaddr.Append(";")
            Next

            profileelement = surveydoc.CreateElement("QuestionnaireProfile")
            profileelement.Attributes.Append(CreateAttribute(surveydoc, "visibility", "private"))
            profileelement.Attributes.Append(CreateAttribute(surveydoc, "caption", "Price Survey"))
            profileelement.Attributes.Append(CreateAttribute(surveydoc, "clientemailaddr", clientemailaddr.ToString))

            clientemailaddr = Nothing

            ' The cash value category is excluded here, so neither survey branch produces a
            ' section for it; vescats feeds both branches.
            Dim cashvesfilters As New Filters
            cashvesfilters.Add(New Filter("BaseFoodCategoryId", OperatorType.NotEqual, WIC.Common.Enums.BaseFoodCategory.CashValue))
            localRef.GetData(LocalReferenceData.TableEnum.BaseFoodCategory, BaseFoodCategoryMapping.GetMappings, vescats, cashvesfilters, False)

            ' Any rule value that starts with "Y" selects the UPC survey, and anything else
            ' selects the distribution-item survey. prgInstance is checked again in the invitee
            ' loop, so both places always agree on the survey type.
            prgInstance = DBHelper.ExecuteScalar("SELECT Value FROM StateBusinessRules WHERE CategoryId='PriceSurveyByUPC'")

            If prgInstance.StartsWith("Y") Then

                profileelement.Attributes.Append(CreateAttribute(surveydoc, "surveytypecd", "UP"))

                Dim sql As String
                ' Returns allowable UPCs whose date window includes today, excluding cash value,
                ' ordered by category description and then UPC (output columns 2 and 3). The
                ' category ID column is what the per-category RowFilter below matches on.
                sql = "Select bfc.BaseFoodCategoryID, bfc.[Description] as BaseFoodCategory, " & _
                      "upc.UpcCd as UPC, coalesce(UpcDescription, '') as UpcDescription, " & _
                      "coalesce(Quantity, 0.0) as Quantity, " & _
                      "coalesce(UnitOfMeasureCd, '') as UoM " & _
                      "From EbtAuthorizedUpc upc " & _
                      "Join FoodDistributionItem fdi on upc.DistributionItemID = fdi.DistributionItemID " & _
                      "Join BaseFoodCategory bfc on fdi.BaseFoodCategoryID = bfc.BaseFoodCategoryID " & _
                      "Where UPC.Allowable = 'Y' and bfc.BaseFoodCategoryID <> '" & WIC.Common.Enums.BaseFoodCategory.CashValue & "' " & _
                      "and getdate() between upc.StartDate and upc.EndDate " & _
                      "Order by 2, 3"
                Dim vdt As Data.DataSet = DBHelper.ExecuteDataSet(sql)
                ' Sections are built only when exactly one result table comes back. Otherwise the
                ' profile has no sections, but the invitations and the file are still written.
                If vdt IsNot Nothing AndAlso vdt.Tables.Count = 1 Then
                    Dim dtable As New System.Data.DataView(vdt.Tables(0))
                    Dim foodrows As Integer = 0
                    ' Sections follow the order in which GetData returned the categories, because
                    ' the Description sort happens only in the other branch. A category with no
                    ' matching UPC rows produces no section at all.
                    For Each vescat As WIC.FoodInstruments.BaseFoodCategory In vescats

                        ' The category ID is trimmed before being placed in the filter, so
                        ' trailing padding on the collection side does not stop rows from
                        ' matching.
                        dtable.RowFilter = "BaseFoodCategoryID = '" & vescat.BaseFoodCategoryId.Trim & "'"
                        If dtable.Count > 0 Then
                            sectionelement = surveydoc.CreateElement("Section")
                            sectionelement.Attributes.Append(CreateAttribute(surveydoc, "layout", "Columns"))
                            sectionelement.Attributes.Append(CreateAttribute(surveydoc, "questionwidth", "60%"))
                            sectionelement.Attributes.Append(CreateAttribute(surveydoc, "isrequired", "No"))

                            captionelement = surveydoc.CreateElement("Caption")
                            captionelement.InnerText = vescat.Description

                            sectionelement.AppendChild(captionelement)

                            foodrows = 0
                            While foodrows < dtable.Count
                                questionelement = surveydoc.CreateElement("Question")
                                ' The caption joins UPC, description, quantity and unit, e.g. UPC
                                ' 012345 with description Milk gives "012345__:__Milk : " followed
                                ' by the quantity and unit. The coalesce calls in the query give
                                ' empty text or 0.0 instead of nulls.
                                questionelement.Attributes.Append(CreateAttribute(surveydoc, "caption", dtable.Item(foodrows).Item("UPC") & "__:__" & dtable.Item(foodrows).Item("UpcDescription") & " : " & dtable.Item(foodrows).Item("Quantity") & " " & dtable.Item(foodrows).Item("UoM")))
                                questionelement.Attributes.Append(CreateAttribute(surveydoc, "isrequired", "No"))
                                questionelement.Attributes.Append(CreateAttribute(surveydoc, "responsetype", "CurrencyField"))
                                ' The response tag is "UPC" plus the same UpcCd text that names
                                ' the prefilled answer elements built per vendor. This lets
                                ' answers line up with their questions.
                                questionelement.Attributes.Append(CreateAttribute(surveydoc, "responsetag", "UPC" + dtable.Item(foodrows).Item("UPC")))

                                sectionelement.AppendChild(questionelement)
                                foodrows = foodrows + 1
                            End While
                            profileelement.AppendChild(sectionelement)
                        End If
                    Next
                End If

            Else

                ' Without the UPC rule, there is one question per active distribution item in each
                ' category, and every category gets a section even when it has no items.
                profileelement.Attributes.Append(CreateAttribute(surveydoc, "surveytypecd", "PS"))

                ' The second filter is a placeholder whose value is replaced for each category
                ' through Item(1). Its position in the list must stay at index 1.
                searchFilters = New Filters()
                searchFilters.Add(New Filter("Active", OperatorType.Equal, "Y"))
                searchFilters.Add(New Filter("BaseFoodCategoryId", OperatorType.Equal, ""))

                vescats.Sort("Description", SortDirection.Ascending)

                For Each vescat As WIC.FoodInstruments.BaseFoodCategory In vescats
                    sectionelement = surveydoc.CreateElement("Section")
                    sectionelement.Attributes.Append(CreateAttribute(surveydoc, "layout", "Columns"))
                    sectionelement.Attributes.Append(CreateAttribute(surveydoc, "questionwidth", "60%"))
                    sectionelement.Attributes.Append(CreateAttribute(surveydoc, "isrequired", "No"))

                    captionelement = surveydoc.CreateElement("Caption")
                    captionelement.InnerText = vescat.Description

                    sectionelement.AppendChild(captionelement)
                    searchFilters.Item(1).Value = vescat.BaseFoodCategoryId

                    ' A new collection is made for each category, so items loaded for one category
                    ' do not carry into the next.
                    vesdis = New FooddistributionItems
                    localRef.GetData(LocalReferenceData.TableEnum.FoodDistributionItem, FoodDistributionItemMapping.GetMappings(), vesdis, searchFilters, False)

                    vesdis.Sort("Description", SortDirection.Ascending)

                    For Each vesdi As FoodDistributionItem In vesdis
                        questionelement = surveydoc.CreateElement("Question")
                        questionelement.Attributes.Append(CreateAttribute(surveydoc, "caption", vesdi.Description))
                        questionelement.Attributes.Append(CreateAttribute(surveydoc, "isrequired", "No"))
                        questionelement.Attributes.Append(CreateAttribute(surveydoc, "responsetype", "CurrencyField"))
                        ' Tags use the "FDI" prefix with the distribution item ID, which separates
                        ' these answers from UPC-tagged ones.
                        questionelement.Attributes.Append(CreateAttribute(surveydoc, "responsetag", "FDI" & vesdi.DistributionItemId.ToString))

                        sectionelement.AppendChild(questionelement)
                    Next

                    profileelement.AppendChild(sectionelement)

                Next

            End If

            ' The Invitations element is shared by both survey types. Only UPC surveys attach
            ' prefilled answers to each invitee.
            invitationselement = surveydoc.CreateElement("Invitations")
            invitationselement.Attributes.Append(CreateAttribute(surveydoc, "sendreminder", "No"))

            For Each vendorItem As VendorListItem In vendors

                If vendorItem.Email.Length > 0 Then

                    invitedelement = surveydoc.CreateElement("Invitee")
                    invitedelement.Attributes.Append(CreateAttribute(surveydoc, "name", vendorItem.TradeName))
                    invitedelement.Attributes.Append(CreateAttribute(surveydoc, "emailaddr", vendorItem.Email))
                    invitedelement.Attributes.Append(CreateAttribute(surveydoc, "id", vendorItem.VendorId))

                    If prgInstance.StartsWith("Y") Then

                        ' Single quotes in the vendor ID are doubled before it goes into the SQL
                        ' text. The UPC codes are joined as bigint, so codes that differ only in
                        ' leading zeros still match, and only current prices are returned.
                        Dim ssqlupc As String = "Select EbtAuthorizedUpc.UpcCd, VendorPrice from VendorUPCPrice " & _
                      " Join EbtAuthorizedUpc on convert(bigint,VendorUpcPrice.UpcCd) = convert(bigint,EbtAuthorizedUpc.UpcCd) " & _
                      " Join FoodDistributionItem on EbtAuthorizedUpc.DistributionItemID = FoodDistributionItem.DistributionItemID" & _
                      " Where Allowable = 'Y' and getdate() between EbtAuthorizedUpc.StartDate" & _
                      " and EbtAuthorizedUpc.EndDate and CurrentPrice = 'Y'" & _
                      " and VendorID = '" & Replace(vendorItem.VendorId, "'", "''") & "'"
                        ' Column 0 is EbtAuthorizedUpc.UpcCd, the same column used for the
                        ' question tags. A vendor price stored under a differently padded code is
                        ' therefore still tagged with the authorized code.
                        Dim sdt As Data.DataSet = DBHelper.ExecuteDataSet(ssqlupc)
                        If sdt IsNot Nothing AndAlso sdt.Tables.Count = 1 Then
                            Dim dtable As New System.Data.DataView(sdt.Tables(0))
                            Dim rowCount As Integer = 0
                            ' PrePopulatedAnswers is added only when the vendor has at least one
                            ' current price, so vendors without prices get a bare Invitee.
                            If dtable.Count > 0 Then
                                Dim prepopulatedanswersxmlelement As XmlElement = surveydoc.CreateElement("PrePopulatedAnswers")
                                Dim upccdXmlelement As XmlElement

                                While rowCount < dtable.Count
                                    Dim tag As String = dtable.Item(rowCount).Item(0)
                                    Dim answer As String = dtable.Item(rowCount).Item(1)
                                    ' For example, code 012345 with a price of 3.49 gives an
                                    ' element UPC012345 containing 3.49, which matches the
                                    ' question whose responsetag is UPC012345.
                                    upccdXmlelement = surveydoc.CreateElement("UPC" & tag)
                                    upccdXmlelement.InnerText = answer

                                    prepopulatedanswersxmlelement.AppendChild(upccdXmlelement)
                                    rowCount = rowCount + 1
                                End While

                                invitedelement.AppendChild(prepopulatedanswersxmlelement)

                            End If
                        End If
                    End If

                    invitationselement.AppendChild(invitedelement)

                End If

            Next

            profileelement.AppendChild(invitationselement)

            ' The import folder comes from the VqsImportFolder app setting. A missing or empty
            ' setting falls back to the fixed default path, and the folder is created if it does
            ' not exist.
            outdir = ConfigurationManager.AppSettings.Get("VqsImportFolder")

            If outdir Is Nothing OrElse outdir.Length = 0 Then outdir = "C:\VQS\Import"
            If Not Directory.Exists(outdir) Then
                Directory.CreateDirectory(outdir)
            End If

            ' The name is "PS" followed by year, two-digit month, day, hour, minute and second,
            ' e.g. month 3 and hour 9 become "03" and "09". Two calls within the same second
            ' produce the same path.
            Dim surveyfn As StringBuilder = New StringBuilder
            With surveyfn
                .Append("PS")
                .Append(Today.Year.ToString)
                .Append(Today.Month.ToString.PadLeft(2, "0"))
                .Append(Today.Day.ToString.PadLeft(2, "0"))

                .Append(Now.Hour.ToString.PadLeft(2, "0"))
                .Append(Now.Minute.ToString.PadLeft(2, "0"))
                .Append(Now.Second.ToString.PadLeft(2, "0"))

                .Append(".xml")
            End With

            ' The profile is attached as the document root only after all sections and invitations
            ' are built, and it is the document's single root element.
            surveydoc.AppendChild(profileelement)

            surveydoc.Save(Path.Combine(outdir, surveyfn.ToString))

            Return True

        Catch ex As Exception

            ' The exception is rethrown to the caller, and the Finally block still runs.
            Throw ex

        Finally

            ' The shared connection is left open while a transaction is active, so a caller's
            ' transaction keeps its connection. Otherwise it is closed if open.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Function

#End Region

#Region "Online Application"

    ''' <summary>
    ''' Reads vendorappbase.xml from the session's local data path and inserts additionalquestions
    ''' after its last "&lt;/Section&gt;". It then inserts the invitations after whatever
    ''' "&lt;/Section&gt;" is last in the combined text, parses the result, and saves it with a "VA"
    ''' timestamped name.
    ''' </summary>
    Public Sub SendOnlineApplication(ByVal additionalquestions As String, ByVal vendors As VendorListItems)

        Try

            Dim xmldoc As XmlDocument = New XmlDocument
            Dim outdir As String
            Dim appfn As StringBuilder

            Dim settings As SessionSettings
            settings = SessionSettings.Load

            '
            ' Get invitees
            '

            Dim invitationselement, invitedelement As XmlElement

            invitationselement = xmldoc.CreateElement("Invitations")
            invitationselement.Attributes.Append(CreateAttribute(xmldoc, "sendreminder", "No"))

            For Each vendorItem As VendorListItem In vendors

                ' As in the price survey, vendors with an empty Email are left out of the
                ' invitations.
                If vendorItem.Email.Length > 0 Then

                    invitedelement = xmldoc.CreateElement("Invitee")
                    invitedelement.Attributes.Append(CreateAttribute(xmldoc, "name", vendorItem.TradeName))
                    invitedelement.Attributes.Append(CreateAttribute(xmldoc, "emailaddr", vendorItem.Email))
                    invitedelement.Attributes.Append(CreateAttribute(xmldoc, "id", vendorItem.VendorId))

                    invitationselement.AppendChild(invitedelement)

                End If

            Next

            '
            ' Add additional questions
            '

            Dim reader As TextReader
            Dim xmltext As String
            Dim xmltext1 As String
            Dim xmltext2 As String
            Dim endtag As String
            Dim ix As Integer

            ' The template is read as plain text rather than parsed, so the insertions below are
            ' string splices, and the reader is closed before splicing.
            reader = File.OpenText(Path.Combine(settings.LocalDataPath, "vendorappbase.xml"))
            xmltext = reader.ReadToEnd
            reader.Close()
            endtag = "</Section>"
            ' If the template has no "</Section>", LastIndexOf gives -1 and ix becomes 9, so the
            ' questions are inserted nine characters into the text.
            ix = xmltext.LastIndexOf(endtag) + endtag.Length
            xmltext1 = xmltext.Insert(ix, additionalquestions)

            ' The search is repeated on the combined text. When additionalquestions itself ends
            ' with a Section, the invitations go after that new section rather than after the
            ' template's.
            ix = xmltext1.LastIndexOf(endtag) + endtag.Length
            xmltext2 = xmltext1.Insert(ix, invitationselement.OuterXml)
            ' The spliced text is parsed only here. Malformed template text or malformed
            ' additionalquestions fails at this point and is rethrown before any file is written.
            xmldoc.LoadXml(xmltext2)

            ' Save file

            outdir = ConfigurationManager.AppSettings.Get("VqsImportFolder")

            If outdir Is Nothing OrElse outdir.Length = 0 Then outdir = "C:\VQS\Import"
            If Not Directory.Exists(outdir) Then
                Directory.CreateDirectory(outdir)
            End If

            ' Uses the same "VA" prefix and timestamp format as SendInvitationToApplyOnline, so
            ' files from both methods in the same second share a name.
            appfn = New StringBuilder
            With appfn
                .Append("VA")
                .Append(Today.Year.ToString)
                .Append(Today.Month.ToString.PadLeft(2, "0"))
                .Append(Today.Day.ToString.PadLeft(2, "0"))

                .Append(Now.Hour.ToString.PadLeft(2, "0"))
                .Append(Now.Minute.ToString.PadLeft(2, "0"))
                .Append(Now.Second.ToString.PadLeft(2, "0"))

                .Append(".xml")
            End With

            xmldoc.Save(Path.Combine(outdir, appfn.ToString))

        Catch ex As Exception

            Throw ex

        Finally

            ' The connection handling is the same as in the price survey: the connection is closed
            ' only when no transaction is in progress.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Writes a profile for one vendor with surveyid set to the application ID and no sections. It
    ''' then saves the invite address as that vendor's email and returns True only after both steps
    ''' succeed.
    ''' </summary>
    Public Function SendInvitationToApplyOnline(ByVal vendorid As String, ByVal tradename As String, ByVal vendoremailaddr As String, ByVal applicationid As Integer) As Boolean

        Try

            Dim xmldoc As XmlDocument
            Dim searchFilters As Filters
            Dim profileelement As XmlElement
            Dim invitationselement, invitedelement As XmlElement
            Dim recipients As EmailRecipients
            Dim recipient As EmailRecipient
            Dim clientemailaddr As StringBuilder
            Dim outdir As String
            Dim appinvfn As StringBuilder

            searchFilters = New Filters()
            xmldoc = New XmlDocument()

            ' Get email recipients

            recipients = New EmailRecipients()

            searchFilters = New Filters()
            ' Recipients are taken from the VENDORAPPLICATION system name and joined with trailing
            ' semicolons, the same way as in the price survey.
            searchFilters.Add(New Filter("SystemName", OperatorType.Equal, "VENDORAPPLICATION"))
            DBHelper.Search(EmailRecipientMapping.GetMappings(), recipients, searchFilters)

            clientemailaddr = New StringBuilder()

            For Each recipient In recipients
                clientemailaddr.Append(recipient.EmailAddress)
                clientemailaddr.Append(";")
            Next

            profileelement = xmldoc.CreateElement("QuestionnaireProfile")
            profileelement.Attributes.Append(CreateAttribute(xmldoc, "visibility", "private"))
            profileelement.Attributes.Append(CreateAttribute(xmldoc, "caption", "Vendor Application"))
            profileelement.Attributes.Append(CreateAttribute(xmldoc, "surveyid", CStr(applicationid)))
            profileelement.Attributes.Append(CreateAttribute(xmldoc, "clientemailaddr", clientemailaddr.ToString))

            invitationselement = xmldoc.CreateElement("Invitations")
            invitationselement.Attributes.Append(CreateAttribute(xmldoc, "sendreminder", "No"))

            invitedelement = xmldoc.CreateElement("Invitee")
            invitedelement.Attributes.Append(CreateAttribute(xmldoc, "name", tradename))
            invitedelement.Attributes.Append(CreateAttribute(xmldoc, "emailaddr", vendoremailaddr))
            invitedelement.Attributes.Append(CreateAttribute(xmldoc, "id", vendorid))
            invitationselement.AppendChild(invitedelement)

            ' Save file

            outdir = ConfigurationManager.AppSettings.Get("VqsImportFolder")

            If outdir Is Nothing OrElse outdir.Length = 0 Then outdir = "C:\VQS\Import"
            If Not Directory.Exists(outdir) Then
                Directory.CreateDirectory(outdir)
            End If

            appinvfn = New StringBuilder
            With appinvfn
                .Append("VA")
                .Append(Today.Year.ToString)
                .Append(Today.Month.ToString.PadLeft(2, "0"))
                .Append(Today.Day.ToString.PadLeft(2, "0"))

                .Append(Now.Hour.ToString.PadLeft(2, "0"))
                .Append(Now.Minute.ToString.PadLeft(2, "0"))
                .Append(Now.Second.ToString.PadLeft(2, "0"))

                .Append(".xml")
            End With

            ' Only the invitations are attached, so the profile refers to the survey by its
            ' surveyid attribute instead of carrying questions.
            profileelement.AppendChild(invitationselement)

            xmldoc.AppendChild(profileelement)

            ' The file is saved before the vendor record is updated. If that update fails, the
            ' file already exists and the exception still propagates.
            xmldoc.Save(Path.Combine(outdir, appinvfn.ToString))

            Dim Vendor_App As Vendor_App
            Vendor_App = New Vendor_App()

            ' The record returned by GetVendor replaces the new instance. Its email is set to the
            ' invite address before saving, so the stored email matches the one invited.
            Vendor_App = GetVendor(vendorid)

            Vendor_App.Email = vendoremailaddr

            SaveVendor_App(Vendor_App)

            Return True

        Catch ex As Exception

            Throw ex

        Finally

            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Function

#End Region

End Class
