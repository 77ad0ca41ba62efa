Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.Mapping
Imports WIC.FoodInstruments.BusinessObjects
Imports WIC.Reporting
Imports WIC.Utilities
Imports WIC.Vendor.DataTransferObjects
Imports WIC.Vendor.Mapping
Imports WIC.VQS.BusinessObjects
Imports System.Net.Mail
Imports System.Text
Imports System.Xml
Imports DRALENIA.BPDS.Security
Imports Wic.Reporting.DataTransferObjects

Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region "Online Vendor Application Processing"

    ''' <summary>
    ''' Reads one online application response document, saves the vendor's ownership, addresses,
    ''' contacts, store details, hours, milk wholesaler and other answers, then e-mails the
    ''' configured staff. Any failure is rethrown; data saved before the failure stays saved unless
    ''' the caller's transaction is rolled back.
    ''' </summary>
    Public Function SaveOnlineApplicationResponses(ByVal responses As String) As Boolean
        Dim settings As SessionSettings = SessionSettings.Load
        Dim u As String = String.Empty
        Dim p As String = String.Empty
        Dim g As CryptographicProvider = New CryptographicProvider
        WIC.Common.Utilities.GetParts(u, p)
        Dim responseXml As New XmlDocument()
        ' With no resolver, LoadXml does not fetch external DTDs or entities named in the incoming
        ' document.
        responseXml.XmlResolver = Nothing

        Try

            '
            ' Load the responses into an XmlDocument object
            '
            responseXml.LoadXml(responses)

            '
            ' There should be only one ResponseDocument element. This element contains the respose criteria and
            ' one or more Response elements
            '
            Dim resptdoc As XmlNodeList = responseXml.GetElementsByTagName("ResponseDocument")
            ' Exactly one ResponseDocument is required; a document with none or with several is
            ' rejected before anything is saved.
            If resptdoc.Count <> 1 Then
                Throw New Exception("Missing ResponseDocument element. Cannot process document.")
            End If

            '
            ' The responses from the online questionnaire applicaton provide the vendor id and
            ' the survey id
            '
            Dim vendorId As String = GetAttributeValue(resptdoc(0), "inviteeid")
            If vendorId.Length = 0 Then
                Throw New Exception("Missing vendor id. Cannot process document.")
            End If
            Dim surveyId As String = GetAttributeValue(resptdoc(0), "surveyid")
            If surveyId.Length = 0 Then
                Throw New Exception("Missing survey id. Cannot process document.")
            End If

            '
            ' The external id is the survey id for the survey type (such as 51 for vendor enrollment)
            '
            Dim externalId As String = GetAttributeValue(resptdoc(0), "externalid")

            '
            ' Get the vendor object that is being processed
            '
            Dim vendorApp As Vendor_App = New Vendor_App
            ' This replaces the empty Vendor_App created on the line above with the stored vendor.
            vendorApp = GetVendor(vendorId)

            '
            ' Match response elements to vendor properties
            '
            With vendorApp
                ' The ownership code from the response replaces the stored value and selects which
                ' owner branch runs below.
                .OwnershipStructureCode = GetElementValue(responseXml, "OwnershipStructure")
                .TradeName = GetElementValue(responseXml, "TradeName")
            End With

            '
            ' Owner/Partner information.  If the vendor's ownership type is an owner, save the owner.
            ' If the ownership type is partner, loop through the entities and save partners (owners).
            '
            If vendorApp.OwnershipStructureCode = "2" Then '//owner

                Dim vendorOwner As Owner = New Owner
                With vendorOwner
                    .VendorId = vendorApp.VendorId
                    .Salutation = GetElementValue(responseXml, "OwnerSalutation")
                    .FirstName = GetElementValue(responseXml, "OwnerFirstName")
                    .MiddleInitial = GetElementValue(responseXml, "OwnerMiddleName")
                    .LastName = GetElementValue(responseXml, "OwnerLastName")
                    .SSN = GetElementValue(responseXml, "OwnerSSN")
                    .Address1 = GetElementValue(responseXml, "OwnerAddr")
                    .City = GetElementValue(responseXml, "OwnerCity")
                    .ZipCode = GetElementValue(responseXml, "OwnerZip")
                End With
                SaveOwner(vendorOwner)

            ElseIf vendorApp.OwnershipStructureCode = "3" Then '//partner

                '
                ' There can be up to 3 partners
                '
                '
                ' First partner
                '
                If GetElementValue(responseXml, "Partner1LastName").Length > 0 Then
                    Dim partner As Owner = New Owner
                    With partner
                        .VendorId = vendorApp.VendorId
                        .Salutation = GetElementValue(responseXml, "Partner1Salutation")
                        .FirstName = GetElementValue(responseXml, "Partner1FirstName")
                        .MiddleInitial = GetElementValue(responseXml, "Partner1MiddleName")
                        .LastName = GetElementValue(responseXml, "Partner1LastName")
                        .SSN = GetElementValue(responseXml, "Partner1SSN")
                        .Address1 = GetElementValue(responseXml, "Partner1Addr")
                        .City = GetElementValue(responseXml, "Partner1City")
                        .ZipCode = GetElementValue(responseXml, "Partner1Zip")
                        .NonWicStoresCount = GetElementValue(responseXml, "Partner1NumStoresNonWic")
                        .WicStoresCount = GetElementValue(responseXml, "Partner1NumStoresWic")
                    End With
                    SaveOwner(partner)
                End If

                '
                ' Second partner
                '
                If GetElementValue(responseXml, "Partner2LastName").Length > 0 Then
                    Dim partner As Owner = New Owner
                    With partner
                        .VendorId = vendorApp.VendorId
                        .Salutation = GetElementValue(responseXml, "Partner2Salutation")
                        .FirstName = GetElementValue(responseXml, "Partner2FirstName")
                        .MiddleInitial = GetElementValue(responseXml, "Partner2MiddleName")
                        .LastName = GetElementValue(responseXml, "Partner2LastName")
                        .SSN = GetElementValue(responseXml, "Partner2SSN")
                        .Address1 = GetElementValue(responseXml, "Partner2Addr")
                        .City = GetElementValue(responseXml, "Partner2City")
                        .ZipCode = GetElementValue(responseXml, "Partner2Zip")
                        .NonWicStoresCount = GetElementValue(responseXml, "Partner2NumStoresNonWic")
                        .WicStoresCount = GetElementValue(responseXml, "Partner2NumStoresWic")
                    End With
                    SaveOwner(partner)
                End If

                '
                ' Third partner
                '
                If GetElementValue(responseXml, "Partner3LastName").Length > 0 Then
                    Dim partner As Owner = New Owner
                    With partner
                        .VendorId = vendorApp.VendorId
                        .Salutation = GetElementValue(responseXml, "Partner3Salutation")
                        .FirstName = GetElementValue(responseXml, "Partner3FirstName")
                        .MiddleInitial = GetElementValue(responseXml, "Partner3MiddleName")
                        .LastName = GetElementValue(responseXml, "Partner3LastName")
                        .SSN = GetElementValue(responseXml, "Partner3SSN")
                        .Address1 = GetElementValue(responseXml, "Partner3Addr")
                        .City = GetElementValue(responseXml, "Partner3City")
                        .ZipCode = GetElementValue(responseXml, "Partner3Zip")
                        .NonWicStoresCount = GetElementValue(responseXml, "Partner3NumStoresNonWic")
                        .WicStoresCount = GetElementValue(responseXml, "Partner3NumStoresWic")
                    End With
                    SaveOwner(partner)
                End If

            ElseIf vendorApp.OwnershipStructureCode = "1" Then

                '
                ' Corporate parent and authorized agent
                '
                '
                ' There can be only 1 corporate parent and an authorized agent
                '
                Dim corpParent As CorporateParent = New CorporateParent
                With corpParent
                    .Name = GetElementValue(responseXml, "CorpName")
                    .Telephone = GetElementValue(responseXml, "CorpPhone")
                    .FederalTaxNumber = GetElementValue(responseXml, "CorpFedTaxNum")

                    Dim adr As dsAddressesAndContacts.AddressesRow = .GetMailingAddress(Nothing)
                    If adr Is Nothing Then
                        adr = .AddressesAndContacts.Addresses.NewAddressesRow
                    End If
                    adr.Address1 = GetElementValue(responseXml, "CorpAddr")
                    adr.City = GetElementValue(responseXml, "CorpCity")
                    adr.StateCd = GetElementValue(responseXml, "CorpStateCd")
                    adr.ZIPCode = GetElementValue(responseXml, "CorpZip")

                    Dim agent As dsAddressesAndContacts.ContactsRow = .AddressesAndContacts.Contacts.NewContactsRow
                    agent.Salutation = GetElementValue(responseXml, "AgentSalutation")
                    agent.FirstName = GetElementValue(responseXml, "AgentFirstName")
                    agent.LastName = GetElementValue(responseXml, "AgentLastName")
                    agent.Title = GetElementValue(responseXml, "AgentTitle")

                    '
                    ' Check whether an authorized agent exists. If so, check whether it is the same agent
                    ' being sent with the application. If it is the same agent, then no need to insert it.
                    ' If it is not the same agent, then insert it. Otherwise, insert it because it is the
                    ' first agent for the corporate parent
                    '
                    Dim agents As dsAddressesAndContacts.ContactsRow() = .GetContacts("AuthAgent")
                    ' When agents already exist, the new agent is added only if no contact matches
                    ' all four of title, salutation, first name and last name.
                    If Not agents Is Nothing AndAlso agents.Length > 0 Then
                        Dim found As Boolean = False
                        For Each ac As dsAddressesAndContacts.ContactsRow In .AddressesAndContacts.Contacts
                            If ac.Title = agent.Title And _
                               ac.Salutation = agent.Salutation And _
                               ac.FirstName = agent.FirstName And _
                               ac.LastName = agent.LastName Then
                                found = True
                            End If
                        Next
                        If Not found Then
                            .AddressesAndContacts.Contacts.AddContactsRow(agent)
                        End If
                    Else
                        ' With no existing agent, the new agent is always added.
                        .AddressesAndContacts.Contacts.AddContactsRow(agent)
                    End If

                End With

            ElseIf vendorApp.OwnershipStructureCode = "4" Then

                '
                ' Authorized agent of the vendor
                '
                '
                ' Save authorized agent
                '
                Dim agent As dsAddressesAndContacts.ContactsRow = vendorApp.AddressesAndContacts.Contacts.NewContactsRow
                agent.TableName = "Vendor"
                agent.TableKey = vendorApp.VendorId
                agent.ContactType = "AuthAgent"
                agent.Active = "Y"
                agent.Salutation = GetElementValue(responseXml, "AgentSalutation")
                agent.FirstName = GetElementValue(responseXml, "AgentFirstName")
                agent.LastName = GetElementValue(responseXml, "AgentLastName")
                agent.Title = GetElementValue(responseXml, "AgentTitle")
                vendorApp.AddressesAndContacts.Contacts.AddContactsRow(agent)

            ElseIf vendorApp.OwnershipStructureCode = "5" Then

                '
                ' Owner is unknown. Therefore, response elements won't exist.  Do nothing w/vendor owner
                '

            End If

            '
            ' The information below applies to all vendor types
            '
            With vendorApp
                '
                ' Save physical address
                '
                Dim physAddr As dsAddressesAndContacts.AddressesRow = vendorApp.AddressesAndContacts.Addresses.NewAddressesRow
                physAddr.TableName = "Vendor"
                physAddr.TableKey = vendorApp.VendorId
                physAddr.AddressType = "Phys"
                physAddr.Active = "Y"
                physAddr.Address1 = GetElementValue(responseXml, "StoreAddr")
                physAddr.City = GetElementValue(responseXml, "StoreCity")
                physAddr.StateCd = GetElementValue(responseXml, "StoreStateCd")
                physAddr.ZIPCode = GetElementValue(responseXml, "StoreZip")
                vendorApp.AddressesAndContacts.Addresses.AddAddressesRow(physAddr)

                '
                ' Save mailing address
                '
                Dim mailAddr As dsAddressesAndContacts.AddressesRow = vendorApp.AddressesAndContacts.Addresses.NewAddressesRow
                mailAddr.TableName = "Vendor"
                mailAddr.TableKey = vendorApp.VendorId
                mailAddr.AddressType = "Mail"
                mailAddr.Active = "Y"
                mailAddr.Address1 = GetElementValue(responseXml, "StoreMailingAddr")
                mailAddr.City = GetElementValue(responseXml, "StoreMailingCity")
                mailAddr.StateCd = GetElementValue(responseXml, "StoreMailingStateCd")
                mailAddr.ZIPCode = GetElementValue(responseXml, "StoreMailingZip")
                vendorApp.AddressesAndContacts.Addresses.AddAddressesRow(mailAddr)

                '
                ' Store assets
                '
                .SquareFootage = ConvertToInteger(GetElementValue(responseXml, "StoreFootage"))
                .CheckoutRegisters = ConvertToInteger(GetElementValue(responseXml, "StoreRegisters"))
                .CashiersCount = ConvertToInteger(GetElementValue(responseXml, "StoreCashiers"))
                .HasElectronicScanners = ConvertToBoolean(GetElementValue(responseXml, "StoreScanners"))

                '
                ' Sales per year
                '
                .AnnualWicFoodSales = ConvertToDecimal(GetElementValue(responseXml, "StoreSalesWIC"))
                .AnnualNonWicFoodSales = ConvertToDecimal(GetElementValue(responseXml, "StoreSalesNonWIC"))

                '
                ' Federal and State taxes
                '
                .StateSalesTaxNumber = GetElementValue(responseXml, "StoreSalesTaxNo")
                .FederalTaxNumber = GetElementValue(responseXml, "StoreFedId")

                '
                ' Kosher
                '
                .KosherFoodCode = GetElementValue(responseXml, "StoreKosher")

                '
                ' Banking information
                '
                .BankName = GetElementValue(responseXml, "StoreBankName")
                .BankTransitNumber = GetElementValue(responseXml, "StoreBankTransitNo")
                .AccountNumber = GetElementValue(responseXml, "StoreBankAccountNo")

                '
                ' Directions to the vendor
                '
                .Directions = GetElementValue(responseXml, "StoreDirections")

                '
                ' Save store's contact (WIC contact). Don't check for dupes
                '
                Dim contact As dsAddressesAndContacts.ContactsRow = vendorApp.AddressesAndContacts.Contacts.NewContactsRow
                contact.TableName = "Vendor"
                contact.TableKey = vendorApp.VendorId
                contact.ContactType = "WICContact"
                contact.Active = "Y"
                contact.Salutation = GetElementValue(responseXml, "ContactSalutation")
                contact.FirstName = GetElementValue(responseXml, "ContactFirstName")
                contact.LastName = GetElementValue(responseXml, "ContactLastName")

                vendorApp.AddressesAndContacts.Contacts.AddContactsRow(contact)
                .Telephone = GetElementValue(responseXml, "ContactPhone")
                .FaxNumber = GetElementValue(responseXml, "ContactFax")

                .Email = GetElementValue(responseXml, "ContactEmail")

                '
                ' Hours of operation
                '
                .IsOpenRequiredHours = ConvertToBoolean(GetElementValue(responseXml, "StoreHoursMin"))
                ' Per-day hours are saved only when the store does not keep the required minimum
                ' hours. A missing StoreHoursMin element reads as False, so in that case a row of
                ' blank hours is still saved.
                If vendorApp.IsOpenRequiredHours = False Then
                    ' Need to create the object before saving it
                    Dim hours As StoreHoursItem = New StoreHoursItem
                    With hours
                        .VendorId = vendorApp.VendorId
                        .SundayOpen = GetElementValue(responseXml, "StoreHoursSunOpen")
                        .SundayClose = GetElementValue(responseXml, "StoreHoursSunClose")
                        .MondayOpen = GetElementValue(responseXml, "StoreHoursMonOpen")
                        .MondayClose = GetElementValue(responseXml, "StoreHoursMonClose")
                        .TuesdayOpen = GetElementValue(responseXml, "StoreHoursTuesOpen")
                        .TuesdayClose = GetElementValue(responseXml, "StoreHoursTuesClose")
                        .WednesdayOpen = GetElementValue(responseXml, "StoreHoursWedOpen")
                        .WednesdayClose = GetElementValue(responseXml, "StoreHoursWedClose")
                        .ThursdayOpen = GetElementValue(responseXml, "StoreHoursThursOpen")
                        .ThursdayClose = GetElementValue(responseXml, "StoreHoursThursClose")
                        .FridayOpen = GetElementValue(responseXml, "StoreHoursFriOpen")
                        .FridayClose = GetElementValue(responseXml, "StoreHoursFriClose")
                        .SaturdayOpen = GetElementValue(responseXml, "StoreHoursSatOpen")
                        .SaturdayClose = GetElementValue(responseXml, "StoreHoursSatClose")
                    End With
                    DBHelper.Save(hours)
                End If

            End With

            '
            ' The wholesale milk store serves as the vendor's milk wholesaler
            '
            Dim milkWholesaler As Wholesaler = New Wholesaler
            With milkWholesaler
                .Name = GetElementValue(responseXml, "WholesaleMilkName")
                .Telephone = GetElementValue(responseXml, "WholesaleMilkPhone")
                .Address1 = GetElementValue(responseXml, "WholesaleMilkAddr1")
                .Address2 = GetElementValue(responseXml, "WholesaleMilkAddr2")
                .City = GetElementValue(responseXml, "WholesaleMilkCity")
                .ZipCode = GetElementValue(responseXml, "WholesaleMilkZip")
                .ContactTitle = GetElementValue(responseXml, "WholesaleMilkContactTitle")
                .ContactSalutation = GetElementValue(responseXml, "WholesaleMilkContactSalutation")
                .ContactFirstName = GetElementValue(responseXml, "WholesaleMilkContactFirstName")
                .ContactLastName = GetElementValue(responseXml, "WholesaleMilkContactLastName")
            End With
            DBHelper.Save(milkWholesaler)
            ' The wholesaler must be saved before this line so its WholesalerId is available, and
            ' this assignment must come before SaveVendor_App so the vendor row stores that id.
            vendorApp.MilkWholesalerId = milkWholesaler.WholesalerId

            SaveVendor_App(vendorApp)

            '
            ' Save unstructured data that are derived from paper-based application's questions
            ' that have been moved to the online application
            '
            DBHelper.ExecuteNonQuery("delete from OtherQuestionResponse where vendorid = '" & Replace(vendorId, "'", "''") & "'")

            Dim surveyQuestions As New Questions

            '
            ' Get all of the VQS questions for the survey
            '
            Dim searchFilters As New Filters
            searchFilters.Add(New Filter("SurveyId", OperatorType.Equal, surveyId), ComparerType.And)
            DBHelper.Search(QuestionMapping.GetMappings, surveyQuestions, searchFilters)

            '
            ' Get the answers for the VQS questions
            '
            Dim maps As New VQSMaps
            searchFilters = New Filters
            searchFilters.Add(New Filter("SurveyId", OperatorType.Equal, externalId), ComparerType.And)
            DBHelper.Search(VQSMapMapping.GetMappings, maps, searchFilters)
            ' Sorting by DisplaySequence makes the answers save in the order the questions are
            ' shown.
            maps.Sort("DisplaySequence", SortDirection.Ascending)

            '
            ' Don't include questions that would represent a vendor's answer to an
            ' online survey application question that resulted in the vendor choosing the
            ' option "Other", which would result in the corresponding vendor_app column
            ' been populated.
            '
            searchFilters = New Filters
            searchFilters.Add(New Filter("ResponseTag", OperatorType.Equal, String.Empty), ComparerType.And)

            '
            ' Get the online survey application's response for the vendor, by getting
            ' the response tag for each VQS question and searching for the corresponding
            ' node in the response xml
            '
            For Each vqsMap As VQSMap In maps
                Dim other As New OtherQuestion
                With other
                    .VendorId = vendorId
                    .VqsSurveyId = surveyId
                    ' The single filter built above is reused; only its value changes for each
                    ' map, so it always matches on that map's ResponseTag.
                    searchFilters.Item(0).Value = vqsMap.ResponseTag
                    '
                    ' Need the question id, not the Id value held by the vqs map object
                    '
                    .VqsQuestionId = CType(surveyQuestions.Search(searchFilters)(0), Question).QuestionId
                    '
                    ' Get the response and save it as a string (xml)
                    '
                    .Response = GetElementValue(responseXml, vqsMap.ResponseTag)
                End With
                DBHelper.Save(other)
            Next

            '
            ' Now notify a staff member that another vendor application has been processed
            ' and that the staff member needs to perform the follow up activity for paper
            ' documentation/files and second phase of processing
            '
            Dim recipients As New EmailRecipients
            searchFilters = New Filters
            searchFilters.Add(New Filter("SystemName", OperatorType.Equal, "VENDORAPPLICATION"), ComparerType.And)
            DBHelper.Search(EmailRecipientMapping.GetMappings, recipients, searchFilters)
            Dim sb As New StringBuilder
            For Each recipient As EmailRecipient In recipients
                If sb.Length > 0 Then
                    sb.Append(",")
                End If
                sb.Append(recipient.EmailAddress)
            Next

            ' The sender address and, below, the SMTP host are decrypted from session settings
            ' using the u and p values that GetParts fills in. When no recipients are configured
            ' the "to" string is empty and MailMessage throws, after all of the data above has
            ' already been saved.
            Using msg As New MailMessage(g.Decrypt(settings.S2, u, p), sb.ToString)
            With msg
                sb = New StringBuilder
                .Subject = "Online Vendor Application Processed"
                sb.Append("An online application has been processed for ")
                sb.Append(vendorApp.TradeName)
                sb.Append(" (")
                sb.Append(vendorApp.VendorId)
                sb.Append(").")
                sb.Append(vbCrLf)
                sb.Append(vbCrLf)
                sb.Append("Please complete the application process by adding an AppWizard follow up activity to the vendor's folder.")
                sb.Append(vbCrLf)
                sb.Append(vbCrLf)
                sb.Append("This message was sent by an automated process. Do not reply to this message.")
                .Body = sb.ToString
            End With
            Using client As New SmtpClient(g.Decrypt(settings.S1, u, p))
                client.Send(msg)
            End Using
            End Using

        Catch ex As Exception
            ' This method never begins a transaction itself, so any open transaction belongs to
            ' the caller and is rolled back here before the error is rethrown.
            If (DBHelper.inTransaction) Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            ' The connection stays open while a transaction is active so the caller can still
            ' commit or roll back; it is closed only when no transaction is pending.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

    ''' <summary>
    ''' The attribute is created by the document but is not attached to any element; the caller must
    ''' append it.
    ''' </summary>
    Private Function CreateAttribute( _
                    ByVal xmlDoc As XmlDocument, _
                    ByVal name As String, _
                    ByVal value As String) As XmlAttribute

        Dim attr As XmlAttribute = xmlDoc.CreateAttribute(name)
        attr.Value = value
        Return attr

    End Function

    ''' <summary>
    ''' GetElementsByTagName searches the whole document at any depth. Zero matches or more than one
    ''' match both return "", so a duplicated tag reads the same as a missing one.
    ''' </summary>
    Private Function GetElementValue( _
                    ByVal xmlDoc As XmlDocument, _
                    ByVal name As String) As String
        Dim nodes As XmlNodeList = xmlDoc.GetElementsByTagName(name)
        If nodes.Count = 1 Then
            Return nodes(0).InnerText
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' A missing attribute returns "", which the callers treat as absent; vendor and survey ids are
    ''' rejected when blank.
    ''' </summary>
    Private Function GetAttributeValue( _
                ByVal element As XmlElement, _
                ByVal attrname As String) As String
        Dim attr As XmlAttribute = element.Attributes.GetNamedItem(attrname)
        If Not attr Is Nothing Then
            Return attr.Value
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Blank or non-numeric text becomes 0, so a missing answer cannot be told apart from an answer
    ''' of 0.
    ''' </summary>
    Private Function ConvertToInteger(ByVal Value As String) As Integer
        If Value.Length > 0 And IsNumeric(Value) Then
            Return System.Convert.ToInt32(Value)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Blank or non-numeric text becomes 0, as in ConvertToInteger.
    ''' </summary>
    Private Function ConvertToDecimal(ByVal Value As String) As Decimal
        If Value.Length > 0 And IsNumeric(Value) Then
            Return System.Convert.ToDecimal(Value)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Only the exact text "Yes" gives True; "yes", "Y", "true" or a missing element all give
    ''' False.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal Value As String) As Boolean
        Return IIf(Value = "Yes", True, False)
    End Function

