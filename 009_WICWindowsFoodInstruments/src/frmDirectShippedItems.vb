' Walks staff through the direct-shipment benefits in an issuance list, one grouped item per step,
' and writes their shipping choices back onto the food instruments. The constructor stores the
' list and loads the food item cache. On load, GetDirectShippedItems flattens the matching
' instruments into DirectShippedItems, merging quantities for rows that share participant, first
' use date and distribution item. DisplayItemDetails shows the item at ItemIndex, and Back or Next
' runs Verify and then SaveData before moving the index. Finish copies each item's choices onto
' every matching instrument, or changes its delivery type when direct ship is unchecked, and
' closes with OK; an empty item list closes with Abort.
Imports WIC.FoodInstruments
Imports Wic.ServiceAgents
Imports Wic.Common
Imports Wic.Participant
Imports System.Text
Imports DRALENIA.BPDS

Public Class frmDirectShippedItems
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Issuance list passed in by the caller; Finish sets shipping, paid and delivery fields on the
    ''' food instruments reached through it, and the property hands it back afterwards.
    ''' </summary>
    Private mFoodInstrumentIssuanceList As FoodInstrumentIssuanceList
    ''' <summary>
    ''' Decides whether chkDirectShip can be edited; when True, each newly built item also starts
    ''' with DirectShip = 0 (unchecked).
    ''' </summary>
    Private EnableDirectShip As Boolean
    ''' <summary>
    ''' Food item reference data, filled from the local cache by LoadReferenceData in the
    ''' constructor.
    ''' </summary>
    Private lrdFoodItems As FoodItems
    ''' <summary>
    ''' One entry per distinct StateWicId, FDTU and DistributionItemID combination, built on load;
    ''' the wizard steps through it and Finish reads it back.
    ''' </summary>
    Private DirectShippedItems As DirectShippedItems
    ''' <summary>
    ''' Zero-based position of the item on screen; Back and Next clamp it to the range 0 to Count -
    ''' 1.
    ''' </summary>
    Private ItemIndex As Integer
    Private ResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Participant for the item on screen, refetched by DisplayItemDetails and read by
    ''' SetShipToAddress when the Participant option is chosen.
    ''' </summary>
    Private Participant As Participant.Participant

    Public ReadOnly Property FoodInstrumentIssuanceList() As FoodInstrumentIssuanceList
        Get
            Return mFoodInstrumentIssuanceList
        End Get
    End Property

    ''' <summary>
    ''' Agency and clinic of the signed-in staff member, captured on load and passed to CheckProcess
    ''' when an item is not direct shipped.
    ''' </summary>
    Private mAgencyID As String
    Private mClinicID As String


    Private Sub frmDirectShippedItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'intializes the help file and links the form to the help.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, CStr("500006"))
        mAgencyID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
        mClinicID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId

        'Get the informaiton on the direct shipped items.
        GetDirectShippedItems()

        'Set the icon
        Icon = ResourceManager.GetIcon(4195)

        'Set the directship checkbox
        chkDirectShip.Enabled = EnableDirectShip

        'Display item details
        If DirectShippedItems.Count > 0 Then
            ' With one item the button reads Finish from the start; DisplayItemDetails sets the
            ' same text again through SetButtons.
            If DirectShippedItems.Count > 1 Then
                'Set the next button to next if more than one item
                btnNextFinish.Text = "&Next >"
                ' The Tag, not the Text, is what btnNextFinish_Click tests, so the Text can carry
                ' the & mnemonic.
                btnNextFinish.Tag = "Next"
            Else
                btnNextFinish.Text = "&Finish"
                btnNextFinish.Tag = "Finish"
            End If
            ItemIndex = 0
            DisplayItemDetails()
        Else
            ' Setting DialogResult during Load closes the modal dialog with Abort, so the caller
            ' learns there was nothing to ask about.
            DialogResult = System.Windows.Forms.DialogResult.Abort
        End If
    End Sub

