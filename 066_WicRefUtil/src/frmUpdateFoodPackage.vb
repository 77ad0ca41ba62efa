' Adds or edits a default food package in a dialog. The caller sets FormMode and
' SelectedFoodPackage before showing it. On load the WIC status list is bound from the local
' reference cache, and in edit mode the package's fields are copied into the controls. Changing
' the status reloads the age categories for that status. OK validates the three fields, sends the
' package as XML to the food instrument service's SaveFoodPackage, and replaces
' SelectedFoodPackage with the package parsed from the reply. Any exception goes to
' HandleException and the dialog stays open.
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.Windows.Common

Public Class frmUpdateFoodPackage
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constants"

    Const FormTitleAddMode As String = "Add Default Food Package"
    Const FormTitleEditMode As String = "Edit Default Food Package"


#End Region

#Region "Member Variables"

    ''' <summary>
    ''' Read only by Initialize and LoadAgeCategory, so it must be set before the form loads; any
    ''' value other than Add is treated as edit.
    ''' </summary>
    Private mFormMode As FormModeTypeEnum
    ''' <summary>
    ''' Holds the package whose values prefill the controls; after a successful OK it holds the
    ''' package the service returned.
    ''' </summary>
    Private mSelectedFoodPackage As FoodPackage

    Private mResourceManager As New WIC.Common.ResourceManager
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mUtil As WIC.Common.Utilities

    Private mDefaultFoodPackageId As Integer
    Private mAgeCategories As New WIC.Common.AgeCategories

#End Region

#Region "Properties"

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Public Property SelectedFoodPackage() As WIC.FoodInstruments.FoodPackage
        Get
            Return mSelectedFoodPackage
        End Get
        Set(ByVal Value As WIC.FoodInstruments.FoodPackage)
            mSelectedFoodPackage = Value
        End Set
    End Property

    Public Property DefaultFoodPackageId() As Integer
        Get
            Return mDefaultFoodPackageId
        End Get
        Set(ByVal Value As Integer)
            mDefaultFoodPackageId = Value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Order matters: cboWIC is bound before its SelectedValue is set. In edit mode the age
    ''' categories are loaded after the status is set, because LoadAgeCategory filters by it. Only
    ''' then can AgeCategoryId match a bound item.
    ''' </summary>
    Private Sub Initialize()

        Me.Icon = mResourceManager.GetIcon(4127D)

        LoadWicStatus()

        If Me.FormMode = FormModeTypeEnum.Add Then

            Me.Text = FormTitleAddMode

            If Not mSelectedFoodPackage Is Nothing Then
                cboWIC.SelectedValue = mSelectedFoodPackage.WicStatusCode
            End If

            ' Setting cboWIC above raises SelectedValueChanged, which loads the categories and
            ' selects the first one. This clears that choice so the user must pick one, and Verify
            ' reports it if they don't.
            cboAgeCategory.SelectedIndex = -1
            cboAgeCategory.Enabled = True

        Else
            Me.Text = FormTitleEditMode

            If Not mSelectedFoodPackage Is Nothing Then
                txtFoodPackageID.Text = CStr(mSelectedFoodPackage.FoodPackageId)
                cboWIC.SelectedValue = mSelectedFoodPackage.WicStatusCode
                txtDescription.Text = mSelectedFoodPackage.Description
                LoadAgeCategory()
                cboAgeCategory.SelectedValue = mSelectedFoodPackage.AgeCategoryId

                ' Leaves the caret at the start with no text highlighted.
                txtDescription.Select(0, 0)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Gathers every missing field before throwing, so one FormVerificationException reports them
    ''' all together, each with its control's Tag. Earlier rules and ClearHalo are reset first so a
    ''' previous attempt's results don't linger.
    ''' </summary>
    Private Sub Verify()

        Try

            mBrokenRules.Clear()
            ClearHalo()

            ' A description of only spaces counts as empty, matching the trim applied when saving.
            If txtDescription.Text.Trim.Length = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                  mResourceManager.GetString(10032D).Replace("{Control Label}", lblDescription.Text), _
                                  "", _
                                  CStr(txtDescription.Tag))
            End If

            If cboWIC.SelectedIndex = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                 mResourceManager.GetString(10041D).Replace("{Control Label}", lblWICCategory.Text), _
                                 "", _
                                 CStr(cboWIC.Tag))
            End If

            If cboAgeCategory.SelectedIndex = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                  mResourceManager.GetString(10041D).Replace("{Control Label}", lblAgeCategory.Text), _
                                  "", _
                                  CStr(cboAgeCategory.Tag))
            End If

            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub LoadWicStatus()
        Try
            Dim cache As New LocalReferenceData
            Dim wicStatuses As New WIC.Common.WicStatuses

            cache.GetData(LocalReferenceData.TableEnum.WicStatus, _
                               WIC.Common.Mapping.WicStatusMapping.GetMappings, _
                               wicStatuses, _
                               Nothing, _
                               False)
            cache = Nothing

            With cboWIC
                ' A fresh BindingContext gives the combo its own position on the list instead of
                ' sharing the form's.
                .BindingContext = New BindingContext
                .DataSource = wicStatuses
                .DisplayMember = "Description"
                .ValueMember = "WicStatusCode"
                ' Binding selects the first status by default; -1 leaves none chosen, so Add mode
                ' starts blank unless a package supplies a status.
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub LoadAgeCategory()

        Dim referenceCache As New LocalReferenceData
        mAgeCategories = New WIC.Common.AgeCategories
        Dim filters As New Filters

        ' Only categories for the selected status are fetched. Add mode also keeps only Active "Y"
        ' rows, so edit mode can still show an inactive category already on the package.
        filters.Add(New Filter("WICSTATUS", OperatorType.Equals, Me.cboWIC.SelectedValue), ComparerType.And)

        If Me.FormMode = FormModeTypeEnum.Add Then
            filters.Add(New Filter("Active", OperatorType.Equals, "Y"), ComparerType.And)
        End If

        referenceCache.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.AgeCategory, _
                               WIC.Common.Mapping.AgeCategoryMapping.GetMappings, _
                               mAgeCategories, _
                               filters, _
                               False)

        With Me.cboAgeCategory
            .BindingContext = New BindingContext
            .DataSource = mAgeCategories
            .DisplayMember = "Description"
            .ValueMember = "AgeCategoryId"

            If .Items.Count > 0 Then
                .SelectedIndex = 0
            End If

            ' With exactly one match it is preselected and locked. With none, nothing is selected
            ' and the combo stays enabled, so Verify reports it.
            If mAgeCategories.Count = 1 Then
                .Enabled = False
            Else
                .Enabled = True
            End If

        End With


    End Sub

