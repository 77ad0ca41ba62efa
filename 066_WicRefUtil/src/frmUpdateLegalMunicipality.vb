' A dialog for adding or editing one legal municipality. The caller sets FormMode,
' SelectedLegalMunicipality and Counties before showing it, because the Load handler reads them to
' fill the county and altitude combo boxes and, in edit mode, the input fields. OK runs Verify,
' copies the zero-padded codes and the chosen values onto the entity, turns it into XML and sends
' it to the system service's save call. A reply that names the primary key constraint is reported
' as a duplicate; otherwise the reply is read into a new entity and the dialog closes with OK, so
' the caller reads the saved record from SelectedLegalMunicipality.
Imports Wic.Common
Imports Wic.Utilities
Imports Wic.LocalCache
Imports Wic.ServiceAgents
Imports WIC.Windows.Common
Imports DRALENIA.BPDS
Imports VB = Microsoft.VisualBasic

Public Class frmUpdateLegalMunicipality
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Constants"
    Private Const FormTitleAddMode As String = "Add Legal Municipality"
    Private Const FormTitleEditMode As String = "Edit Legal Municipality"
    ''' <summary>
    ''' Target width for the id. Shorter input is left-padded on save, so "12" becomes "0012";
    ''' longer input is kept as typed.
    ''' </summary>
    Private Const MaxLengthForLegalMunicipalityId As Integer = 4
    ''' <summary>
    ''' Target width for the FIPS code, so "123" is saved as "00123".
    ''' </summary>
    Private Const MaxLengthForFIPSCode As Integer = 5
    ''' <summary>
    ''' Converted with CChar to get the pad character used by PadLeft.
    ''' </summary>
    Private Const Zero As String = "0"
#End Region

#Region "Public Members"
    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property
    Public Property SelectedLegalMunicipality() As LegalMunicipality
        Get
            Return mSelectedLegalMunicipality
        End Get
        Set(ByVal Value As LegalMunicipality)
            mSelectedLegalMunicipality = Value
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
#End Region

#Region "Private Methods"

    Private Sub Initialize()

        'initialize controls on form
        Dim VarCounty As County
        ' The county is shown but cannot be changed; it always comes from the supplied entity.
        cboHealthCountyID.Enabled = False

        'Adding County code for county description to populate
        'in the combo box instead of only the county name   
        For Each VarCounty In mCounties
            VarCounty.CountyDescription = ""
            VarCounty.CountyDescription = VarCounty.Name & "(" & VarCounty.CountyCode & ")"
        Next

        With cboHealthCountyID
            ' A private BindingContext keeps this combo's current position separate from other
            ' controls bound to the same list.
            .BindingContext = New BindingContext()
            .DataSource = mCounties
            .DisplayMember = "CountyDescription"
            .ValueMember = "CountyCode"
            .SelectedValue = mSelectedLegalMunicipality.CountyCode
        End With

        ' Loaded before the edit-mode values below, so setting cboAltitude.SelectedValue can find
        ' a matching item.
        LoadAltitudeComboBox()

        If FormMode = FormModeTypeEnum.Add Then
            Me.Text = FormTitleAddMode
            txtName.Text = ""
        Else
            Me.Text = FormTitleEditMode

            If Not mSelectedLegalMunicipality Is Nothing Then

                ' In edit mode the id is the record's key, so it is shown read-only.
                umeLegalMunicipalityId.Enabled = False
                umeLegalMunicipalityId.Text = SelectedLegalMunicipality.LegalMunicipalityId
                cboHealthCountyID.SelectedValue = SelectedLegalMunicipality.CountyCode
                txtName.Text = SelectedLegalMunicipality.Name
                umeFIPSCode.Text = SelectedLegalMunicipality.MunicipalityFipscode
                cboAltitude.SelectedValue = SelectedLegalMunicipality.AltitudeId

            End If
        End If

    End Sub

    ''' <summary>
    ''' Collects every empty required field first and then throws once, so one message lists all
    ''' problems. btnOK_Click catches the exception before anything is saved. Message 10032 is a
    ''' template whose {Control Label} is replaced by the field's label text.
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()

        If umeLegalMunicipalityId.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.BusinessRuleError, mResourceManager.GetString(10032D).Replace("{Control Label}", lblLegalMunicipalityID.Text), "", CStr(umeLegalMunicipalityId.Tag))
        End If

        If txtName.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.BusinessRuleError, mResourceManager.GetString(10032D).Replace("{Control Label}", lblName.Text), "", CStr(txtName.Tag))
        End If

        If umeFIPSCode.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.BusinessRuleError, mResourceManager.GetString(10032D).Replace("{Control Label}", lblFIPSCode.Text), "", CStr(umeFIPSCode.Tag))
        End If

        ' The altitude list starts with no selection (see LoadAltitudeComboBox), so this forces an
        ' explicit choice.
        If cboAltitude.SelectedIndex = -1 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.BusinessRuleError, mResourceManager.GetString(10032D).Replace("{Control Label}", lblAltitudeId.Text), "", CStr(cboAltitude.Tag))
        End If


        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub
    Private Sub LoadAltitudeComboBox()
        Dim objDictionaryListItems As New DictionaryListItems()

        ' Items bind by ExternalID, which is the value later stored in AltitudeId.
        objDictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Altitude, False, False)

        With cboAltitude
            .BindingContext = New BindingContext()
            .DataSource = objDictionaryListItems
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
            ' Clears the default first-item selection so Verify can detect that nothing was
            ' chosen.
            .SelectedIndex = -1
        End With

        objDictionaryListItems = Nothing
    End Sub
