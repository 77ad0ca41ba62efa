' Provides a dialog that adds or edits one vendor note: the caller passes the mode to the
' constructor, sets StaffMembers and VendorNote, then shows the form. The constructor stores the
' mode before checking the current user's Notes permission for it. On load the staff combo is
' bound to StaffMembers and, in edit mode, the note's date, text and user are shown. OK runs
' Verify, which throws on any broken rule, and only then copies the combo value and text back into
' VendorNote. Note text keeps line breaks as the literal two characters \n, converted to and from
' CrLf here.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.Common
Imports WIC.Vendor
Imports WIC.ServiceAgents
Imports WIC.Security
Imports WIC.Windows
Imports WIC.Shared.Security
Imports WIC.Common

Public Class frmNote
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class Level Variables"

    ''' <summary>
    ''' Supplied by the caller and changed in place when OK succeeds, so OK needs it set in add mode
    ''' as well as edit mode.
    ''' </summary>
    Private mVendorNote As VendorNote
    Private mMode As FormModeTypeEnum
    Private mResourceManager As WIC.Common.ResourceManager = Nothing
    ''' <summary>
    ''' Shared by every Verify call and cleared at the start of each, so it holds only the latest
    ''' failures.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Starts as an empty collection, so the Load checks for Nothing only skip binding when a
    ''' caller sets it to Nothing.
    ''' </summary>
    Private mUserProfiles As New WIC.Security.UserProfiles

    Private Const EditTitleBar As String = "Edit Note"
    Private Const AddTitleBar As String = "Add Note"

#End Region

#Region "Constructors"

    Public Sub New(ByVal Mode As WIC.Windows.Common.FormModeTypeEnum)

        MyBase.New()

        InitializeComponent()

        ' Must be set before the permission check, which picks the required access level from
        ' mMode.
        Me.Mode = Mode

        Me.CheckPreConditionsOK()
    End Sub

#End Region

#Region "Public Properties"

    Public Property VendorNote() As VendorNote
        Get
            Return mVendorNote
        End Get
        Set(ByVal Value As VendorNote)
            mVendorNote = Value
        End Set
    End Property

#End Region

#Region "Private Properties"

    Private Property Mode() As FormModeTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mMode = Value
        End Set
    End Property

    Private ReadOnly Property ResourceManager() As WIC.Common.ResourceManager
        Get
            ' Created on first use and then reused for the form's lifetime.
            If mResourceManager Is Nothing Then
                mResourceManager = New WIC.Common.ResourceManager
            End If
            Return mResourceManager
        End Get
    End Property

    Public Property StaffMembers() As WIC.Security.UserProfiles
        Get
            Return mUserProfiles
        End Get
        Set(ByVal Value As WIC.Security.UserProfiles)
            mUserProfiles = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    Private Sub LoadStaffMembers()
        LoadUserProfiles(Me.cboStaffMember)
    End Sub

    Private Sub Verify()
        Me.ClearHalo()
        Me.mBrokenRules.Clear()

        Try
            ' SelectedIndex is -1 when nothing is picked, the state Load leaves the combo in for
            ' add mode.
            If Me.cboStaffMember.SelectedIndex = -1 Then
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.Error, "A selection is required for the " & Me.lblStaff.Text & ".", "", CType(Me.cboStaffMember.Tag, String))
            End If

            If Me.txtNote.Text.Trim.Length = 0 Then
                ' The message from entry 10024 holds a {Control Label} placeholder that takes the
                ' group box caption.
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.Error, Me.ResourceManager.GetString(10024).Replace("{Control Label}", Me.grpNote.Text), "", CType(Me.txtNote.Tag, String))
            End If
        Catch ex As Exception
            Me.mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If Me.mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(Me.mBrokenRules)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Gets the profiles as XML from the security service and fills a collection from it. Only
    ''' staff whose InActiveDate equals Date.MinValue are kept, sorted by name and bound with no
    ''' selection.
    ''' </summary>
    Private Sub LoadUserProfiles(ByVal cboBox As ComboBox)
        Dim oUserProfiles As New WIC.Security.UserProfiles
        Dim sFilterMsg As String
        Dim oTranslator As New Translator

        Try
            sFilterMsg = ServiceInstance.SecurityServices.GetUserProfiles()

            oTranslator.fromXML(sFilterMsg, oUserProfiles)

            If oUserProfiles.Count > 0 Then
                Dim oFilters As New Filters
                ' get rid of inactive staff members
                oFilters.Add(New Filter("InActiveDate", OperatorType.Equal, Date.MinValue), ComparerType.And)

                oUserProfiles = oUserProfiles.Search(oFilters)
                oUserProfiles.Sort("StaffMember", SortDirection.Ascending)

                With cboBox
                    ' A new BindingContext gives this combo its own position in the list, so
                    ' selecting in it does not move other controls bound to the same list.
                    .BindingContext = New BindingContext
                    .DataSource = oUserProfiles
                    .DisplayMember = "StaffMember"
                    .ValueMember = "UserId"
                End With
                cboBox.SelectedIndex = -1
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            oUserProfiles = Nothing
        End Try
    End Sub


