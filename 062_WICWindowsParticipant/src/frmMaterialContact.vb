' Records which educational materials a participant received on one date, adding a new contact or
' replacing an existing one. The caller sets Mode, Participant and, for editing, SelectedContact
' and MaterialDate before showing the form. On load, the form binds the WIC status combo, fetches
' the material catalogue, filters it into the list box and, in edit mode, reselects the materials
' already given. OK (or Enter) runs Verify, which collects every broken rule in mBrokenRules and
' throws them together; only if that passes does the form save one row per selected material and
' update the certification history step.
Imports Wic.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Factories
Imports Wic.Common.Mapping
Imports Wic.Security
Imports DRALENIA.BPDS.Security
Imports Wic.LocalCache
Imports System.Data.SqlClient
Imports Wic.Windows.Common.MessageBox
Imports Wic.Windows.FoodInstruments
Imports Wic.Participant

''' <summary>
''' Modal dialog whose DialogResult becomes OK only after a successful save; Escape and Cancel
''' dispose it without setting a result.
''' </summary>
Public Class frmMaterialContact
    Inherits DRALENIA.BPDS.Windows.Forms.Form
#Region "Constants"
    ' BPDS Form Name Replacement
    Private Const AddMaterialContact As String = "Add Individual Material Contact"
    Private Const EditMaterialContact As String = "Edit Individual Material Contact"
    ' BPDS-960; Enabling the enter key through a key press event handler to add multiple materials to a list box
    Private Const EnterKey As String = "13"
    ''' <summary>
    ''' Day limit on how far back a contact may be dated; Verify writes the same 365 as a literal.
    ''' </summary>
    Private Const MaxContactDate As Integer = 365
#End Region

#Region " Constructor "

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

#Region " Enums "
    Enum ModeEnum
        etAdd               ' 0
        etEdit              ' 1
    End Enum
#End Region

#Region " Fields "
    ''' <summary>
    ''' Defaults to add mode. It must be set before MaterialDate, because the MaterialDate setter
    ''' reads it.
    ''' </summary>
    Private mMode As ModeEnum = ModeEnum.etAdd
    Private mParticipant As WIC.Participant.Participant
    Private mMaterial As Material
    Private mMaterialContact As New MaterialConts
    Private mSelectedContact As Object
    Private mWicStatuses As New WicStatuses
    Private mMemberMaterialContacts4Date As DataView
    ''' <summary>
    ''' Material IDs refilled by SelectMaterialsGiven on load and by SaveMaterialContact on save, so
    ''' after a save it holds exactly the IDs that were written.
    ''' </summary>
    Private mMemberMaterials As New ArrayList
    ''' <summary>
    ''' Shared by Verify and IsPreviousMaterialDateGreaterThanSelectedDate; the latter adds its
    ''' break here instead of throwing, and Verify's Finally turns the whole list into one
    ''' exception.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mUtilities As WIC.Common.Utilities
    Private mMaterialDate As Date = Date.MinValue
    Private mIsViewOnly As Boolean

    ''' <summary>
    ''' Keeps the Date default (Date.MinValue) unless MaterialDate is assigned in edit mode;
    ''' SaveMaterialContact uses that to decide whether to send OLDMATERIALDATE.
    ''' </summary>
    Private mOriginalDate As Date
#End Region

#Region " Properties "
    Public Property Mode() As ModeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As ModeEnum)
            mMode = Value
        End Set
    End Property

    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    Public Property SelectedContact() As Object
        Get
            Return mSelectedContact
        End Get
        Set(ByVal Value As Object)
            mSelectedContact = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting this in edit mode also remembers the value as the original date, so the saved rows
    ''' can point back to the contact being replaced. Set in add mode, it is only displayed.
    ''' </summary>
    Public Property MaterialDate() As Date
        Get
            Return mMaterialDate
        End Get
        Set(ByVal Value As Date)
            mMaterialDate = Value
            If Mode = ModeEnum.etEdit Then
                mOriginalDate = mMaterialDate
            End If

        End Set
    End Property

    Public Property WicStatuses() As WicStatuses
        Get
            Return mWicStatuses
        End Get
        Set(ByVal Value As WicStatuses)
            mWicStatuses = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads through Participant, so Participant and its Member must be assigned before the form
    ''' loads or binds its combo.
    ''' </summary>
    Public ReadOnly Property DefaultWICStatus() As String
        Get
            Return Participant.Member.WicStatusCode
        End Get
    End Property

    Public Property IsViewOnly() As Boolean
        Get
            Return mIsViewOnly
        End Get
        Set(ByVal Value As Boolean)
            mIsViewOnly = Value
        End Set
    End Property
#End Region

#Region " Methods "
    ''' <summary>
    ''' Replaces mMaterial with a fresh catalogue from the participant service; FillMaterials
    ''' depends on this having run first.
    ''' </summary>
    Private Sub LoadMaterials()
        Try
            Dim localds As New dsMaterial
            localds = ServiceAgents.Instance.ParticipantServicesAgent.GetMaterial
            localds.AcceptChanges()

            mMaterial = New Material(localds)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Must run before FillMaterials, which filters on the combo's selected value.
    ''' </summary>
    Private Sub LoadWicStatuses()
        Dim localref As LocalReferenceData
        Try
            localref = New LocalReferenceData
            localref.GetData(LocalReferenceData.TableEnum.WicStatusRef, WicStatusMapping.GetMappings, mWicStatuses, Nothing, False)
            With cboWICStatus
                '-- prevents error generated when rebinding in edit mode
                .BindingContext = New BindingContext

                .DataSource = WicStatuses
                .DisplayMember = "Description"
                .ValueMember = "WicStatusCode"
                .SelectedIndex = -1 '   this is necessary to show the default text of nothing when the databinding occurs
                .SelectedValue = DefaultWICStatus
                ' The status is fixed to the member's own code; the user sees it but cannot change
                ' it.
                .Enabled = False
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds a DataView row filter over the catalogue, sorted by name, and binds it to the
    ''' materials list.
    ''' </summary>
    Private Sub FillMaterials()
        Try
            Dim localview As DataView
            Dim localsql As String = String.Empty
            ' Only active materials are offered.
            localsql = mMaterial.DataSet.MATERIAL.ACTIVEColumn.ColumnName & " = 'Y'"
            ' Narrows the list to materials for the member's WIC status when the combo holds that
            ' status, as LoadWicStatuses leaves it.
            If cboWICStatus.SelectedValue = DefaultWICStatus Then
                localsql &= " AND " & mMaterial.DataSet.MATERIAL.WICSTATUSColumn.ColumnName & " = '" & DefaultWICStatus & "'"
            End If
            localview = mMaterial.Materials(localsql, mMaterial.DataSet.MATERIAL.NAMEColumn.ColumnName & " ASC")

            ' The test counts rows in the whole underlying table, not rows passing the filter, so
            ' a filtered view with no matches is still bound.
            If localview.Table.Rows.Count > 0 Then
                With lstMaterialItems
                    .DataSource = localview
                    .ValueMember = mMaterial.DataSet.MATERIAL.MATERIALIDColumn.ColumnName
                    .DisplayMember = mMaterial.DataSet.MATERIAL.NAMEColumn.ColumnName
                    ' Clears the default first-row selection so nothing appears chosen until the
                    ' user or SelectMaterialsGiven picks items.
                    .SelectedIndex = -1
                    ' -- this is necessary to show the default text of nothing when the databinding occurs
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fetches every stored material contact for the participant and adds a break to mBrokenRules
    ''' for the first one dated on or after the entered date. Example: stored contacts on 03/01 and
    ''' 05/01 with 04/15 entered: 03/01 passes, 05/01 is not earlier, so the break quotes 05/01 and
    ''' True is returned. When there are no stored contacts, the function falls through and returns
    ''' False.
    ''' </summary>
    Public Function IsPreviousMaterialDateGreaterThanSelectedDate() As Boolean
        Try
            Dim localMaterialContact As MaterialConts
            localMaterialContact = New MaterialConts()
            localMaterialContact = ServiceAgents.Instance.ParticipantServicesAgent.GetMaterialContactByStatewicid(Participant.Member.StateWicId, "", "")
            If localMaterialContact IsNot Nothing AndAlso localMaterialContact.Count > 0 Then
                Dim isError As Boolean = False
                Dim currentLocalMaterialContactDate As Date
                currentLocalMaterialContactDate = New Date()
                Dim previousLocalMaterialContactDate As Date
                previousLocalMaterialContactDate = New Date()
                For Each localmaterialcontactobj As MaterialCont In localMaterialContact
                    currentLocalMaterialContactDate = localmaterialcontactobj.MaterialDate
                    ' Consecutive contacts with the same date (one per material) are checked only
                    ' once.
                    If Not currentLocalMaterialContactDate.Equals(previousLocalMaterialContactDate) Then
                        If CDate(Me.uccMaterialDate.Value) <= currentLocalMaterialContactDate Then
                            isError = True
                            mBrokenRules.Add(Rule.LevelTypeEnum.Break, "The date must be greater than the participant’s previous material contact on " & Format(currentLocalMaterialContactDate, "MM/dd/yyyy") & ".", "", "MaterialDate")
                            ' Stops at the first offending date so only one message is added.
                            Exit For
                        End If
                    End If
                    previousLocalMaterialContactDate = currentLocalMaterialContactDate
                Next
                Return isError
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Edit-mode preload: each material in the existing contact is recorded in mMemberMaterials and
    ''' selected in the list, so Verify and SaveMaterialContact read back the original selection
    ''' unless the user changes it.
    ''' </summary>
    Private Sub SelectMaterialsGiven()
        Dim localmaterialcont As MaterialCont
        Dim localmaterialid As Integer
        Try
            ' mSelectedContact is typed Object, so Count and the enumeration are late-bound; each
            ' element must be a MaterialCont.
            If mSelectedContact.Count > 0 Then
                ' Add the Material ID into the ArrayList
                ' Put the material name into the listbox
                For Each localmaterialcont In mSelectedContact
                    localmaterialid = localmaterialcont.MaterialID
                    mMemberMaterials.Add(localmaterialid)
                    lstMaterialItems.SelectedValue = localmaterialid
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs every date and selection check and reports all failures at once through
    ''' FormVerificationException, raised in Finally so rules added before an unexpected error are
    ''' still shown. An unexpected exception becomes a rule of its own instead of escaping.
    ''' </summary>
    Private Sub Verify()
        Dim localds As New dsMaterialContact
        Dim localRM As ResourceManager

        Try
            localRM = New ResourceManager
            mBrokenRules.Clear()
            ClearHalo()
            If IsDBNull(uccMaterialDate.Value) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Break, localRM.GetString(10032).Replace("{Control Label}", " Material Date"), "", "MaterialDate")
                ' With no date, the remaining date checks cannot run; Finally still throws the
                ' single rule.
                Exit Sub
            End If

            If Not IsDBNull(uccMaterialDate.Value) AndAlso uccMaterialDate.Value = Date.MinValue Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Break, localRM.GetString(10032).Replace("{Control Label}", " Material Date"), "", "MaterialDate")
            End If

            ' Only a real date is compared against today.
            If Not IsDBNull(uccMaterialDate.Value) AndAlso uccMaterialDate.Value <> Date.MinValue Then
                'BPDS-2032-Cannot choose future material date
                If uccMaterialDate.Value > Date.Today Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Break, localRM.GetString(10005), "", "MaterialDate")
                End If
            End If

            If lstMaterialItems.SelectedItems.Count = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Break, localRM.GetString(10041).Replace("{Control Label}", lstMaterialItems.Tag), "", "Materials")
            Else
                If Mode = ModeEnum.etAdd Then
                    ' The return value is ignored; any failure arrives through mBrokenRules. The
                    ' check against earlier contacts runs only when adding, so an edit may keep or
                    ' move its own date.
                    IsPreviousMaterialDateGreaterThanSelectedDate()
                End If
            End If

            If Not IsDBNull(uccMaterialDate.Value) AndAlso uccMaterialDate.Value <> Date.MinValue Then
                ' Counts whole days from the entered date to today. Example: a date 366 days back
                ' gives 366 and breaks; exactly 365 days back passes.
                If DateDiff(DateInterval.Day, uccMaterialDate.Value, Date.Today) > 365 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Break, localRM.GetString(10089), "", "MaterialDate")
                End If
            End If
            '' BPDS-548 Check the value of material date to be always greater than the participant DOB.
            If Not IsDBNull(uccMaterialDate.Value) AndAlso Me.Participant.Member IsNot Nothing Then
                If CDate(uccMaterialDate.Value) < Me.Participant.Member.DateOfBirth Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Break, "The date entered must be equal to or greater than the participant's date of birth.", "", "MaterialDate")
                End If
            End If
            'BPDS-440 :Verify Material contact date is >= participant Applicant Date
            If Not IsDBNull(uccMaterialDate.Value) AndAlso Me.Participant.Member IsNot Nothing Then
                If CDate(uccMaterialDate.Value) < Me.Participant.Member.ApplicationDate Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Break, "The date entered must be equal to or greater than the participant's application date.", "", "MaterialDate")
                End If
            End If
            'BPDS-440 :Verify Material contact date is >= participant Certification start Date
            If Not IsDBNull(uccMaterialDate.Value) AndAlso Me.Participant.Certification IsNot Nothing Then
                If CDate(uccMaterialDate.Value) < Me.Participant.Certification.StartDate Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Break, "The date entered must be equal to or greater than the participant's certification start date.", "", "MaterialDate")
                End If
            End If

        Catch ex As Exception
            mBrokenRules.Add(Rule.LevelTypeEnum.Break, ex.Message)
        Finally
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
            localRM = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Writes one MATERIALCONTACT row per selected list item, all sharing the entered date, the
    ''' current user and one timestamp, and sends the whole set in a single service call. Known
    ''' database errors become business exceptions tied to the date field; any other SqlException is
    ''' rethrown.
    ''' </summary>
    Private Sub SaveMaterialContact()
        Dim localMaterialId As Integer
        Dim row As dsMaterialContact.MATERIALCONTACTRow
        Dim modifyUserId As String
        Dim modifyDt As DateTime
        Dim item As Object
        Dim rowView As DataRowView
        Dim localError As String

        Try
            ' Rebuilt from the current selection so it matches what is written.
            Me.mMemberMaterials.Clear()
            Using localds As New dsMaterialContact
                modifyUserId = WIC.Common.Utilities.GetModifyUserID()
                'BPDS-687 BMS 574 PC 552 defect updated modified date 
                modifyDt = DateTime.Now()
                'END 552
                '
                ' -- the selected items collection must be an array of all DataRowViews that are in the collection
                ' -- use the row view to pick up necessary values
                ' -- the row is first converted to an object, however, that object is a rowview which contains the datarow
                For Each item In lstMaterialItems.SelectedItems
                    ' -- use the rowview property of Listitem object to get the actual data row view.
                    rowView = CType(item, DataRowView)
                    ' -- with the dataview, use the data set items that were populated from the dataset from Material.Materials
                    localMaterialId = CInt(rowView("MATERIALID"))
                    row = localds.MATERIALCONTACT.NewMATERIALCONTACTRow
                    row.STATEWICID = Participant.StateWicId
                    row.MATERIALDATE = uccMaterialDate.Value
                    'set old material date if existing participant
                    If Date.MinValue < mOriginalDate AndAlso Date.MaxValue > mOriginalDate Then
                        row.OLDMATERIALDATE = mOriginalDate
                    End If
                    row.MATERIALID = localMaterialId
                    row.MODIFYDTTM = modifyDt
                    row.MODIFYUSERID = modifyUserId
                    localds.MATERIALCONTACT.AddMATERIALCONTACTRow(row)
                    ' -- add material id to keep track of the materials that the user selected in edit mode
                    mMemberMaterials.Add(localMaterialId)
                Next
                localds.AcceptChanges()
                ' An empty selection sends nothing, though Verify already refuses that case.
                If localds.MATERIALCONTACT.Rows.Count > 0 Then
                    ServiceAgents.Instance.ParticipantServicesAgent.SaveMaterialContact(localds)
                End If
            End Using

            ' Reached only when no exception occurred.
            Me.DialogResult = DialogResult.OK
        Catch ex As SqlException
            Select Case ex.Number
                'BPDS-936 If Material contact is added on a date prior to a later material contact date then raise Rule break and display message
                Case SqlExceptionNumberEnum.MaterialContactFutureDateBreak
                    ' The server's error message is inserted as the conflicting date in the text
                    ' shown to the user.
                    localError = "The date must be greater than the participant’s previous material contact on " & ex.Message() & "."
                    RaiseBusinessException(Rule.LevelTypeEnum.Break, localError, "", uccMaterialDate.Tag)
                Case SqlExceptionNumberEnum.DuplicateEntry
                    Dim errTxt(0) As String
                    errTxt(0) = Me.lblMaterialDate.Text
                    ' Resource 10637 is filled with the date label's text as its single argument.
                    localError = ResourceManager.GetString(10637, errTxt)
                    RaiseBusinessException(Rule.LevelTypeEnum.Break, localError, "", uccMaterialDate.Tag)
                Case Else
                    WIC.Common.Utilities.Rethrow(ex)
            End Select
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Escape disposes the form at once, without saving or setting a DialogResult.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            ' close the form
            Me.Dispose()
            Return True
        End If

        ' allow base to process key
        Return MyBase.ProcessDialogKey(keyData)
    End Function
#End Region

#Region " Event Procedures "
    ''' <summary>
    ''' The order matters: the status combo must be bound before FillMaterials reads it, and the
    ''' catalogue must be loaded before it is filtered. Edit mode needs both the mode and a selected
    ''' contact; otherwise the form opens as an add dated today.
    ''' </summary>
    Private Sub frmMaterialContact_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim localRM As New ResourceManager
        Dim localfilters As New Filters

        Cursor = Cursors.WaitCursor
        Try
            LoadWicStatuses()
            LoadMaterials()
            FillMaterials()
            If Mode = ModeEnum.etEdit AndAlso mSelectedContact IsNot Nothing Then
                Me.Text = EditMaterialContact
                ' Shows the stored date being edited; mOriginalDate was captured when MaterialDate
                ' was set.
                uccMaterialDate.Text = MaterialDate
                cboWICStatus.SelectedValue = DefaultWICStatus
                SelectMaterialsGiven()
            Else
                Me.Text = AddMaterialContact
                uccMaterialDate.Text = DateTime.Today
                cboWICStatus.SelectedValue = DefaultWICStatus
            End If

        Catch ex As Exception
            ' Load errors are reported and the form still opens.
            HandleException(ex, "Material Contact")

        Finally
            localfilters = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Verify throws on any broken rule, so nothing is saved and history is not touched until all
    ''' checks pass. The certification step is marked done only after the save returns without an
    ''' exception.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim localCertHistoryMngr As CertHistoryManager
        Cursor = Cursors.WaitCursor
        Try
            Verify()
            SaveMaterialContact()

            localCertHistoryMngr = New CertHistoryManager
            localCertHistoryMngr.UpdateCertHistory(Participant, WIC.Common.Enums.CertStepType.NutritionEducation, CertificationStepTypeEnum.EducationMaterialsGiven, True)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Drops references to the loaded data when the form closes.
    ''' </summary>
    Private Sub frmMaterialContact_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mMaterial = Nothing
        mMaterialContact = Nothing
        mWicStatuses = Nothing
        mBrokenRules = Nothing
        mUtilities = Nothing
        mMemberMaterialContacts4Date = Nothing
        mMemberMaterials = Nothing
    End Sub

    ''' <summary>
    ''' With an empty date, Up and Down are swallowed so the control does not step from a blank
    ''' value.
    ''' </summary>
    Private Sub uccMaterialDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccMaterialDate.KeyDown

        If IsDBNull(Me.uccMaterialDate.Value) And (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
            'do not increment or decrement
            e.Handled = True
        End If
    End Sub

    Private Sub uccMaterialDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uccMaterialDate.Validating
        Cursor = Cursors.WaitCursor
        Try

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only switches the cursor to wait and straight back, and only when the status combo holds the
    ''' member's status.
    ''' </summary>
    Private Sub lstMaterialItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMaterialItems.Click
        If cboWICStatus.SelectedValue = DefaultWICStatus Then
            Cursor = Cursors.WaitCursor
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' BPDS-960; Enabling the enter key through a key press event handler to add multiple materials to a list box
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmMaterialContact_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Asc returns the character code, and VB converts the string constant "13" for the
        ' comparison, so a carriage return anywhere on the form runs the full OK path.
        If Asc(e.KeyChar) = EnterKey Then

            btnOK_Click(sender, e)
        End If
    End Sub
#End Region

End Class