#End Region

#Region "Events"

    Private Sub frmUpdateFoodPackageItemItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cursor = Cursors.WaitCursor

        ' The help file is looked up one folder above the application's base directory, under
        ' help.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"

        Try

            Initialize()

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

            Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Cursor = Cursors.WaitCursor

        Try

            Dim inXml As String = String.Empty
            Dim translator As New DRALENIA.BPDS.DataAccess.Translator

            ' Verify throws before anything is assigned, so a failed check leaves
            ' SelectedFoodPackage unchanged and the dialog open.
            Verify()

            ' Package
            If mSelectedFoodPackage Is Nothing Then
                mSelectedFoodPackage = New WIC.FoodInstruments.FoodPackage
            End If

            mSelectedFoodPackage.Description = txtDescription.Text.Trim
            mSelectedFoodPackage.WicStatusCode = CType(cboWIC.SelectedValue, String)
            mSelectedFoodPackage.AgeCategoryId = CType(cboAgeCategory.SelectedValue, String)

            translator.toXML(mSelectedFoodPackage, inXml)
            inXml = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().SaveFoodPackage(inXml)
            ' A fresh object is filled from the reply rather than reusing the one sent, so the
            ' caller sees exactly what the service returned.
            mSelectedFoodPackage = New WIC.FoodInstruments.FoodPackage
            translator.fromXML(inXml, mSelectedFoodPackage)

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub cboWIC_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboWIC.SelectedValueChanged
        Try
            ' These guards skip the reload while cboWIC is still being bound and has no
            ' ValueMember yet, or when nothing is selected, such as after SelectedIndex is set to
            ' -1.
            If cboWIC.ValueMember = "" Then
                Exit Sub
            End If

            If cboWIC.SelectedValue = Nothing Then
                Exit Sub
            End If

            LoadAgeCategory()
        Catch ex As Exception
            ' If the reload fails the age list is emptied so it can't show categories belonging to
            ' another status.
            cboAgeCategory.DataSource = Nothing
            cboAgeCategory.SelectedIndex = -1
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

#End Region

End Class
