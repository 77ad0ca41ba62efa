' Records one vendor monitoring visit in add, edit or view mode, following the mode flags of the
' base dialog. Load reads violation types and monitor areas from local reference data and fills
' the staff, reasons and high-risk pickers. It then builds the areas grid, either from active
' monitor areas (add) or from a visit fetched from the vendor service (edit and view). Cell events
' on that grid keep the four outcome checkboxes exclusive, reset sanction points and lock or
' unlock cells row by row. OK runs Verify, copies the controls into a MonitoringVisit with its
' reasons, representatives, abuses and violations, saves it, and can open the letter dialog.
Imports WIC.Vendor
Public Class frmMonitoringVisit
    Inherits WIC.Windows.Vendor.frmDialogBase

#Region "  Class Level Variables  "
    ''' <summary>
    ''' Stays False until the Finally of Load sets it, so CellValueChanged ignores the changes made
    ''' while binding and defaulting the grid. RadioButtonCheckboxColumns also clears it for one
    ''' EndEdit, and the handler's Finally sets it again.
    ''' </summary>
    Dim mLoaded As Boolean = False
    ''' <summary>
    ''' StyleRO (grey, set in Load) marks locked cells and StyleNorm (white) marks editable ones.
    ''' Every cell is given one of these two shared instances, so changing a property on either
    ''' recolours all cells that use it.
    ''' </summary>
    Private StyleRO As New DataGridViewCellStyle()
    Private StyleNorm As New DataGridViewCellStyle()
    ''' <summary>
    ''' Set in Load from the current staff member's Update permission on clearing violation sanction
    ''' points. RowEnableDisable requires it before a SanctionPoints cell can be edited.
    ''' </summary>
    Dim mHasPermissionToOverride As Boolean
    Private mDictionaryListItems As WIC.LocalCache.DictionaryListItems
    Private mDictionaryListItem As WIC.LocalCache.DictionaryListItem
    ''' <summary>
    ''' Backs the representatives grid. AddColumnsToRepresentativesGrid renames it to
    ''' TableMappingName so the table style applies, OnSetControlValues refills its rows, and btnOK
    ''' reads the rows back by column position 0 to 3 (Title, first name, last name, rep ID). The
    ''' order the columns are added in must therefore stay the same.
    ''' </summary>
    Private mDataTable As DataTable = New DataTable("Data")
    ''' <summary>
    ''' In edit and view mode GetMonitoringVisit fills this object, and in edit mode btnOK modifies
    ''' and saves this same instance. In add mode it stays empty and btnOK builds a fresh visit
    ''' instead.
    ''' </summary>
    Private mMonitoringVisit As New WIC.Vendor.MonitoringVisit
    ''' <summary>
    ''' After loading it holds only active violation types sorted by SortValue. The code looks types
    ''' up here by ID for default sanction points, category and type code.
    ''' </summary>
    Private mViolationTypes As New WIC.Vendor.ViolationTypes
    ''' <summary>
    ''' Holds every monitor area, active or not, sorted by SortValue. Add mode skips the inactive
    ''' ones itself, and OnSetControlValues can still resolve areas of an older visit.
    ''' </summary>
    Private mMonitorAreas As New WIC.Vendor.MonitorAreas
    ''' <summary>
    ''' Created by GetMonitoringVisit. GetAbuseByID reuses it when present and creates its own
    ''' translator otherwise.
    ''' </summary>
    Private mTranslator As DRALENIA.BPDS.DataAccess.Translator
    Private mDetailModeLetterSentFollowups As WIC.Vendor.FollowupActivities
    Private mHighRiskCriterias As WIC.Vendor.HighRiskCriterias
    ''' <summary>
    ''' The mapping name must equal the table name given to mDataTable, or the legacy DataGrid
    ''' ignores the table style and shows default columns. MaxLength 20 applies to all three name
    ''' text boxes, and the last name is raised to 25 later.
    ''' </summary>
    Private Const TableMappingName As String = "INTERVIEWEDREPS"
    Private Const TitleMappingColumn As String = "Title"
    Private Const FirstNameMappingColumn As String = "FirstName"
    Private Const LastNameMappingColumn As String = "LastName"
    Private Const TitleHeaderText As String = "Title"
    Private Const FirstNameHeaderText As String = "First Name"
    Private Const LastNameHeaderText As String = "Last Name"
    Private Const TitleColumnWidth As Integer = 220
    Private Const FirstNameColumnWidth As Integer = 220
    Private Const LastNameColumnWidth As Integer = 375
    Private Const MaxLength As Integer = 20
    Private Const EnterKey As String = "13"

    ''' <summary>
    ''' Field names used when binding staff-member data to the visiting staff combo.
    ''' </summary>
    Private Class dgvCols
        Public Const ResourceId As String = "MonitorResourceId"
        Public Const ResourceName As String = "ResourceName"
        Public Const ResourceTable As String = "MonitorResource"
        Public Const ResourceUserID As String = "UserID"
    End Class

    ''' <summary>
    ''' Column names of the areas grid. MonitorAreaID maps to the DescriptionCode column, which
    ''' holds the monitor area ID, not text.
    ''' </summary>
    Private Class dgMACols
        Public Const ID As String = "ID"
        Public Const Description As String = "Description"
        Public Const OK As String = "OK"
        Public Const AbuseNoted As String = "AbuseNoted"
        Public Const TechAsstGiven As String = "TechAsstGiven"
        Public Const NotAudited As String = "NotAudited"
        Public Const CommentsBelow As String = "CommentsBelow"
        Public Const ViolationFound As String = "ViolationFound"
        Public Const SanctionPoints As String = "SanctionPoints"
        Public Const ViolationTypeID As String = "ViolationTypeID"
        Public Const Active As String = "Active"
        Public Const MonitorAreaID As String = "DescriptionCode"

    End Class
#End Region

#Region "  Constructors  "
    ''' <summary>
    ''' mVendorInfo belongs to the base dialog and later supplies the vendor ID for the visit,
    ''' abuses and violations. With AutoGenerateColumns off, the areas grid keeps only the columns
    ''' defined on the form, which Load and the cell handlers look up by name.
    ''' </summary>
    Public Sub New(ByVal vendorInfo As WIC.Vendor.VendorInfo)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mVendorInfo = vendorInfo
        dgAreasForMonitoringTraining.AutoGenerateColumns = False
    End Sub
#End Region

#Region "  Properties  "
    ''' <summary>
    ''' True when the occurrence type is 52. On this screen every sanction point is forced to 0, and
    ''' the ViolationFound and SanctionPoints cells stay locked in RowEnableDisable.
    ''' </summary>
    Private ReadOnly Property IsNVAScreen() As Boolean
        Get
            Return mOccurence.Type = 52
        End Get
    End Property

#End Region

