' Collects the parameters for a formula usage report: agency, service site, WIC status, formula,
' month, year and a details flag. On Load each combo box is filled from local reference data with
' an "(all)" entry placed first, and month and year default to the process-control month-end date
' fetched through a service call. Changing the agency rebuilds the service-site list for that
' agency, or locks it to a single "(all)" entry. OK runs Verify, which throws one
' FormVerificationException listing every broken rule; only when it passes are the selections
' copied into the public properties and DialogResult set to OK, so callers should read the
' properties only after the dialog returns OK.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms.Form
Imports System.Windows.Forms
Imports WIC.Utilities.Mapping
Imports WIC.Participant.Mapping
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.FoodInstruments
Imports WIC.FoodInstruments.Mapping
Imports WIC.Common.Mapping
Imports WIC.ServiceAgents
Imports WIC.Common.HelpIntegration

Public Class frmFormulaUsage

#Region "Class Variables"
    ''' <summary>
    ''' The fields behind the public selection properties are written only in btnOK_Click, after
    ''' Verify has passed, so before that they keep their defaults.
    ''' </summary>
    Private mAgencyId As String
    Private mClinicId As String
    Private mWicStatusCode As String
    Private mMonth As Integer
    ''' <summary>
    ''' Holds either the "(all)" text or the DistributionItemId of the chosen formula, never the 0
    ''' id of the "(all)" entry.
    ''' </summary>
    Private mFormula As String
    Private mYear As Integer
    Private mShowDetails As Boolean
    ''' <summary>
    ''' Cleared at the start of each Verify call so rules from an earlier OK click do not carry over
    ''' into the next exception.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Chooses between two validation modes in Verify. False, the default, checks the year against
    ''' 1900 and the calendar year and the month against today. True checks the chosen month against
    ''' ProcssControlCurrentDate instead, so the caller must set it before the form is verified.
    ''' </summary>
    Private mLessThanOrEqualPCCurrentYear As Boolean = False
    ''' <summary>
    ''' Filled by LoadMonth from the process-control record and read by Verify only when the capped
    ''' mode is on.
    ''' </summary>
    Private mProcssControlCurrentDate As Date

    Const FormTitle As String = "Generate Formula Usage Report"
    ''' <summary>
    ''' Sentinel used as both display text and value of the first entry in the agency, service-site
    ''' and status lists; the formula list uses it only as text. Verify and btnOK_Click test combo
    ''' Text against it.
    ''' </summary>
    Const AllRecords As String = "(all)"

    ''' <summary>
    ''' Filter value for BaseFoodCategoryId that limits the formula list in LoadFormulas.
    ''' </summary>
    Const BaseFoodCategoryFormula As String = "A"


#End Region

