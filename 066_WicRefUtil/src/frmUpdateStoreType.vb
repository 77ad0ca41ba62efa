''' <summary>
''' A dialog that adds a new store type or edits an existing one, depending on whether
''' SelectedStoreType is set before Load runs. Load binds the vendor-type combo from the local cache
''' and, when editing, copies the object's fields into the controls. OK skips an unchanged edit and
''' runs Verify against the full list fetched from the vendor service. It then writes the control
''' values into the object, saves it as XML through SaveStoreType and reads the reply back into the
''' same object. If any step fails, the object is restored before the exception is handled.
''' </summary>
Public Class frmUpdateStoreType

    ''' <summary>
    ''' Nothing means add mode. Otherwise it holds the instance being edited, which a successful OK
    ''' overwrites in place with the service's reply.
    ''' </summary>
    Private mSelectedStoreType As Wic.Vendor.StoreType
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Cleared at the start of each Verify, so rules from an earlier failed OK do not pile up.
    ''' </summary>
    Private mbrokenRules As New DRALENIA.BPDS.Rules

    Private Const WindowTitleForAdd As String = "Add Store Type"
    Private Const WindowTitleForEdit As String = "Edit Store Type"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            FormMode = mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property


    Public Property SelectedStoreType() As WIC.Vendor.StoreType
        Get
            Return mSelectedStoreType
        End Get
        Set(ByVal Value As WIC.Vendor.StoreType)
            mSelectedStoreType = Value
        End Set
    End Property

    Private Sub InititializeControls()
        lblStoreTypeID_That_Contains_A_Value.Text = mSelectedStoreType.StoreTypeId
        txtDescription.Text = mSelectedStoreType.Description
        ' This only matches a bound item because Load calls LoadCombo first, which sets
        ' ValueMember to ExternalID.
        cboStoreTypes.SelectedValue = mSelectedStoreType.VendorTypeCode
    End Sub


    Private Sub Verify()
        mbrokenRules.Clear()

        ' The text is trimmed, so a description of only spaces counts as empty. The label text
        ' fills the message's placeholder.
        If txtDescription.Text.Trim.Length = 0 Then
            mbrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10032).Replace("{Control Label}", lblDescription.Text), , txtDescription.Tag)
        End If

        If cboStoreTypes.SelectedIndex = -1 Then
            mbrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10041).Replace("{Control Label}", lblVendorType.Text), , cboStoreTypes.Tag)
        End If

        Dim translator As DRALENIA.BPDS.DataAccess.Translator = New DRALENIA.BPDS.DataAccess.Translator
        Dim xml As String
        Dim StoreTypes As New Wic.Vendor.StoreTypes
        ' Duplicates are checked against a fresh list from the service on every OK, not against
        ' the local cache.
        xml = Wic.ServiceAgents.ServiceInstance.VendorServices.GetStoreTypes()
        StoreTypes = New Wic.Vendor.StoreTypes
        translator.fromXML(xml, StoreTypes)

        Dim StoreType As Wic.Vendor.StoreType


        ' In add mode, every existing item with the same description adds its own rule.
        If mSelectedStoreType Is Nothing Then
            For Each StoreType In StoreTypes
                If StoreType.Description = txtDescription.Text Then
                    mbrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10636), , txtDescription.Tag)
                End If
            Next
        Else
            ' In edit mode, items matching the object's current description are skipped, so
            ' keeping its own name passes. For example, renaming "A" to "B" fails when "B" already
            ' exists.
            For Each StoreType In StoreTypes
                'ok to edit a value and not change the fact that 2 items cannot have the same description
                'the only time this fails is if 2 items have the same 'new' description
                If StoreType.Description = txtDescription.Text And (mSelectedStoreType.Description <> StoreType.Description) Then
                    mbrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10636), , txtDescription.Tag)
                End If
            Next
        End If
        If mbrokenRules.Count > 0 Then
            ' The exception carries every collected rule and is caught in btnOK_Click, so nothing
            ' is saved.
            Throw New DRALENIA.BPDS.FormVerificationException(mbrokenRules)
        End If
    End Sub

    Private Sub LoadCombo()
        Dim masterlist As New Wic.LocalCache.DictionaryListItems
        Dim cache As New Wic.LocalCache.Dictionary
        masterlist = cache.GetList(Wic.LocalCache.Dictionary.DictionaryCategoryEnum.StoreTypes, False, False)
        With cboStoreTypes
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
            .DataSource = masterlist
        End With
        ' Clearing the selection after binding means a new store type starts with no vendor type
        ' chosen, so Verify's -1 check fires until the user picks one.
        Me.cboStoreTypes.SelectedValue = ""
        Me.cboStoreTypes.SelectedIndex = -1

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmUpdateReferenceDictionary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"
        Icon = mResourceManager.GetIcon(4127)
        LoadCombo()

        ' InititializeControls must follow LoadCombo so the combo has items to select from.
        If Not mSelectedStoreType Is Nothing Then
            Text = WindowTitleForEdit
            InititializeControls()
        Else
            Text = WindowTitleForAdd
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim translator As DRALENIA.BPDS.DataAccess.Translator = New DRALENIA.BPDS.DataAccess.Translator
        Dim StoreTypes As New WIC.Vendor.StoreTypes
        Dim xml As String
        Dim xmlResults As String = String.Empty
        Dim isAdd As Boolean = mSelectedStoreType Is Nothing
        Dim originalXml As String = String.Empty
        Try
            'make sure user changed something
            If Not mSelectedStoreType Is Nothing AndAlso (mSelectedStoreType.Description = txtDescription.Text And mSelectedStoreType.VendorTypeCode = cboStoreTypes.SelectedValue) Then
                Me.DialogResult = DialogResult.Cancel
                Exit Sub
            End If

            Verify()

            If mSelectedStoreType Is Nothing Then
                mSelectedStoreType = New WIC.Vendor.StoreType()
            Else
                ' A snapshot is taken before the fields are overwritten, so the catch can restore
                ' them.
                translator.toXML(mSelectedStoreType, originalXml)
            End If

            ' Val reads the leading number of the label text, giving 0 when there is none.
            mSelectedStoreType.StoreTypeId = Val(lblStoreTypeID_That_Contains_A_Value.Text)
            mSelectedStoreType.Description = txtDescription.Text
            mSelectedStoreType.VendorTypeCode = CType(cboStoreTypes.SelectedValue, String)

            translator.toXML(mSelectedStoreType, xmlResults)
            xml = WIC.ServiceAgents.ServiceInstance.VendorServices.SaveStoreType(xmlResults)
            ' The service reply replaces the object's values, so the caller sees the saved state
            ' through SelectedStoreType.
            translator.fromXML(xml, mSelectedStoreType)

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            ' Put the object back as it was before this attempt, so a retry sees the original values.
            If isAdd Then
                ' Resetting to Nothing keeps a retry in add mode, including Verify's add-mode
                ' duplicate check.
                mSelectedStoreType = Nothing
            ElseIf originalXml.Length > 0 Then
                translator.fromXML(originalXml, mSelectedStoreType)
            End If
            'Log this exception and give the user an 'Unexpected Exception' message.
            HandleException(ex, Text)
        End Try

    End Sub

End Class
