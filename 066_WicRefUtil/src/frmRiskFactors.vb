' Shows the active risk factor references in a read-only grid and lets a user with write access to
' the risk factor feature add, edit or delete them. On load, Initialize builds the grid columns
' and fills the lookup collections: WIC statuses and food packages from local reference data, age
' categories from the participant service XML, and breastfeeding amounts from the dictionary. Only
' then does DisplayData fetch the references and fill their description properties from those
' lookups, so that order must be kept. Add and edit pass the same lookup collections to
' frmUpdateRiskFactor as a modal dialog and write its result back into mRiskFactorReferences.
' Delete sends the selected reference to the service as XML. After each change the grid is rebound
' and the previous row index is restored when it still exists.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Imports WIC.Common
Imports WIC.Common.Exceptions
Imports WIC.Common.Environment.ServerInformation
Imports WIC.Common.Mapping

Imports WIC.Windows.Common

Imports WIC.LocalCache
Imports WIC.LocalCache.Dictionary

Imports WIC.Utilities
Imports WIC.ServiceAgents

Imports WIC.Shared

Imports WIC.Participant

Imports WIC.Security
Imports WIC.FoodInstruments
#Region " frmRiskFactors - txml Description "
'******************************************************************************
'  Remarks:      Display all the available Risk Factors
'******************************************************************************
#End Region