#Region "Properties"

    ''' <summary>
    ''' Gets Or sets AgencyId.
    ''' </summary>
    ''' <value></value>
    ''' <returns>AgencyId As String</returns>
    ''' <remarks></remarks>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets Or sets ClinicId.
    ''' </summary>
    ''' <value></value>
    ''' <returns>ClinicId As String</returns>
    ''' <remarks></remarks>
    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets Or sets WicStatusCode.
    ''' </summary>
    ''' <value></value>
    ''' <returns>WicStatusCode As String</returns>
    ''' <remarks></remarks>
    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets Or sets Month.
    ''' </summary>
    ''' <value></value>
    ''' <returns>Month As Integer.</returns>
    ''' <remarks></remarks>
    Public Property Month() As Integer
        Get
            Return mMonth
        End Get
        Set(ByVal Value As Integer)
            mMonth = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets Or sets Formula.
    ''' </summary>
    ''' <value></value>
    ''' <returns>Formula As String.</returns>
    ''' <remarks></remarks>
    Public Property Formula() As String
        Get
            Return mFormula
        End Get
        Set(ByVal Value As String)
            mFormula = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets Or sets Year.
    ''' </summary>
    ''' <value></value>
    ''' <returns>Year As Integer.</returns>
    ''' <remarks></remarks>
    Public Property Year() As Integer
        Get
            Return mYear
        End Get
        Set(ByVal Value As Integer)
            mYear = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets Or sets ShowDetails.
    ''' </summary>
    ''' <value></value>
    ''' <returns>ShowDetails As Boolean.</returns>
    ''' <remarks></remarks>
    Public Property ShowDetails() As Boolean
        Get
            Return mShowDetails
        End Get
        Set(ByVal Value As Boolean)
            mShowDetails = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets Or sets LessThanOrEqualPCCurrentYear.
    ''' </summary>
    ''' <value></value>
    ''' <returns>LessThanOrEqualPCCurrentYear As Boolean</returns>
    ''' <remarks>Indicator used to determine if the year selction on the form
    ''' must be capped at the current year.  This value is used to enforce business rule #21753.</remarks>
    Public Property LessThanOrEqualPCCurrentYear() As Boolean
        Get
            Return mLessThanOrEqualPCCurrentYear
        End Get
        Set(ByVal Value As Boolean)
            mLessThanOrEqualPCCurrentYear = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets Or sets ProcssControlCurrentDate.
    ''' </summary>
    ''' <value></value>
    ''' <returns>ProcssControlCurrentDate As Date</returns>
    ''' <remarks>Current month-end date read from the Process Control record.</remarks>
    Public Property ProcssControlCurrentDate() As Date
        Get
            Return mProcssControlCurrentDate
        End Get
        Set(ByVal Value As Date)
            mProcssControlCurrentDate = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Initializes form fields.
    ''' </summary>
    Private Sub Initialize()
        Icon = mResourceManager.GetIcon(WIC.Common.ResourceManager.ResourceIDs.WICIcon)

        chkShowDetails.Checked = False

        ' Agencies load first, and LoadAgencies itself selects "(all)", which fires the change
        ' event and fills cboServiceSite before the other lists are loaded.
        LoadAgencies()

        LoadWicStatuses()

        LoadFormulas()

        ' LoadFormulas preselects the "(all)" entry; clearing it here leaves no formula chosen, so
        ' Verify reports the formula as required until the user picks one.
        cboFormula.SelectedIndex = -1

        ' Loaded last because it makes the service call and also sets nudYear and
        ' ProcssControlCurrentDate.
        LoadMonth()

    End Sub ' Initialize

    ''' <summary>
    ''' Loads Combo boxes with data from LocalCache.
    ''' </summary>
    Private Sub LoadAgencies()

        'Remove the change event so we don't end up with
        'service sites that don't match.
        RemoveHandler cboLocalAgency.SelectedIndexChanged, AddressOf cboLocalAgency_SelectedIndexChanged

        Dim agencyList As New WIC.Utilities.Agencies
        Dim newAgency As WIC.Utilities.Agency
        Dim agencyFilters As New Filters
        Dim referenceData As New LocalReferenceData

        ' Only agencies whose HIDDENAGENCY column equals "N" are offered.
        agencyFilters.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"))

        referenceData.GetData(LocalReferenceData.TableEnum.Agencies, AgencyMapping.GetMappings, agencyList, agencyFilters)

        newAgency = New WIC.Utilities.Agency
        newAgency.Name = AllRecords
        newAgency.AgencyId = AllRecords

        ' Inserted after the fetch so "(all)" sits at index 0 whatever order the cache returns.
        agencyList.Insert(0, newAgency)

        With cboLocalAgency
            .BindingContext = New BindingContext
            .DataSource = agencyList
            .DisplayMember = "Name"
            .ValueMember = "AgencyId"
            ' No selection while the handler is detached, so binding the new list cannot load
            ' service sites for an arbitrary agency.
            .SelectedIndex = -1
        End With

        agencyFilters = Nothing

        ' The handler is reattached before the value is set so that selecting "(all)" runs the
        ' change event, which gives cboServiceSite its single disabled "(all)" entry.
        AddHandler cboLocalAgency.SelectedIndexChanged, AddressOf cboLocalAgency_SelectedIndexChanged

        cboLocalAgency.SelectedValue = AllRecords

    End Sub

    ''' <summary>
    ''' Loads WicStatus cbo.
    ''' </summary>
    Private Sub LoadWicStatuses()

        Dim statusFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim statusList As New WicStatuses
        Dim referenceData As New LocalReferenceData

        Try
            ' Unlike agencies, statuses are loaded without a filter, so every cached status is
            ' listed.
            referenceData.GetData(LocalReferenceData.TableEnum.WICStatuses, WicStatusMapping.GetMappings, statusList)

            Dim AllwicStatus As New WicStatus

            AllwicStatus.WicStatusCode = AllRecords
            AllwicStatus.Description = AllRecords

            statusList.Insert(0, AllwicStatus)

            With cboWICStatus
                .BindingContext = New BindingContext
                .DataSource = statusList
                .ValueMember = "WicStatusCode"
                .DisplayMember = "Description"
                ' Defaults to the "(all)" status, so a status is chosen unless the user clears it.
                .SelectedValue = AllRecords
            End With

        Catch ex As Exception
            Throw ex
        Finally
            statusFilters = Nothing
            statusList = Nothing
            referenceData = Nothing
        End Try

    End Sub ' LoadWicStatuses

    ''' <summary>
    ''' Loads Formula cbo.
    ''' </summary>
    Private Sub LoadFormulas()

        Dim allFoodDistributionItems As New FooddistributionItems
        Dim ResultFoodDistributionItems As New FooddistributionItems
        Dim referenceData As New LocalReferenceData
        Dim fil As New Filters
        Dim newFoodDistributionItem As FoodDistributionItem

        referenceData.GetData(LocalReferenceData.TableEnum.FoodDistributionItems, _
        FoodDistributionItemMapping.GetMappings, allFoodDistributionItems)

        'Only Formulas are listed from Base Food Category Formula
        fil.Add(New Filter("BaseFoodCategoryId", _
        OperatorType.Equal, BaseFoodCategoryFormula))
        ' Search returns the matching items as a new collection; only items in the formula base
        ' food category remain.
        ResultFoodDistributionItems = _
        allFoodDistributionItems.Search(fil)
        ' Sorted by description before "(all)" is inserted, so the sentinel stays at the top.
        ResultFoodDistributionItems.Sort("Description", SortDirection.Ascending)

        newFoodDistributionItem = New FoodDistributionItem
        newFoodDistributionItem.Description = AllRecords
        ' The "(all)" formula has id 0 rather than the sentinel text because the value member is
        ' DistributionItemId; btnOK_Click therefore tests the combo Text, not its value.
        newFoodDistributionItem.DistributionItemId = 0
        ResultFoodDistributionItems.Insert(0, newFoodDistributionItem)

        With cboFormula
            .BindingContext = New BindingContext
            .DataSource = ResultFoodDistributionItems
            .ValueMember = "DistributionItemId"
            .DisplayMember = "Description"
            .SelectedValue = 0
        End With

    End Sub ' LoadFormulas

    ''' <summary>
    ''' Loads month cbo.
    ''' </summary>
    Private Sub LoadMonth()

        Dim fil As New Filters
        Dim myDictionaryListItem As WIC.LocalCache.DictionaryListItems
        Dim processControlInfo As New WIC.Utilities.ProcessControl
        Dim myTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim pcXml As String

        Try
            myDictionaryListItem = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Months, False, False)

            ' SortValue fixes the order of the months in the list.
            myDictionaryListItem.Sort("SortValue", SortDirection.Ascending)

            ' Bind the result to the combo box
            With cboMonth
                .BindingContext = New BindingContext
                .DataSource = myDictionaryListItem
                ' ExternalID is matched later against the month number turned into a string, so
                ' for a month-end date in March the value searched for is "3".
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With

            ' Get ProcessControl record
            pcXml = WIC.ServiceAgents.ServiceInstance.SystemServices.GetProcessControlInfo
            ' fromXML fills processControlInfo from the XML string the service returns;
            ' CurrentMonthEndDate supplies both defaults below.
            myTranslator.fromXML(pcXml, CType(processControlInfo, Object))

            'Set the month value from the Process Control month-end date
            cboMonth.SelectedValue = CType(processControlInfo.CurrentMonthEndDate.Month, String)

            ' The year string is converted implicitly to the Decimal that nudYear.Value expects.
            nudYear.Value = CType(processControlInfo.CurrentMonthEndDate.Year, String)

            mProcssControlCurrentDate = processControlInfo.CurrentMonthEndDate

        Catch ex As Exception
            Throw ex
        Finally
            myDictionaryListItem = Nothing
            fil = Nothing
            processControlInfo = Nothing
            myTranslator = Nothing
        End Try

    End Sub ' LoadMonth

    ''' <summary>
    ''' Verifies user entry.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Verify()

        mBrokenRules.Clear()

        ' Runs before the rules are rebuilt, so the result reflects only the current entries.
        ClearHalo()

        Dim messageText As String
        Dim labelText As String
        Dim rangeError As Boolean = False
        ' Replacement text used below to reword the resource message about the month and year.
        labelText = "Month and year entered must"
        messageText = "The All selection cannot be made in both the Agency and Formula drop-downs." _
         & vbCr & "Select either a specific agency or specific formula"

        ' Each unset combo adds a stop rule from the required-field message, with that control's
        ' label text put in place of {Control Label}.
        If cboLocalAgency.SelectedIndex = -1 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Stop, mResourceManager.GetString(ResourceManager.ResourceIDs.ValidationReqCode).Replace("{Control Label}", lblAgency.Text), "", cboLocalAgency.Tag)
        End If

        If cboServiceSite.SelectedIndex = -1 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Stop, mResourceManager.GetString(ResourceManager.ResourceIDs.ValidationReqCode).Replace("{Control Label}", lblClinic.Text), "", cboServiceSite.Tag)
        End If

        If cboWICStatus.SelectedIndex = -1 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Stop, mResourceManager.GetString(ResourceManager.ResourceIDs.ValidationReqCode).Replace("{Control Label}", lblWICStatus.Text), "", cboWICStatus.Tag)
        End If

        If cboFormula.SelectedIndex = -1 Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Stop, mResourceManager.GetString(ResourceManager.ResourceIDs.ValidationReqCode).Replace("{Control Label}", lblFormula.Text), "", cboFormula.Tag))
        End If

        If cboMonth.SelectedIndex = -1 Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Stop, mResourceManager.GetString(ResourceManager.ResourceIDs.ValidationReqCode).Replace("{Control Label}", lblMonth.Text), "", cboMonth.Tag))
        End If

        If nudYear.Text.Trim = String.Empty Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Stop, mResourceManager.GetString(ResourceManager.ResourceIDs.ValidationReqCode).Replace("{Control Label}", lblYear.Text), "", nudYear.Tag))
        End If

        ' The 1900 to calendar-year range applies only when the year is not capped by the process
        ' control; for example 1899 or next year adds a format rule.
        If nudYear.Text.Trim <> "" And Not mLessThanOrEqualPCCurrentYear Then
            If nudYear.Value > CType(CType(DateTime.Now, Date).Year(), Decimal) _
               Or nudYear.Value < CType(1900, Decimal) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Stop, mResourceManager.GetString(ResourceManager.ResourceIDs.ValidationFieldFormat), "", "Year")
                ' Marks the year as bad so the date check below adds no second message for the
                ' same entry.
                rangeError = True
            End If
        End If

        If cboMonth.SelectedIndex <> -1 And Not nudYear.Text.Trim.Equals(String.Empty) Then
            If Not mLessThanOrEqualPCCurrentYear Then
                ' Builds a string such as "7/01/2023" from the month value and year and converts
                ' it to a Date; the conversion follows the current culture's date order. A month
                ' that starts after today is rejected.
                If CType(cboMonth.SelectedValue.ToString.Trim() & "/01/" & CType(nudYear.Value, String), Date) > DateAndTime.Today.Date _
                AndAlso rangeError = False Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Stop, mResourceManager.GetString(ResourceManager.ResourceIDs.ErrorApplicationDate).Replace("The Month and Year must", labelText).Replace("Month and Year", "month and year"), "", cboMonth.Tag)
                End If
            End If
        End If

        If mLessThanOrEqualPCCurrentYear Then

            If nudYear.Text.Trim <> "" AndAlso cboMonth.SelectedIndex <> -1 Then
                ' In capped mode the date GetLastDayofMonth returns for the first of the chosen
                ' month must not be later than the process-control month-end date; the resource
                ' message is reworded to say so.
                If WindowsFormUtilities.GetLastDayofMonth(New Date(CInt(nudYear.Value), CInt(cboMonth.SelectedValue.ToString.Trim), 1)) > ProcssControlCurrentDate Then _
                   mBrokenRules.Add(Rule.LevelTypeEnum.Stop, mResourceManager.GetString(ResourceManager.ResourceIDs.ValidationRangeSelectMaxValue).Replace("The Year must be less than or equal to the current year", "The Month/Year selected must be less than or equal to the current month/year value used by the month-end process"), "", "Year")
            End If
        End If

        ' Both "(all)" at once is rejected; the required-field message for the formula is
        ' rewritten into messageText.
        If cboFormula.Text = AllRecords AndAlso cboLocalAgency.Text = AllRecords Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Stop, mResourceManager.GetString(ResourceManager.ResourceIDs.ValidationReqCode).Replace("{Control Label}", lblFormula.Text).Replace("A selection is required in the Formula", messageText), "", cboLocalAgency.Tag))
        End If

        ' All checks run before throwing, so one exception reports every broken rule together.
        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If

    End Sub

