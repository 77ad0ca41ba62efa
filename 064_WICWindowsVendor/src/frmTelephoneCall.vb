' Implements a dialog for adding, viewing or editing a telephone call recorded against a vendor.
' The constructors capture the vendor's ID, stamp number and trade name for display. The Load
' handler then branches on the form mode: add starts a blank TelephoneCall, while view and edit
' fetch the call's XML by occurrence ID and translate it into mTelephoneCall. btnOK_Click runs
' Verify, copies the control values into mTelephoneCall, and sends it as XML to
' SaveTelephoneCallEvent or SaveTelephoneCallFollowup depending on mParentId. It then translates
' the returned XML back into mOccurence, so Load must have set mTelephoneCall before OK is
' pressed.
Imports WIC.Vendor
Imports WIC.ServiceAgents
Imports WIC.LocalCache
Imports WIC.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports WIC.Security
Imports DRALENIA.BPDS.Security

Public Class frmTelephoneCall
    Inherits WIC.Windows.Vendor.frmDialogBase

#Region " Public events "
    Private Const EnterKey As String = "13"
    ''' <summary>
    ''' The call being added or edited; btnOK_Click treats a TelephoneCallId of 0 as a new call and
    ''' anything else as an update.
    ''' </summary>
    Private mTelephoneCall As TelephoneCall
    Private mResourceManager As ResourceManager = Nothing
    Private mIsCalledFromVendorEventLog As Boolean = False
    Private mVendorID As String
    Private mStampNumber As String
    Private mTradename As String

    ''' <summary>
    ''' Reachable only through the two public overloads, which chain here before running
    ''' InitializeComponent.
    ''' </summary>
    Private Sub New()
        MyBase.new()
    End Sub

    ''' <summary>
    ''' Only these three vendor values are kept; they fill the labels, and mVendorID also seeds the
    ''' new event built in add mode.
    ''' </summary>
    Public Sub New(ByVal VendorInfo As VendorInfo)
        Me.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        mVendorID = VendorInfo.Vendor.VendorId
        mStampNumber = VendorInfo.Vendor.StampNumber
        mTradename = VendorInfo.Vendor.TradeName
    End Sub

    ''' <summary>
    ''' Same as the VendorInfo overload, but takes the values straight from a list row.
    ''' </summary>
    Public Sub New(ByVal VendorListItem As VendorListItem)
        Me.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        mVendorID = VendorListItem.VendorId
        mStampNumber = VendorListItem.StampNumber
        mTradename = VendorListItem.TradeName
    End Sub

    Public Property IsCalledFromEventLogTab() As Boolean
        Get
            Return mIsCalledFromVendorEventLog
        End Get
        Set(ByVal Value As Boolean)
            mIsCalledFromVendorEventLog = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Created on first use and then cached for the life of the form.
    ''' </summary>
    Private ReadOnly Property ResourceManager() As ResourceManager
        Get
            If mResourceManager Is Nothing Then mResourceManager = New ResourceManager
            Return mResourceManager
        End Get
    End Property

    Private ReadOnly Property CurrentStaffMember() As IStaffMember
        Get
            Return WIC.Shared.Security.ApplicationManager.CurrentStaffMember
        End Get
    End Property