#End Region

#Region "Save Vendor Price"
    Public Function SaveVendorPrice(ByVal vendorPrice As VendorPrice) As VendorPrice

        Dim VendorPriceCopy As New VendorPrice

        ' An existing price is saved as is. A new price is copied onto a row keyed by list date,
        ' item and vendor, and the parent price list's modify date is updated.
        Try

            If Not vendorPrice.IsNew() Then

                DBHelper.Save(vendorPrice)

            Else

                With VendorPriceCopy
                    .PriceListDate = vendorPrice.PriceListDate
                    .DistributionItemId = vendorPrice.DistributionItemId
                    .VendorId = vendorPrice.VendorId

                    'Adding VendorPriceId from table to this object
                    DBHelper.Load(VendorPriceCopy)

                    ' Price and average flag are assigned after Load so that an existing row's
                    ' stored values cannot overwrite the values passed in.
                    .VendorPrice = vendorPrice.VendorPrice
                    .IsIncludedInAvg = vendorPrice.IsIncludedInAvg
                End With

                'Save passed in VendorPrice
                DBHelper.Save(VendorPriceCopy)

                'Create a new vendor price list object
                Dim vpl As New VendorPriceList

                'Populate only the fields that need to be updated,not the primary keys
                'only update the modify date

                vpl.VendorId = vendorPrice.VendorId
                vpl.PriceListDate = vendorPrice.PriceListDate

                'Adding VendorPriceListId from table to this object
                DBHelper.Load(vpl)

                ' The modify date is stored as a short date string, so the time of day is dropped
                ' and the format follows the current culture.
                vpl.ModifyDate = DateTime.Now.ToShortDateString

                'Save VendorPriceList object
                DBHelper.Save(vpl)


            End If


        Catch ex As Exception

            Throw ex

        Finally

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

        ' This returns the argument itself, not VendorPriceCopy, so ids loaded onto the copy are
        ' not present on the returned object.
        Return vendorPrice

    End Function

