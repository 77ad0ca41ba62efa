' Shows a grid of reference-data maintenance tasks and opens the matching maintenance dialog when
' the user picks a row. On load, the form first asks the local reference cache whether any service
' site can issue EBT and keeps the answer in mEBTClinics. It then builds the grid, because that
' flag decides whether the Category/Subcategory row appears, and the flag is later handed to the
' UPC dialog. Each row carries a hidden ReferenceTypeEnum value that double-click and Enter read
' from the current row and pass to RunTask. RunTask checks the staff member's permission and shows
' the dialog modally. Handler exceptions go to HandleException with the window title, and Finally
' blocks restore the default cursor.
Imports DRALENIA.BPDS.Rule
Imports WIC.Common
Imports WIC.Windows.Vendor
Imports WIC.Windows.Participant
Imports WIC.Windows.FoodInstruments
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Windows.Common
Imports WIC.LocalCache
Imports WIC.Vendor
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Utilities
Imports DRALENIA.BPDS.DataAccess

Public Class frmReferenceUtilities

#Region " Local Enums "

    ''' <summary>
    ''' Members take implicit Integer values counting up from 0 in declaration order. The numbers
    ''' only matter inside this form: BindGrid writes them into the hidden ReferenceType column and
    ''' RunTask compares against the same enum names. Inserting or reordering members therefore
    ''' stays consistent on both sides. A member that has no row in BindGrid and no Case in RunTask
    ''' can never be reached from the grid.
    ''' </summary>
    Private Enum ReferenceTypeEnum As Integer
        ' Simple reference data available for maint
        rtAgency
        rtCorporateParents
        rtCounty
        rtCountyCityByZip
        rtDefaultFoodPackage
        rtEductaionTopic
        rtFacilities
        rtNightTimeLocation
        rtDistributionItem
        rtFoodItem
        rtVolumeScore
        rtEligibility
        rtMedicalHome
        rtOtherWic
        rtOwner
        rtPharmacy
        rtMilk
        rtGrocery
        rtLicensedFormula
        rtReferenceDictionary
        rtRiskfactor
        rtCaption
        rtStoreType
        rtDocuments
        rtUPCs
        rtMaxFoodAllowances
        rtGrantees
        rtMaterials
        rtAdjunctiveEligibility
        rtNotification
        rtCatSubcatMaint
        rtViolationClassification
        rtViolationTypes
        rtMaintainMonitoringResources
        rtMaintainImagesAndLogos
        rtWholesalers
        rtBaseFoodCategoryLimits
        rtRiskAssociations
        rtBFContactTopics
        rtStateNutritionAssesmentQuestions
        rtMaintainCheckLayoutConfiguration
        rtConfDupePartCriteria
        rtManageRequiredFields
        rtMonitoringAreas
        rtWaitingListProfiles
    End Enum

#End Region

    'constant for window title
    Private Const WindowTitle As String = "Reference Utility"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Created in the Load handler before BindGrid runs. RunTask reads it to format the denial
    ''' messages raised as business exceptions, so it has to exist before any task can start. If
    ''' creating it throws, the Catch in Load skips BindGrid and the grid stays empty, so no task
    ''' can run.
    ''' </summary>
    Private mResourceManager As WIC.Common.ResourceManager
    ''' <summary>
    ''' Set once by InitializeInterface before the grid is built. If the service-site lookup throws,
    ''' the exception is handled there and this field keeps its default of False. In that case the
    ''' Category/Subcategory row is left out and the UPC dialog is told there are no EBT clinics.
    ''' </summary>
    Private mEBTClinics As Boolean

    ''' <summary>
    ''' Closing is wrapped so that anything thrown while the form closes is reported through
    ''' HandleException instead of escaping the menu handler. The cursor is restored in Finally
    ''' either way.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows the about dialog modally, so this handler does not continue until the dialog is
    ''' closed. The Finally block then resets the cursor.
    ''' </summary>
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmAboutDialog As New WIC.Windows.Common.frmAbout
            frmAboutDialog.ShowDialog()
            frmAboutDialog = Nothing
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmReferenceUtilities_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' Must run before BindGrid, because BindGrid reads mEBTClinics to decide on the
        ' Category/Subcategory row. It sits outside the Try because it catches its own exceptions.
        ' The help file set next is looked up in a help folder one level above the application's
        ' base directory, so it depends on where the executable is installed.
        InitializeInterface()
        'set the help namespace.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"
        Try
            Me.mResourceManager = New WIC.Common.ResourceManager

            Me.Text = WindowTitle
            ' RunTask passes Me.Icon to several dialogs, so they show the same icon that is loaded
            ' here.
            Me.Icon = Me.mResourceManager.GetIcon(4127D)

            ' Runs last, after the flag, resource manager, title and icon are ready. A failure in
            ' any earlier step inside this Try skips it.
            BindGrid()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when the grid reports a row click through RowWasClicked. Column index 2 is the
    ''' hidden ReferenceType column that BindGrid filled with enum values typed as Int32. CType
    ''' turns the cell value back into the Integer that RunTask switches on.
    ''' </summary>
    Private Sub dgReferenceDBSections_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgReferenceDBSections.DoubleClick
        Try
            If Me.dgReferenceDBSections.RowWasClicked Then
                Me.RunTask(CType(Me.dgReferenceDBSections.Item(Me.dgReferenceDBSections.CurrentRowIndex, 2), Integer))
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Enter runs the same task as a double-click, for the current row. Setting Handled to True
    ''' keeps the grid from acting on the key itself. There is no RowWasClicked check here, so the
    ''' task comes from whatever row is current. After load that is the first row, since BindGrid
    ''' always adds rows and selects row 0.
    ''' </summary>
    Private Sub dgReferenceDBSections_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgReferenceDBSections.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.RunTask(CType(Me.dgReferenceDBSections.Item(Me.dgReferenceDBSections.CurrentRowIndex, 2), Integer))
        End If
    End Sub

    ''' <summary>
    ''' Resizes the Function and Description columns to a quarter and three quarters of the grid
    ''' width. This differs from the 40/60 split BindGrid uses at first. Sizing is skipped while
    ''' minimized, and the TableStyles count check covers Resize events raised before BindGrid has
    ''' added its style. CInt rounds halves to even: an 802-pixel grid gives 200.5 → 200 and 601.5 →
    ''' 602. The hidden third column is not touched and keeps its width of 0.
    ''' </summary>
    Private Sub frmReferenceUtilities_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.WindowState <> FormWindowState.Minimized Then
            If Me.dgReferenceDBSections.TableStyles.Count > 0 Then
                Me.dgReferenceDBSections.TableStyles(0).GridColumnStyles(0).Width = CInt(Me.dgReferenceDBSections.Width / 4)
                Me.dgReferenceDBSections.TableStyles(0).GridColumnStyles(1).Width = CInt(Me.dgReferenceDBSections.Width / 4 * 3)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends an F1 keystroke so the help provider responds as if the user had pressed F1 on the
    ''' active control.
    ''' </summary>
    Private Sub mnuHelpOnScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpOnScreen.Click
        SendKeys.Send("{F1}")
    End Sub