Public Class frmRiskFactors
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Constants "
    Private Const FormTitle As String = "Risk Factors"

    ''' <summary>
    ''' Each MappingName must equal a property name on RiskFactorReference, because the grid column
    ''' reads that property. Each heading and width pair sizes that column in pixels.
    ''' </summary>
    Private Const RiskFactorIdColumnHeading As String = "Risk Factor ID"
    Private Const RiskFactorIdMappingName As String = "RiskFactorCode"
    Private Const RiskFactorIdColumnWidth As Integer = 85
    Private Const WicStatusColumnHeading As String = "WIC Category"
    Private Const WicStatusMappingName As String = "WicStatusDescription"
    Private Const WicStatusColumnWidth As Integer = 140
    Private Const AgeCategoryColumnHeading As String = "Age Category"
    Private Const AgeCategoryMappingName As String = "AgeCategoryDescription"
    Private Const AgeCategoryColumnWidth As Integer = 140
    Private Const PriorityColumnHeading As String = "Priority"
    Private Const PriorityMappingName As String = "PriorityCode"
    Private Const PriorityColumnWidth As Integer = 50
    Private Const HighRiskColumnHeading As String = "High Risk"
    Private Const HighRiskMappingName As String = "IsHighRiskChar"
    Private Const HighRiskColumnWidth As Integer = 75
    Private Const DescriptionColumnHeading As String = "Description"
    Private Const DescriptionMappingName As String = "Description"
    Private Const DescriptionColumnWidth As Integer = 200
    Private Const AssignmentMethodColumnHeading As String = "Assignment Method"
    Private Const AssignmentMethodMappingName As String = "AssignmentMethod"
    Private Const AssignmentMethodColumnWidth As Integer = 110
    Private Const DefaultFoodIdColumnHeading As String = "Default Food Package ID"
    Private Const DefaultFoodIdMappingName As String = "DefaultFoodPackageId"
    Private Const DefaultFoodIdColumnWidth As Integer = 120
    Private Const DFPPriorityColumnHeading As String = "DFP Priority"
    Private Const DFPPriorityMappingName As String = "DfpPriorityCode"
    Private Const DFPPriorityColumnWidth As Integer = 85
    Private Const DefaultAssesmentColumnHeading As String = "Default Assessment"
    Private Const DefaultAssesmentMappingName As String = "DefaultAssessment"
    Private Const DefaultAssesmentColumnWidth As Integer = 110
    Private Const DefaultPlanColumnHeading As String = "Default Plan"
    Private Const DefaultPlanMappingName As String = "DefaultPlan"
    Private Const DefaultPlanColumnWidth As Integer = 90
    Private Const AssignmentRestrictionColumnHeading As String = "Assignment Restriction"
    Private Const AssignmentRestrictionMappingName As String = "AssignmentRestriction"
    ''' <summary>
    ''' A width of 1 keeps this column bound while leaving it almost invisible in the grid.
    ''' </summary>
    Private Const AssignmentRestrictionColumnWidth As Integer = 1
#End Region

#Region " Attributes "
    ''' <summary>
    ''' Holds the row acted on by edit and delete. RemoveRiskFactorReference matches it by object
    ''' identity, so it must be the same instance that sits in mRiskFactorReferences.
    ''' </summary>
    Private mSelectedRiskFactorReference As New RiskFactorReference()
    ''' <summary>
    ''' The grid's data source. It is replaced wholesale by DisplayData and
    ''' RemoveRiskFactorReference, so the grid must be rebound after either one runs.
    ''' </summary>
    Private mRiskFactorReferences As New RiskFactorReferences()
    Private mResourceManager As New ResourceManager

    Private mUtil As WIC.Common.Utilities
    Private mAgeCategories As New AgeCategories

    ''' <summary>
    ''' Maps a breastfeeding amount ExternalID to its description. Filled in Initialize and read by
    ''' GetBFAmountDescription.
    ''' </summary>
    Private mdicBFA As New Dictionary(Of String, String)
    Private mWicStatuses As New WICStatuses
    Private mFoodPackages As New FoodPackages
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region " Form Events "
    Private Sub frmRiskFactors_Load( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        ' The help file is found by going one folder up from the application base directory into
        ' help.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"

        Try
            ' A fresh BindingContext gives the grid its own currency manager, so its current-row
            ' position is kept apart from other bindings on the form.
            dgRiskFactors.BindingContext = New BindingContext()

            ' Any failure while loading lookups or references ends here and is reported through
            ' HandleException. The form still opens, possibly with an empty or partial grid.
            Initialize()

        Catch ex As Exception

            HandleException(ex, Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub


    Private Sub frmRiskFactors_Closing( _
                    ByVal sender As Object, _
                    ByVal e As System.ComponentModel.CancelEventArgs) _
                    Handles MyBase.Closing


        Try

            ' Releases the collections when the form closes. No handler touches them after this
            ' point.
            mRiskFactorReferences = Nothing
            mSelectedRiskFactorReference = Nothing
            mResourceManager = Nothing

        Catch ex As Exception

            HandleException(ex, Text)

        End Try

    End Sub

    Private Sub btnDelete_Click( _
                        ByVal sender As Object, _
                        ByVal e As System.EventArgs) _
                        Handles btnDelete.Click
        Dim txmlString As String
        Dim translator As Translator
        Dim currentRowIndex As Integer

        Me.Cursor = Cursors.WaitCursor
        Try
            ' The same write-permission check on MODIFY_RISK_FACTOR guards add, edit, delete,
            ' double-click and Enter. The verb in the message array names the action the user was
            ' refused.
            If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                            AccessLevelTypeEnum.Write, FeatureTypeEnum.MODIFY_RISK_FACTOR) Then
                MsgBox(ResourceManager.GetString(ResourceManager.MessageIdEnum.PermissionInsufficient, _
                                New String() {"delete", "Risk Factor"}), MsgBoxStyle.Exclamation, Text)
            Else

                ' With no visible rows there is no current cell to delete, so nothing happens.
                If dgRiskFactors.VisibleRowCount > 0 Then

                    translator = New Translator

                    txmlString = String.Empty

                    translator.toXML(mRiskFactorReferences(dgRiskFactors.CurrentCell.RowNumber), txmlString)

                    ' DefaultButton2 makes No the default, so pressing Enter at the prompt does
                    ' not delete.
                    If MsgBox(mResourceManager.GetString(ResourceManager.MessageIdEnum.AreYouSureYouWantToDelete), MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Text) = MsgBoxResult.Yes Then

                        txmlString = ""

                        ' The row index is captured before the collection is rebuilt, so the
                        ' cursor can return to the same position afterwards.
                        currentRowIndex = dgRiskFactors.CurrentRowIndex

                        ' The instance is taken from the collection itself, so the identity test
                        ' in RemoveRiskFactorReference finds and drops exactly this object.
                        mSelectedRiskFactorReference = mRiskFactorReferences(dgRiskFactors.CurrentCell.RowNumber)

                        translator.toXML(mSelectedRiskFactorReference, txmlString)

                        ' The service returns the empty string on success. Any other reply skips
                        ' the local removal, and the list stays as it was.
                        txmlString = WIC.ServiceAgents.ServiceInstance.ParticipantServices.DeleteRiskFactorReference(txmlString)

                        If txmlString = "" Then

                            RemoveRiskFactorReference()

                            ' Clearing the data source before sorting keeps the grid from reading
                            ' the list while it is being reordered. Rebinding makes it pick up the
                            ' new collection that RemoveRiskFactorReference built.
                            dgRiskFactors.DataSource = Nothing
                            mRiskFactorReferences.Sort(RiskFactorIdMappingName, SortDirection.Ascending)
                            dgRiskFactors.DataSource = mRiskFactorReferences

                            ' For example, deleting index 2 of 6 rows leaves 5 rows. Since 2 < 5,
                            ' the cursor stays on index 2, which now holds the next risk factor.
                            ' Deleting index 5, the last row, leaves 5 rows. Since 5 < 5 is false,
                            ' the first row is selected instead, provided any row remains.
                            If currentRowIndex < dgRiskFactors.RowCount Then

                                dgRiskFactors.CurrentRowIndex = currentRowIndex
                                dgRiskFactors.ScrollToRow(currentRowIndex)

                            ElseIf dgRiskFactors.VisibleRowCount > 0 Then

                                dgRiskFactors.Select(0)

                            End If

                        End If

                    End If

                End If

            End If


        Catch ex As Exception

            HandleException(ex, Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnAdd_Click( _
                        ByVal sender As Object, _
                        ByVal e As System.EventArgs) _
                        Handles btnAdd.Click

        Dim frmUpdateRiskFactor As frmUpdateRiskFactor
        Dim currentRowIndex As Integer

        Me.Cursor = Cursors.WaitCursor
        Try
            If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                                            AccessLevelTypeEnum.Write, FeatureTypeEnum.MODIFY_RISK_FACTOR) Then
                MsgBox(ResourceManager.GetString(ResourceManager.MessageIdEnum.PermissionInsufficient, _
                                New String() {"add", "Risk Factor"}), MsgBoxStyle.Exclamation, Text)
            Else

                ' The dialog gets the lookup collections already loaded here, so it does not fetch
                ' them again.
                frmUpdateRiskFactor = New frmUpdateRiskFactor()
                frmUpdateRiskFactor.FormMode = FormModeTypeEnum.Add
                frmUpdateRiskFactor.FoodPackages = mFoodPackages
                frmUpdateRiskFactor.WicStatuses = mWicStatuses
                frmUpdateRiskFactor.AgeCategories = mAgeCategories
                If frmUpdateRiskFactor.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                    currentRowIndex = dgRiskFactors.CurrentRowIndex

                    ' The reference returned by the dialog is added as is. The description fields
                    ' that DisplayData fills are not set for it here.
                    mRiskFactorReferences.Add(frmUpdateRiskFactor.SelectedRiskFactorReference)

                    dgRiskFactors.DataSource = Nothing
                    ' Re-sorting by RiskFactorCode places the new row in code order. The cursor
                    ' then returns to the old row index rather than to the added row.
                    mRiskFactorReferences.Sort(RiskFactorIdMappingName, SortDirection.Ascending)
                    dgRiskFactors.DataSource = mRiskFactorReferences
                    dgRiskFactors.Refresh()

                    dgRiskFactors.Select(0)

                    If currentRowIndex < dgRiskFactors.RowCount Then

                        dgRiskFactors.CurrentRowIndex = currentRowIndex

                        dgRiskFactors.ScrollToRow(currentRowIndex)

                    End If

                End If

                ' The dialog is disposed whether it was confirmed or cancelled, but only when the
                ' permission check passed and it was created.
                frmUpdateRiskFactor.Dispose()

            End If

        Catch ex As Exception

            HandleException(ex, Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnEdit_Click( _
                      ByVal sender As Object, _
                      ByVal e As System.EventArgs) _
                      Handles btnEdit.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                            AccessLevelTypeEnum.Write, FeatureTypeEnum.MODIFY_RISK_FACTOR) Then
                MsgBox(ResourceManager.GetString(ResourceManager.MessageIdEnum.PermissionInsufficient, _
                                New String() {"edit", "Risk Factor"}), MsgBoxStyle.Exclamation, Text)
            Else

                EditTheRiskFactor()

            End If

        Catch ex As Exception

            HandleException(ex, Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub dgRiskFactors_MouseDoubleClick( _
                            ByVal sender As Object, _
                            ByVal e As System.Windows.Forms.MouseEventArgs) _
                            Handles dgRiskFactors.MouseDoubleClick

        Try

            ' Double-clicks on a column header are ignored, since header clicks sort the grid
            ' (AllowSorting is on) and should not open the editor.
            If dgRiskFactors.HitTest(e.X, e.Y).Type <> System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then

                If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                                AccessLevelTypeEnum.Write, FeatureTypeEnum.MODIFY_RISK_FACTOR) Then
                    MsgBox(ResourceManager.GetString(ResourceManager.MessageIdEnum.PermissionInsufficient, _
                                    New String() {"edit", "Risk Factor"}), MsgBoxStyle.Exclamation, Text)
                Else

                    EditTheRiskFactor()

                End If

            End If

        Catch ex As Exception

            HandleException(ex, Text)

        Finally

            ' The cursor is reset here even though this handler never sets the wait cursor, so it
            ' leaves the form with the default cursor.
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub dgRiskFactors_KeyDown( _
                    ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.KeyEventArgs) _
                    Handles dgRiskFactors.KeyDown

        ' Enter on the grid opens the editor. Marking the key handled keeps the grid from also
        ' acting on it.
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True

            Me.Cursor = Cursors.WaitCursor
            Try
                If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                                AccessLevelTypeEnum.Write, FeatureTypeEnum.MODIFY_RISK_FACTOR) Then
                    MsgBox(ResourceManager.GetString(ResourceManager.MessageIdEnum.PermissionInsufficient, _
                                    New String() {"edit", "Risk Factor"}), MsgBoxStyle.Exclamation, Text)
                Else

                    EditTheRiskFactor()

                End If

            Catch ex As Exception

                HandleException(ex, Text)

            Finally

                Me.Cursor = Cursors.Default

            End Try
        End If

    End Sub

#End Region

#Region " Methods "
    ''' <summary>
    ''' The table style is added before any data is bound, and the three lookup collections are
    ''' filled before DisplayData, because DisplayData resolves descriptions from them.
    ''' </summary>
    Private Sub Initialize()
        Text = FormTitle
        Icon = mResourceManager.GetIcon(ResourceManager.IconIdEnum.ApplicationIcon)
        Dim txmlString As String

        SetDataGridTableStyle()

        ' Get all WicStatues
        Dim localRefData As New LocalReferenceData
        ' WIC statuses come from the local reference cache, loaded through the status mappings
        ' into mWicStatuses.
        localRefData.GetData(LocalReferenceData.TableEnum.WicStatus, WicStatusMapping.GetMappings(), mWicStatuses, Nothing, False)

        Dim translator As New Translator

        ' Age categories come from the participant service as an XML string, which the translator
        ' loads into mAgeCategories.
        txmlString = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetAgeCategories()

        translator.fromXML(txmlString, CType(mAgeCategories, BusinessObjectCollection))

        ' Get BF Amount 
        Dim colBFA As DictionaryListItems
        Dim objBFA As DictionaryListItem
        colBFA = Dictionary.GetList(DictionaryCategoryEnum.BreastfeedingAmount, False, False)
        ' Clearing first keeps repeated calls from adding keys twice. Dictionary.Add throws on a
        ' duplicate key, so two list items with the same ExternalID would fail the load.
        mdicBFA.Clear()
        For Each objBFA In colBFA
            mdicBFA.Add(objBFA.ExternalID, objBFA.Description)
        Next
        ' Code "X" is given an empty description. If the dictionary list already contains "X",
        ' this Add throws.
        mdicBFA.Add("X", "")

        localRefData = New LocalReferenceData()
        ' Food packages are loaded only to be passed on to the update dialog. This form does not
        ' display them.
        localRefData.GetData(LocalReferenceData.TableEnum.FoodPackage, WIC.FoodInstruments.Mapping.FoodPackageMapping.GetMappings(), mFoodPackages, Nothing, False)
        localRefData = Nothing
        DisplayData()

    End Sub

    ''' <summary>
    ''' Builds the single table style that defines the grid's columns, their order, headings and
    ''' widths.
    ''' </summary>
    Private Sub SetDataGridTableStyle()


        Dim RefRfTableStyle As New DataGridTableStyle

        ' The grid applies a table style only when its MappingName matches the bound list's name.
        ' For a collection source that name is its type name, RiskFactorReferences; otherwise the
        ' default columns appear.
        RefRfTableStyle.MappingName = "RiskFactorReferences"

        RefRfTableStyle.RowHeadersVisible = True
        RefRfTableStyle.ReadOnly = True

        ' This later assignment wins, so the grid shows no row headers.
        RefRfTableStyle.RowHeadersVisible = False

        GuiUtils.AddColumnToTableStyle(RefRfTableStyle, _
              RiskFactorIdMappingName, _
              RiskFactorIdColumnHeading, _
              RiskFactorIdColumnWidth, "", HorizontalAlignment.Left, False)

        GuiUtils.AddColumnToTableStyle(RefRfTableStyle, _
              WicStatusMappingName, _
              WicStatusColumnHeading, _
              WicStatusColumnWidth, "", HorizontalAlignment.Left, False)

        GuiUtils.AddColumnToTableStyle(RefRfTableStyle, _
              AgeCategoryMappingName, _
              AgeCategoryColumnHeading, _
              AgeCategoryColumnWidth, "", HorizontalAlignment.Left, False)

        ' These two columns read the description properties that DisplayData fills from mdicBFA,
        ' not the raw amount codes.
        GuiUtils.AddColumnToTableStyle(RefRfTableStyle, _
              "AmountBreastfeedingDescription", _
              "Breastfeeding Amount", _
              140, "", HorizontalAlignment.Left, False)

        GuiUtils.AddColumnToTableStyle(RefRfTableStyle, _
            "AmountBreastfeeding2Description", _
            "2nd BF Amount", _
            100, "", HorizontalAlignment.Left, False)


        GuiUtils.AddColumnToTableStyle(RefRfTableStyle, _
              PriorityMappingName, _
              PriorityColumnHeading, _
              PriorityColumnWidth, "", HorizontalAlignment.Left, False)

        GuiUtils.AddColumnToTableStyle(RefRfTableStyle, _
              HighRiskMappingName, _
              HighRiskColumnHeading, _
              HighRiskColumnWidth, "", HorizontalAlignment.Left, False)

        GuiUtils.AddColumnToTableStyle(RefRfTableStyle, _
              DescriptionMappingName, _
              DescriptionColumnHeading, _
              DescriptionColumnWidth, "", HorizontalAlignment.Left, False)

        GuiUtils.AddColumnToTableStyle(RefRfTableStyle, _
              AssignmentMethodMappingName, _
              AssignmentMethodColumnHeading, _
              AssignmentMethodColumnWidth, "", HorizontalAlignment.Left, False)

        GuiUtils.AddColumnToTableStyle(RefRfTableStyle, _
              DefaultFoodIdMappingName, _
              DefaultFoodIdColumnHeading, _
              DefaultFoodIdColumnWidth, "", HorizontalAlignment.Left, False)

        GuiUtils.AddColumnToTableStyle(RefRfTableStyle, _
              DFPPriorityMappingName, _
              DFPPriorityColumnHeading, _
              DFPPriorityColumnWidth, "", HorizontalAlignment.Left, False)

        GuiUtils.AddColumnToTableStyle(RefRfTableStyle, _
              DefaultAssesmentMappingName, _
              DefaultAssesmentColumnHeading, _
              DefaultAssesmentColumnWidth, "", HorizontalAlignment.Left, False)

        GuiUtils.AddColumnToTableStyle(RefRfTableStyle, _
              DefaultPlanMappingName, _
              DefaultPlanColumnHeading, _
              DefaultPlanColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(RefRfTableStyle, _
              AssignmentRestrictionMappingName, _
              AssignmentRestrictionColumnHeading, _
              AssignmentRestrictionColumnWidth, "", HorizontalAlignment.Left, False)
        RefRfTableStyle.AllowSorting = True
        RefRfTableStyle.ReadOnly = True

        dgRiskFactors.TableStyles.Add(RefRfTableStyle)

        ' With navigation off, the grid stays on the flat list and offers no links to child
        ' relations.
        dgRiskFactors.AllowNavigation = False

    End Sub

    ''' <summary>
    ''' Each reference gets display text built from its codes. For example, a status described as
    ''' Pregnant with code P becomes "Pregnant(P)". The same pattern is used for the age category.
    ''' </summary>
    Private Sub DisplayData()
        Dim newString As System.Text.StringBuilder


        ' The reference list comes from the participant services agent, which returns only the
        ' active risk factors.
        mRiskFactorReferences = Instance.ParticipantServicesAgent.GetAllRiskFactorReferencesActive()
        For Each ref As RiskFactorReference In mRiskFactorReferences
            newString = New System.Text.StringBuilder
            newString.Append(GetWicStatusDescription(ref.WicStatusCode))
            newString.Append("(" & ref.WicStatusCode & ")")
            ref.WicStatusDescription = newString.ToString()
            ' A reference with no age category code keeps whatever AgeCategoryDescription it
            ' already had.
            If ref.AgeCategoryCode <> "" Then
                newString = New System.Text.StringBuilder
                newString.Append(GetAgeCategoryDescription(ref.AgeCategoryCode, ref.WicStatusCode))
                newString.Append("(" & ref.AgeCategoryCode & ")")
                ref.AgeCategoryDescription = newString.ToString()

            End If
            ' A breastfeeding amount code that is not in mdicBFA is shown as an empty string.
            ref.AmountBreastfeedingDescription = GetBFAmountDescription(ref.AmountBreastfeeding)
            ref.AmountBreastfeeding2Description = GetBFAmountDescription(ref.AmountBreastfeeding2)
        Next
        dgRiskFactors.DataSource = mRiskFactorReferences
        dgRiskFactors.Refresh()

        ' Row 0 is selected after binding, so edit and delete have a current row from the start.
        dgRiskFactors.Select(0)

    End Sub

    ''' <summary>
    ''' Builds a new collection that holds every reference except the selected instance. Because the
    ''' comparison uses IsNot (object identity), a separate object with the same values would not be
    ''' removed. The field is then pointed at the new collection, so callers must rebind the grid.
    ''' </summary>
    Private Sub RemoveRiskFactorReference()

        Dim colRiskFactorReferences As New RiskFactorReferences

        For Each rfr As RiskFactorReference In mRiskFactorReferences

            If rfr IsNot mSelectedRiskFactorReference Then

                colRiskFactorReferences.Add(rfr)

            End If

        Next

        mRiskFactorReferences = Nothing

        mRiskFactorReferences = colRiskFactorReferences

    End Sub

    ''' <summary>
    ''' Filters the loaded WIC statuses on an exact code match and takes the first hit's
    ''' description. Unlike GetAgeCategoryDescription, it does not check for an empty result.
    ''' </summary>
    Private Function GetWicStatusDescription(ByVal wicStatusCode As String) As String

        Dim filter As Filters
        Dim wicStatuses As WICStatuses

        filter = New Filters
        filter.Add(New Filter("WicStatusCode", OperatorType.Equal, wicStatusCode), ComparerType.[And])
        wicStatuses = CType(mWicStatuses.Search(filter), WICStatuses)
        filter = Nothing
        Return wicStatuses(0).Description
    End Function

    ''' <summary>
    ''' An age category is matched on both its ID and the WIC status code, because the same category
    ''' ID can appear under several statuses. It returns an empty string when nothing matches.
    ''' </summary>
    Private Function GetAgeCategoryDescription(ByVal ageCatgoryCode As String, ByVal wicStatusCode As String) As String

        Dim filter As Filters
        Dim ageCategoriesTemp As AgeCategories

        filter = New Filters
        filter.Add(New Filter("AgeCategoryId", OperatorType.Equal, ageCatgoryCode), ComparerType.[And])
        filter.Add(New Filter("WicStatusCode", OperatorType.Equal, wicStatusCode), ComparerType.[And])
        ageCategoriesTemp = CType(mAgeCategories.Search(filter), AgeCategories)
        filter = Nothing
        If ageCategoriesTemp.Count > 0 Then
            Return ageCategoriesTemp(0).Description
        Else
            Return ""
        End If

    End Function
    ''' <summary>
    ''' Looks up the code with ContainsKey before indexing, so a code absent from the dictionary
    ''' gives an empty string instead of an exception.
    ''' </summary>
    Private Function GetBFAmountDescription(ByVal BFAmountCode As String) As String
        If mdicBFA.ContainsKey(BFAmountCode) Then
            Return mdicBFA(BFAmountCode)
        Else
            Return ""
        End If

    End Function
    ''' <summary>
    ''' Shared by the edit button, double-click and Enter. Each caller checks permission first and
    ''' handles any exception that this method rethrows.
    ''' </summary>
    Private Sub EditTheRiskFactor()
        Dim frmUpdateRiskFactor As frmUpdateRiskFactor
        Dim selectedNumber As Integer
        Dim currentRowIndex As Integer

        Try
            If dgRiskFactors.VisibleRowCount > 0 Then

                mSelectedRiskFactorReference = mRiskFactorReferences(dgRiskFactors.CurrentCell.RowNumber)

                ' The row number is kept so the same row can be reselected after the grid is
                ' rebound.
                selectedNumber = dgRiskFactors.CurrentCell.RowNumber
                frmUpdateRiskFactor = New frmUpdateRiskFactor()
                frmUpdateRiskFactor.FormMode = FormModeTypeEnum.Edit
                frmUpdateRiskFactor.FoodPackages = mFoodPackages
                frmUpdateRiskFactor.WicStatuses = mWicStatuses
                frmUpdateRiskFactor.AgeCategories = mAgeCategories
                ' The dialog receives the instance that is currently in the list. The object it
                ' returns replaces the entry at the current cell's row.
                frmUpdateRiskFactor.SelectedRiskFactorReference = mSelectedRiskFactorReference
                If frmUpdateRiskFactor.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    currentRowIndex = dgRiskFactors.CurrentRowIndex
                    ' Edit writes back into the same slot and does not re-sort, so row order is
                    ' kept.
                    mRiskFactorReferences(dgRiskFactors.CurrentCell.RowNumber) = frmUpdateRiskFactor.SelectedRiskFactorReference
                    frmUpdateRiskFactor.Dispose()

                    ' Clearing and resetting the data source makes the grid reread the replaced
                    ' item.
                    dgRiskFactors.DataSource = Nothing
                    dgRiskFactors.DataSource = mRiskFactorReferences
                    dgRiskFactors.Refresh()

                    dgRiskFactors.Select(selectedNumber)

                    If currentRowIndex < dgRiskFactors.RowCount Then

                        dgRiskFactors.CurrentRowIndex = currentRowIndex

                        dgRiskFactors.ScrollToRow(currentRowIndex)

                    End If

                Else

                    frmUpdateRiskFactor.Dispose()

                End If

            End If

        Catch ex As Exception

            ' Rethrowing passes the error to the calling event handler, which reports it with
            ' HandleException and restores the cursor.
            Throw ex

        End Try

    End Sub

#End Region

End Class