#Region "    Private Methods"
#Region "    Add mode only"

    ''' <summary>
    ''' Builds the four columns of mDataTable and a matching DataGridTableStyle for the older
    ''' DataGrid control, then binds the grid to the table's default view. Key press filters are
    ''' attached to the editing text boxes of the three visible columns. Running it twice would try
    ''' to add columns with the same names again.
    ''' </summary>
    Private Sub AddColumnsToRepresentativesGrid()
        Dim interviewRepIdColumn As DataColumn
        Dim tableStyle As New DataGridTableStyle
        Dim titleColumn As New DataColumn("Title", System.Type.GetType("System.String"))
        Dim firstNameColumn As New DataColumn(FirstNameMappingColumn, System.Type.GetType("System.String"))
        Dim lastNameColumn As New DataColumn(LastNameMappingColumn, System.Type.GetType("System.String"))

        interviewRepIdColumn = New DataColumn("InterviewRep", System.Type.GetType("System.Int32"))
        Try
            'Add columns to grid
            mDataTable.TableName = TableMappingName
            mDataTable.Columns.Add(titleColumn)
            mDataTable.Columns.Add(firstNameColumn)
            mDataTable.Columns.Add(lastNameColumn)
            mDataTable.Columns.Add(interviewRepIdColumn)
            tableStyle.MappingName = TableMappingName
            tableStyle.RowHeadersVisible = False
            dgRepresentativesInterviewed.AllowNavigation = False
            'Bind column to tableStyle
            WIC.Windows.Common.GuiUtils.AddTextboxColumnToTableStyle(tableStyle, "Title", TitleHeaderText, TitleColumnWidth, MaxLength, System.Windows.Forms.HorizontalAlignment.Left)
            WIC.Windows.Common.GuiUtils.AddTextboxColumnToTableStyle(tableStyle, FirstNameMappingColumn, FirstNameHeaderText, FirstNameColumnWidth, MaxLength, System.Windows.Forms.HorizontalAlignment.Left)
            WIC.Windows.Common.GuiUtils.AddTextboxColumnToTableStyle(tableStyle, LastNameMappingColumn, LastNameHeaderText, LastNameColumnWidth, MaxLength, System.Windows.Forms.HorizontalAlignment.Left)
            ' Width 0 hides the rep ID column, but it stays bound so edit mode can carry each
            ' existing rep's ID through btnOK as column 3.
            WIC.Windows.Common.GuiUtils.AddTextboxColumnToTableStyle(tableStyle, "InterviewRep", "ID", 0, 0, System.Windows.Forms.HorizontalAlignment.Left)
            'Add tableStyle to grid
            dgRepresentativesInterviewed.TableStyles.Add(tableStyle)
            ' AllowNew gives the grid a blank row for typing a new representative.
            mDataTable.DefaultView.AllowNew = True
            dgRepresentativesInterviewed.DataSource = mDataTable.DefaultView

            ' Styles 0 to 2 are Title, first name and last name, in the order they were added
            ' above. Their TextBox is the control that receives keystrokes while a cell is being
            ' edited.
            Dim column0 As DataGridTextBoxColumn = CType(tableStyle.GridColumnStyles(0), DataGridTextBoxColumn)
            Dim column1 As DataGridTextBoxColumn = CType(tableStyle.GridColumnStyles(1), DataGridTextBoxColumn)
            Dim column2 As DataGridTextBoxColumn = CType(tableStyle.GridColumnStyles(2), DataGridTextBoxColumn)

            If Not column0 Is Nothing Then
                AddHandler column0.TextBox.KeyPress, AddressOf dgRepresentativesInterviewed_KeyPress
            End If
            If Not column1 Is Nothing Then
                AddHandler column1.TextBox.KeyPress, AddressOf dgRepresentativesInterviewed_KeyPress
            End If
            If Not column2 Is Nothing Then
                ' The last name gets a wider limit of 25 characters and its own handler, which
                ' also accepts '#'.
                column2.TextBox.MaxLength = 25
                AddHandler column2.TextBox.KeyPress, AddressOf InterviewedLastName_KeyPress
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Only the local references are cleared here, because the grid and mDataTable keep the
            ' columns and the style that were added.
            titleColumn = Nothing
            firstNameColumn = Nothing
            lastNameColumn = Nothing
            tableStyle = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the monitor resources for a feature or activity ID from the vendor service as XML
    ''' and translates them into a MonitorResources list. It binds that list to the staff combo with
    ''' value "userid". Load fills the same combo through LoadMonitoringResources instead.
    ''' </summary>
    Private Sub LoadStaffMembers(ByVal eventOrActivityID As Integer)
        Dim staffMembers As New WIC.Security.UserProfiles
        Dim monitorResources As WIC.Common.MonitorResources
        Dim response As String
        Dim translater As New DRALENIA.BPDS.DataAccess.Translator

        Try
            response = String.Empty
            monitorResources = New WIC.Common.MonitorResources
            response = WIC.ServiceAgents.ServiceInstance.VendorServices.GetMonitorResourcesByFeature(eventOrActivityID)
            translater.fromXML(response, monitorResources)
            'Bind combo to datasource
            If Not monitorResources Is Nothing AndAlso monitorResources.Count > 0 Then
                With cboVisitingStaffMember
                    ' A new BindingContext gives the control its own currency manager, so its
                    ' selection does not follow other controls bound to the same list object.
                    .BindingContext = New BindingContext
                    .DataSource = monitorResources
                    .ValueMember = "userid"
                    .DisplayMember = dgvCols.ResourceName
                End With
                cboVisitingStaffMember.SelectedIndex = -1
            Else
                cboVisitingStaffMember.SelectedIndex = -1
                cboVisitingStaffMember.SelectedIndex = -1
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            staffMembers = Nothing
        End Try
    End Sub

    'Load the Monitoring Resources combo box - contains all or monitoring resources.
    Private Sub LoadMonitoringResources()
        Dim ds As DataSet = Nothing
        Try
            ' Binds the staff combo to the MonitorResource table, so each item is a DataRowView.
            ' ShowLetter and LoadView rely on this when they cast SelectedItem. MonitorResourceId
            ' becomes SelectedValue, which btnOK saves and edit mode restores.
            ds = WIC.ServiceAgents.Instance.VendorServicesAgent.GetVendorMonitoringResources
            If Not ds Is Nothing AndAlso ds.Tables.Contains("MonitorResource") AndAlso ds.Tables("MonitorResource").Rows.Count > 0 Then
                'Bind combo to datasource
                cboVisitingStaffMember.DataSource = ds.Tables("MonitorResource")
                cboVisitingStaffMember.DisplayMember = "ResourceName"
                cboVisitingStaffMember.ValueMember = "MonitorResourceId"
                cboVisitingStaffMember.SelectedIndex = -1
            Else
                'No staff members returned, empty ComboBox.
                cboVisitingStaffMember.Items.Clear()
                cboVisitingStaffMember.DisplayMember = Nothing
                cboVisitingStaffMember.ValueMember = Nothing
                cboVisitingStaffMember.SelectedIndex = -1
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If Not ds Is Nothing Then
                ds.Dispose()
                ds = Nothing
            End If
        End Try
    End Sub

    Private Sub LoadReasonsForVisit()
        Dim reasons As WIC.LocalCache.DictionaryListItems
        Try
            reasons = New WIC.LocalCache.DictionaryListItems
            ' The list comes from the local dictionary cache. Each item's ExternalID is the code
            ' that SelectDenialReasons and btnOK compare with ReasonCode.
            reasons = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.MonitoringReasonsForVisit, True, False)
            With lstDenialReasons
                .BindingContext = New BindingContext
                .DataSource = reasons
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With
            ' Starts with nothing selected, and Verify demands at least one selected reason before
            ' saving.
            lstDenialReasons.SelectedIndex = -1
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub LoadViolationTypesAndMonitorAreasFromRefDic()
        Dim LRD As New WIC.LocalCache.LocalReferenceData

        Try

            ' Loads every violation type and then replaces the field with the subset whose Active
            ' flag is "Y", sorted by SortValue. A type that is not active therefore behaves like a
            ' missing one in every later lookup, giving 0 default points.
            LRD.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ViolationTypes, WIC.Vendor.Mapping.ViolationTypeMapping.GetMappings, mViolationTypes, Nothing, False)

            Dim violationtypesfilters As New DRALENIA.BPDS.DataAccess.Filters()
            violationtypesfilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Active", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "Y"), DRALENIA.BPDS.DataAccess.ComparerType.[And])
            mViolationTypes = mViolationTypes.Search(violationtypesfilters)
            mViolationTypes.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            ' Monitor areas are not filtered by activity here. BindMonitoringAreasGridForAdd
            ' checks IsActive itself, and RowEnableDisable locks the rows of inactive areas.
            LRD.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.MonitorAreas, WIC.Vendor.Mapping.MonitorAreaMapping.GetMappings, mMonitorAreas, Nothing, False)
            mMonitorAreas.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            LRD = Nothing
            violationtypesfilters = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub LoadHighRiskCriteria()
        Try

            ' A Nothing result is replaced with an empty collection, so the sort and the binding
            ' below still work and the combo simply shows no entries.
            mHighRiskCriterias = WIC.ServiceAgents.Instance.VendorServicesAgent.GetHighRiskCriterias
            If mHighRiskCriterias Is Nothing Then
                mHighRiskCriterias = New WIC.Vendor.HighRiskCriterias
            End If

            Dim combo As ComboBox = Me.cboHighRiskReasons

            mHighRiskCriterias.Sort("SortOrder", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            combo.BindingContext = New BindingContext
            combo.DisplayMember = "Name"
            combo.ValueMember = "HighRiskCriteriaID"
            combo.DataSource = mHighRiskCriterias
            combo.SelectedIndex = -1
            combo.SelectedIndex = -1

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Collects every failed check into the base dialog's mRulesBroken instead of stopping at the
    ''' first one. The Finally then throws a FormVerificationException if any rule was recorded,
    ''' which makes btnOK skip saving. An unexpected exception during the checks is itself added as
    ''' a field rule, so it also blocks the save.
    ''' </summary>
    Private Sub Verify()
        Dim mamarkerror As Boolean = False
        Dim destructmultiples As Boolean = False
        Dim destructcomment As Boolean = False
        Try
            mRulesBroken.Clear()
            ClearHalo()
            If Me.chkAssignHighRisk.Checked AndAlso Me.cboHighRiskReasons.SelectedIndex = -1 Then
                AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.MustSelectFromComboBox, Me.cboHighRiskReasons.Tag.ToString, "", "", Me.cboHighRiskReasons.Tag.ToString)
            End If
            If Me.uccDateOfVisit.Value Is DBNull.Value Then
                AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.MustSelectFromComboBox, Me.uccDateOfVisit.Tag.ToString, "", "", Me.uccDateOfVisit.Tag.ToString)
            End If
            If Me.lstDenialReasons.SelectedItems.Count = 0 Then
                AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.MustSelectFromComboBox, Me.lstDenialReasons.Tag.ToString, "", "", Me.lblReasonsForVisit.Text)
            End If

            If Me.cboVisitingStaffMember.SelectedIndex = -1 Then
                AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.MustSelectFromComboBox, Me.cboVisitingStaffMember.Tag.ToString, "", "", Me.lblVisitingStaffMember.Text)
            End If
            Dim x As Integer
            ' Each row is checked three ways. No outcome ticked sets one flag, more than one
            ' ticked sets another, and CommentsBelow ticked with an empty comments box sets a
            ' third. Each flag adds a single rule, however many rows trip it.
            For x = 0 To dgAreasForMonitoringTraining.DataSource.Count - 1

                Dim NumChecked As Integer = 0
                'Verify that there is at least one checkbox is clicked for each row
                For y As Integer = dgAreasForMonitoringTraining.Columns.Item("OK").Index To dgAreasForMonitoringTraining.Columns.Item("NotAudited").Index
                    If CBool(Me.dgAreasForMonitoringTraining.Item(y, x).Value) = True Then
                        NumChecked += 1
                    End If
                Next


                If NumChecked = 0 Then
                    'MARK ERROR
                    mamarkerror = True
                End If
                If NumChecked > 1 Then
                    destructmultiples = True
                End If

                If CBool(Me.dgAreasForMonitoringTraining.Item("CommentsBelow", x).Value) = True AndAlso Me.txtComments.Text.Length = 0 Then
                    'MARK ERROR
                    destructcomment = True
                End If
            Next
            If mamarkerror Then
                AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.GridMustHaveOneSelection, Me.dgAreasForMonitoringTraining.Tag.ToString, "", "", "")
            End If
            If destructmultiples Then
                mRulesBroken.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, "Only one outcome may be selected for each Area for Monitoring/Training.", "", Me.dgAreasForMonitoringTraining.Tag.ToString)
            End If
            If destructcomment Then
                AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.MustSelectFromComboBox, Me.txtComments.Tag.ToString, "", "", Me.txtComments.Tag.ToString)
            End If


            ' Only the date part is compared with Today, so a visit dated later today passes while
            ' one dated tomorrow is rejected.
            If Not IsDBNull(Me.uccDateOfVisit.Value) Then
                If CDate(Me.uccDateOfVisit.Value).Date > Today Then
                    AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.DateCantBeInTheFuture, Me.uccDateOfVisit.Tag)
                End If
            End If
        Catch ex As Exception
            mRulesBroken.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, ex.Message, "", "")
        Finally
            If mRulesBroken.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mRulesBroken)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Creates one MonitoringArea per active monitor area. Each starts as Not Audited, so it
    ''' already satisfies the one-outcome rule, and its DescriptionCode is set to the area ID. Its
    ''' default sanction points come from the area's violation type, or 0 when the type is missing
    ''' or the NVA screen is open. After binding, each row's SanctionPoints cell is replaced with an
    ''' up-down cell that allows whole numbers up to 1000.
    ''' </summary>
    Private Sub BindMonitoringAreasGridForAdd()
        Dim monitoringAreas As New WIC.Vendor.MonitoringAreas

        For Each monitorArea As WIC.Vendor.MonitorArea In mMonitorAreas
            If monitorArea.IsActive Then
                Dim monitoringArea As New WIC.Vendor.MonitoringArea
                monitoringArea.IsNotAudited = True
                monitoringArea.DescriptionCode = monitorArea.MonitorAreaId

                If IsNVAScreen Then
                    monitoringArea.SanctionPoints = 0
                Else
                    Dim ViolationType As WIC.Vendor.ViolationType = mViolationTypes.GetItemByID(monitorArea.ViolationTypeID)

                    If ViolationType Is Nothing Then
                        monitoringArea.SanctionPoints = 0
                    Else
                        monitoringArea.SanctionPoints = ViolationType.SanctionPoints
                    End If
                End If

                monitoringAreas.Add(monitoringArea)
            End If
        Next
        monitoringAreas.AddLocalRefDataFieldValues()
        Me.dgAreasForMonitoringTraining.DataSource = monitoringAreas
        Me.dgAreasForMonitoringTraining.Columns.Item("Description").DefaultCellStyle = StyleRO
        For i As Integer = 0 To dgAreasForMonitoringTraining.Rows.Count - 1
            Dim msp As New WIC.Windows.Common.NumericUpDownCell()
            msp.DecimalPlaces = 0D
            msp.Maxvalue = 1000D
            msp.FormatString = "0"

            dgAreasForMonitoringTraining.Rows(i).Cells("SanctionPoints") = msp

        Next

    End Sub

    ''' <summary>
    ''' Copies the loaded visit into the controls and rebuilds the representative rows with their
    ''' IDs. Each monitored area is then given its default points from its monitor area's violation
    ''' type. A second pass restores the points stored on a recorded violation, so saved values win
    ''' over the defaults. Areas are sorted by SortValue before the grid is bound straight to the
    ''' visit's own AreasMonitored list.
    ''' </summary>
    Private Sub OnSetControlValues()
        Me.uccDateOfVisit.Value = mMonitoringVisit.VisitDate
        Me.cboVisitingStaffMember.SelectedValue = mMonitoringVisit.MonitorResourceID

        Me.mDataTable.Rows.Clear()
        For Each interviewedRep As WIC.Vendor.InterviewedRep In mMonitoringVisit.RepsInterviewed
            Dim row As DataRow = Me.mDataTable.NewRow
            row("Title") = interviewedRep.Title
            row(FirstNameMappingColumn) = interviewedRep.FirstName
            row(LastNameMappingColumn) = interviewedRep.LastName
            row("InterviewRep") = interviewedRep.InterviewedRepId
            Me.mDataTable.Rows.Add(row)
        Next
        Me.mDataTable.DefaultView.AllowNew = True
        Me.dgRepresentativesInterviewed.DataSource = Me.mDataTable.DefaultView
        For Each monitoringArea As WIC.Vendor.MonitoringArea In mMonitoringVisit.AreasMonitored
            ' Val and CInt turn the DescriptionCode text into an area ID, so "12" gives 12 and
            ' text with no leading digits gives 0.
            Dim MonitorArea As WIC.Vendor.MonitorArea = mMonitorAreas.GetItemByID(CInt(Val(monitoringArea.DescriptionCode)))
            If IsNVAScreen Then
                monitoringArea.SanctionPoints = 0
            Else

                Dim violationType As WIC.Vendor.ViolationType = mViolationTypes.GetItemByID(MonitorArea.ViolationTypeID)

                If violationType Is Nothing Then
                    monitoringArea.SanctionPoints = 0
                    ' Clearing the type ID makes RowEnableDisable lock ViolationFound for this
                    ' row, and btnOK then creates no violation for it.
                    monitoringArea.ViolationTypeID = ""
                Else
                    monitoringArea.SanctionPoints = violationType.SanctionPoints
                End If
            End If

        Next

        ' Runs after the defaults above so that the recorded violation's points replace them. An
        ' area noted as abuse only, whose monitor area has no violation type, is forced back to 0.
        For Each monitoringArea As WIC.Vendor.MonitoringArea In mMonitoringVisit.AreasMonitored
            If monitoringArea.IsAbuseNoted Then
                If monitoringArea.ViolationId > 0 Then
                    ' The lookup is by violation type code, so two areas sharing a type both take
                    ' the points of the one violation returned.
                    Dim violation As WIC.Vendor.Violation = mMonitoringVisit.Violations.GetViolationByTypeCode(monitoringArea.ViolationTypeID)
                    If Not violation Is Nothing Then
                        monitoringArea.SanctionPoints = violation.SanctionPoints
                    End If
                ElseIf monitoringArea.AbuseId > 0 Then
                    Dim abuse As WIC.Vendor.Abuse = GetAbuseByID(monitoringArea.AbuseId)
                    If Not abuse Is Nothing Then
                        Dim monitorarea As WIC.Vendor.MonitorArea = mMonitorAreas.GetItemByID(CInt(abuse.MonitorAreaID))
                        If monitorarea Is Nothing OrElse String.IsNullOrEmpty(monitorarea.ViolationTypeID) Then
                            monitoringArea.SanctionPoints = 0
                        End If
                    End If
                End If
            End If
        Next
        mMonitoringVisit.AreasMonitored.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
        Me.dgAreasForMonitoringTraining.DataSource = mMonitoringVisit.AreasMonitored

        ' The Windows text box needs CRLF pairs to break lines, so bare LF characters from the
        ' stored comments are widened before display.
        Me.txtComments.Text = mMonitoringVisit.Comments.Replace(vbLf, vbCrLf)
        Me.chkPhysicallyOnsite.Checked = mMonitoringVisit.IsOnsite
        Me.chkRecommendComplianceBuy.Checked = mMonitoringVisit.IsComplianceBuyRecommended
        SelectDenialReasons()

    End Sub

    'Set the state of the Denial Reasons listbox based on the collection
    'of reason codes loaded from the database.  Do this manually because the
    'listbox is disabled when the form is in View mode.
    Private Sub SelectDenialReasons()
        ' For each stored reason code, the first list item with the same ExternalId is selected,
        ' and the inner loop stops there. In view mode, the matching descriptions are also copied
        ' into the read-only list in the order the reasons are stored.
        Dim i, j As Integer
        Me.lstDenialReasonsReadonly.Items.Clear()
        For j = 0 To mMonitoringVisit.ReasonsForVisit.Count - 1
            For i = 0 To Me.lstDenialReasons.Items.Count - 1
                If mMonitoringVisit.ReasonsForVisit.Item(j).ReasonCode = Me.lstDenialReasons.Items(i).ExternalId Then
                    Me.lstDenialReasons.SetSelected(i, True)
                    If Me.IsViewOnly Then
                        lstDenialReasonsReadonly.Items.Add(Me.lstDenialReasons.Items(i).description)
                    End If
                    Exit For
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Returns NonCompliance as soon as any row has ViolationFound ticked and points above 0, and
    ''' Compliance otherwise. For example, a violation whose points were overridden to 0 still
    ''' yields a Compliance letter.
    ''' </summary>
    Private Function GetLetterType() As WIC.Vendor.VendorLetterTypeEnum
        Dim violationfound As Boolean
        Dim sanctionpoints As Integer
        For rowindex As Integer = 0 To dgAreasForMonitoringTraining.RowCount - 1
            violationfound = CType(dgAreasForMonitoringTraining.Item("ViolationFound", rowindex).Value, Boolean)
            sanctionpoints = CType(dgAreasForMonitoringTraining.Item("SanctionPoints", rowindex).Value, Integer)
            If violationfound And sanctionpoints > 0 Then
                Return WIC.Vendor.VendorLetterTypeEnum.NonCompliance
            End If
        Next
        Return WIC.Vendor.VendorLetterTypeEnum.Compliance
    End Function

    ''' <summary>
    ''' Opens the send-letters dialog modally for the current occurrence and vendor, with the letter
    ''' type worked out from the grid. The resource name is read from the second column of the
    ''' selected staff row, which needs the DataRowView items bound by LoadMonitoringResources.
    ''' Passing False (from Print) opens the letter dialog in view mode.
    ''' </summary>
    Private Sub ShowLetter(ByVal monitoringVisit As WIC.Vendor.MonitoringVisit, Optional ByVal AsNewActivity As Boolean = True)
        Try
            Using sendLetterForm As New frmSendLetters(mOccurence, mVendorInfo, GetLetterType, "", Nothing)
                sendLetterForm.MonitoringVisit = monitoringVisit
                sendLetterForm.MonitoringResourceName = CStr(CType(cboVisitingStaffMember.SelectedItem, DataRowView).Item(1))
                If AsNewActivity = False Then
                    sendLetterForm.Mode = WIC.Windows.Common.FormModeTypeEnum.View
                End If
                sendLetterForm.ShowDialog()
            End Using
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub CheckForScheduledMonitoringVisit()
        ' LoadEdit calls this after OnSetControlValues, so for this occurrence type the
        ' occurrence's user replaces the staff member stored on the visit.
        If Not mOccurence Is Nothing AndAlso mOccurence.Type = 55 Then 'scheduled monitoring visit, pre-select monitor resource
            cboVisitingStaffMember.SelectedValue = mOccurence.UserId
        End If


    End Sub

