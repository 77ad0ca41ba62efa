' Loads the EBT MAR calculation variables from the vendor service, shows them in masked editors,
' checks and saves edits, and asks the service to recalculate MARs. Service XML goes through
' DataSetTranslator.CheckForException and into a typed dataset held by mEBTMAR, and
' DisplayVariables copies its row into the controls. Saving runs the other way: Verify, then
' AddEBTMARVariableRow, serialization, the service call, and replacing the dataset with the
' response. The constructor's permission checks set umeInterval.ReadOnly, and the three buttons
' read that flag. Load must run InitializeInterface before any button can use mEBTMAR.
Imports WIC.Vendor
Imports WIC.ServiceAgents
Imports WIC.Common
Imports DRALENIA.BPDS
Imports WIC.Security
Imports WIC.Windows.Common
Imports WIC.Shared.Security

Public Class frmMARManagement

    ''' <summary>
    ''' The icon is cloned with a null-conditional, so a Nothing icon leaves the form's icon as
    ''' Nothing instead of throwing.
    ''' </summary>
    Public Sub New(ByVal FormIcon As System.Drawing.Icon)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.Icon = FormIcon?.Clone
        ' Update permission is tested first; the Create test runs only when Update is held, and
        ' lacking Create makes every editor read-only.
        If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.Management) Then
            RaiseBusinessException(Rule.LevelTypeEnum.Breaking, String.Format(ResourceManager.GetString(5108D), MyBase.Text), "", "")
        Else
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.Management) Then
                ' umeInterval.ReadOnly doubles as the permission flag that the Save, Reset and
                ' Recalculate handlers test, so it must stay in step with the other editors.
                umeInterval.ReadOnly = True
                umeNumOfClaims.ReadOnly = True
                umeNumStdDev.ReadOnly = True
                umePercentTollerance.ReadOnly = True
                umeSpan.ReadOnly = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stays Nothing until InitializeInterface runs from Load; every button handler dereferences
    ''' it.
    ''' </summary>
    Private mEBTMAR As EBTMARVariables
    Private mResourceManager As ResourceManager
    ''' <summary>
    ''' One collection reused by every Verify call, which clears it first so rules from an earlier
    ''' attempt don't linger.
    ''' </summary>
    Private mBrokenRules As New Rules

    ''' <summary>
    ''' Created on first use; Verify sets the field back to Nothing, so the next access builds a
    ''' fresh instance.
    ''' </summary>
    Private ReadOnly Property ResourceManager() As ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New ResourceManager()
            End If
            Return mResourceManager
        End Get
    End Property

    Private Sub InitializeInterface()
        mEBTMAR = New EBTMARVariables(New dsEBTMARVariables)
        mEBTMAR.DataSet = GetMARVariables()
        ' False selects the row shown as the current values; btnResetDefault_Click passes True for
        ' the row it shows as defaults.
        Dim marVarRow As dsEBTMARVariables.MARVariablesRow = mEBTMAR.MarVariables(False)
        DisplayVariables(marVarRow)
    End Sub

    ''' <summary>
    ''' Values are assigned to Text through implicit conversion.
    ''' </summary>
    Private Sub DisplayVariables(ByVal marVarRow As dsEBTMARVariables.MARVariablesRow)
        umeInterval.Text = marVarRow.DaysBetweenRecalculations
        umeSpan.Text = marVarRow.DaysInPastToEvaluate
        umeNumOfClaims.Text = marVarRow.MinClaimsBeforeAccept
        ' The tolerance is stored as a fraction and shown as a percentage, e.g. 0.15 displays as
        ' 15.
        umePercentTollerance.Text = marVarRow.MaxPercentTolerance * 100
        ' Always two decimals, e.g. 2 shows as "2.00".
        umeNumStdDev.Text = marVarRow.StdDevAboveMean.ToString("0.00")
        lblLastCalculationDate.Text = marVarRow.LastMARCalculation.ToString("MM/dd/yyyy")
        ' The next date is the last calculation plus the interval, e.g. 03/01/2024 with 30 days
        ' gives 03/31/2024.
        lblNextCalculationDate.Text = marVarRow.LastMARCalculation.AddDays(marVarRow.DaysBetweenRecalculations).ToString("MM/dd/yyyy")
    End Sub

    Private Function GetMARVariables() As dsEBTMARVariables
        Dim ds As dsEBTMARVariables
        Dim xmlResponse As String = ServiceInstance.VendorServices.GetEBTMARVariables

        Dim objTranslator As New DataSetTranslator
        ' The raw response is checked for a service error before any parsing, so a failure
        ' surfaces as an exception instead of an empty dataset.
        objTranslator.CheckForException(xmlResponse)

        Dim strReader As New System.IO.StringReader(xmlResponse)
        ds = New dsEBTMARVariables
        ds.ReadXml(strReader)

        Return ds
    End Function

    Private Function SaveMARVariables(ByVal MarVariablesDataset As dsEBTMARVariables) As dsEBTMARVariables
        Dim xml As String = String.Empty
        Dim objTranslator As New DataSetTranslator

        ' The dataset is serialized to XML for the service call.
        objTranslator.WriteXMLResponse(MarVariablesDataset, xml, "", "")

        Dim xmlResponse As String = ServiceInstance.VendorServices.SaveEBTMARVariables(xml)
        objTranslator.CheckForException(xmlResponse)

        ' The response is read into a new dataset that the caller stores back in mEBTMAR, so the
        ' form then holds what the service returned.
        Dim dsEBTMARVariables As New dsEBTMARVariables
        Dim objReader As New System.IO.StringReader(xmlResponse)
        dsEBTMARVariables.ReadXml(objReader)
        Return dsEBTMARVariables
    End Function

    ''' <summary>
    ''' Checks only that each editor has text, not its range or format. Any broken rule ends in a
    ''' FormVerificationException, which stops the save.
    ''' </summary>
    Public Sub Verify()

        mBrokenRules.Clear()
        ClearHalo()
        Try
            If umeInterval.Text.Trim().Length = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, ResourceManager.GetString(10032D).Replace("{Control Label}", lblInterval.Text), "", CStr(umeInterval.Tag))
            End If
            If umeSpan.Text.Trim().Length = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, ResourceManager.GetString(10032D).Replace("{Control Label}", lblSpan.Text), "", CStr(umeSpan.Tag))
            End If
            If umeNumOfClaims.Text.Trim().Length = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, ResourceManager.GetString(10032D).Replace("{Control Label}", lblMinNumClaims.Text), "", CStr(umeNumOfClaims.Tag))
            End If
            ' The "%" and "." mask literals are removed first, so an editor showing only its mask
            ' counts as empty.
            If umePercentTollerance.Text.Replace("%", "").Trim().Length = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, ResourceManager.GetString(10032D).Replace("{Control Label}", "Maximum Percent Tolerance"), "", CStr(umePercentTollerance.Tag))
            End If
            If umeNumStdDev.Text.Replace(".", "").Trim().Length = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, ResourceManager.GetString(10032D).Replace("{Control Label}", "Number of Standard Deviations"), "", CStr(umeNumStdDev.Tag))
            End If
        Catch ex As Exception
            ' An unexpected error becomes a breaking rule, so it is reported through the same
            ' verification exception.
            mBrokenRules.Add(Rule.LevelTypeEnum.Breaking, ex.Message, "", "")
        Finally
            mResourceManager = Nothing
            If mBrokenRules.Count > 0 Then
                ' Keeps the dialog open when verification fails.
                DialogResult = DialogResult.None
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' HandleException reports any failure while the help provider is set up or the variables load,
    ''' and the cursor is always restored.
    ''' </summary>
    Private Sub frmMARManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the Wait cursor
        Me.Cursor = Cursors.WaitCursor
        Try
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICBPDS, HelpIntegration.MainExecutableModeEnum.Windows)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "40000")
            InitializeInterface()
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSaveVariables_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveVariables.Click
        If Not umeInterval.ReadOnly Then
            ' Set the Wait cursor
            Me.Cursor = Cursors.WaitCursor
            Try
                ' When Verify throws, the Catch below takes over, so no row is added and nothing
                ' is sent.
                Verify()
                ' The percent entry is converted back to a fraction, e.g. "15%" gives 15 / 100 =
                ' 0.15, the reverse of DisplayVariables. The last calculation date is copied from
                ' the current row, so saving never changes it.
                mEBTMAR.AddEBTMARVariableRow(Convert.ToInt32(umeInterval.Text), Convert.ToInt32(umeSpan.Text), Convert.ToInt32(umeNumOfClaims.Text), Convert.ToDouble(umeNumStdDev.Text), mEBTMAR.MarVariables(False).LastMARCalculation, Convert.ToDouble(umePercentTollerance.Text.Replace("%", "") / 100))
                ' The service response replaces the local dataset, so a later save starts from the
                ' saved state.
                mEBTMAR.DataSet = SaveMARVariables(mEBTMAR.DataSet)
                MsgBox("Variables saved successfully.", MsgBoxStyle.OkOnly, "MAR Calculation Variables")
            Catch ex As Exception
                HandleException(ex, MyBase.Text)
            Finally
                ' set the cursor from the wait cursor to the default cursor	
                Me.Cursor = Cursors.Default
            End Try
        Else
            ' The user lacks Create permission, so a message replaces the save.
            MsgBox(String.Format(ResourceManager.GetString(5109D), "Save", "Variables"), MsgBoxStyle.Exclamation, "Save Variables")
        End If
    End Sub

    ''' <summary>
    ''' Only the display changes; the defaults reach the service only if the user then saves.
    ''' </summary>
    Private Sub btnResetDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetDefault.Click
        If Not umeInterval.ReadOnly Then
            Dim defaultMarVarRow As dsEBTMARVariables.MARVariablesRow = mEBTMAR.MarVariables(True)
            ' Keeps the real last calculation date so the next-calculation label is still measured
            ' from it.
            defaultMarVarRow.LastMARCalculation = mEBTMAR.MarVariables(False).LastMARCalculation
            DisplayVariables(defaultMarVarRow)
        Else
            MsgBox(String.Format(ResourceManager.GetString(5109D), "Reset", "Default Values"), MsgBoxStyle.Exclamation, "Reset Default Values")
        End If
    End Sub

    Private Sub btnRecalculate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRecalculate.Click
        If Not umeInterval.ReadOnly Then
            ' Set the Wait cursor
            Me.Cursor = Cursors.WaitCursor
            Dim objDataSetTranslator As New DataSetTranslator

            Try
                ' An empty response is treated as success, and CheckForException runs only on a
                ' non-empty one.
                Dim xmlResponse As String = ServiceInstance.VendorServices.CalculateEBTMAR(True)
                If xmlResponse.Trim().Length > 0 Then
                    objDataSetTranslator.CheckForException(xmlResponse)
                End If
                ' Set the default variables
                mEBTMAR.DataSet = GetMARVariables()
                ' The variables are reloaded after calculating so the displayed dates match the
                ' service.
                DisplayVariables(mEBTMAR.MarVariables(False))
                MsgBox("MARs calculated successfully.", MsgBoxStyle.OkOnly, "Calculation Complete")
            Catch ex As Exception
                HandleException(ex, MyBase.Text)
            Finally
                objDataSetTranslator = Nothing
                ' set the cursor from the wait cursor to the default cursor	
                Me.Cursor = Cursors.Default
            End Try
        Else
            MsgBox(String.Format(ResourceManager.GetString(5109D), "", "Recalculate"), MsgBoxStyle.Exclamation, "Recalculate")
        End If
    End Sub

    ''' <summary>
    ''' Each menu handler checks Create permission on its own feature, shows the child form modally,
    ''' and disposes it in Finally even when an error occurs.
    ''' </summary>
    Private Sub miOverrideMARs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miOverrideMARs.Click
        Dim frmOverride As frmMAROverride = Nothing
        Try
            ' Opening the dialog needs the Create level (which holds Read) for MarOverride.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.MarOverride) Then
                frmOverride = New frmMAROverride(Me.Icon)
                frmOverride.ShowDialog()
            Else
                MsgBox("You do not have sufficient permission to view Override MAR Prices.  Please contact your supervisor.", MsgBoxStyle.Exclamation, MyBase.Text)
            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            If Not frmOverride Is Nothing Then
                frmOverride.Dispose()
                frmOverride = Nothing
            End If
        End Try
    End Sub

    Private Sub miApproveNewMARs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miApproveNewMARs.Click
        Dim frmApprovals As frmMARApproval = Nothing
        Try
            ' Needs Create permission on MarApproval.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.MarApproval) Then
                frmApprovals = New frmMARApproval(Me.Icon)
                frmApprovals.ShowDialog()
            Else
                MsgBox("You do not have sufficient permission to view Approve New MAR Prices.  Please contact your supervisor.", MsgBoxStyle.Exclamation, MyBase.Text)
            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            If Not frmApprovals Is Nothing Then
                frmApprovals.Dispose()
                frmApprovals = Nothing
            End If
        End Try
    End Sub

    Private Sub miSetInitialMarValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSetInitialMarValues.Click
        Dim frmSetInitialValues As frmMARSetInitialValues = Nothing
        Try
            ' Needs Create permission on MarInitialValues.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.MarInitialValues) Then
                frmSetInitialValues = New frmMARSetInitialValues(Me.Icon)
                frmSetInitialValues.ShowDialog()
            Else
                MsgBox("You do not have sufficient permission to view Set Initial MAR Values.  Please contact your supervisor.", MsgBoxStyle.Exclamation, MyBase.Text)
            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            If Not frmSetInitialValues Is Nothing Then
                frmSetInitialValues.Dispose()
                frmSetInitialValues = Nothing
            End If
        End Try
    End Sub

    Private Sub miMARCalcMethod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miMARCalcMethod.Click
        Dim frmApprovals As frmMARCalculationMethod = Nothing
        Try
            ' Needs Create permission on MarCalculationMethod.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.MarCalculationMethod) Then
                frmApprovals = New frmMARCalculationMethod(Me.Icon)
                frmApprovals.ShowDialog()
            Else
                MsgBox("You do not have sufficient permission to view MAR Calculation Method.  Please contact your supervisor.", MsgBoxStyle.Exclamation, MyBase.Text)
            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            If Not frmApprovals Is Nothing Then
                frmApprovals.Dispose()
                frmApprovals = Nothing
            End If
        End Try
    End Sub
End Class