#End Region


    Private mFormMode As FormModeTypeEnum
    Private mSelectedLegalMunicipality As LegalMunicipality
    ''' <summary>
    ''' Supplies the form icon and the validation message text.
    ''' </summary>
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Reused across OK clicks and cleared at the start of each Verify.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mCounties As New Counties

#Region " Form Event Handlers "

    Private Sub frmUpdateLegalMunicipality_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        'Set the help file path to the look in the help folder for this executable.
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"

        Try
            'Set the form icon
            Me.Icon = mResourceManager.GetIcon(4127D)

            Me.Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim detachedLegalMunicipality As String = ""
            Dim objTranslator As New DataAccess.Translator

            ' Throws on missing input before the entity is created or changed.
            Me.Verify()
            ' In add mode a new entity is created here to receive the values.
            If mSelectedLegalMunicipality Is Nothing Then
                mSelectedLegalMunicipality = New LegalMunicipality
            End If

            ' add leading zeros to the LegalMunicipality Id if it is shorter than 4 chars
            If umeLegalMunicipalityId.Text.Trim().Length < MaxLengthForLegalMunicipalityId Then
                mSelectedLegalMunicipality.LegalMunicipalityId = umeLegalMunicipalityId.Text.Trim().PadLeft(MaxLengthForLegalMunicipalityId, CChar(Zero))
            Else
                mSelectedLegalMunicipality.LegalMunicipalityId = umeLegalMunicipalityId.Text.Trim()
            End If

            ' add leading zeros to the FIPS Code if it is shorter than 5 chars
            If umeFIPSCode.Text.Trim().Length < MaxLengthForFIPSCode Then
                mSelectedLegalMunicipality.MunicipalityFipscode = umeFIPSCode.Text.Trim().PadLeft(MaxLengthForFIPSCode, CChar(Zero))
            Else
                mSelectedLegalMunicipality.MunicipalityFipscode = umeFIPSCode.Text.Trim()
            End If


            mSelectedLegalMunicipality.CountyCode = CStr(cboHealthCountyID.SelectedValue)
            mSelectedLegalMunicipality.Name = txtName.Text.Trim
            mSelectedLegalMunicipality.AltitudeId = CStr(cboAltitude.SelectedValue)
            ' Fills detachedLegalMunicipality with the entity's XML, which is the form the service
            ' accepts and returns.
            objTranslator.toXML(mSelectedLegalMunicipality, detachedLegalMunicipality)
            detachedLegalMunicipality = WIC.ServiceAgents.ServiceInstance.SystemServices().SaveLegalMunicipality(detachedLegalMunicipality)
            ' If the returned text contains the primary key constraint name, the record already
            ' exists. The dialog stays open, with DialogResult unchanged, so the user can correct
            ' the id.
            If detachedLegalMunicipality.IndexOf("PK_LEGALMUNICIPALITY") > 0 Then
                MsgBox("Legal Municipality already exists.", MsgBoxStyle.Information, Me.Text)
            Else
                ' A fresh entity makes sure every value comes from the service's reply and none is
                ' left over from the form.
                mSelectedLegalMunicipality = New LegalMunicipality
                objTranslator.fromXML(detachedLegalMunicipality, mSelectedLegalMunicipality)
                ' Setting DialogResult closes the modal dialog and tells the caller that
                ' SelectedLegalMunicipality now holds the saved record.
                Me.DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub umeLegalMunicipalityId_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeLegalMunicipalityId.Click
        Try
            ' Selecting all the text on click lets the user type over the whole value.
            umeLegalMunicipalityId.SelectAll()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub umeFIPSCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeFIPSCode.Click
        Try
            umeFIPSCode.SelectAll()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Closes the dialog without saving. The entity keeps its original values because only
            ' OK writes to it.
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub umeFIPSCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeFIPSCode.Leave
        ' Blank input is left blank, so Verify still reports the field as missing.
        If Me.umeFIPSCode.Text.Trim.Length > 0 Then
            ' Shows the padded form as soon as the field loses focus, so "42" becomes "00042",
            ' matching what OK saves.
            Me.umeFIPSCode.Text = Me.umeFIPSCode.Text.PadLeft(MaxLengthForFIPSCode, CChar(Zero))
        End If
    End Sub

#End Region

End Class
