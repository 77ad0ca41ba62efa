' Shows a dialog for entering or viewing one special training session: a scheduled date, a
' training type and free-text comments. The caller sets Mode, InvokedFrom and, when showing
' existing data, ScheduledDate, TrainingType and TrainingDescription before the form loads. Load
' fills the type combo and prepares the controls for the chosen mode. In edit mode the OK handler
' checks the input, copies the values back into the public properties and returns DialogResult.OK.
' In read mode OK is relabelled Print and only returns OK. Pressing Enter in the date or type
' control runs the same OK handler.
#Region " Option Statements "

Option Explicit On 

#End Region

#Region " Imports "

Imports WIC.Windows.Common
Imports WIC.LocalCache
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms

#End Region

Public Class frmSpecialTraining

#Region "constants"

    Private Const FormTitle As String = " Special Training Scheduled"
    ''' <summary>
    ''' This caption also marks read mode: btnOK_Click compares the button's text with it to choose
    ''' between validating and printing.
    ''' </summary>
    Private Const PrintButtonCaption As String = "&Print"
    Private Const CloseButtonCaption As String = "Close"
    Private Const EnterKey As String = "13"

#End Region

#Region " Private Member Variables "

    ''' <summary>
    ''' Only Edit and Read get special setup in Load; any other mode leaves the controls at their
    ''' designer defaults.
    ''' </summary>
    Private mMode As FormModeTypeEnum

    Private mScheduledDate As Date
    Private mTrainingType As String
    Private mTrainingTypeDescription As String
    Private mTrainingDescription As String

    ''' <summary>
    ''' Holds validation failures for a single OK click; it is cleared at the start of each click.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mIsInvokedFromVendorFolder As Boolean
    Private mVendorInfo As WIC.Vendor.VendorInfo
    ''' <summary>
    ''' When this is ScheduledTraining, the date control is locked in every mode.
    ''' </summary>
    Private mInvokedFrom As SpecialTrainingInvokedFrom

    Enum SpecialTrainingInvokedFrom As Integer
        Events = 0
        ScheduledTraining = 1
    End Enum
#End Region

#Region " Constructor "
#End Region

#Region " Propreties "

    Public Property VendorInfo() As WIC.Vendor.VendorInfo
        Get
            Return mVendorInfo
        End Get
        Set(ByVal Value As WIC.Vendor.VendorInfo)
            mVendorInfo = Value
        End Set
    End Property

    Public Property Mode() As FormModeTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mMode = Value
        End Set
    End Property

    Public Property ScheduledDate() As Date
        Get
            Return mScheduledDate
        End Get
        Set(ByVal Value As Date)
            mScheduledDate = Value
        End Set
    End Property

    Public Property TrainingType() As String
        Get
            Return mTrainingType
        End Get
        Set(ByVal Value As String)
            mTrainingType = Value
        End Set
    End Property

    Public Property TrainingTypeDescription() As String
        Get
            Return mTrainingTypeDescription
        End Get
        Set(ByVal Value As String)
            mTrainingTypeDescription = Value
        End Set
    End Property

    Public Property TrainingDescription() As String
        Get
            Return mTrainingDescription
        End Get
        Set(ByVal Value As String)
            mTrainingDescription = Value
        End Set
    End Property

    Public Property InvokedFrom() As SpecialTrainingInvokedFrom
        Get
            Return mInvokedFrom
        End Get
        Set(ByVal Value As SpecialTrainingInvokedFrom)
            mInvokedFrom = Value
        End Set
    End Property

#End Region

#Region " Event handlers "

#Region "Private"

    ''' <summary>
    ''' Binds the combo to the session-type dictionary entries whose Active field is "Y", sorted by
    ''' Description, with ExternalID as the value the rest of the form reads and writes.
    ''' </summary>
    Private Sub LoadTrainingTypes()
        Dim trainingTypes As DictionaryListItems
        trainingTypes = New DictionaryListItems()
        trainingTypes = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.SessionType, False, False)

        Dim activeFilters As Filters = New Filters()
        activeFilters.Add(New Filter("Active", OperatorType.Equal, "Y"), ComparerType.AndCompare)
        trainingTypes = CType(trainingTypes.Search(activeFilters), DictionaryListItems)
        trainingTypes.Sort("Description", SortDirection.Ascending)

        ' A new BindingContext gives the combo its own currency position, so its selection is not
        ' shared with other controls bound to the same list.
        cboTrainingType.BindingContext = New BindingContext
        With (cboTrainingType)
            .DataSource = trainingTypes
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With
        ' With no item selected, btnOK_Click treats index -1 as a missing type, so the user has to
        ' choose one.
        cboTrainingType.SelectedIndex = -1
        trainingTypes.Sort("Description", SortDirection.Ascending)
        trainingTypes = Nothing
    End Sub

    Private Sub frmSpecialTraining_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim resMgr As New WIC.Common.ResourceManager()

        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.vendorsvc)
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "770")

        Me.Icon = resMgr.GetIcon(4068D)
        Try
            Me.Text = FormTitle
            LoadTrainingTypes()

            ' In edit mode an unset ScheduledDate (Date.MinValue) defaults to today, so a new
            ' entry opens on the current date.
            If Mode = FormModeTypeEnum.Edit Then
                If ScheduledDate = Date.MinValue Then
                    uccScheduledDate.Value = Date.Today
                Else
                    uccScheduledDate.Value = ScheduledDate
                End If
            ElseIf Mode = FormModeTypeEnum.Read Then
                btnOK.Text = PrintButtonCaption
                btnCancel.Text = CloseButtonCaption

                ' Read mode makes Close the accept button, so Enter closes the view instead of
                ' printing.
                Me.AcceptButton = btnCancel
                If ScheduledDate <> Date.MinValue Then
                    uccScheduledDate.Value = ScheduledDate
                End If

                If TrainingType.Trim.Length <> 0 Then
                    ' SelectedValue is matched against ExternalID, the combo's ValueMember.
                    cboTrainingType.SelectedValue = TrainingType
                End If

                If TrainingDescription.Trim.Length <> 0 Then
                    ' Stored text uses bare LF line breaks, and the multiline text box needs CRLF.
                    ' For example, "a" LF "b" becomes "a" CRLF "b". btnOK_Click reverses this on
                    ' save.
                    txtComments.Text = TrainingDescription.Replace(Chr(10), Chr(13) + Chr(10))
                End If

                uccScheduledDate.Enabled = False
                cboTrainingType.Enabled = False
                txtComments.ReadOnly = True
                btnCancel.Focus()
                btnCancel.Select()

            End If
            ' This runs after the mode branch, so the date stays locked even in edit mode when the
            ' form is opened from scheduled training.
            If InvokedFrom = SpecialTrainingInvokedFrom.ScheduledTraining Then
                uccScheduledDate.Enabled = False
            End If
        Catch ex As Exception
            ' Errors are passed to HandleException with the form title, and the form stays open.
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            mBrokenRules.Clear()
            ' Removes the halos left by a previous failed check before validating again.
            Me.ClearHalo()

            If btnOK.Text <> PrintButtonCaption Then
                ' An empty date control returns DBNull. The resource message has its {Control
                ' Label} placeholder replaced by the label text, and the control's Tag is passed
                ' along with the rule.
                If uccScheduledDate.Value Is DBNull.Value Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Exception, _
                            mResourceManager.GetString(10032D).Replace("{Control Label}", lblScheduledDate.Text), _
                            String.Empty, CStr(Me.uccScheduledDate.Tag))
                ElseIf uccScheduledDate.Value < Date.Today Then
                End If

                If cboTrainingType.SelectedIndex = -1 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Exception, _
                            mResourceManager.GetString(10041D).Replace("{Control Label}", lblTrainingType.Text), _
                            String.Empty, CStr(Me.cboTrainingType.Tag))

                End If

                ' The exception is thrown before DialogResult is set, so a failed check leaves the
                ' dialog open and the Catch block reports the collected rules.
                If mBrokenRules.Count > 0 Then
                    Throw New FormVerificationException(mBrokenRules)
                End If
                ' The properties are only overwritten after validation passes, so a failed attempt
                ' leaves the caller's values unchanged.
                ScheduledDate = CDate(uccScheduledDate.Value)
                TrainingType = CStr(cboTrainingType.SelectedValue)
                TrainingTypeDescription = cboTrainingType.Text
                ' Converts the CRLF line breaks back to the LF form read in Load.
                TrainingDescription = txtComments.Text.Replace(Chr(13) + Chr(10), Chr(10))
                Me.DialogResult = DialogResult.OK
            Else
                'Print
                TrainingTypeDescription = cboTrainingType.Text
                ' In print mode only TrainingTypeDescription is refreshed; the other properties
                ' keep the values the caller supplied.
                Me.DialogResult = DialogResult.OK
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

#Region "Control Events"

    Private Sub frmSpecialTraining_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Drops the form's references to the rule list and resource manager when the form
            ' closes.
            mBrokenRules = Nothing
            mResourceManager = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ' Scheduled date: Enter key press
    Private Sub uccScheduledDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccScheduledDate.KeyDown
        ' Enter in the date control validates and saves exactly as clicking OK does.
        If e.KeyCode = Keys.Enter Then
            Me.btnOK_Click(sender, e)
        End If
    End Sub

    ' Special Trainging: Enter key press
    Private Sub cboTrainingType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboTrainingType.KeyDown
        ' Enter in the type combo also goes through the OK handler, so the same validation and
        ' save apply.
        If e.KeyCode = Keys.Enter Then
            Me.btnOK_Click(sender, e)
        End If
    End Sub


#End Region

#End Region
End Class
