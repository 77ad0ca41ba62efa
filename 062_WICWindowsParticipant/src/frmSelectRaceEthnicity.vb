' A modal dialog that shows one participant's race and ethnicity as a Hispanic/Latino radio pair,
' five race check boxes and a tribe drop-down. Callers set SelectedRaceEthnicityCode,
' SelectedTribeCode and ReadOnly before the form loads, because the Load handler reads them. Load
' fills the tribe list, decodes the combined code through RaceEthnicity.GetRaceEthnicity and sets
' the controls. State rules from BusinessRules decide whether a tribe is captured and whether a
' blank code gets a default race. On OK, Verify must pass; the controls are then encoded back into
' a code with GetWicRaceEthnicityCode and stored with the tribe code in the properties, and the
' dialog returns OK.
#Region " Imports "
Imports System.ComponentModel
Imports Wic.Common
Imports Wic.LocalCache
Imports DRALENIA.BPDS

#End Region

Public Class frmSelectRaceEthnicity

    ''' <summary>
    ''' Flag values written to and read from RaceEthnicityListItem; on load only an exact "Y" checks
    ''' a box, so any other value leaves it clear.
    ''' </summary>
    Private Const TrueValue As String = "Y"
    Private Const FalseValue As String = "N"
    ''' <summary>
    ''' On load, any ethnicity code other than "1" is shown as not Hispanic, except a blank code
    ''' when the remove-default-race rule is on.
    ''' </summary>
    Private Const EthnicityCodeNotHispanic As String = "2"
    Private Const EthnicityCodeHispanic As String = "1"
    Private Const FormTitle As String = "Race/Ethnicity"
    ''' <summary>
    ''' Holds the caller's code for preselection until OK replaces it with the newly encoded code.
    ''' </summary>
    Private mSelectedRaceEthnicityCode As String
    ''' <summary>
    ''' After OK this is "" rather than Nothing when no tribe is selected.
    ''' </summary>
    Private mSelectedTribeCode As String
    ''' <summary>
    ''' When true, Load disables every input and leaves only a Close button.
    ''' </summary>
    Private mReadOnly As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Property SelectedTribeCode() As String
        Get
            SelectedTribeCode = mSelectedTribeCode
        End Get
        Set(ByVal Value As String)
            mSelectedTribeCode = Value
        End Set
    End Property

    Public Property SelectedRaceEthnicityCode() As String
        Get
            SelectedRaceEthnicityCode = mSelectedRaceEthnicityCode
        End Get
        Set(ByVal Value As String)
            mSelectedRaceEthnicityCode = Value
        End Set
    End Property

    Public Property [ReadOnly]() As Boolean
        Get
            [ReadOnly] = mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
        End Set
    End Property

    ''' <summary>
    ''' Collects every failed check into one Rules list instead of stopping at the first one, so the
    ''' user sees all problems together; btnOK_Click relies on the exception to skip encoding.
    ''' </summary>
    Private Sub Verify()
        Dim rm As New WIC.Common.ResourceManager
        Dim rules As New Rules()
        Try
            If radNoHispanicLatino.Checked = False And radYesHispanicLatino.Checked = False Then
                ' The placeholder in the resource message is replaced with the group box caption,
                ' so the message names the section on screen.
                rules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10041D).Replace("{Control Label}", grpEthnicity.Text), "", "Ethnicity")
            End If
            If chkAmericanIndianOrAlaskanNative.Checked = False And chkAsian.Checked = False And _
                        chkBlackOrAfricanAmerican.Checked = False And _
                        chkNativeHawaiianOrOtherPacificIslander.Checked = False And _
                        chkWhite.Checked = False Then
                rules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10045D).Replace("{Control Label}", grpRace.Text), "", "Race")
            End If
            '5. If Tribal State then Selected a Tribe from list of available tribes 
            If BusinessRules.GetCaptureTribe() And _
                Me.cboTribe.Enabled = True Then
                ' The combo is enabled only while American Indian is checked and tribe capture is
                ' on, so a tribe is required only in that case.
                If cboTribe.SelectedIndex = -1 Then
                    ' The combo's Tag supplies the label text for this message.
                    rules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10122D).Replace("{Control Label}", CStr(cboTribe.Tag)), "", "Tribe")
                End If
            End If

        Catch ex As System.Exception
            ' An unexpected error becomes one more rule, so it is reported the same way as a
            ' validation failure.
            rules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            rm = Nothing
            ' Because the throw is in Finally, it runs whenever any rule was added, whether the
            ' rule came from a check or from a caught exception.
            If rules.Count > 0 Then
                Throw New FormVerificationException(rules)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here: the tribe list must be bound before any SelectedValue is assigned, and
    ''' setting the American Indian box can raise CheckedChanged, which clears the tribe. For that
    ''' reason the tribe is set again after the enable decision.
    ''' </summary>
    Private Sub frmSelectRaceEthnicity_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help path depends on the application mode; any other mode leaves HelpNamespace as it
        ' was.
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ClinicFullAccess Then
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICWindowsParticipant, WIC.Common.HelpIntegration.MainExecutableModeEnum.ClinicFullAccess)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ClinicViewOnly Then
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICWindowsParticipant, WIC.Common.HelpIntegration.MainExecutableModeEnum.ClinicViewOnly)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.WICCentralOffice Then
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICWindowsParticipant, WIC.Common.HelpIntegration.MainExecutableModeEnum.WIC)
        End If
        HelpProvider1.SetHelpKeyword(Me, "598500")

        Dim lRaceEthnicityListItem As New RaceEthnicityListItem
        Dim lRaceEthnicity As New RaceEthnicityListItem
        Me.Text = FormTitle

        'load the ethinicity list
        lRaceEthnicityListItem.WicRaceEthnicityCode = Me.SelectedRaceEthnicityCode
        Me.LoadTribe()

        ' This early selection can be cleared when the American Indian box changes below, so it is
        ' applied again further down.
        Me.cboTribe.SelectedValue = Me.SelectedTribeCode

        'set check boxes
        lRaceEthnicity = RaceEthnicity.GetRaceEthnicity(lRaceEthnicityListItem)
        If lRaceEthnicity.EthnicityCode = EthnicityCodeHispanic Then 'Yes to Hispanic/Latino
            Me.radNoHispanicLatino.Checked = False
            Me.radYesHispanicLatino.Checked = True
        Else
            ' Example: a new record with a blank code and the remove-default-race rule on leaves
            ' "No" unchecked, so the user must choose and Verify rejects the form until they do.
            If Me.SelectedRaceEthnicityCode = String.Empty And _
                BusinessRules.GetCLNRemoveDefaultRace Then
                Me.radNoHispanicLatino.Checked = False
            Else
                Me.radNoHispanicLatino.Checked = True
                Me.radYesHispanicLatino.Checked = False
            End If
        End If
        If lRaceEthnicity.IsAmericanIndian = TrueValue Then
            Me.chkAmericanIndianOrAlaskanNative.Checked = True
        Else
            chkAmericanIndianOrAlaskanNative.Checked = False
        End If

        If lRaceEthnicity.IsAsian = TrueValue Then
            Me.chkAsian.Checked = True
        Else
            chkAsian.Checked = False
        End If

        If lRaceEthnicity.IsBlack = TrueValue Then
            Me.chkBlackOrAfricanAmerican.Checked = True
        Else
            chkBlackOrAfricanAmerican.Checked = False

        End If

        If lRaceEthnicity.IsPacificIslander = TrueValue Then
            Me.chkNativeHawaiianOrOtherPacificIslander.Checked = True
        Else
            chkNativeHawaiianOrOtherPacificIslander.Checked = False
        End If

        If lRaceEthnicity.IsWhite = TrueValue Then
            Me.chkWhite.Checked = True
        Else
            chkWhite.Checked = False
        End If

        ' The tribe combo stays usable only when the state captures tribe and American Indian is
        ' checked; otherwise it is emptied and locked.
        If BusinessRules.GetCaptureTribe() And _
            Me.chkAmericanIndianOrAlaskanNative.Checked Then
            Me.cboTribe.Enabled = True
        Else
            Me.cboTribe.SelectedIndex = -1
            Me.cboTribe.Enabled = False
        End If

        If cboTribe.Enabled = True Then
            ' A blank tribe code keeps the combo with no selection rather than trying to match "".
            If Not SelectedTribeCode = "" Then
                Me.cboTribe.SelectedValue = Me.SelectedTribeCode
            End If
        End If

        ' A default for a new record. With a blank code and the rule off, American Indian is
        ' prechecked. That raises CheckedChanged, which enables an empty tribe combo if tribe
        ' capture is on.
        If Me.SelectedRaceEthnicityCode = "" Then
            'Pre-select American Indian if the state remove default race is set to false
            If BusinessRules.GetCLNRemoveDefaultRace Then
                chkAmericanIndianOrAlaskanNative.Checked = False
            Else
                chkAmericanIndianOrAlaskanNative.Checked = True
            End If
        End If

        ' Runs last so that it overrides every enable decision made above.
        If mReadOnly Then
            Dim oControl As System.Windows.Forms.Control
            For Each oControl In Me.grpEthnicity.Controls
                oControl.Enabled = False
            Next
            Me.cboTribe.Enabled = False
            For Each oControl In Me.grpRace.Controls
                oControl.Enabled = False
            Next
            ' Enter now closes the form, because OK is hidden.
            Me.AcceptButton = btnCancel
            Me.btnOK.Visible = False
            Me.btnCancel.Text = "Close"
        End If
    End Sub

    ''' <summary>
    ''' If Verify throws, nothing is encoded, the properties keep their old values and the dialog
    ''' stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim lRaceEthnicity As New RaceEthnicityListItem
        Try
            Verify()
            'set the race ethnicity code based on the check boxes
            If radNoHispanicLatino.Checked Then
                lRaceEthnicity.EthnicityCode = EthnicityCodeNotHispanic
            Else
                lRaceEthnicity.EthnicityCode = EthnicityCodeHispanic
            End If
            If Me.chkAmericanIndianOrAlaskanNative.Checked Then
                lRaceEthnicity.IsAmericanIndian = TrueValue
            Else
                lRaceEthnicity.IsAmericanIndian = FalseValue
            End If
            If Me.chkAsian.Checked Then
                lRaceEthnicity.IsAsian = TrueValue
            Else
                lRaceEthnicity.IsAsian = FalseValue
            End If
            If Me.chkBlackOrAfricanAmerican.Checked Then
                lRaceEthnicity.IsBlack = TrueValue
            Else
                lRaceEthnicity.IsBlack = FalseValue
            End If
            If Me.chkNativeHawaiianOrOtherPacificIslander.Checked Then
                lRaceEthnicity.IsPacificIslander = TrueValue
            Else
                lRaceEthnicity.IsPacificIslander = FalseValue
            End If
            If Me.chkWhite.Checked Then
                lRaceEthnicity.IsWhite = TrueValue
            Else
                lRaceEthnicity.IsWhite = FalseValue
            End If
            ' The five flags and the ethnicity code are combined into the single code that the
            ' caller stores.
            SelectedRaceEthnicityCode = RaceEthnicity.GetWicRaceEthnicityCode(lRaceEthnicity)
            ' CStr of an unselected combo's SelectedValue gives Nothing, which the next step
            ' normalizes to "".
            SelectedTribeCode = CStr(Me.cboTribe.SelectedValue)
            If SelectedTribeCode Is Nothing Then
                SelectedTribeCode = ""
            End If
            'return back to calling form
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            'close this form
            Dispose()
        Catch excp As Exception
            ' Shows validation failures and other errors to the user, titled with the form
            ' caption.
            HandleException(excp, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the tribe dictionary to the combo by ExternalID as the value and Description as the
    ''' text, sorted by description, with no initial selection; the Tribe property values match
    ''' against ExternalID.
    ''' </summary>
    Private Sub LoadTribe()
        Dim listitems As New DictionaryListItems 'value enumeration
        Try
            '--- Populate dropdown list -----
            listitems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.WicWindowsIDSysDictTribe, False, False)
            listitems.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            ' A new BindingContext gives the combo its own position in the list, independent of
            ' other bindings on the form.
            Me.cboTribe.BindingContext = New BindingContext()
            If listitems.Count > 0 Then
                With Me.cboTribe
                    .DataSource = listitems
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    ' Binding selects the first item by default, so it is cleared to keep a tribe
                    ' from being chosen silently.
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            ' Rethrown to the caller, which is the Load handler, so a failure to load the tribe
            ' list aborts the rest of Load.
            Throw ex
        Finally
            'destroy objects
            listitems = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Each time American Indian is toggled, any earlier tribe choice is discarded, so the user
    ''' must pick the tribe again after re-checking the box.
    ''' </summary>
    Private Sub chkAmericanIndianOrAlaskanNative_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAmericanIndianOrAlaskanNative.CheckedChanged
        If BusinessRules.GetCaptureTribe() And _
           Me.chkAmericanIndianOrAlaskanNative.Checked Then
            Me.cboTribe.Enabled = True
            Me.cboTribe.SelectedIndex = -1
        Else
            Me.cboTribe.BindingContext = New BindingContext()
            Me.cboTribe.SelectedIndex = -1
            Me.cboTribe.Enabled = False
        End If
    End Sub
End Class
