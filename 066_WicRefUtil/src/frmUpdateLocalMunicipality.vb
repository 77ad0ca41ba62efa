' A dialog that adds or edits one local municipality record. Before showing it, the caller sets
' FormMode, SelectedLocalMunicipality and Counties. Load then fills the county combo and sets
' which fields can be changed. OK runs Verify and copies the field values onto the selected
' object. It then turns the object into XML, sends it to the SaveLocalMunicipality service, and
' rebuilds the object from the reply. Verification failures come as a thrown
' FormVerificationException, and HandleException reports them.
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports System.Windows.Forms

Public Class frmUpdateLocalMunicipality

    '******************************************************************************
    '                  Private member varibales
    '******************************************************************************
    Private mFormMode As FormModeTypeEnum
    ''' <summary>
    ''' In add mode, Load reads CountyCode and LegalMunicipalityId from this object without a
    ''' Nothing check, so the caller must supply one. After a successful save it holds the object
    ''' parsed from the service reply.
    ''' </summary>
    Private mSelectedLocalMunicipality As LocalMunicipality
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Collects the errors from one Verify pass; it is cleared at the start of each pass.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Load overwrites CountyDescription on each county in this list, so the caller's objects are
    ''' changed.
    ''' </summary>
    Private mCounties As Counties

    '******************************************************************************
    '                  Private constants
    '******************************************************************************
    Private Const FormTitleAddMode As String = "Add Local Municipality"
    Private Const FormTitleEditMode As String = "Edit Local Municipality"
    ''' <summary>
    ''' Ids shorter than this are left-padded with Zero; longer ids are stored unchanged.
    ''' </summary>
    Private Const MaxLengthForLocalMunicipalityId As Integer = 4
    Private Const Zero As String = "0"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    '******************************************************************************
    '                  Public properties
    '******************************************************************************
    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get

        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Public Property SelectedLocalMunicipality() As LocalMunicipality
        Get
            Return mSelectedLocalMunicipality
        End Get

        Set(ByVal Value As LocalMunicipality)
            mSelectedLocalMunicipality = Value
        End Set
    End Property

    Public Property Counties() As Counties
        Get
            Return mCounties
        End Get

        Set(ByVal Value As Counties)
            mCounties = Value
        End Set
    End Property

    '******************************************************************************
    '                   Perform verification
    '******************************************************************************
    Private Sub Verify()
        ' Clearing the rules and the halo first means only the failures from this attempt are
        ' shown.
        mBrokenRules.Clear()
        ClearHalo()

        ' Each empty-field check adds an error whose resource text has "{Control Label}" replaced
        ' by the field's label. The control's Tag is passed along with it.
        If umeLocalMunicipalityId.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                           mResourceManager.GetString(10032D). _
                           Replace("{Control Label}", lblLocalMunicipalityID.Text), _
                           "", _
                           CType(umeLocalMunicipalityId.Tag, String))
        End If

        If txtName.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                           mResourceManager.GetString(10032D). _
                           Replace("{Control Label}", lblName.Text), _
                           "", _
                           CType(txtName.Tag, String))
        End If

        ' Throwing here stops btnOK_Click before any field is copied or anything is sent to the
        ' service.
        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

    '******************************************************************************
    'Page load for add/Edit, irreparably dependant on form mode(add/edit)
    'mode set in the associated form
    '******************************************************************************
    Private Sub frmUpdateLocalMunicipality_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The help file path is taken relative to the application's base directory, one folder up.
        Me.HelpProvider1.HelpNamespace = _
            System.AppDomain.CurrentDomain.BaseDirectory + _
                "..\help\RefUtil.chm"
        Try
            Icon = mResourceManager.GetIcon(4127D)
            Dim aCounty As County
            For Each aCounty In mCounties
                ' Builds the text shown in the combo; a county named "North" with code "07" shows
                ' as "North(07)".
                aCounty.CountyDescription = ""
                aCounty.CountyDescription = aCounty.Name & "(" & aCounty.CountyCode & ")"
            Next
            With cboHealthCountyID
                ' A new BindingContext gives the combo its own currency manager, so its position
                ' is not shared with other controls bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = mCounties
                .DisplayMember = "CountyDescription"
                .ValueMember = "CountyCode"
                ' Preselects the municipality's county. The combo is disabled in both modes, so
                ' this county is the one saved.
                .SelectedValue = mSelectedLocalMunicipality.CountyCode
            End With
            ' Add mode leaves only the local id and name editable. The legal id is copied from the
            ' supplied object but locked.
            If FormMode = FormModeTypeEnum.Add Then
                Me.Text = FormTitleAddMode
                umeLegalMunicipalityId.Enabled = False
                lblLocalMunicipalityID.Enabled = True
                cboHealthCountyID.Enabled = False
                txtName.Text = ""
                umeLegalMunicipalityId.Text = mSelectedLocalMunicipality.LegalMunicipalityId
            Else
                Me.Text = FormTitleEditMode
                umeLocalMunicipalityId.Enabled = False
                umeLegalMunicipalityId.Enabled = False
                lblLocalMunicipalityID.Enabled = False
                cboHealthCountyID.Enabled = False
                ' In edit mode, the fields are filled only when an object was supplied.
                If Not SelectedLocalMunicipality Is Nothing Then
                    umeLegalMunicipalityId.Text = SelectedLocalMunicipality.LegalMunicipalityId
                    umeLocalMunicipalityId.Text = SelectedLocalMunicipality.LocalMunicipalityId
                    txtName.Text = SelectedLocalMunicipality.Name
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    '******************************************************************************
    '                  when cancel button is clicked
    '******************************************************************************
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Setting DialogResult closes the modal dialog without changing the selected object.
            DialogResult = DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    '******************************************************************************
    '                   when OK button is clicked
    '******************************************************************************
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Verify()
            If SelectedLocalMunicipality Is Nothing Then
                mSelectedLocalMunicipality _
                    = New LocalMunicipality
            End If
            With SelectedLocalMunicipality
                'Pad with 0 if less than four digit id is input. 
                'Example if 1 is keyed in as Local_municipality_id, 
                'it will convert to 0001. Will perform the padding
                'based on MaxLengthForLocalMunicipalityId=4
                If umeLocalMunicipalityId.Text.Trim.Length < MaxLengthForLocalMunicipalityId Then
                    .LocalMunicipalityId = umeLocalMunicipalityId.Text.Trim.PadLeft(MaxLengthForLocalMunicipalityId, Zero)

                Else
                    ' Ids of four or more characters are kept as typed, so "12345" stays "12345".
                    .LocalMunicipalityId = umeLocalMunicipalityId.Text.Trim
                End If

                .LegalMunicipalityId = umeLegalMunicipalityId.Text.Trim
                ' SelectedValue is the CountyCode of the chosen item because ValueMember is set to
                ' CountyCode.
                .CountyCode = cboHealthCountyID.SelectedValue
                .Name = txtName.Text.Trim
            End With

            Dim message As String = ""
            Dim translator As New DRALENIA.BPDS.DataAccess.Translator

            ' toXML fills message with the serialized object. The same variable then receives the
            ' service reply.
            translator.toXML(mSelectedLocalMunicipality, message)
            message = WIC.ServiceAgents.ServiceInstance.SystemServices.SaveLocalMunicipality(message)

            ' A reply containing this key name is treated as a duplicate. The dialog stays open so
            ' the user can change the id.
            If message.IndexOf("PK_LOCALMUNICIPALITY") > 0 Then
                MsgBox("Local Municipality already exists.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            Else
                ' A fresh object is filled from the reply, so the caller reads the saved values
                ' through SelectedLocalMunicipality.
                mSelectedLocalMunicipality = New LocalMunicipality
                translator.fromXML(message, mSelectedLocalMunicipality)
            End If
            ' Reached only after a save that was not a duplicate; setting OK closes the dialog.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            ' This also catches the verification exception from Verify. DialogResult is left
            ' unset, so the form stays open for correction, and the Finally block restores the
            ' cursor.
            HandleException(ex, Me.Text)
        Finally
            Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

End Class
