' Shows the household list passed in through Households in a grid, lets the user pick one
' household and an address change reason, and saves that choice through the participant services
' agent. On load the reason combo is filled, the grid's table style is rebuilt, and
' PopulateHouseholdGrid rewrites each household's city, telephone and authorized representative
' fields into display text before binding. The OK button runs Verify, reloads the chosen household
' by its ID, saves it with the reason, and leaves the reloaded list in Households and index 0 in
' SelectedIndex for the caller. The authorized representative button edits a freshly loaded
' household and, on OK, replaces the whole grid list with it.
Imports WIC.Common
Imports WIC.LocalCache
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.Common
Imports DRALENIA.BPDS

Public Class frmHouseholdSelect

#Region "Member Variables"
    ''' <summary>
    ''' List bound to the grid. It is replaced by a service reload when OK or an accepted authorized
    ''' representative edit runs, so after the dialog closes it may hold only the chosen household.
    ''' </summary>
    Private mHouseholds As WIC.Participant.Households
    ''' <summary>
    ''' Set to Households in PopulateHouseholdGrid and to the reloaded list in btnAuthRep_Click,
    ''' where it carries the household handed to the edit form.
    ''' </summary>
    Private mHouseholdsCopy As WIC.Participant.Households
    Private mStateWicId As String
    ''' <summary>
    ''' Grid row of the chosen household while OK or btnAuthRep runs; OK leaves it at 0 to index the
    ''' reloaded list.
    ''' </summary>
    Private mSelectedIndex As Integer

#End Region
#Region "Constants"
    Const FormTitle As String = "Select Existing Household"
    ''' <summary>
    ''' Must match the bound list's name for the DataGrid to apply the table style built in
    ''' AddHouseholdGrid.
    ''' </summary>
    Const TableMappingName As String = "Households"
    ''Width of columns to be displayed in the household grid
    Const HouseholdIdColumnWidth As Integer = 90
    Const AddressColumnWidth As Integer = 125
    Const CityColumnWidth As Integer = 125
    Const TelephoneColumnWidth As Integer = 180
    Const AuthRepColumnWidth As Integer = 180
    ''Name of columns to be displayed in the household grid
    Const HouseholdIdColumnName As String = "HouseholdId"
    Const AddressColumnName As String = "Address"
    ''' <summary>
    ''' Shown as City because PopulateHouseholdGrid overwrites this code with the matching
    ''' municipality name.
    ''' </summary>
    Const CityColumnName As String = "LegalMunicipalityCode"
    Const TelephoneColumnName As String = "Telephone1"
    ''' <summary>
    ''' Shows the full name because PopulateHouseholdGrid replaces the first name with the formatted
    ''' "Last, First M." text.
    ''' </summary>
    Const AuthRepColumnName As String = "AuthRepFirstName"

    ''Display names for columns on the household grid
    Const HouseholdIdDisplayName As String = "Household ID"
    Const AddressDisplayName As String = "Address"
    Const CityDisplayName As String = "City"
    Const TelephoneDisplayName As String = "Telephone"
    Const AuthRepDisplayName As String = "Authorized Representative"
#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Properties"

    Public Property Households() As WIC.Participant.Households
        Get
            Return mHouseholds
        End Get
        Set(ByVal Value As WIC.Participant.Households)
            mHouseholds = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property
    Public Property SelectedIndex() As Integer
        Get
            Return mSelectedIndex
        End Get
        Set(ByVal Value As Integer)
            mSelectedIndex = Value
        End Set
    End Property

#End Region

