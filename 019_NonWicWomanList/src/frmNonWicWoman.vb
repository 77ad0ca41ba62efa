Option Strict On
Option Explicit On 

Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.NonWicApp
Imports DRALENIA.BPDS
Imports WIC.Security
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.Windows

''' <summary>
''' Creates/Edits a non-wic woman infant along with the list of infants 
''' </summary>
''' <remarks></remarks>
Partial Public Class frmNonWicWoman
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Each of the following constant strings are used as the 'headings' for various
    ''' controls. These constants should be manually translated into foriegn language versions
    ''' of the various Inf2000 products.
    ''' </summary>
    Private Const LastNameHeading As String = "Last Name"
    Private Const FirstNameHeading As String = "First Name"
    Private Const MIHeading As String = "MI"
    Private Const DateOfBirthHeading As String = "Date of Birth"


    ''' <summary>
    ''' Each of the following window titles relate to a
    ''' specific mode of the screen.  These are specified
    ''' in the standard screen specification and should be manually
    ''' translated into foreign language versions of the screen specification.
    ''' </summary>
    Private Const WindowTitleForAddMode As String = "Add WIC Outreach Loaner Program Participant"
    Private Const WindowTitleForEditMode As String = "Edit WIC Outreach Loaner Program Participant"
    Private Const WindowTitleForDeleteInfant As String = "Infant Information"

    ' Data Members
    Private mNonWicWomanList As New NonWicWomanList
    Private mNonWicWomanInfantInfo As NonWicWomanInfantInfo
    Private mSelectedInfantId As Integer
    Private mSelectedInfantIndex As Integer
    Private mResourceManager As New ResourceManager
    Private mFormMode As FormModeTypeEnum = FormModeTypeEnum.Add
    Private mIsTabGotFocusForFirstTime As Boolean = True
    Private mPreviouslySelectedIndex As Integer = -1
    Private mAreaCode As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region "Properties"
    ''' <summary>
    ''' WicWoman Object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Gets or Sets WicWoman object</remarks>
    Public Property NonWomanInfantInfo() As NonWicWomanInfantInfo
        Get
            Return mNonWicWomanInfantInfo
        End Get
        Set(ByVal Value As NonWicWomanInfantInfo)
            mNonWicWomanInfantInfo = Value
        End Set
    End Property

    ''' <summary>
    ''' This screen is displayed in one of three modes.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property FormMode() As FormModeTypeEnum
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Public WriteOnly Property AreaCode() As String
        Set(ByVal Value As String)
            mAreaCode = Value
        End Set
    End Property
#End Region

    Private Sub ControlKeyStokesForNameAndCity(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCity.KeyPress, txtFirstName.KeyPress, txtLastName.KeyPress
        Dim KeyCode As Char = e.KeyChar
        ' Allow only alphabets, single quote, comma, dot, hyphen and spaces in name fields and only alphabets and spaces in City
        ' Disallow all others
        If (((KeyCode >= "A"c AndAlso KeyCode <= "Z"c) OrElse (KeyCode >= "a"c AndAlso KeyCode <= "z"c) OrElse KeyCode = "'"c OrElse KeyCode = "."c OrElse KeyCode = ","c OrElse KeyCode = "-"c OrElse Asc(KeyCode) = System.Windows.Forms.Keys.Back) OrElse KeyCode = " "c) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub ControlKeyStrokeForAddress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress.KeyPress
        Dim KeyCode As Char = e.KeyChar
        ' Allow only alphabets, numbers, single quote, comma, dot, hyphen, pound, forward slash and spaces
        ' Disallow all others
        If (((KeyCode >= "A"c AndAlso KeyCode <= "Z"c) OrElse (KeyCode >= "a"c AndAlso KeyCode <= "z"c) OrElse (KeyCode >= "0"c AndAlso KeyCode <= "9"c) OrElse KeyCode = "'"c OrElse KeyCode = "."c OrElse KeyCode = ","c OrElse KeyCode = "-"c OrElse KeyCode = "#"c OrElse KeyCode = "/"c OrElse Asc(KeyCode) = System.Windows.Forms.Keys.Back) OrElse KeyCode = " "c) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub ControlKeyStrokeForMiddleInitial(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMiddleInitial.KeyPress
        Dim KeyCode As Char = e.KeyChar
        ' Allow only alphabets and backspaces
        ' Disallow all others
        If (((KeyCode >= "A"c AndAlso KeyCode <= "Z"c) OrElse (KeyCode >= "a"c AndAlso KeyCode <= "z"c) OrElse Asc(KeyCode) = System.Windows.Forms.Keys.Back)) Then
        Else
            e.Handled = True
        End If
    End Sub


    Private Sub frmNonWicWoman_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        hpNonWicWoman.HelpNamespace = HelpConstants.HelpFile
        hpNonWicWoman.SetHelpKeyword(Me, "OtherBPI\Woman_SCREEN.htm")

        ' Show the form/screen
        SetupUserInterface()
        ' SetupUserInterface sets the default state first. This call then overwrites it with
        ' the woman's saved state when a record was supplied.
        SetControlValues()

        ' In Add mode no object is supplied, so an empty one is created after the controls are
        ' filled. SetControlValues skips filling when there is no object.
        If (mNonWicWomanInfantInfo Is Nothing) Then
            mNonWicWomanInfantInfo = New WIC.NonWicApp.NonWicWomanInfantInfo
            mNonWicWomanInfantInfo.InstantiateMembers()
        End If
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        Dim Exp As Exception
        ' Start the Wait Cursor
        Me.Cursor = Cursors.WaitCursor

        Try
            ' When Verify throws, GetControlValues and DialogResult are skipped and the dialog
            ' stays open.
            Verify()
            GetControlValues()
            ' This handler does not call the service. The entered values stay in the object
            ' exposed by NonWomanInfantInfo.
            Me.DialogResult = DialogResult.OK
        Catch Exp
            HandleException(Exp, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub lvNonWicInfants_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvNonWicInfants.SelectedIndexChanged
        If (lvNonWicInfants.SelectedItems.Count > 0) Then
            ' Get the selected child id
            mSelectedInfantId = CInt(lvNonWicInfants.SelectedItems.Item(0).Tag)
            ' This position indexes Infants directly in Edit and Delete. That works because
            ' PopulateInfantInformationGrid sorts Infants and then adds the rows in that same
            ' order.
            mSelectedInfantIndex = lvNonWicInfants.SelectedIndices.Item(0)
            ' Enable the buttons since there are eligible participantss
            butEdit.Enabled = True
            butDelete.Enabled = True
        Else
            ' The index is left as it was. Edit and Delete are disabled here, so it is not
            ' read until another row is selected.
            mSelectedInfantId = 0
            ' Disable the buttons since there are no eligible participantss
            butEdit.Enabled = False
            butDelete.Enabled = False

        End If

    End Sub

    Private Sub butEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butEdit.Click
        Dim NonWicInfantForm As New frmNonWicInfant
        Try
            NonWicInfantForm.NonWicInfant = mNonWicWomanInfantInfo.Infants(mSelectedInfantIndex)
            NonWicInfantForm.FormMode = FormModeTypeEnum.Edit

            ' On OK the edited infant is put back at the same position, and the grid is
            ' rebuilt, re-sorted and reselected on its first row.
            If (NonWicInfantForm.ShowDialog() = DialogResult.OK) Then
                mNonWicWomanInfantInfo.Infants(mSelectedInfantIndex) = NonWicInfantForm.NonWicInfant
                PopulateInfantInformationGrid(mNonWicWomanInfantInfo.Infants)
            End If
        Catch Exp As Exception
            HandleException(Exp, Text)
        End Try

    End Sub

    Private Sub butDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDelete.Click
        Try
            ' If wants to delete, then delete the selected infant, reset the tabindex in a loop for the rest of the infant tabs
            ' Display confirmation message to see if the user really wants to delete the infant
            Dim infantName As String
            infantName = mNonWicWomanInfantInfo.Infants(mSelectedInfantIndex).FullName

            ' Button2 (No) is the default, so pressing Enter does not delete. {Name} is
            ' replaced with the infant's full name.
            Dim mResult As DialogResult = MessageBox.Show(mResourceManager.GetString(10570D).Replace("{Name}", infantName), WindowTitleForDeleteInfant, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If (mResult = DialogResult.Yes) Then
                If (mNonWicWomanInfantInfo.Infants(mSelectedInfantIndex).IsNew) Then
                    ' If a record is just added and is not yet saved into the database, the infant object is not in the delete collection of mNonWicWomanInfantInfo. So remove it manually from the arraylist.
                    mNonWicWomanInfantInfo.Infants.RemoveAt(mSelectedInfantIndex)
                Else
                    mNonWicWomanInfantInfo.Infants.Delete(mSelectedInfantIndex)
                End If

                If (mNonWicWomanInfantInfo.Infants.Count = 0) Then
                    lvNonWicInfants.Items.Clear()
                Else
                    ' The row position equals the collection position, so the same index
                    ' removes the matching row.
                    lvNonWicInfants.Items.RemoveAt(mSelectedInfantIndex)
                End If
                ' With the selected row gone, nothing is selected, so this call disables Edit
                ' and Delete and sets the selected id to 0.
                lvNonWicInfants_SelectedIndexChanged(Nothing, Nothing)
            End If

        Catch Exp As Exception
            HandleException(Exp, Text)
        End Try
    End Sub

    Private Sub butAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAdd.Click
        Dim NonWicInfantForm As New frmNonWicInfant
        Try
            NonWicInfantForm.FormMode = FormModeTypeEnum.Add
            If (NonWicInfantForm.ShowDialog() = DialogResult.OK) Then
                ' A new infant goes to the end of the collection. The grid rebuild re-sorts it
                ' by id before the rows are shown.
                mNonWicWomanInfantInfo.Infants.Add(NonWicInfantForm.NonWicInfant)
                PopulateInfantInformationGrid(mNonWicWomanInfantInfo.Infants)
            End If
        Catch Exp As Exception
            HandleException(Exp, Text)
        End Try

    End Sub

    Private Sub tbNonWicWomanInfants_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNonWicWomanInfants.GotFocus
        ' Only the first focus of the tab control is redirected, to Last Name, which is the
        ' first field in tab order.
        If mIsTabGotFocusForFirstTime Then
            mIsTabGotFocusForFirstTime = False
            txtLastName.Focus()
        End If
    End Sub

    Private Sub tbNonWicWomanInfants_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNonWicWomanInfants.SelectedIndexChanged
        ' Start the Wait Cursor
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Reading and saving happen only when the tab being left is the Woman tab (index
            ' 0). The starting value of -1 means no tab has been left yet.
            If (mPreviouslySelectedIndex = 0) Then
                ' This code is executed when the user clicks infants tab after clicking 'Woman' tab on the screen.
                ' First we need to get the values present on the non wic woman tab
                ' If there are any changes of a brand new record, we save the nonwicwoman record, clear the infants tab, rebind the infants collection 
                ' If they are present on the woman tab (meaning this is not the first time the screen has been drawn)
                GetControlValues()

                ' Verify throws before the save, so a record with missing fields is never
                ' sent. An unchanged, already-saved woman is not saved again.
                If (mNonWicWomanInfantInfo.Woman.IsNew Or mNonWicWomanInfantInfo.Woman.PropertyValuesHaveChanged) Then
                    Verify()
                    ' The service result replaces the whole object, so the Woman, the infants
                    ' and the ids read later all come from what was returned.
                    mNonWicWomanInfantInfo = WIC.ServiceAgents.Instance.NonWicServicesAgent.SaveNonWicWomanInfantInfo(mNonWicWomanInfantInfo)
                    lblNonWicIdValue.Text = CStr(mNonWicWomanInfantInfo.Woman.NonWicWomanId)
                    If (mNonWicWomanInfantInfo.Woman.NonWicWomanId <> 0) Then
                        lblNonWicWomanIdValue.Text = CStr(mNonWicWomanInfantInfo.Woman.NonWicWomanId)
                    Else
                        lblNonWicWomanIdValue.Text = String.Empty
                    End If
                    btnManageNotes.Enabled = Not (mNonWicWomanInfantInfo.Woman.NonWicWomanId = 0)
                End If

                ' With a middle initial, the name label reads "JANE Q. DOE"; without one it
                ' reads "JANE DOE". The fields are upper-cased as they are typed.
                If (mNonWicWomanInfantInfo.Woman.MiddleInitial.Length > 0) Then
                    lblNonWicWomanNameValue.Text = String.Concat(mNonWicWomanInfantInfo.Woman.FirstName, " ", mNonWicWomanInfantInfo.Woman.MiddleInitial, ". ", mNonWicWomanInfantInfo.Woman.LastName)
                Else
                    lblNonWicWomanNameValue.Text = mNonWicWomanInfantInfo.Woman.FirstName + " " + mNonWicWomanInfantInfo.Woman.LastName
                End If
            End If

            ' Set the help topic for the selected tab
            Select Case tbNonWicWomanInfants.SelectedIndex
                Case (0)
                    hpNonWicWoman.SetHelpKeyword(Me, "OtherBPI\Woman_SCREEN.htm")
                Case (1)
                    hpNonWicWoman.SetHelpKeyword(Me, "OtherBPI\Infant_SCREEN.htm")
            End Select

        Catch Exp As Exception
            ' Detaching the handler while restoring the previous tab stops the reset from
            ' re-entering this method and trying to save again. The user stays on the Woman
            ' tab until Verify passes and the save succeeds.
            RemoveHandler tbNonWicWomanInfants.SelectedIndexChanged, AddressOf tbNonWicWomanInfants_SelectedIndexChanged
            tbNonWicWomanInfants.SelectedIndex = mPreviouslySelectedIndex
            AddHandler tbNonWicWomanInfants.SelectedIndexChanged, AddressOf tbNonWicWomanInfants_SelectedIndexChanged
            HandleException(Exp, Text)
        Finally
            ' This records the tab that is now shown. After a failure, that is the restored
            ' tab, not the one that was clicked.
            mPreviouslySelectedIndex = tbNonWicWomanInfants.SelectedIndex
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub umeTelephone_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone.GotFocus
        Try
            ' The area code is filled in only when no digits have been entered, so an existing
            ' number is never overwritten.
            If umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length = 0 Then
                umeTelephone.Text = mAreaCode
                ' Mask "999-999-9999" puts the three area-code digits and a dash at positions
                ' 0-3. Position 4 places the caret on the first digit after the area code.
                umeTelephone.SelectionStart = 4
                umeTelephone.SelectionLength = 0
            End If
        Catch Exp As Exception
            HandleException(Exp, Me.Text)
        End Try
    End Sub

    Private Sub umeTelephone_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone.LostFocus
        Try
            ' Raw text has no dashes. It is cleared when only the area code remains or when it
            ' has 4 to 9 digits (for example "5551234", 7 digits). Empty and complete 10-digit
            ' numbers are kept.
            If umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = mAreaCode Or (umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length > 3 And umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 10) Then
                umeTelephone.Text = String.Empty
            End If
        Catch Exp As Exception
            HandleException(Exp, Me.Text)
        End Try

    End Sub

    Private Sub btnManageNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnManageNotes.Click
        Dim manageNotes As frmNotes = New frmNotes()
        ' The notes dialog receives only the woman's id, not the unsaved values on this
        ' screen.
        manageNotes.NonWicWomanId = mNonWicWomanInfantInfo.NonWicWomanId
        manageNotes.ShowDialog()
    End Sub
#Region "Methods"


    ''' <summary>
    ''' This screen's title may vary depending on how it is to be used.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetupUserInterface()
        Select Case mFormMode
            Case FormModeTypeEnum.Add
                Text = WindowTitleForAddMode
            Case FormModeTypeEnum.Edit
                Text = WindowTitleForEditMode
        End Select

        ' A separate BindingContext gives the state list its own currency manager, independent
        ' of the form's other bindings.
        cboState.BindingContext = New System.Windows.Forms.BindingContext
        cboState.DataSource = NonWicWomanList.GetStates()
        cboState.DisplayMember = "ExternalID"
        cboState.ValueMember = "ExternalID"

        ' The state from the state profile is the default for a new woman.
        cboState.SelectedValue = NonWicWomanList.GetStateProfile.StateCode

        btnManageNotes.Enabled = False
        ' This runs before Load creates a default object, so the object may still be Nothing
        ' here.
        If mNonWicWomanInfantInfo IsNot Nothing Then
            ' Notes are tied to NonWicWomanId, so Manage Notes stays disabled until the woman
            ' has been saved and has a non-zero id.
            btnManageNotes.Enabled = Not (mNonWicWomanInfantInfo.Woman.NonWicWomanId = 0)
        End If

        SetupInfantList()

        ' Focus the first name textbox
        txtFirstName.Focus()
    End Sub

    ''' <summary>
    ''' Sets up the list view for the infants.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetupInfantList()
        lvNonWicInfants.View = View.Details
        lvNonWicInfants.Columns.Clear()

        Dim ch As ColumnHeader

        ch = New ColumnHeader
        ch.Text = LastNameHeading
        ch.Width = 220
        lvNonWicInfants.Columns.Add(ch)

        ch = New ColumnHeader
        ch.Text = FirstNameHeading
        ch.Width = 220
        lvNonWicInfants.Columns.Add(ch)

        ch = New ColumnHeader
        ch.Text = MIHeading
        ch.Width = 30
        ch.TextAlign = HorizontalAlignment.Center
        lvNonWicInfants.Columns.Add(ch)

        ch = New ColumnHeader
        ch.Text = DateOfBirthHeading
        ch.Width = 170
        ch.TextAlign = HorizontalAlignment.Center
        lvNonWicInfants.Columns.Add(ch)
    End Sub

    ''' <summary>
    ''' Assign values to the non-wic information
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopulateNonWicWomanTab()
        ' The id label shows 0 for a woman who has not been saved, while the Infant tab leaves
        ' its id label blank in that case.
        lblNonWicIdValue.Text = CStr(mNonWicWomanInfantInfo.Woman.NonWicWomanId)

        txtFirstName.Text = mNonWicWomanInfantInfo.Woman.FirstName
        txtLastName.Text = mNonWicWomanInfantInfo.Woman.LastName
        txtMiddleInitial.Text = mNonWicWomanInfantInfo.Woman.MiddleInitial
        txtAddress.Text = mNonWicWomanInfantInfo.Woman.Address
        txtCity.Text = mNonWicWomanInfantInfo.Woman.City
        cboState.SelectedValue = mNonWicWomanInfantInfo.Woman.State
        umeTelephone.Text = mNonWicWomanInfantInfo.Woman.Telephone
        umeZipCode.Text = mNonWicWomanInfantInfo.Woman.ZipCode

    End Sub

    ''' <summary>
    ''' Gets all control values.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetControlValues()
        mNonWicWomanInfantInfo.Woman.FirstName = txtFirstName.Text
        mNonWicWomanInfantInfo.Woman.LastName = txtLastName.Text
        mNonWicWomanInfantInfo.Woman.MiddleInitial = txtMiddleInitial.Text
        mNonWicWomanInfantInfo.Woman.Address = txtAddress.Text
        mNonWicWomanInfantInfo.Woman.City = txtCity.Text
        mNonWicWomanInfantInfo.Woman.State = CStr(cboState.SelectedValue)
        ' Raw mode stores digits only, for example "5551234567" rather than "555-123-4567".
        mNonWicWomanInfantInfo.Woman.Telephone = umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
        mNonWicWomanInfantInfo.Woman.ZipCode = umeZipCode.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
    End Sub

    ''' <summary>
    ''' Sets all control values in the UI
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetControlValues()

        If (Not mNonWicWomanInfantInfo Is Nothing) Then
            PopulateNonWicWomanTab()
            PopulateInfantTab()
        End If

    End Sub


    ''' <summary>
    ''' This populates side panel on the infant tab
    ''' </summary>
    ''' <remarks>If a mother has been selected then, the labels on the infant tab are populated with the children's information.</remarks>
    Private Sub PopulateInfantTab()
        ' Set the nonwicwoman information labels
        If (mNonWicWomanInfantInfo.Woman.NonWicWomanId <> 0) Then
            lblNonWicWomanIdValue.Text = CStr(mNonWicWomanInfantInfo.Woman.NonWicWomanId)

        Else
            lblNonWicWomanIdValue.Text = String.Empty

        End If

        If (mNonWicWomanInfantInfo.Woman.MiddleInitial.Length > 0) Then
            lblNonWicWomanNameValue.Text = String.Concat(mNonWicWomanInfantInfo.Woman.FirstName, " ", mNonWicWomanInfantInfo.Woman.MiddleInitial, ". ", mNonWicWomanInfantInfo.Woman.LastName)
        Else
            lblNonWicWomanNameValue.Text = mNonWicWomanInfantInfo.Woman.FirstName + " " + mNonWicWomanInfantInfo.Woman.LastName
        End If

        PopulateInfantInformationGrid(mNonWicWomanInfantInfo.Infants)
    End Sub


    ''' <summary>
    ''' Populate infant information grid. 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopulateInfantInformationGrid(ByVal nonWicInfants As NonWicInfants)
        Dim Item As ListViewItem
        ' The list is cleared even when the collection is empty, so rows from a removed infant
        ' never linger.
        lvNonWicInfants.Items.Clear()
        If (nonWicInfants.Count > 0) Then
            ' Add in innfants
            mNonWicWomanInfantInfo.Infants.Sort("NonWicWomanInfantId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            Dim nonWicInfant As NonWicInfant

            For Each nonWicInfant In mNonWicWomanInfantInfo.Infants
                Item = New ListViewItem
                Item.Text = nonWicInfant.LastName
                Item.SubItems.Add(nonWicInfant.FirstName)
                Item.SubItems.Add(nonWicInfant.MiddleInitial)
                Item.SubItems.Add(CStr(nonWicInfant.DateOfBirth))
                Item.Tag = nonWicInfant.NonWicWomanInfantId
                lvNonWicInfants.Items.Add(Item)
            Next
            ' Selecting the first row raises SelectedIndexChanged, which sets the selected
            ' index and enables Edit and Delete.
            lvNonWicInfants.Items(0).Selected() = True
        End If


    End Sub

    ''' <summary>
    ''' Verifys the controls on Woman tab
    ''' </summary>
    ''' <remarks>If validation errors occur when saving a record, a pop-up window displays those errors.</remarks>
    Private Sub Verify()
        Dim BrokenRules As New Rules

        ClearHalo()

        If (txtFirstName.Text.Trim.Length = 0) Then
            ' Each control's Tag holds its own name, and the rule carries it to identify the
            ' control that failed.
            BrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024D).Replace("{Control Label}", lblFirstName.Text), "", CStr(txtFirstName.Tag)))
        End If

        If (txtLastName.Text.Trim.Length = 0) Then
            BrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024D).Replace("{Control Label}", lblLastName.Text), "", CStr(txtLastName.Tag)))
        End If

        If (txtAddress.Text.Trim.Length = 0) Then
            BrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024D).Replace("{Control Label}", lblAddress.Text), "", CStr(txtAddress.Tag)))
        End If

        If (txtCity.Text.Trim.Length = 0) Then
            BrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024D).Replace("{Control Label}", lblCity.Text), "", CStr(txtCity.Tag)))
        End If

        'Six or more digits must have the masked edit saying zipcode is a required field
        If (umeZipCode.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length = 0) Then
            BrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024D).Replace("{Control Label}", lblZip.Text), "", CStr(umeZipCode.Tag)))
        ElseIf (umeZipCode.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 5 And umeZipCode.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9) Or (umeZipCode.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 And umeZipCode.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 5) Then
            BrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10199D), "", CStr(umeZipCode.Tag))
        End If

        If BrokenRules.Count > 0 Then
            ' All broken rules are collected first and thrown together, so the user sees every
            ' missing field at once. Callers stop at this point.
            Throw New DRALENIA.BPDS.FormVerificationException(BrokenRules)
        End If
    End Sub


#End Region

End Class