#End Region

#Region " Create New Price List "

    ''' <summary>
    ''' A price list is built for priceListDate either from the vendor's first previous list or,
    ''' when none exists or previousValuesUsed is False, from the peer group items.
    ''' </summary>
    Public Sub SaveNewPriceList(ByVal vendorId As String, ByVal priceListDate As String, ByVal staffMember As String, _
                                ByVal previousValuesUsed As Boolean, _
                                ByVal previousPriceListDate As DateTime)

        Dim vendorPriceLists As New VendorPriceListItems

        Dim peerGroupPriceListItems As New VendorFoodPriceListItems

        Dim priceList As New VendorPriceList

        Try

            ' Everything up to CommitTrans runs in one transaction; any failure rolls back the
            ' deletes together with the inserts.
            DBHelper.BeginTrans()

            vendorPriceLists = GetVendorPriceLists(vendorId, False, True)

            'Get peer group price lists
            peerGroupPriceListItems = GetVendorPeerGroupPriceLists(True)

            'If there are previous price lists present
            If vendorPriceLists.Count > 0 Then

                'If use previous values = true
                If previousValuesUsed Then

                    If priceListDate <> DateTime.MinValue Then

                        'create a new price list row in vendor price list table
                        'If the dates are not the same

                        If priceListDate <> vendorPriceLists(0).PriceListDate Then
                            priceList = New VendorPriceList

                            With priceList
                                .VendorId = vendorId

                                .PriceListDate = priceListDate
                                'Adding VendorPriceListId from table to this object
                                DBHelper.Load(priceList)

                                ' Any existing header for this vendor and date is deleted before
                                ' the save, so the list is written again with staffMember as its
                                ' user.
                                If (Not priceList.IsNew) Then

                                    DBHelper.Delete(priceList)

                                End If

                                .UserId = staffMember

                            End With

                            DBHelper.Save(priceList)
                        End If

                        'Delete records in vendor price table for this vendor
                        Dim sql As String

                        ' This deletes every VendorPrice row for the vendor, not only the rows for
                        ' priceListDate, and then rebuilds them from the previous list.
                        sql = "Delete from Vendorprice where Vendorid = '" & Replace(vendorId, "'", "''") & "'"

                        DBHelper.ExecuteNonQuery(sql)

                        'Get previous values from current price table for
                        'each distribution item id and insert records for each row into vendor price table
                        Dim priceListItem As VendorFoodPriceListItem = New VendorFoodPriceListItem

                        For Each priceListItem In vendorPriceLists(0).VendorSurveyPriceListItems

                            Dim newVendorPrice As VendorPrice = New VendorPrice

                            'Populating VendorPrice object with data
                            With newVendorPrice
                                .VendorId = vendorId

                                .PriceListDate = priceListDate

                                .DistributionItemId = priceListItem.DistributionItemId

                                .CurrentPrice = "Y"

                                .IsIncludedInAvg = priceListItem.IsIncludedInAverage

                                'Adding VendorPriceId from table to this object
                                DBHelper.Load(newVendorPrice)

                                ' The price is assigned after Load so that values loaded from an
                                ' existing row cannot overwrite the copied price.
                                .VendorPrice = priceListItem.VendorPrice

                            End With

                            DBHelper.Save(newVendorPrice)

                        Next



                    End If

                    'If use previous values = false
                Else

                    'Delete records in vendor price table for this vendor
                    Dim priceListItem As VendorFoodPriceListItem = New VendorFoodPriceListItem
                    Dim sql As String

                    ' As above, all of the vendor's VendorPrice rows are removed before the
                    ' zero-priced peer group rows are inserted.
                    sql = "Delete from Vendorprice where Vendorid = '" & Replace(vendorId, "'", "''") & "'"

                    DBHelper.ExecuteNonQuery(sql)

                    'Create new set of rows in vendor price list
                    'of peer group price lists

                    priceList = New VendorPriceList

                    priceList.VendorId = vendorId
                    priceList.UserId = staffMember

                    priceList.PriceListDate = priceListDate

                    'Adding VendorPriceListId from table to this object
                    DBHelper.Load(priceList)

                    DBHelper.Save(priceList)

                    'Loop through peer group price lists data
                    For Each priceListItem In peerGroupPriceListItems

                        Dim newVendorPrice As VendorPrice = New VendorPrice

                        'Populating VendorPrice object with data
                        With newVendorPrice
                            .VendorId = vendorId

                            .PriceListDate = priceListDate

                            .DistributionItemId = priceListItem.DistributionItemId

                            .CurrentPrice = "Y"

                            .IsIncludedInAvg = priceListItem.IsIncludedInAverage

                            ' Peer group rows provide only the item list and the average flag;
                            ' every price starts at zero.
                            .VendorPrice = 0

                        End With

                        DBHelper.Save(newVendorPrice)

                    Next

                End If

                'If there are no previous price lists present
            Else

                'Create new set of rows in vendor price list
                'of peer group price lists

                priceList = New VendorPriceList

                priceList.VendorId = vendorId
                priceList.UserId = staffMember

                priceList.PriceListDate = priceListDate

                'Adding VendorPriceListId from table to this object
                DBHelper.Load(priceList)

                DBHelper.Save(priceList)
                'Loop through peer group price lists data

                Dim priceListItem As VendorFoodPriceListItem = New VendorFoodPriceListItem

                For Each priceListItem In peerGroupPriceListItems

                    Dim newVendorPrice As VendorPrice = New VendorPrice
                    'Populating VendorPrice object with data
                    With newVendorPrice
                        .VendorId = vendorId

                        .PriceListDate = priceListDate

                        .DistributionItemId = priceListItem.DistributionItemId

                        .CurrentPrice = "Y"

                        .IsIncludedInAvg = priceListItem.IsIncludedInAverage

                        .VendorPrice = 0

                    End With

                    DBHelper.Save(newVendorPrice)
                Next
            End If

            DBHelper.CommitTrans()

        Catch ex As Exception

            ' The rollback is unconditional because this method began the transaction at the top
            ' of the Try.
            DBHelper.RollbackTrans()

            Throw ex

        Finally

            ' After commit or rollback no transaction remains, so the connection is closed here.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Sub

#End Region

End Class