#Region "Private Methods"


    '/============================================================================
    '/ Method Name:     LoadReasonChange
    '/
    '/ Input:           dictionary type code ID
    '/ Output
    '/ Action:          Load the reason for name change from dictionary 
    '/ Written:         3/11/2003
    '/============================================================================
    Private Sub LoadReasonChange()
        Dim alItems As DictionaryListItems

        Try
            ' Address change reasons from the dictionary; their ExternalID becomes the reason code
            ' sent to SaveHouseholdChange in btnOK_Click.
            alItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.AddressChangeReason, True, False)

            ' set combo box code
            alItems.Sort("SortValue", SortDirection.Ascending)
            With cboReason
                ' A new BindingContext keeps the combo's current position separate from other
                ' controls bound through the form's context.
                .BindingContext = New BindingContext
                .DataSource = alItems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' No reason is preselected, so Verify fails until the user picks one.
                .SelectedIndex = -1

            End With
            alItems = Nothing
        Catch ex As System.Exception
            '' Forward the exception to the caller
            Throw (ex)
        End Try

    End Sub
    '/============================================================================
    '/ Method Name:     ClearDataGrid
    '/
    '/ Input:           none
    '/ Output
    '/ Action:          clear data grid style 
    '/ Written:         3/11/2003
    '/============================================================================
    Private Sub ClearDataGrid()

        ' Runs before AddHouseholdGrid so the table style collection starts empty and the new
        ' style is the only one for its mapping name.
        Try
            'First clear the data source to force Binding to clear
            dgHouseholdChangeHis.DataSource = Nothing

            ''Next Clear the TableStyles collection
            dgHouseholdChangeHis.TableStyles.Clear()

        Catch ex As System.Exception
            Throw (ex)
        End Try
    End Sub
    '/============================================================================
    '/ Method Name:     AddHouseholdGrid
    '/
    '/ Input:           none
    '/ Output
    '/ Action:          add columns to the date grig style
    '/ Written:         3/11/2003
    '/============================================================================
    Private Sub AddHouseholdGrid()
        'Used to apply column styles to grid
        Dim tableStyle As New DataGridTableStyle

        Try
            tableStyle.RowHeadersVisible = False
            ' Ties this style to the bound Households list; the column names below are property
            ' names on each Household.
            tableStyle.MappingName = TableMappingName

            'Add columns to the DataGridTable for Householdsin order of appearance
            Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, HouseholdIdColumnName, HouseholdIdDisplayName, _
                                                Me.HouseholdIdColumnWidth, "", HorizontalAlignment.Left, False)
            Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, AddressColumnName, AddressDisplayName, _
                                                AddressColumnWidth, "", HorizontalAlignment.Left, False)
            Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, CityColumnName, CityDisplayName, _
                                                CityColumnWidth, "", HorizontalAlignment.Left, False)
            Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, TelephoneColumnName, TelephoneDisplayName, _
                                                TelephoneColumnWidth, "", HorizontalAlignment.Left, False)
            Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, AuthRepColumnName, AuthRepDisplayName, _
                                                 AuthRepColumnWidth, "", HorizontalAlignment.Left, False)
            dgHouseholdChangeHis.TableStyles.Add(tableStyle)
            ' With navigation off, the grid shows only the household rows and offers no links to
            ' child lists.
            dgHouseholdChangeHis.AllowNavigation = False
            tableStyle = Nothing
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    '/============================================================================
    '/ Method Name:     PopulateHouseholdGrid
    '/
    '/ Input:           none
    '/ Output
    '/ Action:          populate data grid with mHousehold 
    '/ Written:         3/11/2003
    '/============================================================================
    Private Sub PopulateHouseholdGrid()
        ' Formats the Household objects in the list themselves, so it is only run on unformatted
        ' data: the initial list on load, or a freshly reloaded list after an authorized
        ' representative edit. Running it twice on one list would reformat already formatted
        ' values.
        Dim aReferenceData As New LocalReferenceData
        Dim aLegalMunicipalitiesAll As New Utilities.LegalMunicipalities
        Dim aFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim aLegalMunicipality As Utilities.LegalMunicipality
        Dim aLegalMunicipalities As Utilities.LegalMunicipalities

        mHouseholdsCopy = Households
        '' Retrieve the list of legal municipalities that match the household Countycode 
        aReferenceData.GetData(LocalReferenceData.TableEnum.LegalMunicipalities, Utilities.Mapping.LegalMunicipalityMapping.GetMappings, aLegalMunicipalitiesAll, Nothing, False)
        Try

            ' GetData loads every legal municipality once before the loop; each household then
            ' narrows that set to its own county.
            For Each mHousehold As WIC.Participant.Household In Households
                ' Search combines all filters with And, so the filter list is rebuilt at the end
                ' of every pass. Otherwise a second household's county would be added to the
                ' first's and match nothing unless both counties are equal.
                aFilters.Add(New Filter("CountyCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, mHousehold.CountyCode), ComparerType.And)
                aLegalMunicipalities = CType(aLegalMunicipalitiesAll.Search(aFilters), Utilities.LegalMunicipalities)

                '' Need to convert the legalMunicipalityCode (aka Zipcode) for the household to the Name, which is the city
                For Each aLegalMunicipality In aLegalMunicipalities
                    ' If no municipality in the county has this ID, the household keeps its raw
                    ' code and the City column shows that code.
                    If aLegalMunicipality.LegalMunicipalityId = mHousehold.LegalMunicipalityCode Then
                        mHousehold.LegalMunicipalityCode = aLegalMunicipality.Name
                        Exit For
                    End If
                Next

                '' Format the Phone number
                If mHousehold.Telephone1 <> String.Empty Then
                    Dim myPhone As String
                    myPhone = mHousehold.Telephone1
                    ' Takes the first three, middle three and last four characters, so
                    ' "1234567890" becomes "123-456-7890". There is no length check, so a
                    ' five-character value "12345" becomes "123-45-2345" as the parts overlap.
                    myPhone = String.Format("{0}-{1}-{2}", Microsoft.VisualBasic.Left(myPhone, 3), Microsoft.VisualBasic.Mid(myPhone, 4, 3), Microsoft.VisualBasic.Right(myPhone, 4))
                    mHousehold.Telephone1 = myPhone
                End If

                '' Format the Name
                If mHousehold.AuthRepFirstName <> String.Empty Then
                    Dim myName As String
                    ' Last "Last", first "First" and middle "M" give "Last, First M."; without a
                    ' middle initial the period is dropped. A household with an empty first name
                    ' stays empty, which Verify reads as having no representative.
                    If mHousehold.AuthRepMiddleInitial <> String.Empty Then
                        myName = mHousehold.AuthRepLastName & ", " & mHousehold.AuthRepFirstName & " " & mHousehold.AuthRepMiddleInitial & "."
                    Else
                        myName = mHousehold.AuthRepLastName & ", " & mHousehold.AuthRepFirstName
                    End If
                    mHousehold.AuthRepFirstName = myName
                End If
                ' Fresh filters for the next household, as explained above.
                aFilters = New DRALENIA.BPDS.DataAccess.Filters
            Next
            aFilters = Nothing
            aReferenceData = Nothing

            ' Sorting by ID before binding fixes the row order that the button handlers rely on
            ' when they use the grid row number as a list index.
            Households.Sort(HouseholdIdColumnName, SortDirection.Ascending)
            dgHouseholdChangeHis.DataSource = Households
            ' Selects the first row only when one exists.
            If Households.Count > 0 Then
                dgHouseholdChangeHis.Select(0)
            End If
            dgHouseholdChangeHis.Refresh()

        Catch ex As System.Exception
            Throw (ex)
        Finally
            '' Clean-Up
            aLegalMunicipalities = Nothing
        End Try
    End Sub
    '/============================================================================
    '/ Method Name:     Verify
    '/
    '/ Input:           none
    '/ Output
    '/ Action:          verify input 
    '/ Written:         3/11/2003
    '/============================================================================
    Private Sub Verify()
        Dim resources As New ResourceManager
        Dim aHousehold As New WIC.Participant.Household
        Dim aRules As New Rules
        Dim RowNum As Integer
        Dim aHouseholdSelected As Boolean
        Dim aRowSelected As Boolean

        ' Every failed check is collected in aRules and thrown together as one
        ' FormVerificationException from the Finally block, so the caller sees all problems at
        ' once. Any unexpected error inside is turned into a failing rule carrying its message.
        Try
            aRules.Clear()
            ClearHalo()
            ''This is added as a test to your modification to the Handle Exist 
            ''screen with the hope that resolves intermittent problem with Verify button
            ''This problem was that the grids value is null or default

            If Households.Count > 0 Then
                ' Only the grid's current row is checked; with an empty list both grid checks are
                ' skipped and only the reason is verified.
                aRowSelected = False
                For RowNum = 0 To Households.Count - 1
                    ' determine if this row is the data grid's current row
                    If RowNum = dgHouseholdChangeHis.CurrentCell.RowNumber Then
                        ''get the selected row 
                        aRowSelected = True
                        If Not aRowSelected Then Exit For
                        aHousehold = Households(RowNum)
                        ' AuthRepFirstName holds the formatted name here. It stays empty only when
                        ' the household had no first name, so an empty value means no
                        ' representative.
                        If aHousehold.AuthRepFirstName = "" Then
                            aHouseholdSelected = False
                        Else
                            aHouseholdSelected = True
                        End If
                        Exit For
                    End If
                Next
                If Not aRowSelected Then
                    aRules.Add(Rule.LevelTypeEnum.Fail, resources.GetString(10032).Replace("{Control Label}", "HouseholdChangeHistory"), "", "HouseholdChangeHistory")
                End If
                ' aHouseholdSelected starts False, so when no row matches the current cell both
                ' the row rule and this rule are added.
                If Not aHouseholdSelected Then
                    aRules.Add(Rule.LevelTypeEnum.Fail, "An Authorized Representative is required for the selected Household.", "", "HouseholdChangeHistory")
                End If
            End If
            ''
            ' verify reason for change
            If cboReason.SelectedIndex = -1 Then
                ' Message 10122 has the combo's Tag put in place of its label; the Tag also names
                ' the control the rule points to.
                aRules.Add(Rule.LevelTypeEnum.Fail, _
                    resources.GetString(10122).Replace("{Control Label}", CStr(cboReason.Tag)), "", CStr(cboReason.Tag))
            End If

        Catch ex As Exception
            aRules.Add(Rule.LevelTypeEnum.Fail, ex.Message, "", "")
        Finally
            If aRules.Count > 0 Then
                Throw New FormVerificationException(aRules)
            End If
            resources = Nothing
            aRules = Nothing
        End Try
    End Sub

#End Region

#Region "Event Code"

    '   '/============================================================================
    '   '/ Method Name:     frmSelectExistingHousehold_Load
    '   '/
    '   '/ Input:           sender, e
    '   '/ Output
    '   '/ Action:          This procedure is processed when the form loads.
    '   '/ Written:         3/11/2003
    '   '/============================================================================
    Private Sub frmSelectExistingHousehold_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"

        Dim aResourceMgr As New ResourceManager

        ' Order matters: the grid style must exist before the list is bound. The authorized
        ' representative button is enabled only if every step succeeds; a failure is reported
        ' through HandleException and leaves the form open.
        Try
            Me.Icon = aResourceMgr.GetIcon(4003)
            Me.Text = FormTitle
            LoadReasonChange()
            ClearDataGrid()
            AddHouseholdGrid()
            PopulateHouseholdGrid()
            btnAuthRep.Enabled = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            aResourceMgr = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Me.Cursor = Cursors.WaitCursor
        Dim aFindForm As New frmHouseholdFind

        Try
            With aFindForm
                .StateWicId = StateWicId
                ' The find dialog is modal and disposed right after it closes; nothing from it is
                ' read back into this form's list.
                .ShowDialog()
                .Dispose()
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim aHouseholdChanged As New WIC.Participant.Household

        Try

            ' Verify throws on any failed check, which skips the save and the OK result;
            ' HandleException reports it and the form stays open.
            Verify()
            ' The current row number indexes mHouseholds directly, relying on the grid rows being
            ' in the order of the sorted bound list.
            mSelectedIndex = dgHouseholdChangeHis.CurrentCell.RowNumber

            ''get the selected row from the data grid
            Households = ServiceAgents.Instance.ParticipantServicesAgent().GetExistingHouseholds(mHouseholds(mSelectedIndex).HouseholdId, String.Empty)
            ' The reloaded list holds only that household.
            mSelectedIndex = 0

            ''set aHouseholdChanged = Households in order to save

            aHouseholdChanged = Households(mSelectedIndex)
            '' Save the Household
            aHouseholdChanged = ServiceAgents.Instance.ParticipantServicesAgent().SaveHouseholdChange(StateWicId, aHouseholdChanged, CStr(cboReason.SelectedValue))
            ' When the save returns Nothing, the reloaded, unsaved household stays in the list,
            ' but the dialog still closes with OK.
            If Not aHouseholdChanged Is Nothing Then
                Households()(mSelectedIndex) = aHouseholdChanged
            End If
            ' Setting DialogResult closes the modal form and signals the caller to read Households
            ' and SelectedIndex.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            aHouseholdChanged = Nothing
        End Try
    End Sub


#End Region

    Private Sub btnAuthRep_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAuthRep.Click
        Me.Cursor = Cursors.WaitCursor
        Dim aHouseholdEdit As New frmHouseholdNewRep

        ' mSelectedIndex here is taken from the grid's current row.
        Try
            ' The household is reloaded by ID so the edit form works on raw data rather than the
            ' display text written into the grid list.
            mSelectedIndex = dgHouseholdChangeHis.CurrentCell.RowNumber
            mHouseholdsCopy = ServiceAgents.Instance.ParticipantServicesAgent().GetExistingHouseholds(mHouseholds(mSelectedIndex).HouseholdId, String.Empty)
            aHouseholdEdit.Household = mHouseholdsCopy(0)
            If aHouseholdEdit.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' On OK the grid list becomes the reloaded list, which is then formatted and
                ' rebound. On Cancel the edited household is dropped and the grid is left as it
                ' was.
                Households = mHouseholdsCopy
                PopulateHouseholdGrid()
            End If
            aHouseholdEdit.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