#End Region

#Region "Event Procedures"

    ''' <summary>
    ''' Form Initialize.
    ''' </summary>
    Private Sub frmFormulaUsage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        'Set HelpFile 
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WicClient, WIC.Common.HelpIntegration.MainExecutableModeEnum.View)
        Try


            Me.Text = FormTitle
            Initialize()

        Catch ex As Exception
            ' Errors from loading the lists or the service call are passed to HandleException with
            ' the form title rather than leaving Load.
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub ' frmFormulaUsage_Load

    ''' <summary>
    ''' Selected cboLocalAgency change event.
    ''' </summary>
    Private Sub cboLocalAgency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLocalAgency.SelectedIndexChanged
        Cursor = Cursors.WaitCursor
        Try
            ' Ignores the -1 index that occurs while the agency list is being bound or cleared.
            If cboLocalAgency.SelectedIndex <> -1 Then

                Dim agencyServiceSites As ServiceSites
                Dim siteFilters As Filters
                Dim referenceData As LocalReferenceData
                Dim allRecordsSite As ServiceSite

                If cboLocalAgency.Text <> AllRecords Then
                    cboServiceSite.Enabled = True

                    referenceData = New LocalReferenceData
                    Dim allServiceSites As New ServiceSites

                    ' All cached service sites are loaded, sorted by ServiceSiteId and then
                    ' filtered to the selected agency's AgencyId.
                    referenceData.GetData(LocalReferenceData.TableEnum.ServiceSites, ServiceSiteMapping.GetMappings, allServiceSites)

                    allServiceSites.Sort("ServiceSiteId", SortDirection.Ascending)

                    agencyServiceSites = New ServiceSites

                    siteFilters = New Filters
                    siteFilters.Add(New Filter("AgencyId", OperatorType.Equal, cboLocalAgency.SelectedValue))
                    agencyServiceSites = allServiceSites.Search(siteFilters)
                    referenceData = Nothing

                    allRecordsSite = New ServiceSite
                    allRecordsSite.Name = AllRecords
                    allRecordsSite.ServiceSiteId = AllRecords
                    ' "(all)" heads the agency's sites and is selected below, so a site is always
                    ' chosen after an agency change.
                    agencyServiceSites.Insert(0, allRecordsSite)

                    With cboServiceSite
                        .BindingContext = New BindingContext
                        .DataSource = agencyServiceSites
                        .DisplayMember = "Name"
                        .ValueMember = "ServiceSiteId"
                        .SelectedValue = AllRecords
                    End With
                Else
                    ' For "(all)" agencies the only site offered is "(all)", and the combo is
                    ' disabled so it cannot be changed.
                    Dim allServiceSite As New ServiceSite
                    allServiceSite.Name = AllRecords
                    allServiceSite.ServiceSiteId = AllRecords

                    Dim theServiceSites As New ServiceSites

                    theServiceSites.Add(allServiceSite)

                    With cboServiceSite
                        .BindingContext = New BindingContext
                        .DataSource = theServiceSites
                        .DisplayMember = "Name"
                        .ValueMember = "ServiceSiteId"
                    End With
                    cboServiceSite.Enabled = False
                    ' Selecting index 0 keeps Verify's service-site check from failing while the
                    ' combo is disabled.
                    cboServiceSite.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub ' cboLocalAgency_SelectedIndexChanged

    ''' <summary>
    ''' OK button on-click event.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Cursor = Cursors.WaitCursor
        Try

            ' Verify throws on any broken rule, which skips every assignment below and leaves
            ' DialogResult unset, so the form stays open for correction.
            Verify()

            Me.AgencyId = cboLocalAgency.SelectedValue
            Me.ClinicId = cboServiceSite.SelectedValue
            Me.WicStatusCode = cboWICStatus.SelectedValue
            ' Month and year are converted implicitly, from the month's ExternalID and from the
            ' year text.
            Me.Month = cboMonth.SelectedValue
            Me.Year = nudYear.Text


            Me.ShowDetails = chkShowDetails.Checked

            ' Text is tested because the "(all)" formula entry carries the value 0, not the
            ' sentinel.
            If cboFormula.Text = AllRecords Then

                Me.Formula = AllRecords
            Else

                Me.Formula = cboFormula.SelectedValue
            End If

            ' Setting DialogResult closes a form shown with ShowDialog and returns OK to the
            ' caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub 'btnOK_Click

#End Region

    ''' <summary>
    ''' Each key pressed in the year box is passed with its event arguments to
    ''' ValidateNumericUpDownYear.
    ''' </summary>
    Private Sub nudYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudYear.KeyPress
        WindowsFormUtilities.ValidateNumericUpDownYear(Me.nudYear, e)
    End Sub

End Class