#Region " Private methods "
    ''' <summary>
    ''' Collects every failure into one Rules set before throwing, so the user sees all problems at
    ''' once rather than one per click.
    ''' </summary>
    Private Sub Verify()

        Dim lRules As Rules = Nothing
        Try
            lRules = New Rules
            ' Concatenating with "" turns a Nothing value into an empty string, so an unset date
            ' counts as missing instead of failing the comparison below; a date of tomorrow fails
            ' the next check while today passes.
            If String.IsNullOrEmpty("" & Me.uccCallDate.Value) Then
                lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, String.Format(ResourceManager.GetString(10604D), Me.lblCallDate.Text), "", Me.uccCallDate.Tag)
            ElseIf Me.uccCallDate.Value > Date.Today Then
                lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The Call Date must be less than or equal to today's date.", "", Me.uccCallDate.Tag)
            End If

            ' A SelectedIndex of -1 means no type was chosen, which LoadTelephoneCallType leaves
            ' in place for new calls and for inactive stored types.
            If Me.cboTypeofCall.SelectedIndex < 0 Then lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.RequiredField).Replace("{Control Label}", Me.Label4.Text), "", Me.cboTypeofCall.Tag)


            ' Throws only when at least one rule was added; btnOK_Click's handler passes it to
            ' HandleException and the save is skipped.
            If lRules.Count > 0 Then Throw New FormVerificationException(lRules)
        Finally
            lRules = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Fetches the call types with different flag pairs depending on whether the mode is NONE,
    ''' sorts them by SortValue, binds them with ExternalID as the value, then selects the entry
    ''' matching the given call's Type.
    ''' </summary>
    Private Sub LoadTelephoneCallType(Optional ByVal telCall As TelephoneCall = Nothing)

        Try
            Dim lCallTypeList As New DictionaryListItems

            If Me.Mode = WIC.Windows.Common.FormModeTypeEnum.NONE Then
                lCallTypeList = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.TelephoneCallType, False, True)
            Else
                lCallTypeList = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.TelephoneCallType, True, False)
            End If


            lCallTypeList.Sort("SortValue", SortDirection.Ascending)

            With Me.cboTypeofCall
                ' A new BindingContext gives the combo its own currency manager, so its selection
                ' is not tied to other controls bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = lCallTypeList
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With

            ' With no call supplied nothing is selected, forcing a choice that Verify checks.
            If telCall Is Nothing Then
                Me.cboTypeofCall.SelectedIndex = -1
            Else
                For Each _DLI As DictionaryListItem In Me.cboTypeofCall.Items
                    If _DLI.ExternalID = telCall.Type Then
                        Me.cboTypeofCall.SelectedItem = _DLI
                        Exit Sub
                    End If
                Next
                'If we get here the value that existed is inactive
                'and should not show up in the dropdown.
                Me.cboTypeofCall.SelectedIndex = -1
                Me.cboTypeofCall.SelectedIndex = -1
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try


    End Sub

    ''' <summary>
    ''' Fetches the profile XML for the user ID and translates it, then joins first name, middle
    ''' initial and last name with single spaces, so an empty initial leaves two spaces between
    ''' names; returns an empty string when FullName is empty or the lookup throws.
    ''' </summary>
    Private Function LoadUserProfiles(ByVal UserID As String) As String
        Dim strReturnValue As String
        Dim lUserprofile As New UserProfile()
        Dim ltranslator As New Translator
        strReturnValue = String.Empty
        Try
            Dim result As String = WIC.ServiceAgents.ServiceInstance.SecurityServices().GetUserProfile(UserID)
            ltranslator.fromXML(result, lUserprofile)
            If Not lUserprofile.FullName.ToString = String.Empty Then
                strReturnValue = lUserprofile.FirstName & " " & lUserprofile.MiddleInitial & " " & lUserprofile.LastName
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            lUserprofile = Nothing
        End Try
        Return strReturnValue
    End Function

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Sets up help and the icon, then configures the controls for exactly one of add, view-only or
    ''' edit mode.
    ''' </summary>
    Private Sub frmTelephoneCall_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "25700")
        Me.Icon = ResourceManager.GetIcon(4076D)

        Try

            If Me.IsAdd Then

                ' When no occurrence was supplied, a new vendor event dated today is built with
                ' the fixed type 51 and the description "Telephone Call", so the save has a start
                ' date and description to send.
                If mOccurence Is Nothing Then
                    'set up the event details
                    Dim lVendorEvent As New VendorEvent
                    lVendorEvent.StartDate = Today
                    lVendorEvent.VendorId = Me.mVendorID
                    lVendorEvent.Type = 51
                    lVendorEvent.Description = "Telephone Call"
                    Me.Occurence = lVendorEvent
                End If

                'get logonUserName
                Dim LogonName As String
                LogonName = System.Threading.Thread.CurrentPrincipal.Identity.Name


                'Display
                Me.lblVendorText.Text = mTradename
                Me.lblVendorIDText.Text = mVendorID
                Me.lblStampNumberText.Text = mStampNumber
                ' The current thread principal's name is the same value btnOK_Click stores as
                ' UserID for a new call.
                Me.lblStaffNameText.Text = System.Threading.Thread.CurrentPrincipal.Identity.Name

                'Clear
                Me.LoadTelephoneCallType()
                Me.cboTypeofCall.Enabled = True
                Me.uccCallDate.ReadOnly = False
                Me.txtComments.ReadOnly = False

                ' Defaulting to today passes Verify's check that the date is not in the future.
                Me.uccCallDate.Value = Date.Today
                Me.btnCancel.Text = "Cancel"

                Me.btnOK.Visible = True
                ' A fresh object takes the add path in btnOK_Click.
                mTelephoneCall = New TelephoneCall
            ElseIf Me.IsViewOnly Then
                'VIEW ONLY
                Dim _Translator As New Translator
                mTelephoneCall = New TelephoneCall
                ' View and edit both load the stored call by the occurrence's ID and translate the
                ' returned XML into mTelephoneCall.
                Dim lXMLstring As String = WIC.ServiceAgents.ServiceInstance.VendorServices.GetTelephoneCall(Me.mOccurence.OccurenceID)
                _Translator.fromXML(lXMLstring, mTelephoneCall)
                ' The date control is only set when the stored value parses as a date; otherwise
                ' it keeps its current value.
                If IsDate(mTelephoneCall.CallDate) Then Me.uccCallDate.Value = mTelephoneCall.CallDate
                ' CRLF and LF are first turned into CR, then every CR into CRLF, so mixed endings
                ' all become CRLF, which the text box needs for line breaks; for example a\nb\r\nc
                ' becomes a\rb\rc and then a\r\nb\r\nc.
                Me.txtComments.Text = Replace(Replace(Replace(mTelephoneCall.Comments, vbCrLf, vbCr), vbLf, vbCr), vbCr, vbCrLf)
                Me.lblStaffNameText.Text = mTelephoneCall.UserID
                Me.lblStampNumberText.Text = mStampNumber
                Me.lblVendorText.Text = mTradename
                Me.lblVendorIDText.Text = mVendorID
                LoadTelephoneCallType(mTelephoneCall)
                Me.cboTypeofCall.SelectedValue = mTelephoneCall.Type
                Me.cboTypeofCall.Enabled = False
                Me.uccCallDate.ReadOnly = True
                Me.txtComments.ReadOnly = True
                ' The OK button is hidden in this mode, so btnOK_Click is not reached after
                ' mTelephoneCall is cleared below.
                Me.btnOK.Visible = False
                Me.btnCancel.Text = "Close"
                _Translator = Nothing
                mTelephoneCall = Nothing
            ElseIf Me.IsEdit Then
                Dim _Translator As New Translator
                mTelephoneCall = New TelephoneCall
                Dim lXMLstring As String = WIC.ServiceAgents.ServiceInstance.VendorServices.GetTelephoneCall(Me.mOccurence.OccurenceID)
                _Translator.fromXML(lXMLstring, mTelephoneCall)
                If IsDate(mTelephoneCall.CallDate) Then Me.uccCallDate.Value = mTelephoneCall.CallDate
                Me.txtComments.Text = Replace(Replace(Replace(mTelephoneCall.Comments, vbCrLf, vbCr), vbLf, vbCr), vbCr, vbCrLf)
                Me.lblStaffNameText.Text = mTelephoneCall.UserID
                Me.lblStampNumberText.Text = mStampNumber
                Me.lblVendorText.Text = mTradename
                Me.lblVendorIDText.Text = mVendorID
                LoadTelephoneCallType(mTelephoneCall)
                Me.cboTypeofCall.Enabled = True
                ' The date stays read-only when editing, and the update path in btnOK_Click copies
                ' back only the comments and type.
                Me.uccCallDate.ReadOnly = True
                Me.txtComments.ReadOnly = False
                Me.btnOK.Visible = True
                Me.btnCancel.Text = "Cancel"
                _Translator = Nothing
            End If

            Exit Sub
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' If Verify or a service call throws, HandleException reports it and DialogResult is not set,
    ''' so the dialog stays open for correction.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim lTelephoneCall As String
        Dim lXML As String = String.Empty
        Dim lTranslator As New Translator
        Try
            Dim lTelephoneCallResult As String

            Me.Verify()

            ' A new call takes its date, comments, type and the current principal's name as UserID
            ' from the form before it is serialized.
            If mTelephoneCall.TelephoneCallId = 0 Then
                'Add a new telephone call event object from the dialog data
                mTelephoneCall.CallDate = CType(Me.uccCallDate.Value, Date)
                mTelephoneCall.Comments = Me.txtComments.Text
                mTelephoneCall.UserID = System.Threading.Thread.CurrentPrincipal.Identity.Name
                mTelephoneCall.Type = CType(Me.cboTypeofCall.SelectedValue, String)
                ' A parent ID of 0 saves a top-level event using the occurrence's start date and
                ' description; otherwise the call is saved as a follow-up under that parent. In
                ' both cases the returned XML is translated back into mOccurence.
                If mParentId = 0 Then
                    mTelephoneCall.VendorId = mOccurence.VendorId
                    lTranslator.toXML(mTelephoneCall, lXML)
                    lTelephoneCallResult = WIC.ServiceAgents.ServiceInstance.VendorServices.SaveTelephoneCallEvent(mOccurence.StartDate, mOccurence.Description, lXML)
                    lTranslator.fromXML(lTelephoneCallResult, mOccurence)
                Else
                    mTelephoneCall.VendorId = mOccurence.VendorId
                    lTranslator.toXML(mTelephoneCall, lXML)
                    lTelephoneCall = WIC.ServiceAgents.ServiceInstance.VendorServices.SaveTelephoneCallFollowup(Me.mOccurence.StartDate, mParentId, mParentIsAnEvent, lXML)
                    If Not mOccurence Is Nothing Then lTranslator.fromXML(lTelephoneCall, mOccurence)
                End If
            Else
                'Update the existing telephone call object with the edited data
                mTelephoneCall.Comments = Me.txtComments.Text
                mTelephoneCall.Type = CType(Me.cboTypeofCall.SelectedValue, String)


                If mParentId = 0 Then
                    lTranslator.toXML(mTelephoneCall, lXML)
                    lTelephoneCallResult = WIC.ServiceAgents.ServiceInstance.VendorServices.SaveTelephoneCallEvent(Me.mOccurence.StartDate, Me.mOccurence.Description, lXML)
                    lTranslator.fromXML(lTelephoneCallResult, mOccurence)
                Else
                    lTranslator.toXML(mTelephoneCall, lXML)
                    lTelephoneCall = WIC.ServiceAgents.ServiceInstance.VendorServices.SaveTelephoneCallFollowup(Me.mOccurence.StartDate, Me.mParentId, mParentIsAnEvent, lXML)
                    lTranslator.fromXML(lTelephoneCall, mOccurence)
                End If
            End If

            ' Reached only when verification and the save both succeed, which closes the dialog
            ' with OK.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' When the current staff member lacks UpdateVendor permission for the requested access, a
    ''' business error is raised using message 5110 if there is no occurrence or it is a
    ''' VendorEvent, and 5111 otherwise. Both messages are filled with the access verb and the
    ''' feature's description. When the permission check passes, True is returned.
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean
        ' Permission checks
        If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Me.RequestedAccess, WIC.Security.FeatureTypeEnum.UpdateVendor) Then
            If Occurence Is Nothing OrElse TypeOf Occurence Is VendorEvent Then
                Dim message As String = String.Format(Me.ResourceManager.GetString(5110D), Me.RequestedAccessVerb, WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FeatureType, CStr(WIC.Security.FeatureTypeEnum.UpdateVendor), False))
                Me.RaiseBusinessException(Rule.LevelTypeEnum.Error, message, "", "")
            Else
                Dim message As String = String.Format(Me.ResourceManager.GetString(5111D), Me.RequestedAccessVerb, WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FeatureType, CStr(WIC.Security.FeatureTypeEnum.UpdateVendor), False))
                Me.RaiseBusinessException(Rule.LevelTypeEnum.Error, message, "", "")
            End If
        End If
        Return True
    End Function

End Class