#Region " Private Methods "

    ''' <summary>
    ''' Builds an in-memory table with one row per task and binds it to the grid. Function and
    ''' Description have no DataType set, so they default to String, while ReferenceType is Int32
    ''' and holds the enum value. Rows appear in the grid sorted by Function through the table's
    ''' DefaultView, whatever order they are added in. A table style then sets column widths and
    ''' hides the ReferenceType column.
    ''' </summary>
    Private Sub BindGrid()
        'Create datatable
        Dim refDS As New DataSet
        Dim refDBSectionsDT As New DataTable
        Dim refDBRow As DataRow
        Dim refDBCol As DataColumn

        ' The table style added below applies only when its MappingName equals this TableName.
        ' Both must stay "RefDBSections", or the grid falls back to default columns and the hidden
        ' ReferenceType column becomes visible.
        refDBSectionsDT.TableName = "RefDBSections"

        'Create DataColumns
        refDBCol = New DataColumn
        refDBCol.ColumnName = "Function"
        refDBSectionsDT.Columns.Add(refDBCol)

        refDBCol = New DataColumn
        refDBCol.ColumnName = "Description"
        refDBSectionsDT.Columns.Add(refDBCol)

        refDBCol = New DataColumn
        refDBCol.ColumnName = "ReferenceType"
        ' Typing the column as Int32 makes each assigned enum value get stored as its underlying
        ' integer. The grid handlers convert that integer back with CType before calling RunTask.
        refDBCol.DataType = System.Type.GetType("System.Int32")
        refDBSectionsDT.Columns.Add(refDBCol)

        'add rows
        refDBRow = refDBSectionsDT.NewRow()
        ' Each row sets cells by position: 0 is Function, the name shown in the grid; 1 is
        ' Description; 2 is the hidden task id. Several cases in RunTask read cell 0 or cell 1 of
        ' the current row as a dialog title, so changing this text changes those titles.
        refDBRow(0) = "Counties"
        refDBRow(1) = "Maintain Counties, Legal Municipalities and Local Municipalities"
        refDBRow(2) = ReferenceTypeEnum.rtCounty
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Default Food Packages"
        refDBRow(1) = "Maintain Default Food Packages"
        refDBRow(2) = ReferenceTypeEnum.rtDefaultFoodPackage
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Facilities"
        refDBRow(1) = "Maintain Facilities"
        refDBRow(2) = ReferenceTypeEnum.rtFacilities
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Food Items"
        refDBRow(1) = "Maintain Food Items"
        refDBRow(2) = ReferenceTypeEnum.rtFoodItem
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Income Eligibility Amounts"
        refDBRow(1) = "Maintain Income Eligibility Amounts"
        refDBRow(2) = ReferenceTypeEnum.rtEligibility
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Education Topics"
        refDBRow(1) = "Maintain Education Topics"
        refDBRow(2) = ReferenceTypeEnum.rtEductaionTopic
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Agencies"
        refDBRow(1) = "Maintain Agencies"
        refDBRow(2) = ReferenceTypeEnum.rtAgency
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Reference Dictionary"
        refDBRow(1) = "Maintain Reference Dictionary"
        refDBRow(2) = ReferenceTypeEnum.rtReferenceDictionary
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Risk Factors"
        refDBRow(1) = "Maintain Risk Factors"
        refDBRow(2) = ReferenceTypeEnum.rtRiskfactor
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "State Use Questions"
        refDBRow(1) = "Maintain state use questions and answers"
        refDBRow(2) = ReferenceTypeEnum.rtCaption
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Medical Home"
        refDBRow(1) = "Maintain Medical Home"
        refDBRow(2) = ReferenceTypeEnum.rtMedicalHome
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Owners/Partners"
        refDBRow(1) = "Maintain Owners/Partners"
        refDBRow(2) = ReferenceTypeEnum.rtOwner
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Corporate Parents"
        refDBRow(1) = "Maintain Corporate Parents"
        refDBRow(2) = ReferenceTypeEnum.rtCorporateParents
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Store Types"
        refDBRow(1) = "Maintain Store Types"
        refDBRow(2) = ReferenceTypeEnum.rtStoreType
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Fixed Nighttime Locations"
        refDBRow(1) = "Maintain Fixed Nighttime Locations"
        refDBRow(2) = ReferenceTypeEnum.rtNightTimeLocation
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "County/City by ZIP"
        refDBRow(1) = "Maintain County/City by ZIP"
        refDBRow(2) = ReferenceTypeEnum.rtCountyCityByZip
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Food Distribution Items"
        refDBRow(1) = "Maintain Food Distribution Items"
        refDBRow(2) = ReferenceTypeEnum.rtDistributionItem
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Other WIC Programs"
        refDBRow(1) = "Maintain Other WIC Programs"
        refDBRow(2) = ReferenceTypeEnum.rtOtherWic
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "High Risk Volume Scores"
        refDBRow(1) = "Maintain High Risk Volume Scores"
        refDBRow(2) = ReferenceTypeEnum.rtVolumeScore
        refDBSectionsDT.Rows.Add(refDBRow)

        'sort by function 
        refDBSectionsDT.DefaultView.Sort = "Function ASC"

        ' The sort set just above belongs to the DefaultView, which re-sorts as rows are added.
        ' Rows added from here on still show in alphabetical order, so "Adjunctive Income
        ' Eligibility", added late, is displayed near the top. The second sort set later is the
        ' same.
        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Documents"
        refDBRow(1) = "Maintain Active bit of Documents available from Participant Outputs"
        refDBRow(2) = ReferenceTypeEnum.rtDocuments
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "UPC List"
        refDBRow(1) = "Maintain WIC Authorized UPC (Universal Product Code) Data"
        refDBRow(2) = ReferenceTypeEnum.rtUPCs
        refDBSectionsDT.Rows.Add(refDBRow)

        ' The object array fills the columns in order (Function, Description, ReferenceType),
        ' which is the same as the NewRow pattern used elsewhere.
        refDBSectionsDT.Rows.Add(New Object() {"Notification List", "Maintain E-mail Addresses for Notifications", ReferenceTypeEnum.rtNotification})

        ' Added only when AnyEBTClinics found at least one service site able to issue EBT. When
        ' the lookup failed, the flag stayed False and this row is left out.
        If Me.mEBTClinics Then
            refDBRow = refDBSectionsDT.NewRow()
            refDBRow(0) = "Category/Subcategory Maintenance"
            refDBRow(1) = "Maintain Categories and Subcategories"
            refDBRow(2) = ReferenceTypeEnum.rtCatSubcatMaint
            refDBSectionsDT.Rows.Add(refDBRow)
        End If

        ' The new row is created before the check but added to the table only when grantees are
        ' enabled; otherwise it is simply discarded. The shown name includes the configured
        ' grantee name, and RunTask reads that name again from BusinessRules for the dialog title.
        refDBRow = refDBSectionsDT.NewRow()
        If BusinessRules.GetIncludeGranteesEnabled() Then
            refDBRow(0) = "Grantee: " + BusinessRules.GetGranteesName()
            refDBRow(1) = "Maintain Grantee to Clinic definitions"
            refDBRow(2) = ReferenceTypeEnum.rtGrantees
            refDBSectionsDT.Rows.Add(refDBRow)
        End If

        ' Whether this row appears depends on the business rule read at the moment the grid is
        ' built. It does not change later while the form stays open.
        If BusinessRules.CollectMaterialGiven() Then
            refDBRow = refDBSectionsDT.NewRow()
            refDBRow(0) = "Materials Given"
            refDBRow(1) = "Maintain the List of Materials Available to Give to Participants"
            refDBRow(2) = ReferenceTypeEnum.rtMaterials
            refDBSectionsDT.Rows.Add(refDBRow)
        End If

        ' Every row from here on is added unconditionally. Each still needs a matching Case in
        ' RunTask, or choosing it opens nothing.
        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Adjunctive Income Eligibility"
        refDBRow(1) = "Maintain Adjunctive Income Eligibility Options and Names"
        refDBRow(2) = ReferenceTypeEnum.rtAdjunctiveEligibility
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Violation Classifications"
        refDBRow(1) = "Maintain Violation Classifications"
        refDBRow(2) = ReferenceTypeEnum.rtViolationClassification
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Violation Types"
        refDBRow(1) = "Maintain Violation Types"
        refDBRow(2) = ReferenceTypeEnum.rtViolationTypes
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Monitoring Resources"
        refDBRow(1) = "Maintain Monitoring Resources"
        refDBRow(2) = ReferenceTypeEnum.rtMaintainMonitoringResources
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Images and Logos"
        refDBRow(1) = "Maintain Images and Logos"
        refDBRow(2) = ReferenceTypeEnum.rtMaintainImagesAndLogos
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Wholesalers"
        refDBRow(1) = "Maintain Wholesalers"
        refDBRow(2) = ReferenceTypeEnum.rtWholesalers
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Base Food Category Limits"
        refDBRow(1) = "Maintain Base Food Category Limits"
        refDBRow(2) = ReferenceTypeEnum.rtBaseFoodCategoryLimits
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Breastfeeding Peer Counselor Discussion Topics"
        refDBRow(1) = "Maintain Breastfeeding Peer Counselor Discussion Topics"
        refDBRow(2) = ReferenceTypeEnum.rtBFContactTopics
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Maintain State Nutrition Assessment Questions"
        refDBRow(1) = "Maintain nutrition assessment questions used throughout the WIC program"
        refDBRow(2) = ReferenceTypeEnum.rtStateNutritionAssesmentQuestions
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Check Layout Configuration"
        refDBRow(1) = "Maintain Check Layout Configuration"
        refDBRow(2) = ReferenceTypeEnum.rtMaintainCheckLayoutConfiguration
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Configure Duplicate Participant Criteria"
        refDBRow(1) = "Configure Duplicate Participant Criteria"
        refDBRow(2) = ReferenceTypeEnum.rtConfDupePartCriteria
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Required Fields"
        refDBRow(1) = "Maintain Required Fields"
        refDBRow(2) = ReferenceTypeEnum.rtManageRequiredFields
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Monitoring Areas"
        refDBRow(1) = "Maintain areas for vendor monitoring"
        refDBRow(2) = ReferenceTypeEnum.rtMonitoringAreas
        refDBSectionsDT.Rows.Add(refDBRow)

        refDBRow = refDBSectionsDT.NewRow()
        refDBRow(0) = "Waiting List Profiles"
        refDBRow(1) = "Maintain Waiting List Profiles"
        refDBRow(2) = ReferenceTypeEnum.rtWaitingListProfiles
        refDBSectionsDT.Rows.Add(refDBRow)

        'sort by function 
        refDBSectionsDT.DefaultView.Sort = "Function ASC"

        ' Bound only after all rows are added and the sort is set. The grid displays the table's
        ' DefaultView, so CurrentRowIndex counts positions in the sorted order, not in insertion
        ' order.
        Me.dgReferenceDBSections.DataSource = refDBSectionsDT

        ' colCount is used only as an amount subtracted from the grid width before the width is
        ' split between the two visible columns.
        Dim tsDefault As New DataGridTableStyle
        Dim colCount As Integer = 4
        Dim width As Integer
        Dim columWidth As Integer

        tsDefault.MappingName = "RefDBSections"
        tsDefault.RowHeadersVisible = False

        ' Worked example for a 504-pixel grid: 504 - 4 = 500, so Function gets Convert.ToInt32(500
        ' * 0.4) = 200 and Description gets 300. Convert.ToInt32 rounds to the nearest integer, so
        ' a 503-pixel grid gives 499 * 0.4 = 199.6 → 200 and 299.
        columWidth = dgReferenceDBSections.Width - colCount

        width = Convert.ToInt32(columWidth * 0.4D)

        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tsDefault, "Function", "Name", width, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tsDefault, "Description", "Description", columWidth - width, "", HorizontalAlignment.Left, False)
        ' A width of 0 hides the ReferenceType column while its value stays readable through
        ' dgReferenceDBSections.Item(row, 2), which both grid handlers rely on.
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tsDefault, "ReferenceType", "ReferenceType", 0, "", HorizontalAlignment.Left, False)
        ' Turning off header sorting keeps rows in Function order no matter where the user clicks.
        tsDefault.AllowSorting = False
        Me.dgReferenceDBSections.TableStyles.Add(tsDefault)

        ' Turns off the grid's relation-navigation links. This table is bound on its own and has
        ' no relations.
        Me.dgReferenceDBSections.AllowNavigation = False
        ' Highlights the first row of the sorted view once the grid is built.
        Me.dgReferenceDBSections.Select(0)
    End Sub

    ''' <summary>
    ''' Dispatches a ReferenceTypeEnum value taken from the hidden grid column. Most cases call
    ''' HasPermission for one feature, usually at View level, and either open the dialog modally or
    ''' show a message built from resource string 5109 with a verb and a display name. A taskId with
    ''' no Case does nothing. Several cases read the title from the current grid row, so callers
    ''' must make sure the current row is the one taskId came from; both grid handlers do.
    ''' </summary>
    Private Sub RunTask(ByVal taskId As Integer)

        ' The wait cursor is set inside the Try so that the Finally block restores it on every
        ' path, including Exit Select and exceptions handed to HandleException.
        Try
            Me.Cursor = Cursors.WaitCursor

            Select Case taskId
                Case ReferenceTypeEnum.rtAgency
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintAgencies)) Then
                        Dim AgenciesDialog As New frmAgencies
                        AgenciesDialog.ShowDialog()
                    Else
                        ' The display name passed to the message is its own literal and can differ
                        ' from the grid text, as with "Agency/Clinic" here against "Agencies" in
                        ' the grid.
                        MsgBox(ResourceManager.GetString(5109D, "view", "Agency/Clinic"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtCorporateParents
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintCorporateParent)) Then
                        Dim frmCorporateParents As New WIC.Windows.Vendor.frmCorporateParents
                        ' ExecutableName is set before ShowDialog so the dialog has it when it
                        ' loads.
                        frmCorporateParents.ExecutableName = "RefUtil"
                        frmCorporateParents.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Corporate Parents"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtCounty
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintCounty)) Then
                        Dim CountiesDialog As New frmCounties
                        CountiesDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "County/Legal Municipality/Local Municipality"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtFoodItem
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintFoodItem)) Then
                        Dim FoodItemsDialog As New frmFoodItems
                        FoodItemsDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Food Items"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtDefaultFoodPackage
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintDefaultFoodPackage)) Then
                        Dim FoodPackagesDialog As New frmFoodPackages
                        FoodPackagesDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Default Food Package/Default Food Package Item"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtEductaionTopic
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintEducationTopics)) Then
                        Dim EducationTopicsDialog As New frmEducationTopics
                        EducationTopicsDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Education Topics"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtFacilities
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintHealthFacility)) Then
                        Dim HealthFacilitiesDialog As New frmManageHealthFacilities
                        HealthFacilitiesDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Facilities"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtReferenceDictionary
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintReferenceDictionary)) Then
                        Dim ReferenceDictionaryItemsDialog As New frmManagerReferenceDictionaryItems
                        ReferenceDictionaryItemsDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Reference Dictionary"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtRiskfactor
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintRiskFactors)) Then
                        Dim RiskFactorsDialog As New frmRiskFactors
                        RiskFactorsDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Risk Factors"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtOtherWic
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintWicPrograms)) Then
                        Dim OtherWICProgramsDialog As New frmOtherWicPrograms
                        OtherWICProgramsDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Other WIC Programs"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtVolumeScore
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintHighRiskVolumeScores)) Then
                        Dim VolumeScoreDialog As New frmHighRiskVolumeScore
                        VolumeScoreDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "High Risk Volume Scores"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtEligibility
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintFoodInstrumentIncomeEligibilityAmounts)) Then
                        Dim IncomeEligibilityAmountsDialog As New frmIncomeEligibilityAmounts
                        IncomeEligibilityAmountsDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Income Eligibility Amounts"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtOwner
                    ' Owners/Partners is checked against the CorporateParentOwners feature, not a
                    ' separate Maint feature.
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.CorporateParentOwners)) Then
                        Dim OwnersDialog As New frmOwners
                        OwnersDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Owners/Partners"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtWholesalers
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.Wholesalers)) Then
                        Dim Wholesalersdialog As New frmWholesalers()
                        ' WholeSalerType must be set before ShowDialog so the dialog opens for the
                        ' Wholesaler type.
                        Wholesalersdialog.WholeSalerType = WholesalerTypeEnum.Wholesaler
                        Wholesalersdialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Wholesalers"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtNightTimeLocation
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintFixedLocation)) Then
                        Dim FixedLocationsDialog As New frmFixedLocations
                        FixedLocationsDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Fixed Nighttime Location"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtCountyCityByZip
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintZipCode)) Then
                        Dim CountyCityByZipDialog As New frmCountyCityByZip
                        CountyCityByZipDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "County/City by ZIP Code"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtDistributionItem
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintFoodDistributionItem)) Then
                        Dim FoodDistributionItemsDialog As New frmFoodDistributionItems
                        FoodDistributionItemsDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Distribution Items"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtMedicalHome
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintMedicalHome)) Then
                        Dim MedicalHomesDialog As New frmMedicalHomes
                        MedicalHomesDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Medical Home"), MsgBoxStyle.Exclamation, Me.Text)
                    End If
                Case ReferenceTypeEnum.rtCaption
                    ' No HasPermission call is made in this case. The dialog receives the
                    ' MaintainQuestionAnswers feature and the view access verb as constructor
                    ' arguments. Using disposes it when it closes.
                    Using frmManageSurveyQuestions As New WIC.Windows.Participant.frmManageSurveyQuestions(FeatureTypeEnum.MaintainQuestionAnswers, AccessVerb.view)
                        frmManageSurveyQuestions.ShowDialog()
                    End Using
                Case ReferenceTypeEnum.rtStoreType
                    ' Opened directly, with no permission check in this method.
                    Dim frmStoreTypesDialog As New frmStoreTypes
                    frmStoreTypesDialog.ShowDialog()
                Case ReferenceTypeEnum.rtDocuments
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintDocuments)) Then
                        Dim frmDocumentsDialog As New frmDocuments
                        frmDocumentsDialog.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Documents"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtUPCs
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintUpcListing)) Then
                        Dim frmUPCs As New frmUPCs
                        ' Passes the EBT flag worked out once at load, so the UPC dialog and the
                        ' Category/Subcategory row in the grid always agree.
                        frmUPCs.EbtClinics = mEBTClinics
                        frmUPCs.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "UPC List"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtGrantees
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintGrantee)) Then
                        Dim frmGrantees As New frmGrantees
                        ' The title repeats the grantee name shown in the grid row. Dispose is
                        ' called as soon as the modal dialog returns.
                        frmGrantees.FormTitle = "Grantees - " + WIC.LocalCache.BusinessRules.GetGranteesName()
                        frmGrantees.ShowDialog()
                        frmGrantees.Dispose()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Grantees"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtMaterials
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintMaterialsGiven)) Then
                        Dim frmMaterials As New frmMaterials
                        frmMaterials.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Materials Given"), MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Case ReferenceTypeEnum.rtAdjunctiveEligibility
                    ' Unlike most cases, this one needs Maintain access rather than View for the
                    ' adjunctive eligibility feature.
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Maintain, CInt(FeatureTypeEnum.MaintAdjunctiveEligibility)) Then
                        Dim frm As New frmAdjunctiveEligibility
                        frm.ShowDialog()
                        frm.Dispose()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Adjunctive Income Eligibility"), MsgBoxStyle.Exclamation, Me.Text)
                    End If
                ' This case and the ones through Base Food Category Limits and Breastfeeding
                ' topics open their dialogs without a permission check in this method. Each
                ' instance is disposed after it closes.
                Case ReferenceTypeEnum.rtNotification
                    Dim frm As New frmNotification
                    frm.ShowDialog()
                    frm.Dispose()

                Case ReferenceTypeEnum.rtCatSubcatMaint
                    Dim frm As New frmCatSubcatMaint
                    frm.ShowDialog()
                    frm.Dispose()
                Case ReferenceTypeEnum.rtViolationClassification
                    Dim frm As New frmViolationclassificationItems
                    ' The title is cell 0 of the current row, the Function text "Violation
                    ' Classifications", so renaming the grid entry renames the dialog.
                    frm.FormTitle = CStr(Me.dgReferenceDBSections.Item(Me.dgReferenceDBSections.CurrentRowIndex, 0))

                    frm.ShowDialog()
                    frm.Dispose()
                Case ReferenceTypeEnum.rtViolationTypes
                    Dim frm As New frmViolationTypes
                    frm.FormTitle = CStr(Me.dgReferenceDBSections.Item(Me.dgReferenceDBSections.CurrentRowIndex, 0))
                    ' The dialog is put in Manage mode, and its title comes from the current row's
                    ' Function text.
                    frm.FormMode = FormModeTypeEnum.Manage
                    frm.ShowDialog()
                    frm.Dispose()

                Case ReferenceTypeEnum.rtMaintainMonitoringResources
                    ' The constructor receives this form's icon and cell 1 of the current row, the
                    ' Description text "Maintain Monitoring Resources". The images and logos case
                    ' works the same way with its own description.
                    Dim frm As New frmMaintainMonitoringResources(Me.Icon, CStr(Me.dgReferenceDBSections.Item(Me.dgReferenceDBSections.CurrentRowIndex, 1)))
                    frm.ShowDialog()
                    frm.Dispose()

                Case ReferenceTypeEnum.rtMaintainImagesAndLogos
                    Dim frm As New frmMaintainImagesAndLogos(Me.Icon, CStr(Me.dgReferenceDBSections.Item(Me.dgReferenceDBSections.CurrentRowIndex, 1)))
                    frm.ShowDialog()
                    frm.Dispose()
                Case ReferenceTypeEnum.rtBaseFoodCategoryLimits
                    ' Only the icon is passed; this dialog takes no title from the grid.
                    Dim frm As New frmFoodItemBaseCatLimits(Me.Icon)
                    frm.ShowDialog()
                    frm.Dispose()
                Case ReferenceTypeEnum.rtBFContactTopics
                    Dim frm As New frmBFContactTopics
                    frm.ShowDialog()
                    frm.Dispose()
                Case ReferenceTypeEnum.rtStateNutritionAssesmentQuestions
                    ' The constructor gets the Function text of the current row as its title, the
                    ' nutrition-assessment feature, the view verb, and the state office agency id
                    ' from business rules. The icon is cloned so the dialog holds its own copy
                    ' instead of sharing this form's instance, and Using disposes the dialog on
                    ' exit.
                    Using frm As New WIC.Windows.Participant.frmInterviewAgencyQuestions(CStr(Me.dgReferenceDBSections.Item(Me.dgReferenceDBSections.CurrentRowIndex, 0)), FeatureTypeEnum.MaintainState_NutritionAsessmentQuestions, AccessVerb.view, BusinessRules.GetStateOfficeAgencyID())
                        frm.Icon = DirectCast(Me.Icon.Clone, Drawing.Icon)
                        frm.ShowDialog()
                    End Using

                Case ReferenceTypeEnum.rtMaintainCheckLayoutConfiguration
                    ' Needs Maintain access on the SiteConfig feature. The denial message uses the
                    ' verb "maintain".
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Maintain, CInt(FeatureTypeEnum.SiteConfig)) Then
                        Using CheckLayoutConfigDialog As New frmCheckLayoutConfiguration
                            If CheckLayoutConfigDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                ' Don't need to repaint anything on return to the ref utility
                            End If
                        End Using
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "maintain", "Check Layout Configuration"), MsgBoxStyle.Exclamation, Text)
                    End If

                Case ReferenceTypeEnum.rtConfDupePartCriteria
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Maintain, CInt(FeatureTypeEnum.MaintParticipant)) Then
                        ' Takes its icon from the resource manager's icon set by locator, not from
                        ' this form. The dialog's title is the current row's Description text.
                        Dim icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.RefUtilConfDupePartCriteria)
                        Using form As New WIC.Windows.Participant.frmConfDupePartCriteria(icon, CStr(dgReferenceDBSections.Item(dgReferenceDBSections.CurrentRowIndex, 1)), False, False)
                            form.ShowDialog()
                        End Using
                    Else
                        ' Denial here raises a business exception with text built by String.Format
                        ' from resource string 5108 and the task name, instead of showing a
                        ' MsgBox. That exception then reaches the Catch below and goes to
                        ' HandleException.
                        RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, String.Format(mResourceManager.GetString(5108D), "Configure Duplicate Participant Criteria"), "", "")
                    End If

                Case ReferenceTypeEnum.rtManageRequiredFields
                    ' Needs Maintain access on the required-fields feature. The dialog is disposed
                    ' by Using when it closes.
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Maintain, CInt(FeatureTypeEnum.MaintainRequiredFields)) Then
                        Using frm As New frmManageRequiredFields()
                            frm.ShowDialog()
                        End Using
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "manage", "required fields"), MsgBoxStyle.Exclamation, Text)
                    End If

                Case ReferenceTypeEnum.rtMonitoringAreas
                    '******************************************************************************
                    ' Determine if the user has SiteAdminUpdate privilege.
                    ' If they do, let them update the areas for vendor monitoring.
                    ' Else if the user had StateAdminUpdate privilege, 
                    ' let them have the ability to maintain the name.
                    ' Else the user does not have permission to update areas for vendor monitoring   
                    '******************************************************************************

                    ' Checks to see if the user has SiteAdminUpdate
                    Dim level As AccessLevelTypeEnum
                    ' Takes the highest level held, checking Maintain, then Update, then View. For
                    ' example, a user who has Update but not Maintain opens the form at Update.
                    ' The chosen level is passed to the form.
                    If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Maintain, CInt(FeatureTypeEnum.MaintainMonitoringAreasVendorMonitoring)) Then
                        level = AccessLevelTypeEnum.Maintain
                    ElseIf ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, CInt(FeatureTypeEnum.MaintainMonitoringAreasVendorMonitoring)) Then
                        level = AccessLevelTypeEnum.Update
                    ElseIf ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, CInt(FeatureTypeEnum.MaintainMonitoringAreasVendorMonitoring)) Then
                        level = AccessLevelTypeEnum.View
                    Else
                        ' With none of the three levels, a business exception is raised. Exit
                        ' Select then leaves the Case without opening the form, and the Finally
                        ' block still restores the cursor.
                        RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, String.Format(mResourceManager.GetString(5108D), "Maintain areas for vendor monitoring"), "", "")
                        Exit Select
                    End If

                    ' Opens the form.
                    Dim dsplMonitoringAreasForm As New frmMonitoringAreas(Me.Icon, level)
                    ' The form receives this window's icon and the access level chosen above.
                    dsplMonitoringAreasForm.ShowDialog()
                Case ReferenceTypeEnum.rtWaitingListProfiles
                    ' Both enums are fully qualified from WIC.Security, and the access level is
                    ' cast with CType into that namespace's AccessLevelTypeEnum before
                    ' HasPermission is called.
                    If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(CType(AccessLevelTypeEnum.View, WIC.Security.AccessLevelTypeEnum), CInt(WIC.Security.FeatureTypeEnum.ReferenceMaintainWaitingListProfiles)) Then
                        Dim frmMaintainWaitingListProfiles As New frmMaintainWaitingListProfiles()
                        frmMaintainWaitingListProfiles.ShowDialog()
                    Else
                        MsgBox(ResourceManager.GetString(5109D, "view", "Maintain Waiting List Profiles"), MsgBoxStyle.Exclamation, Me.Text)
                    End If
            End Select

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    'initialization
    Private Sub InitializeInterface()
        ' Errors from the service-site lookup are reported here, so a cache failure does not stop
        ' the form from loading. mEBTClinics then stays False.
        Try
            Me.mEBTClinics = Me.AnyEBTClinics()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

#Region "code from security data mediator"
    ' Determine whether any service site can issue EBT
    Private Function AnyEBTClinics() As Boolean
        ' Loads the ServiceSite table from the local reference cache into a ServiceSites
        ' collection, using the service-site column mappings. It returns True at the first site
        ' whose CanIssueEbt is set, and False when none is set, including when the collection is
        ' empty. Exceptions are rethrown to InitializeInterface. The Finally block clears both
        ' locals on every exit, including the early Return.
        Dim local_ReferenceTable As New LocalReferenceData
        Dim local_ServiceSites As New ServiceSites
        Try
            local_ReferenceTable.GetData(LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), local_ServiceSites, Nothing, False)
            ' The loop stops at the first EBT-capable site, so at most one match is needed and the
            ' rest of the collection is not read.
            For Each aServiceSite As WIC.Utilities.ServiceSite In local_ServiceSites
                If aServiceSite.CanIssueEbt Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            Throw ex
        Finally
            local_ServiceSites = Nothing
            local_ReferenceTable = Nothing
        End Try
    End Function

#End Region

#End Region

End Class