#Region "Constructors"


    ''' <summary>
    ''' The items themselves are built later in Load; here only the list, the checkbox flag and the
    ''' food item cache are set up.
    ''' </summary>
    Public Sub New(ByVal foodInstrumentIssuanceList As FoodInstrumentIssuanceList, ByVal enableDirectShipCheckbox As Boolean)

        ' This call is required by the Windows Form Designer.
        MyBase.New()
        InitializeComponent()
        Me.mFoodInstrumentIssuanceList = foodInstrumentIssuanceList
        EnableDirectShip = enableDirectShipCheckbox
        LoadReferenceData()
    End Sub

#End Region

#Region "Load Reference Data"



    Private Sub LoadReferenceData()
        Dim lrd As New LocalCache.LocalReferenceData
        lrdFoodItems = New FoodItems
        ' Fills lrdFoodItems from the cached FoodItem table using the FoodItem column mappings.
        lrd.GetData(LocalCache.LocalReferenceData.TableEnum.FoodItem, WIC.FoodInstruments.Mapping.FoodItemMapping.GetMappings(), lrdFoodItems, Nothing, False)
    End Sub

#End Region

#Region "Functions"
    ''' <summary>
    ''' Only direct-shipment instruments with at least one item count, and only each instrument's
    ''' first item (index 0) supplies the description, quantity and distribution item.
    ''' </summary>
    Private Sub GetDirectShippedItems()
        DirectShippedItems = New DirectShippedItems
        For Each foodInstrumentIssuance As FoodInstrumentIssuance In mFoodInstrumentIssuanceList
            For Each foodInstrumentSet As FoodInstrumentSet In foodInstrumentIssuance.FoodInstrumentSets
                For Each foodInstrument As FoodInstrument In foodInstrumentSet.FoodInstruments
                    If foodInstrument.DeliverySystemType = WIC.Common.Enums.DeliverySystemType.DirectShipment And foodInstrument.FoodInstrumentItems.Count > 0 Then
                        'Initialize a filter to find existing direct shipped items to add the quantity to
                        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
                        ' The grouping key is participant, first use date and distribution item,
                        ' searched within the collection being built. Example: two instruments for
                        ' one participant with the same FDTU and distribution item and quantities
                        ' 2 and 3 become one row with Quantity 5.
                        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateWicId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, foodInstrumentSet.StateWicId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("FDTU", DRALENIA.BPDS.DataAccess.OperatorType.Equal, foodInstrumentSet.FirstUseDate), DRALENIA.BPDS.DataAccess.ComparerType.And)
                        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("DistributionItemID", DRALENIA.BPDS.DataAccess.OperatorType.Equal, foodInstrument.FoodInstrumentItems(0).DistributionItemId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                        Dim directShipedItems As DirectShippedItems = CType(DirectShippedItems.Search(filters), DirectShippedItems)

                        If directShipedItems.Count = 0 Then
                            'Create the new direct shipped item
                            Dim directShippedItem As New DirectShippedItem
                            ' The participant is fetched only when a new row is made, and the name
                            ' is copied onto the item so the screen can show it without another
                            ' lookup.
                            Dim itemParticipant As Participant.Participant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(foodInstrumentSet.StateWicId)
                            directShippedItem.LastName = itemParticipant.Member.LastName
                            directShippedItem.FirstName = itemParticipant.Member.FirstName
                            directShippedItem.MiddleInitial = itemParticipant.Member.MiddleInitial
                            directShippedItem.StateWicId = foodInstrumentSet.StateWicId
                            directShippedItem.BenefitNumber = foodInstrument.SerialNo
                            directShippedItem.PaidAmount = foodInstrument.PaidAmount
                            directShippedItem.PaidDate = foodInstrument.PaidDate
                            directShippedItem.Description = foodInstrument.FoodInstrumentItems(0).Description
                            directShippedItem.Quantity = foodInstrument.FoodInstrumentItems(0).ItemQuantity
                            directShippedItem.PFDTU = foodInstrumentSet.PrintedFDTU
                            directShippedItem.FDTU = foodInstrumentSet.FirstUseDate
                            directShippedItem.LDTU = foodInstrumentSet.LastUseDate
                            ' Print order and print receipt defaults come from the cached business
                            ' rules.
                            directShippedItem.PrintOrder = LocalCache.BusinessRules.GetDirectShipPrintOrder
                            directShippedItem.PrintReceipt = LocalCache.BusinessRules.GetDirectShipPrintReceipt
                            directShippedItem.DistributionItemID = foodInstrument.FoodInstrumentItems(0).DistributionItemId

                            ' When the checkbox is editable every new item starts unchecked, so
                            ' staff must opt each one into direct shipping; otherwise DirectShip
                            ' stays as a new DirectShippedItem sets it.
                            If EnableDirectShip Then directShippedItem.DirectShip = 0

                            DirectShippedItems.Add(directShippedItem)
                        Else
                            'Get the quanity already ordered for this item and add the current quanitity to it
                            Dim directShippedItem As DirectShippedItem = directShipedItems(0)
                            ' A merged row keeps the first instrument's benefit number and paid
                            ' fields; only the quantity grows.
                            directShippedItem.Quantity += foodInstrument.FoodInstrumentItems(0).ItemQuantity
                        End If
                    End If
                Next
            Next
        Next

    End Sub


#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' When the checkbox is checked, the print flags are re-read from the stored item, so turning
    ''' direct ship off and on again throws away unsaved print checkbox changes. Controls inside a
    ''' disabled group also report Enabled = False, which Verify relies on.
    ''' </summary>
    Private Sub EnableDisableControls()
        If chkDirectShip.Checked Then
            grpShipTo.Enabled = True
            ' The address group opens only for Clinic or Participant; In Stock leaves it as it
            ' was.
            If rbtnClinic.Checked Or rbtnParticipant.Checked Then grpShipToAddress.Enabled = True
            chkPrintOrder.Checked = DirectShippedItems(ItemIndex).PrintOrder
            chkPrintOrder.Enabled = True
            chkPrintReceipt.Checked = DirectShippedItems(ItemIndex).PrintReceipt
            chkPrintReceipt.Enabled = True
        Else
            grpShipTo.Enabled = False
            grpShipToAddress.Enabled = False
            ' Clearing these means SaveData stores False for both print flags of an item that is
            ' not direct shipped.
            chkPrintOrder.Checked = False
            chkPrintOrder.Enabled = False
            chkPrintReceipt.Checked = False
            chkPrintReceipt.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Participant must be fetched first, because setting the radio buttons below raises
    ''' CheckedChanged, which runs SetShipToAddress and may read Participant.
    ''' </summary>
    Private Sub DisplayItemDetails()
        Participant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(DirectShippedItems(ItemIndex).StateWicId)

        ' Changing Checked raises chkDirectShip_CheckedChanged, which runs EnableDisableControls.
        chkDirectShip.Checked = DirectShippedItems(ItemIndex).DirectShip
        lblStateWicID.Text = DirectShippedItems(ItemIndex).StateWicId
        Dim name As New System.Text.StringBuilder
        name.Append(DirectShippedItems(ItemIndex).FirstName & " ")
        If Not DirectShippedItems(ItemIndex).MiddleInitial = "" Then name.Append(DirectShippedItems(ItemIndex).MiddleInitial & ". ")
        name.Append(DirectShippedItems(ItemIndex).LastName)
        lblName.Text = name.ToString

        'Set ship to 
        Select Case DirectShippedItems(ItemIndex).ShipTo
            Case WIC.Common.Enums.ShipTo.Clinic
                rbtnClinic.Checked = True
            Case WIC.Common.Enums.ShipTo.Participant
                rbtnParticipant.Checked = True
            Case WIC.Common.Enums.ShipTo.InStock
                rbtnInStock.Checked = True
            Case Else
                rbtnClinic.Checked = True
        End Select
        ' Called directly because re-checking a radio button that is already checked raises no
        ' CheckedChanged, so the address fields would still hold the previous item's values.
        SetShipToAddress()


        ' The benefit period runs from the printed first use date to the last use date.
        lblBenefitPeriod.Text = DirectShippedItems(ItemIndex).PFDTU.ToString("MM/dd/yyyy") & " - " & DirectShippedItems(ItemIndex).LDTU.ToString("MM/dd/yyyy")
        lblFormula.Text = DirectShippedItems(ItemIndex).Description
        lblQuantity.Text = DirectShippedItems(ItemIndex).Quantity
        chkPrintOrder.Checked = DirectShippedItems(ItemIndex).PrintOrder
        chkPrintReceipt.Checked = DirectShippedItems(ItemIndex).PrintReceipt
        ' Runs after the two print lines above so the direct-ship state decides the final print
        ' checkbox values and enabled states.
        EnableDisableControls()
        SetButtons()
    End Sub

    ''' <summary>
    ''' Pads a five-digit ZIP to nine digits by appending "0000" and returns any other length
    ''' unchanged. Example: "12345" becomes "123450000", while "" and "123456789" come back as
    ''' given.
    ''' </summary>
    Private Function GetFullZipCode(ByVal zipCode As String) As String
        Dim fullZipCode As String = ""
        'Make sure the zip code is 9 digits
        If zipCode.Length = 5 Then
            Dim fullZip As New StringBuilder
            With fullZip
                .Append(zipCode)
                .Append("0000")
            End With
            fullZipCode = fullZip.ToString
            fullZip = Nothing
        Else
            fullZipCode = zipCode
        End If

        Return fullZipCode
    End Function


    ''' <summary>
    ''' Back is disabled on the first item and the last item turns the button into Finish; with one
    ''' item both hold at index 0.
    ''' </summary>
    Private Sub SetButtons()
        If ItemIndex <= 0 Then
            btnBack.Enabled = False
        Else
            btnBack.Enabled = True
        End If

        If ItemIndex = (DirectShippedItems.Count - 1) Then
            btnNextFinish.Text = "&Finish"
            btnNextFinish.Tag = "Finish"
        Else
            btnNextFinish.Text = "&Next >"
            btnNextFinish.Tag = "Next"
        End If
    End Sub

    ''' <summary>
    ''' The address saved on the item wins when it is not empty and its ShipTo matches the selected
    ''' option, so switching away and back restores it. Otherwise Clinic looks up the current
    ''' clinic's service site, Participant uses the household address, and In Stock clears and
    ''' disables the fields.
    ''' </summary>
    Private Sub SetShipToAddress()
        If Not (DirectShippedItems Is Nothing) AndAlso DirectShippedItems(ItemIndex).ShipToAddress.ToString <> "" AndAlso _
            (((rbtnClinic.Checked And DirectShippedItems(ItemIndex).ShipTo = WIC.Common.Enums.ShipTo.Clinic) Or _
              (rbtnParticipant.Checked And DirectShippedItems(ItemIndex).ShipTo = WIC.Common.Enums.ShipTo.Participant) Or _
              (rbtnInStock.Checked And DirectShippedItems(ItemIndex).ShipTo = WIC.Common.Enums.ShipTo.InStock))) Then

            'Ship to address was already set
            grpShipToAddress.Enabled = True
            txtAddress.Text = DirectShippedItems(ItemIndex).ShipToAddress
            txtCity.Text = DirectShippedItems(ItemIndex).ShipToCity
            umeState.Text = DirectShippedItems(ItemIndex).ShipToStateCD
            umeZip.Text = GetFullZipCode(DirectShippedItems(ItemIndex).ShipToZIPCode)
        ElseIf rbtnClinic.Checked Then
            Dim staffmember As New WIC.Shared.Security.ApplicationManager
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters
            Dim ServiceSites As New WIC.Utilities.ServiceSites
            Dim AllServiceSites As New WIC.Utilities.ServiceSites
            Dim lrd As New WIC.LocalCache.LocalReferenceData
            lrd.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, ServiceSites, Nothing, False)
            ' The service site is matched on the signed-in staff member's clinic and agency, not
            ' on the participant's.
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ServiceSiteId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            AllServiceSites = CType(ServiceSites.Search(filters), WIC.Utilities.ServiceSites)
            lrd = Nothing
            filters = Nothing
            ' The clinic address is filled only when exactly one site matches and it has an
            ' IssuanceFrequencyCode; otherwise the fields are cleared and disabled.
            If AllServiceSites.Count = 1 AndAlso Not AllServiceSites(0).IssuanceFrequencyCode.ToString = "" Then
                grpShipToAddress.Enabled = True
                txtAddress.Text = AllServiceSites(0).Address
                txtCity.Text = AllServiceSites(0).City
                umeState.Text = AllServiceSites(0).StateCode
                umeZip.Text = GetFullZipCode(AllServiceSites(0).ZipCode)
            Else
                txtAddress.Text = ""
                txtCity.Text = ""
                umeState.Text = ""
                umeZip.Text = ""
                grpShipToAddress.Enabled = False
            End If


        ElseIf rbtnParticipant.Checked Then
            grpShipToAddress.Enabled = True
            txtAddress.Text = Participant.Household.Address
            ' The city shown is the name of the household's local municipality, found by its code.
            txtCity.Text = GetLocalMunicipality(Participant.Household.LocalMunicipalityCode)
            umeState.Text = Participant.Household.State
            umeZip.Text = GetFullZipCode(Participant.Household.Zip)
        Else
            txtAddress.Text = ""
            txtCity.Text = ""
            umeState.Text = ""
            umeZip.Text = ""
            grpShipToAddress.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the cached LocalMunicipality table and returns the Name of the first row with that id;
    ''' an empty id skips the search and returns an empty string. The first match is taken directly,
    ''' so the id is expected to exist in the cached table.
    ''' </summary>
    Private Function GetLocalMunicipality(ByVal localMunicipalityID As String) As String
        Dim local As New Utilities.LocalMunicipality
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Dim lrd As New LocalCache.LocalReferenceData
        Dim localMunicipalities As New Utilities.LocalMunicipalities
        Dim localMunicipalityName As String = String.Empty

        lrd.GetData(LocalCache.LocalReferenceData.TableEnum.LocalMunicipality, Utilities.Mapping.LocalMunicipalityMapping.GetMappings, localMunicipalities, Nothing, False)

        If localMunicipalityID <> "" Then
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("LocalMunicipalityId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, localMunicipalityID), DRALENIA.BPDS.DataAccess.ComparerType.And)
            local = CType(localMunicipalities.Search(filters)(0), Utilities.LocalMunicipality)
            lrd = Nothing
            filters = Nothing
            localMunicipalityName = local.Name
        End If

        local = Nothing
        localMunicipalities = Nothing

        Return localMunicipalityName
    End Function

    ''' <summary>
    ''' Copies the controls into the item at ItemIndex. Address text is stored whatever its enabled
    ''' state, and the ZIP is stored as the mask's display text, while Verify checks its raw text.
    ''' </summary>
    Private Sub SaveData()
        DirectShippedItems(ItemIndex).DirectShip = chkDirectShip.Checked
        DirectShippedItems(ItemIndex).PrintOrder = chkPrintOrder.Checked
        DirectShippedItems(ItemIndex).PrintReceipt = chkPrintReceipt.Checked
        If rbtnClinic.Checked Then
            DirectShippedItems(ItemIndex).ShipTo = WIC.Common.Enums.ShipTo.Clinic
        ElseIf rbtnParticipant.Checked Then
            DirectShippedItems(ItemIndex).ShipTo = WIC.Common.Enums.ShipTo.Participant
        ElseIf rbtnInStock.Checked Then
            DirectShippedItems(ItemIndex).ShipTo = WIC.Common.Enums.ShipTo.InStock
        Else
            ' With no option selected, ShipTo gets the enum's default value.
            DirectShippedItems(ItemIndex).ShipTo = Nothing
        End If
        DirectShippedItems(ItemIndex).ShipToAddress = txtAddress.Text
        DirectShippedItems(ItemIndex).ShipToCity = txtCity.Text
        DirectShippedItems(ItemIndex).ShipToStateCD = umeState.Text
        DirectShippedItems(ItemIndex).ShipToZIPCode = umeZip.Text
    End Sub

    ''' <summary>
    ''' Clears the error halo and the broken rules, adds one error for each enabled field that is
    ''' blank after trimming, and throws FormVerificationException holding them all. Fields in a
    ''' disabled group count as disabled, so they are skipped.
    ''' </summary>
    Public Sub Verify(Optional ByVal datesOnly As Boolean = False)

        Me.ClearHalo()
        mRulesBroken.Clear()

        If txtAddress.Text.Trim.Length = 0 And txtAddress.Enabled Then
            mRulesBroken.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", lblAddressCaption.Text), "", txtAddress.Tag)
        End If

        If txtCity.Text.Trim.Length = 0 And txtCity.Enabled Then
            mRulesBroken.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", lblCityCaption.Text), "", txtCity.Tag)
        End If

        If umeState.Text.Trim.Length = 0 And umeState.Enabled Then
            mRulesBroken.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", lblStateCaption.Text), "", umeState.Tag)
        End If

        If umeZip.Text.Trim.Length = 0 And umeZip.Enabled Then
            mRulesBroken.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", lblZIPCaption.Text), "", umeZip.Tag)
        End If

        ' This check does not test Enabled: any raw ZIP of 1 to 8 characters is an error. Example:
        ' "1234" fails, while "12345" has already become "123450000" on Leave and passes.
        If umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 And umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9 Then
            mRulesBroken.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10081).Replace("{Control Label}", lblZIPCaption.Text), "", umeZip.Tag)
        End If

        ' The throw stops Back and Next before SaveData, so invalid input is neither stored nor
        ' left behind; their catch blocks pass it to HandleException.
        If mRulesBroken.Count > 0 Then
            Throw New FormVerificationException(mRulesBroken)
        End If
    End Sub

    Private Sub chkDirectShip_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDirectShip.CheckedChanged
        Try
            ' Exceptions are routed to HandleException with the form title instead of escaping the
            ' event.
            EnableDisableControls()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves all three options; a switch raises CheckedChanged on both the old and the
    ''' new radio button, so SetShipToAddress runs twice.
    ''' </summary>
    Private Sub ShipToRadioButtons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        rbtnClinic.CheckedChanged, rbtnParticipant.CheckedChanged, rbtnInStock.CheckedChanged
        Try
            SetShipToAddress()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub umeZip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeZip.Leave
        Try

            ' The raw digits are padded, so typing five digits and leaving the field yields a
            ' nine-digit ZIP that passes Verify.
            umeZip.Text = GetFullZipCode(umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Try
            ' Verify runs before SaveData, so a broken rule blocks both saving and moving back.
            Verify()
            SaveData()
            ItemIndex -= 1
            ' The clamp keeps ItemIndex at 0 even if Back is somehow clicked on the first item.
            If ItemIndex < 0 Then ItemIndex = 0
            DisplayItemDetails()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnNextFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextFinish.Click
        Try
            Verify()
            SaveData()
            ' The Tag is set by SetButtons and the load handler, to either "Next" or "Finish".
            If btnNextFinish.Tag = "Next" Then
                ItemIndex += 1
                ' The clamp keeps the index on the last item rather than past the end of the list.
                If ItemIndex > DirectShippedItems.Count - 1 Then ItemIndex = DirectShippedItems.Count - 1
                DisplayItemDetails()
            Else
                ' Finish re-finds instruments with the same key GetDirectShippedItems used, so
                ' every instrument merged into one item gets the same choices.
                For Each directShipedItem As DirectShippedItem In DirectShippedItems
                    For Each foodInstrumentIssuance As FoodInstrumentIssuance In mFoodInstrumentIssuanceList
                        For Each foodInstrumentSet As FoodInstrumentSet In foodInstrumentIssuance.FoodInstrumentSets
                            If foodInstrumentSet.StateWicId = directShipedItem.StateWicId And foodInstrumentSet.FirstUseDate = directShipedItem.FDTU Then
                                For Each foodInstrument As FoodInstrument In foodInstrumentSet.FoodInstruments
                                    If foodInstrument.DeliverySystemType = WIC.Common.Enums.DeliverySystemType.DirectShipment AndAlso foodInstrument.FoodInstrumentItems.Count > 0 AndAlso foodInstrument.FoodInstrumentItems(0).DistributionItemId = directShipedItem.DistributionItemID Then
                                        ' A direct-shipped item passes its address and print flags
                                        ' to each matching instrument. For a current set the
                                        ' instrument is also marked paid on the issue date, at
                                        ' DSPrice times that instrument's own quantity, not the
                                        ' merged total, when exactly one distribution item
                                        ' matches. Example: DSPrice 10 and quantity 3 give 30.
                                        If directShipedItem.DirectShip Then
                                            foodInstrument.ShipTo = directShipedItem.ShipTo
                                            foodInstrument.ShipToAddress = directShipedItem.ShipToAddress
                                            foodInstrument.ShipToCity = directShipedItem.ShipToCity
                                            foodInstrument.ShipToStateCD = directShipedItem.ShipToStateCD
                                            foodInstrument.ShipToZIPCode = directShipedItem.ShipToZIPCode
                                            'Set the paid information to reflect that the clinic has released this item.
                                            If foodInstrumentSet.IsCurrent Then
                                                foodInstrument.PaidDate = foodInstrumentSet.IssuedDate
                                                'Get the food distribution item that matches the food item and populate the paid amount
                                                Dim foodDistributionItems As FooddistributionItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodDistributionItemsForFoodItem(foodInstrument.FoodInstrumentItems(0).FoodItemId, False)
                                                If (foodDistributionItems.Count = 1) Then
                                                    foodInstrument.PaidAmount = foodDistributionItems(0).DSPrice * foodInstrument.FoodInstrumentItems(0).ItemQuantity
                                                End If
                                            End If
                                            foodInstrument.PrintOrder = directShipedItem.PrintOrder
                                            foodInstrument.PrintReceipt = directShipedItem.PrintReceipt
                                        Else
                                            ' An item not direct shipped changes its instruments
                                            ' to the participant's service site issuance type: 0
                                            ' Check, 1 Voucher, 2 Direct Distribution, 3 EBT,
                                            ' anything else Check.
                                            Dim checkproccess As New CheckProcess(mClinicID, mAgencyID)
                                            Dim itemParticipant As Participant.Participant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(directShipedItem.StateWicId)
                                            Select Case checkproccess.GetIssuanceTypeFromServiceSite(itemParticipant.Member.AgencyId, itemParticipant.Member.ClinicId)
                                                Case 0
                                                    foodInstrument.DeliverySystemType = WIC.Common.Enums.DeliverySystemType.Check
                                                Case 1
                                                    foodInstrument.DeliverySystemType = WIC.Common.Enums.DeliverySystemType.Voucher
                                                Case 2
                                                    foodInstrument.DeliverySystemType = WIC.Common.Enums.DeliverySystemType.DirectDistribution
                                                Case 3
                                                    foodInstrument.DeliverySystemType = WIC.Common.Enums.DeliverySystemType.EBT
                                                Case Else
                                                    foodInstrument.DeliverySystemType = WIC.Common.Enums.DeliverySystemType.Check
                                            End Select
                                        End If
                                    End If
                                Next
                            End If
                        Next
                    Next
                Next
                ' OK is set only after every item has been applied; an exception goes to
                ' HandleException and leaves the dialog open.
                DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Instruments are only changed on Finish, so cancelling leaves the issuance list's instruments
    ''' untouched; values saved while stepping live only in DirectShippedItems.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