#End Region

    ''' <summary>
    ''' The order matters here. Reference data and the pickers are loaded before the mode-specific
    ''' loader, because that loader looks up monitor areas and violation types and selects values in
    ''' the combos. Only once the grid holds rows can RowEnableDisable set each row's locks. The
    ''' Finally sets mLoaded even after an error, so the cell handlers start working once the form
    ''' is up.
    ''' </summary>
    Private Sub frmMonitoringVisit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Vendor)
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\" & "Vendor.chm"
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "575")
            ' The caption is the description of the occurrence type in the ActivityTypes
            ' dictionary.
            Me.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ActivityTypes, CStr(mOccurence.Type), True)
            Select Case mOccurence.Type
                Case 52
                    Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.NVAStateSummary)
                    HelpProvider1.SetHelpKeyword(Me, "20900")
            End Select
            'Code to Gray the Description Column and the column headers
            StyleRO.BackColor = Color.Gainsboro
            StyleNorm.BackColor = Color.White

            mHasPermissionToOverride = WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.Vendor_ClearViolationSanctionPoints)
            ' ViolationTypeID column is for match only not displayed in the grid
            Me.dgAreasForMonitoringTraining.Columns("ViolationTypeID").Visible = False
            Me.dgAreasForMonitoringTraining.Columns("Active").Visible = False
            Me.dgAreasForMonitoringTraining.Columns("DescriptionCode").Visible = False
            Me.dgAreasForMonitoringTraining.Columns("SortValue").Visible = False
            Me.AddColumnsToRepresentativesGrid()
            'Load combo boxes
            Me.LoadViolationTypesAndMonitorAreasFromRefDic()
            Me.LoadMonitoringResources()
            Me.LoadReasonsForVisit()
            Me.LoadHighRiskCriteria()

            'Format screen depending on mode
            If Me.IsViewOnly Then
                LoadView()
            ElseIf Me.IsEdit Then
                LoadEdit()
            ElseIf Me.IsAdd Then
                LoadAdd()
            End If
            ' Add and edit mode hide the Close button, so Escape is mapped to it only when it is
            ' actually shown.
            If Me.btnClose.Enabled And Me.btnClose.Visible Then
                CancelButton = btnClose
            End If

            For Each col As DataGridViewColumn In Me.dgAreasForMonitoringTraining.Columns
                col.HeaderCell.Style.Alignment = col.DefaultCellStyle.Alignment
            Next
            ' In view mode the grid is read-only as a whole, so the per-row locking is only needed
            ' when the form can be edited.
            If Not IsViewOnly Then

                Me.dgAreasForMonitoringTraining.Columns.Item("Description").DefaultCellStyle = StyleRO
                For Each r As DataGridViewRow In Me.dgAreasForMonitoringTraining.Rows
                    RowEnableDisable(r)
                Next
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            mLoaded = True
        End Try
    End Sub

    ''' <summary>
    ''' The grid is bound first so the points reset has rows to work on. The visit date starts as
    ''' the occurrence's start date, and the high-risk combo stays disabled until its checkbox is
    ''' ticked.
    ''' </summary>
    Private Sub LoadAdd()
        Me.BindMonitoringAreasGridForAdd()
        Me.btnPrint.Visible = False
        Me.btnClose.Visible = False
        Me.cboHighRiskReasons.Enabled = False
        CheckForScheduledMonitoringVisit()
        Me.uccDateOfVisit.Value = mOccurence.StartDate
        SetGridSanctionPointsToDefault(-1)
    End Sub
    ''' <summary>
    ''' With the default of -1 every row is reset, and with a row index only that row is. For
    ''' example, 3 skips every row whose index is not 3. Points are written as Short values from the
    ''' row's violation type, or 0 when the type is not found among active types or on the NVA
    ''' screen.
    ''' </summary>
    Private Sub SetGridSanctionPointsToDefault(Optional ByVal RowIndex As Integer = -1)
        For Each r As DataGridViewRow In Me.dgAreasForMonitoringTraining.Rows
            If (RowIndex >= 0 And r.Index <> RowIndex) Then Continue For
            If IsNVAScreen Then
                r.Cells("SanctionPoints").Value = 0S
            Else
                Dim V As WIC.Vendor.ViolationType = mViolationTypes.GetItemByID(CType(r.Cells("ViolationTypeID").Value, String))
                If V Is Nothing Then
                    r.Cells("SanctionPoints").Value = 0S
                Else
                    r.Cells("SanctionPoints").Value = CShort(V.SanctionPoints)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads the visit, fills the controls and restores the high-risk choice. If assigning the
    ''' saved criterion fails, the combo is left with no selection. The final Enabled line makes the
    ''' combo follow the checkbox whatever the earlier lines did.
    ''' </summary>
    Private Sub LoadEdit()
        GetMonitoringVisit()
        OnSetControlValues()
        Me.dgAreasForMonitoringTraining.ReadOnly = False
        Me.dgAreasForMonitoringTraining.TabStop = True
        Me.chkAssignHighRisk.Checked = mMonitoringVisit.ApplyHighRiskCriteria
        If Me.chkAssignHighRisk.Checked Then
            Me.cboHighRiskReasons.Enabled = True
        End If
        Try
            Me.cboHighRiskReasons.SelectedValue = mMonitoringVisit.HighRiskCriteriaId
        Catch ex As Exception
            Me.cboHighRiskReasons.SelectedValue = -1
            Me.cboHighRiskReasons.SelectedValue = -1
        End Try
        btnPrint.Visible = False
        btnClose.Visible = False
        cboHighRiskReasons.Enabled = Me.chkAssignHighRisk.Checked
        CheckForScheduledMonitoringVisit()
    End Sub


    ''' <summary>
    ''' The service returns the visit as XML keyed by occurrence ID, and the translator fills the
    ''' existing mMonitoringVisit in place. Its areas then get their reference-data fields added
    ''' before binding.
    ''' </summary>
    Private Sub GetMonitoringVisit()
        Dim monitoringVisitResponse As String
        monitoringVisitResponse = WIC.ServiceAgents.ServiceInstance.VendorServices.GetMonitoringVisit(mOccurence.OccurenceID)
        'Translate the response back to the monitoring visit object
        mTranslator = New DRALENIA.BPDS.DataAccess.Translator
        mTranslator.fromXML(monitoringVisitResponse, mMonitoringVisit)
        mMonitoringVisit.AreasMonitored.AddLocalRefDataFieldValues()

    End Sub

    ''' <summary>
    ''' Loads the visit like edit mode, then disables every input and shows the read-only reasons
    ''' list in front of the real one. Print is disabled when no staff member is selected or the
    ''' selected row's name column is null, since ShowLetter reads that column.
    ''' </summary>
    Private Sub LoadView()
        Me.lstDenialReasonsReadonly.Visible = True
        Me.lstDenialReasonsReadonly.BringToFront()
        GetMonitoringVisit()
        OnSetControlValues()
        Me.btnOK.Visible = False
        Me.btnCancel.Visible = False
        Me.uccDateOfVisit.Enabled = False
        Me.chkPhysicallyOnsite.Enabled = False
        Me.chkRecommendComplianceBuy.Enabled = False
        Me.cboVisitingStaffMember.Enabled = False
        Me.chkSendLetter.Enabled = False

        Me.lstDenialReasonsReadonly.SelectionMode = SelectionMode.None
        Me.lstDenialReasonsReadonly.BackColor = SystemColors.Control
        Me.lstDenialReasonsReadonly.ForeColor = SystemColors.GrayText

        Me.dgAreasForMonitoringTraining.ReadOnly = True
        Me.dgRepresentativesInterviewed.ReadOnly = True
        Me.txtComments.Enabled = False

        Me.dgAreasForMonitoringTraining.TabStop = False
        Me.dgRepresentativesInterviewed.TabStop = False
        'Set checkbox and combobox stuff
        Me.chkAssignHighRisk.Checked = mMonitoringVisit.ApplyHighRiskCriteria
        If Me.chkAssignHighRisk.Checked Then
            Me.cboHighRiskReasons.Enabled = True
        End If
        Try
            Me.cboHighRiskReasons.SelectedValue = mMonitoringVisit.HighRiskCriteriaId
        Catch ex As Exception
            Me.cboHighRiskReasons.SelectedValue = -1
            Me.cboHighRiskReasons.SelectedValue = -1
        End Try
        Me.chkAssignHighRisk.Enabled = False
        Me.cboHighRiskReasons.Enabled = False

        Me.AcceptButton = Me.btnClose
        Me.CancelButton = Me.btnClose

        If IsNothing(Me.cboVisitingStaffMember.SelectedItem) OrElse IsDBNull(CType(Me.cboVisitingStaffMember.SelectedItem, DataRowView).Item(1)) Then
            Me.btnPrint.Enabled = False
        End If

        ' OK and Cancel are hidden in view mode, so Print and Close move into their places.
        Me.btnPrint.Location = Me.btnOK.Location
        Me.btnClose.Location = Me.btnCancel.Location

    End Sub

#End Region

    ''' <summary>
    ''' Verify throws when any rule is broken. HandleException then reports it and the dialog stays
    ''' open, because DialogResult is only set after a successful save. In edit mode the loaded
    ''' visit is reused so its IDs and child collections carry into the save.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim mv As WIC.Vendor.MonitoringVisit = New WIC.Vendor.MonitoringVisit
        Dim violations As WIC.Vendor.Violations = New WIC.Vendor.Violations
        Dim followupActivities As WIC.Vendor.FollowupActivities = New WIC.Vendor.FollowupActivities
        Me.Cursor = Cursors.WaitCursor
        Try
            'Verify fields are valid
            Verify()

            'Set values to be saved
            If IsEdit Then
                mv = mMonitoringVisit
            End If

            mv.MonitorResourceID = CInt(Me.cboVisitingStaffMember.SelectedValue)
            mv.VisitDate = CDate(Me.uccDateOfVisit.Value)
            mv.IsComplianceBuyRecommended = Me.chkRecommendComplianceBuy.CheckState
            mv.IsOnsite = Me.chkPhysicallyOnsite.CheckState
            mv.Comments = Me.txtComments.Text
            mv.VendorId = mVendorInfo.Vendor.VendorId
            mv.CreateUserId = CType(WIC.[Shared].Security.ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name
            mv.ModifyUserId = CType(WIC.[Shared].Security.ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name
            ' Syncs the stored reasons with the list selection. Selected codes not yet stored are
            ' added, and stored codes that are not selected are removed. For example, stored A and
            ' B with B and C selected ends as B and C.
            If Me.lstDenialReasons.SelectedItems.Count > 0 Then
                Dim ReasonsForVisit As WIC.Vendor.MonitoringVisitReasons = mv.ReasonsForVisit

                Dim tList As ListBox.ObjectCollection = Me.lstDenialReasons.Items
                Dim sList As ListBox.SelectedObjectCollection = Me.lstDenialReasons.SelectedItems

                For i As Integer = 0 To tList.Count - 1
                    If sList.Contains(tList(i)) Then
                        Dim fFound As Boolean = False
                        For j As Integer = 0 To ReasonsForVisit.Count - 1
                            If ReasonsForVisit(j).ReasonCode = tList(i).externalid Then
                                fFound = True
                                Exit For
                            End If
                        Next

                        If Not fFound Then
                            ReasonsForVisit.Add(New WIC.Vendor.MonitoringVisitReason With {.ReasonCode = tList(i).ExternalId})
                        End If
                    Else
                        Dim fFound As Boolean = False
                        Dim index As Integer = 0
                        For index = 0 To ReasonsForVisit.Count - 1
                            If (ReasonsForVisit(index).ReasonCode = tList(i).externalid) Then
                                fFound = True
                                Exit For
                            End If
                        Next
                        If (fFound) Then
                            ' Exit For leaves index on the matching reason, so exactly that entry
                            ' is removed.
                            ReasonsForVisit.RemoveAt(index)
                        End If

                    End If
                Next
            End If


            ' Outside add mode the representatives are rebuilt from the grid. Rows read from the
            ' visit keep their IDs through hidden column 3, while rows typed in have DBNull there
            ' and get no ID.
            If Not IsAdd Then
                mv.RepsInterviewed.Clear()
            End If

            For intRow As Integer = 0 To Me.dgRepresentativesInterviewed.DataSource.Count - 1
                Dim interviewedRep As New WIC.Vendor.InterviewedRep
                If Not IsAdd AndAlso Me.dgRepresentativesInterviewed.Item(intRow, 3) IsNot System.DBNull.Value Then
                    interviewedRep.InterviewedRepId = CInt(Me.dgRepresentativesInterviewed.Item(intRow, 3))
                End If

                If Me.dgRepresentativesInterviewed.Item(intRow, 0) IsNot System.DBNull.Value Then
                    interviewedRep.Title = CStr(Me.dgRepresentativesInterviewed.Item(intRow, 0))
                End If

                If Me.dgRepresentativesInterviewed.Item(intRow, 1) IsNot System.DBNull.Value Then
                    interviewedRep.FirstName = CStr(Me.dgRepresentativesInterviewed.Item(intRow, 1))
                End If
                If Me.dgRepresentativesInterviewed.Item(intRow, 2) IsNot System.DBNull.Value Then
                    interviewedRep.LastName = CStr(Me.dgRepresentativesInterviewed.Item(intRow, 2))
                End If
                mv.RepsInterviewed.Add(interviewedRep)
            Next

            'High Risk
            mv.ApplyHighRiskCriteria = Me.chkAssignHighRisk.Checked
            ' A cleared combo saves criterion 0.
            mv.HighRiskCriteriaId = CInt(If(Me.cboHighRiskReasons.SelectedIndex = -1, 0, Me.cboHighRiskReasons.SelectedValue))

            ' In edit mode the grid is bound to mMonitoringVisit.AreasMonitored, so edits are
            ' already on the saved object, and only add mode must copy the new areas into the
            ' visit.
            For intRow As Integer = 0 To Me.dgAreasForMonitoringTraining.DataSource.Count - 1
                Dim monitoringArea As WIC.Vendor.MonitoringArea = CType(Me.dgAreasForMonitoringTraining.DataSource(intRow), WIC.Vendor.MonitoringArea)

                If IsAdd Then mv.AreasMonitored.Add(monitoringArea)


                ' Each abuse-noted row yields an abuse for its monitor area. In edit mode this
                ' happens only if the area has no AbuseId yet, so an abuse already recorded is not
                ' added again.
                If CBool(Me.dgAreasForMonitoringTraining.Rows(intRow).Cells.Item(dgMACols.AbuseNoted).Value) Then
                    Dim anAbuse As New WIC.Vendor.Abuse
                    anAbuse.VendorId = mVendorInfo.Vendor.VendorId
                    anAbuse.MonitorAreaID = monitoringArea.DescriptionCode
                    'don't save an abuse that already exists
                    If IsAdd Then
                        mv.Abuses.Add(anAbuse)
                    ElseIf IsEdit AndAlso monitoringArea.AbuseId = 0 Then
                        mv.Abuses.Add(anAbuse)
                    End If
                End If
                ' A violation is built only when ViolationFound is ticked and the area has a type
                ' ID. Its category and code come from the active violation type, and its points
                ' come from the row. In edit mode a violation already recorded for the area is not
                ' re-added, and only its points are updated.
                If monitoringArea.ViolationFound And monitoringArea.ViolationTypeID <> "" Then
                    Dim vtcIndex As String = monitoringArea.ViolationTypeID
                    Dim ViolationType As WIC.Vendor.ViolationType = mViolationTypes.GetItemByID(vtcIndex)
                    Dim aViolation As New WIC.Vendor.Violation
                    aViolation.VendorId = mVendorInfo.Vendor.VendorId
                    Dim AuthMan As New WIC.[Shared].Security.AuthenticationManager()
                    aViolation.UserId = AuthMan.CurrentUser.UserId
                    aViolation.Category = ViolationType.Category
                    aViolation.ViolationTypeCode = ViolationType.ViolationTypeId
                    aViolation.IdentifiedDate = CDate(Me.uccDateOfVisit.Text)
                    aViolation.OccurredDate = Now
                    aViolation.MonitoringArea = CStr(True)
                    aViolation.ViolationSource = "Vendor Monitoring"
                    aViolation.SanctionPoints = CInt(monitoringArea.SanctionPoints)
                    If IsAdd Then
                        mv.Violations.Add(aViolation)
                    ElseIf IsEdit Then
                        If monitoringArea.ViolationId = 0 Then
                            mv.Violations.Add(aViolation)
                        Else
                            Dim existingViolation As WIC.Vendor.Violation = mv.Violations.GetViolationByTypeCode(vtcIndex)
                            existingViolation.SanctionPoints = aViolation.SanctionPoints
                        End If
                    End If

                End If
            Next


            ' A ParentId of 0 saves the visit as a new event. Any other value saves it as a
            ' followup of that parent. Either call returns the occurrence that replaces
            ' mOccurence.
            If ParentId = 0 Then

                mOccurence = WIC.ServiceAgents.Instance.VendorServicesAgent.SaveMonitoringVisitEvent(mOccurence.StartDate, mOccurence.Description, CStr(mOccurence.Type), mv)
            Else
                mOccurence = WIC.ServiceAgents.Instance.VendorServicesAgent.SaveMonitoringVisitFollowup(mOccurence.StartDate, ParentId, ParentIsAnEvent, mOccurence.OccurenceID, "", mv)
            End If

            ' The letter is offered only after the save call has returned.
            If chkSendLetter.Checked Then
                ShowLetter(mv, True)
            End If

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            violations = Nothing
            mv = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Fetches one abuse as XML and translates it. An empty response or a failed call returns
    ''' Nothing, and OnSetControlValues skips Nothing results.
    ''' </summary>
    Private Function GetAbuseByID(ByVal abuseId As Integer) As WIC.Vendor.Abuse
        Dim translator As DRALENIA.BPDS.DataAccess.Translator = mTranslator
        Dim theAbuse As WIC.Vendor.Abuse = Nothing
        Dim response As String = String.Empty

        Try
            response = WIC.ServiceAgents.ServiceInstance.VendorServices.GetAbuse(abuseId)
            If response.Length > 0 Then
                theAbuse = New WIC.Vendor.Abuse
                If translator Is Nothing Then translator = New DRALENIA.BPDS.DataAccess.Translator
                translator.fromXML(response, theAbuse)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If Not translator Is Nothing Then
                translator = Nothing
            End If
        End Try

        Return theAbuse
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Reopens the letter for the loaded visit in view mode, without creating a new activity.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not mMonitoringVisit Is Nothing Then
                ShowLetter(mMonitoringVisit, False)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Setting Handled to True discards the keystroke, so only characters that IsNameValid accepts
    ''' reach the title and first-name cells.
    ''' </summary>
    Private Sub dgRepresentativesInterviewed_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = Not WIC.Common.Utilities.IsNameValid(AscW(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Like the other name filter, but '#' is also accepted for the last name.
    ''' </summary>
    Private Sub InterviewedLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = (Not WIC.Common.Utilities.IsNameValid(AscW(e.KeyChar)) AndAlso Not e.KeyChar = "#"c)
    End Sub

    ''' <summary>
    ''' Unchecking clears the chosen criterion, so btnOK saves 0 and Verify does not ask for a
    ''' reason.
    ''' </summary>
    Private Sub chkAssignHighRisk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAssignHighRisk.CheckedChanged
        Try
            If Me.chkAssignHighRisk.Checked Then
                Me.cboHighRiskReasons.Enabled = True
            Else
                Me.cboHighRiskReasons.SelectedIndex = -1
                Me.cboHighRiskReasons.SelectedIndex = -1
                Me.cboHighRiskReasons.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Each value set inside this handler raises CellValueChanged again while mLoaded is True, so
    ''' the rules cascade. For example, unticking AbuseNoted clears ViolationFound, and that nested
    ''' call resets the row's points to the default. Finally the row's locks are recomputed from its
    ''' new values.
    ''' </summary>
    Private Sub dgAreasForMonitoringTraining_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgAreasForMonitoringTraining.CellValueChanged
        If Not mLoaded Then Exit Sub
        Try

            RadioButtonCheckboxColumns(e.ColumnIndex, e.RowIndex)

            Select Case e.ColumnIndex
                Case Me.dgAreasForMonitoringTraining.Columns.Item("AbuseNoted").Index
                    If Me.dgAreasForMonitoringTraining.Rows(e.RowIndex).Cells.Item("AbuseNoted").Value = False Then
                        Me.dgAreasForMonitoringTraining.Rows(e.RowIndex).Cells.Item("ViolationFound").Value = False
                    End If

                Case Me.dgAreasForMonitoringTraining.Columns.Item("ViolationFound").Index

                    If Me.dgAreasForMonitoringTraining.Rows(e.RowIndex).Cells.Item("ViolationFound").Value = False Then
                        SetGridSanctionPointsToDefault(e.RowIndex)
                    End If

            End Select
            RowEnableDisable(Me.dgAreasForMonitoringTraining.Rows(e.RowIndex))


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mLoaded = True
        End Try

    End Sub


    ''' <summary>
    ''' Makes OK, AbuseNoted, TechAsstGiven and NotAudited behave like radio buttons: ticking one
    ''' clears the other three. The check at the end re-ticks NotAudited whenever all four end up
    ''' clear. For example, unticking OK on its own leaves Not Audited ticked.
    ''' </summary>
    Private Sub RadioButtonCheckboxColumns(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)

        Select Case ColumnIndex
            Case Me.dgAreasForMonitoringTraining.Columns.Item("OK").Index
                If CBool(Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item(ColumnIndex).Value) = True Then
                    Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("AbuseNoted").Value = False
                    Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("TechAsstGiven").Value = False
                    Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("NotAudited").Value = False
                End If

            Case Me.dgAreasForMonitoringTraining.Columns.Item("AbuseNoted").Index
                If CBool(Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item(ColumnIndex).Value) = True Then
                    Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("OK").Value = False
                    Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("TechAsstGiven").Value = False
                    Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("NotAudited").Value = False
                End If
            Case Me.dgAreasForMonitoringTraining.Columns.Item("TechAsstGiven").Index
                If CBool(Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item(ColumnIndex).Value) = True Then
                    Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("OK").Value = False
                    Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("AbuseNoted").Value = False
                    Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("NotAudited").Value = False
                End If

            Case Me.dgAreasForMonitoringTraining.Columns.Item("NotAudited").Index
                If CBool(Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item(ColumnIndex).Value) = True Then
                    Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("OK").Value = False
                    Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("AbuseNoted").Value = False
                    Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("TechAsstGiven").Value = False
                Else
                    If Me.dgAreasForMonitoringTraining.IsCurrentCellInEditMode Then
                        ' Its commit re-raises CellValueChanged for the unchanged value under Mono: ignored (mLoaded is set again in the handler's Finally).
                        mLoaded = False
                        Me.dgAreasForMonitoringTraining.EndEdit()
                    End If
                End If
        End Select
        ' This fallback keeps every row at exactly one outcome after any click, which the
        ' one-outcome check in Verify relies on.
        If Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("OK").Value = False AndAlso Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("TechAsstGiven").Value = False AndAlso Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("NotAudited").Value = False AndAlso Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("AbuseNoted").Value = False Then
            Me.dgAreasForMonitoringTraining.Rows(RowIndex).Cells.Item("NotAudited").Value = True
        End If
    End Sub
    Private Sub dgAreasForMonitoringTraining_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgAreasForMonitoringTraining.CurrentCellDirtyStateChanged
        Try
            Dim AreasDG As DataGridView = DirectCast(sender, DataGridView)
            Dim ColIndex As Integer = AreasDG.CurrentCellAddress.X
            'If the current cell is a checkbox column, then force the checkbox state to commit.
            'Producing an immediate action on check/uncheck instead of requiring the cell to lose focus first.
            If AreasDG.Columns(ColIndex).CellType.Name = GetType(DataGridViewCheckBoxCell).Name AndAlso AreasDG.IsCurrentCellDirty Then
                AreasDG.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Locks and greys every cell in the row, including the outcome checkboxes.
    ''' </summary>
    Private Sub DisableRow(ByVal R As DataGridViewRow)
        For Each C As DataGridViewColumn In dgAreasForMonitoringTraining.Columns
            DisableEnableCell(R, C.Name, False)
        Next

    End Sub

    ''' <summary>
    ''' Locking and look change together, so a grey cell is always read-only and a white one
    ''' editable here.
    ''' </summary>
    Private Sub DisableEnableCell(ByVal R As DataGridViewRow, ByVal ColName As String, ByVal Enable As Boolean)
        If Enable Then
            R.Cells(ColName).ReadOnly = False
            R.Cells(ColName).Style = StyleNorm

        Else
            R.Cells(ColName).ReadOnly = True
            R.Cells(ColName).Style = StyleRO

        End If

    End Sub

    ''' <summary>
    ''' ViolationFound is editable only when AbuseNoted is ticked, the row's type ID is neither ""
    ''' nor "0", and the NVA screen is not open. SanctionPoints additionally needs ViolationFound
    ''' ticked and the override permission. For example, AbuseNoted ticked with type "7" unlocks
    ''' ViolationFound, while the points stay locked until ViolationFound is ticked. Inactive areas
    ''' are then locked whole, which overrides both results.
    ''' </summary>
    Private Sub RowEnableDisable(ByVal R As DataGridViewRow)

        Dim EnableSanctionPoints, EnableViolationFound As Boolean
        Dim AbuseNoted As Boolean = CBool(R.Cells(dgMACols.AbuseNoted).Value)
        Dim ViolationFound As Boolean = CBool(R.Cells(dgMACols.ViolationFound).Value)
        Dim HasVTID As Boolean = CBool((R.Cells(dgMACols.ViolationTypeID).Value <> "") And _
                                       (R.Cells(dgMACols.ViolationTypeID).Value <> "0"))
        Dim IsActive As Boolean = CBool(R.Cells(dgMACols.Active).Value)

        EnableViolationFound = AbuseNoted And HasVTID And Not IsNVAScreen
        DisableEnableCell(R, dgMACols.ViolationFound, EnableViolationFound)
        EnableSanctionPoints = ViolationFound And mHasPermissionToOverride And Not IsNVAScreen
        DisableEnableCell(R, dgMACols.SanctionPoints, EnableSanctionPoints)


        If Not IsActive Then
            DisableRow(R)
        End If

    End Sub

    Private Sub dgAreasForMonitoringTraining_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgAreasForMonitoringTraining.CellBeginEdit
        Try
            ' Each edit of a sanction point cell sets up its up-down cell: whole numbers from 0 to
            ' 1000, starting from the cell's current value.
            If e.ColumnIndex = Me.dgAreasForMonitoringTraining.Columns.Item("SanctionPoints").Index Then

                ' The current points are read before the cell is touched, to seed a new up-down
                ' cell if one is needed.
                Dim sp As Integer = CType(dgAreasForMonitoringTraining.Rows(e.RowIndex).Cells.Item(e.ColumnIndex).Value, Integer)

                ' The row's up-down cell is set up afresh rather than swapped (Mono's grid goes on editing the cell it began
                ' with, so a swapped-out cell took the number typed and the row kept its old points).
                Dim msp As WIC.Windows.Common.NumericUpDownCell = TryCast(dgAreasForMonitoringTraining.Rows(e.RowIndex).Cells.Item(e.ColumnIndex), WIC.Windows.Common.NumericUpDownCell)
                ' A row whose points cell is not an up-down cell gets a new one that starts at the
                ' current points.
                If msp Is Nothing Then msp = New WIC.Windows.Common.NumericUpDownCell() With {.Value = sp}
                msp.DecimalPlaces = 0D
                msp.Increment = 1D
                msp.Maxvalue = 1000D
                msp.Minvalue = 0D
                msp.FormatString = "0"

                If dgAreasForMonitoringTraining.Rows(e.RowIndex).Cells.Item("SanctionPoints") IsNot msp Then dgAreasForMonitoringTraining.Rows(e.RowIndex).Cells.Item("SanctionPoints") = msp

                ' StyleNorm shows the cell as editable while it is being edited.
                dgAreasForMonitoringTraining.Rows(e.RowIndex).Cells.Item("SanctionPoints").Style = StyleNorm

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

End Class