#End Region

#Region "Event Handlers"

    Private Sub frmNote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "38900")
        Me.Icon = Me.ResourceManager.GetIcon(4172)
        Try
            Me.lblDateValue.ForeColor = SystemColors.Highlight

            ' Any mode other than Add, including Read, takes the edit branch.
            If Me.Mode = FormModeTypeEnum.Add Then
                Me.Text = AddTitleBar
                ' Add mode shows today's date without a time part.
                Me.lblDateValue.Text = CType(Date.Now.Date.ToString, Date)
                If Not StaffMembers Is Nothing Then
                    With cboStaffMember
                        .BindingContext = New BindingContext
                        .DataSource = StaffMembers
                        .DisplayMember = "StaffMember"
                        .ValueMember = "UserId"
                    End With
                    cboStaffMember.SelectedIndex = -1
                End If
            Else

                Me.Text = EditTitleBar

                If Not VendorNote Is Nothing Then
                    Me.lblDateValue.Text = VendorNote.CreateDate.Date
                    ' Stored text holds literal \n sequences, which become real line breaks for
                    ' editing.
                    Me.txtNote.Text = VendorNote.Text.Replace("\n", ControlChars.CrLf)

                    If Not StaffMembers Is Nothing Then
                        With cboStaffMember
                            .BindingContext = New BindingContext
                            .DataSource = StaffMembers
                            .DisplayMember = "StaffMember"
                            .ValueMember = "UserId"
                        End With
                        ' Selects the entry whose UserId equals the note's, through ValueMember.
                        cboStaffMember.SelectedValue = VendorNote.UserId
                    End If
                End If


            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Cursor = Cursors.WaitCursor
        Try

            ' Verify throws before any field is written, so on failure the note is left unchanged
            ' and DialogResult stays unset, keeping the dialog open.
            Me.Verify()

            Me.VendorNote.UserId = Me.cboStaffMember.SelectedValue
            ' Reverses the load conversion so stored text keeps \n instead of CrLf.
            Me.VendorNote.Text = Me.txtNote.Text.Replace(ControlChars.CrLf, "\n")
            ' Description takes the first 50 characters, so an 80-character note keeps characters
            ' 1 to 50. This uses the text before the CrLf conversion.
            If Me.txtNote.Text.Length > 50 Then
                Me.VendorNote.Description = Strings.Left(Me.txtNote.Text, 50)
            Else
                Me.VendorNote.Description = Me.txtNote.Text
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

#End Region

#Region "Methods"

    Public Function CheckPreConditionsOK() As Boolean
        Dim mRequiredAccessLevelType As AccessLevelTypeEnum = AccessLevelTypeEnum.None
        Dim sAccess As String = Nothing

        ' A mode outside these three leaves the level at None and the action word at Nothing.
        Select Case mMode
            Case FormModeTypeEnum.Update
                mRequiredAccessLevelType = AccessLevelTypeEnum.Update
                sAccess = "edit"
            Case FormModeTypeEnum.Add
                mRequiredAccessLevelType = AccessLevelTypeEnum.Add
                sAccess = "add"
            Case FormModeTypeEnum.Read
                mRequiredAccessLevelType = AccessLevelTypeEnum.Read
                sAccess = "view"
        End Select

        If Not ApplicationManager.CurrentStaffMember.HasPermission(mRequiredAccessLevelType, FeatureTypeEnum.Notes) Then
            ' Message 5109 is formatted with the action word and the feature name, for example
            ' "edit" and "Notes".
            Dim sError As String = String.Format(ResourceManager.GetString(5109), sAccess, "Notes")
            Me.RaiseBusinessException(Rule.LevelTypeEnum.Error, sError, "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Deleting a note is gated on Update permission for Notes, since there is no separate delete
    ''' level here.
    ''' </summary>
    Public Function CheckCanDelete() As Boolean

        If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.Notes) Then
            Dim sError As String = String.Format(ResourceManager.GetString(5109), "delete", "Notes")
            Me.RaiseBusinessException(Rule.LevelTypeEnum.Error, sError, "", "")
            Return False
        End If

        Return True

    End Function

#End Region


End Class
