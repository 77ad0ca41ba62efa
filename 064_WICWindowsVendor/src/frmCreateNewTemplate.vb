' Builds a new mail-merge template from fields the user picks, with an optional logo and signature
' image. On load, the form fetches a DataSet of merge fields, signatures and logos from the vendor
' service agent. The fields go into two grouped list boxes, each bound to a sorted view. Moving
' items between the lists moves the underlying DataRows between the available table and a clone of
' it. On OK, the form validates the choices and writes a word-processing document in a fixed
' order: logo, then each selected field as a `<<FieldName>>` placeholder, then the signature.
' Several handlers detach and re-attach each other's events so that changing a checkbox or
' selection from code does not cascade.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess.CustomTypeConverter
Imports DRALENIA.BPDS.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Office.Interop
Imports OpenNETCF.Desktop.Communication
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports WIC.Common
Imports WIC.Common.HelpIntegration
Imports WIC.Common.ResourceManager
Imports WIC.Common.ResourceManager.ImageResourceLocatorTypeEnum
Imports WIC.FoodInstruments
Imports WIC.Interfaces
Imports WIC.OpenXml
Imports WIC.Security
Imports WIC.Shared.Security.ApplicationManager
Imports WIC.Vendor
Imports WIC.Windows.Common
Imports WIC.Windows.FoodInstruments
Imports WIC.WordProcessorIntegration
Imports WIC.ServiceAgents

''' <summary>
''' Summary of frmCreateNewTemplate.
''' </summary>
Public Class frmCreateNewTemplate

  ''' <summary>
  ''' Column names used to bind the list boxes and combo boxes, plus the user-facing text for the
  ''' business rules raised by this form.
  ''' </summary>
  Private Class Constants
    ' Common Use
    Public Const FieldDescription As String = "FieldName"
    ''' <summary>
    ''' Grouping column handed to GroupMember, so both list boxes show fields under their group
    ''' headings.
    ''' </summary>
    Public Const FieldGroup As String = "GroupName"
    ''' <summary>
    ''' Both signature constants name the same "UserId" column, so the combo box shows and returns
    ''' the user id; GetSignature reads the selected row through SignatureDescription.
    ''' </summary>
    Public Const SignatureId As String = "UserId" ' Signature Combo box value
    Public Const SignatureDescription As String = "UserId" ' Signature Combo box display
    Public Const SignatureData As String = ""
    Public Const VendorLogo As String = "VendorLogo"
    ''' <summary>
    ''' LOGOID is read from the selected combo row in GetLogo to ask the service for one logo, and
    ''' CONTENTS holds that logo's compressed image bytes.
    ''' </summary>
    Public Const VendorLogoId As String = "LOGOID"
    Public Const VendorLogoDescription As String = "DESCRIPTION"
    Public Const VendorLogoData As String = "CONTENTS"
    Public Const NoAvailableItemsSelected As String = "Please select at least one available field."
    Public Const NoSelectedItemsSelected As String = "Please select at least one selected field."
    Public Const NoMoreAvailableItems As String = "There are not any available fields to select."
    Public Const NoMoreAvailableSelectedItems As String = "There are not any selected fields to select."
    Public Const NeedSelectedItem As String = "You must have at least one selected field."
    Public Const NeedSignature As String = "A selection is required for the signature."
    Public Const NeedLogo As String = "A selection is required for the logo."
    ''' <summary>
    ''' Chosen by ValidateData instead of NeedSignature when the staff member lacks Create access on
    ''' SpecificFeature639.
    ''' </summary>
    Public Const NeedSignatureButCantUserOthers As String = "You do not have permission to use another person’s signature and your signature is not on file.  Please remove the Include Signature check mark or contact your supervisor."
  End Class

#Region " Private Instance Declarations "
#Region " Private Members "
  ''' <summary>
  ''' Set once by LoadData; every table property below reads from it, so they return Nothing before
  ''' LoadData runs.
  ''' </summary>
  Private mDataSource As DataSet

  Private mFormMode As FormModeTypeEnum

  ''' <summary>
  ''' Cached on first successful read of the "MailMergeFieldItem" table; rows leave and return to
  ''' this table as the user moves fields.
  ''' </summary>
  Private mAvailableFields As DataTable = Nothing
  Private mAvailableFieldsView As DataView = Nothing

  ''' <summary>
  ''' Starts empty with the same schema as mAvailableFields; it holds exactly the rows currently in
  ''' the selected list.
  ''' </summary>
  Private mSelectedFields As DataTable = Nothing
  Private mSelectedFieldsView As DataView = Nothing

  Private mResourceManager As WIC.Common.ResourceManager
#End Region

#Region " Private Properties "
  Private Property DataSource() As DataSet
    Get
      Return mDataSource
    End Get
    Set(ByVal value As DataSet)
      mDataSource = value
    End Set
  End Property

  ''' <summary>
  ''' Caches the table the first time DataSource contains it; until then it returns Nothing and
  ''' retries on the next read, and once cached it is not refreshed even if DataSource is replaced.
  ''' </summary>
  Private ReadOnly Property AvailableFields() As DataTable
    Get
      If mAvailableFields Is Nothing AndAlso DataSource IsNot Nothing AndAlso _
            DataSource.Tables.Contains("MailMergeFieldItem") Then
        mAvailableFields = DataSource.Tables("MailMergeFieldItem")
      End If

      Return mAvailableFields
    End Get
  End Property

  ''' <summary>
  ''' Sorting by FieldName keeps the available list alphabetical whatever order rows are imported
  ''' back in, e.g. returning "City" after "Zip" still lists "City" first.
  ''' </summary>
  Private ReadOnly Property AvailableFieldsView() As DataView
    Get
      If mAvailableFieldsView Is Nothing AndAlso AvailableFields IsNot Nothing Then
        mAvailableFieldsView = New DataView(AvailableFields)
        mAvailableFieldsView.Sort = Constants.FieldDescription & " ASC"
      End If

      Return mAvailableFieldsView
    End Get
  End Property

  ''' <summary>
  ''' Clone copies columns and constraints but no rows, so the selected list starts empty and
  ''' ImportRow in MoveItems accepts rows from the available table without a schema mismatch.
  ''' </summary>
  Private ReadOnly Property SelectedFields() As DataTable
    Get
      If mSelectedFields Is Nothing AndAlso AvailableFields IsNot Nothing Then
        mSelectedFields = AvailableFields.Clone()
      End If

      Return mSelectedFields
    End Get
  End Property

  ''' <summary>
  ''' Uses the same FieldName sort, so moved rows take their alphabetical place in the selected list
  ''' and GenerateWordDocument emits placeholders in that order.
  ''' </summary>
  Private ReadOnly Property SelectedFieldsView() As DataView
    Get
      If mSelectedFieldsView Is Nothing AndAlso SelectedFields IsNot Nothing Then
        mSelectedFieldsView = New DataView(SelectedFields)
        mSelectedFieldsView.Sort = Constants.FieldDescription & " ASC"
      End If

      Return mSelectedFieldsView
    End Get
  End Property

  ''' <summary>
  ''' The table is looked up by the UserSignature type's name and read afresh on every call. The
  ''' result is Nothing when the service did not return that table, e.g. when the signature
  ''' permission flag was false.
  ''' </summary>
  Private ReadOnly Property UserSignature() As DataTable
    Get
      If DataSource IsNot Nothing AndAlso DataSource.Tables.Contains(GetType(WIC.Vendor.UserSignature).Name) Then
        Return DataSource.Tables(GetType(WIC.Vendor.UserSignature).Name)
      End If
      Return Nothing
    End Get
  End Property

  ''' <summary>
  ''' Like UserSignature, this is read afresh each time; it is Nothing when no "VendorLogo" table
  ''' came back, which leaves the logo combo box empty.
  ''' </summary>
  Private ReadOnly Property VendorLogo() As DataTable
    Get
      If DataSource IsNot Nothing AndAlso DataSource.Tables.Contains(Constants.VendorLogo) Then
        Return DataSource.Tables(Constants.VendorLogo)
      End If
      Return Nothing
    End Get
  End Property

  ''' <summary>
  ''' Shadows hides any inherited member of the same name; the manager is created on first use and
  ''' reused for later GetString calls.
  ''' </summary>
  Private Shadows ReadOnly Property ResourceManager() As WIC.Common.ResourceManager
    Get
      If mResourceManager Is Nothing Then
        mResourceManager = New WIC.Common.ResourceManager
      End If
      Return mResourceManager
    End Get
  End Property

  ''' <summary>
  ''' Every permission check in the form goes through this property.
  ''' </summary>
  Private ReadOnly Property CurrentStaffMember() As IStaffMember
    Get
      Return WIC.Shared.Security.ApplicationManager.CurrentStaffMember
    End Get
  End Property

  Private Property FormMode() As FormModeTypeEnum
    Get
      Return mFormMode
    End Get
    Set(ByVal value As FormModeTypeEnum)
      mFormMode = value
    End Set
  End Property

#End Region
#End Region

#Region " Private Methods "
  ''' <summary>
  '''   Sets the mode (CRUD) for the form based on staff member permissions.
  ''' </summary>
  Private Sub SetFormMode()
    ' The branches are tested in order, and the first granted level wins. Create access yields
    ' Update mode and Update-only access yields Save mode. Read-only access and no access both go
    ' to the same RaiseBusinessException call, with resource string 5109D formatted with "Create"
    ' and "New Templates".
    If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.SpecificFeature649) Then
      FormMode = FormModeTypeEnum.Update
    ElseIf CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.SpecificFeature649) Then
      FormMode = FormModeTypeEnum.Save
      ' Do not have permission to create
    ElseIf CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.SpecificFeature649) Then
      Dim message As String = String.Format(ResourceManager.GetString(5109D), "Create", "New Templates")
      RaiseBusinessException(Rule.LevelTypeEnum.Information, message, "", "")
      ' Do not have permission to create
    Else
      Dim message As String = String.Format(ResourceManager.GetString(5109D), "Create", "New Templates")
      RaiseBusinessException(Rule.LevelTypeEnum.Information, message, "", "")
    End If
  End Sub
#End Region

#Region " Public Instance Declarations "

#Region " Public Methods "
  ''' <summary>
  ''' SetFormMode runs before the icon and title are set, so anything it raises comes out of the
  ''' constructor before they are applied.
  ''' </summary>
  Public Sub New(ByVal FormIcon As Icon, ByVal FormTitle As String)
    InitializeComponent()

    ' Keep CRUD setting for form - some functionality not available
    SetFormMode()

    ' The null-conditional operator turns a Nothing icon into Nothing instead of throwing, and
    ' Clone gives the form its own Icon instance rather than sharing the caller's.
    Me.Icon = CType(FormIcon?.Clone(), Icon)

    Me.Text = FormTitle
  End Sub
#End Region

#End Region

#Region " Protected Events "
#End Region

#Region " Public Events "
#End Region

#Region " Private Methods "

  ''' <summary>
  ''' The three permission results are passed with the user's login name, and the service decides
  ''' which tables to return. DataSource must be assigned before any binding, because every bound
  ''' property lazily reads from it.
  ''' </summary>
  Private Sub LoadData()
    Dim hasReadFieldsPermission As Boolean = CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.SpecificFeature648)
    Dim hasListOwnSignaturePermission As Boolean = CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.SpecificFeature639)
    Dim hasListLogoPermission As Boolean = CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.SpecificFeature665)

    DataSource = WIC.ServiceAgents.Instance.VendorServicesAgent().GetMailMergeFields(CurrentStaffMember.Identity.Name, hasReadFieldsPermission, hasListOwnSignaturePermission, hasListLogoPermission)

    With lstAvailable
      ' Display and value are both FieldName, and SelectedIndex -1 clears the default first-row
      ' selection so nothing starts selected and btnAdd starts disabled.
      .DataSource = AvailableFieldsView
      .DisplayMember = Constants.FieldDescription
      .ValueMember = Constants.FieldDescription
      .GroupMember = Constants.FieldGroup
      .SelectedIndex = -1
    End With

    With lstSelected
      .DataSource = SelectedFieldsView
      .DisplayMember = Constants.FieldDescription
      .ValueMember = Constants.FieldDescription
      .GroupMember = Constants.FieldGroup
      .SelectedIndex = -1
    End With

    ' Both checkboxes are enabled, while their combo boxes stay disabled and empty until the
    ' CheckedChanged handlers enable them and pick the first row.
    chkIncludeSignature.Enabled = True
    With cboSigStaffMembers
      .DataSource = UserSignature
      .DisplayMember = Constants.SignatureId
      .ValueMember = Constants.SignatureId
      .SelectedIndex = -1
      .Enabled = False
    End With

    chkIncludeLogo.Enabled = True
    With cboLogo
      .DataSource = VendorLogo
      .DisplayMember = Constants.VendorLogoDescription
      .ValueMember = Constants.VendorLogoId
      .SelectedIndex = -1
      .Enabled = False
    End With
  End Sub

  ''' <summary>
  ''' Collects every broken rule first and throws a single BusinessObjectException carrying all of
  ''' them, so the user sees all problems at once; each rule carries the Tag of the control it
  ''' concerns.
  ''' </summary>
  Public Sub ValidateData()
    Dim validationRules As Rules = Nothing
    Dim brokenRule As Rule = Nothing
    Dim hasLogoSelection As Boolean = False
    Dim includeLogo As Boolean = False
    Dim hasSignatureSelection As Boolean = False
    Dim includeSignature As Boolean = False
    Dim hasSelectedFields As Boolean = False
    Dim hasListOwnSignaturePermission As Boolean = False
    Dim requireSelectedFields As Boolean = False

    Try
      includeSignature = chkIncludeSignature.Checked
      ' A signature counts as selected only when the box is checked and the combo has a row
      ' chosen; unchecked boxes are never reported.
      hasSignatureSelection = (includeSignature = True And cboSigStaffMembers.SelectedIndex >= 0)

      includeLogo = chkIncludeLogo.Checked
      hasLogoSelection = (includeLogo = True And cboLogo.SelectedIndex >= 0)

      requireSelectedFields = True
      ' requireSelectedFields is set True, so an empty selected list always breaks a rule; e.g.
      ' zero items yields NeedSelectedItem tagged with lstAvailable.
      hasSelectedFields = requireSelectedFields And (lstSelected.Items IsNot Nothing AndAlso lstSelected.Items.Count > 0)

      hasListOwnSignaturePermission = CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.SpecificFeature639)

      validationRules = New Rules()

      If requireSelectedFields = True AndAlso hasSelectedFields = False Then
        brokenRule = New Rule(Rule.LevelTypeEnum.Information, Constants.NeedSelectedItem, "", CType(lstAvailable.Tag, String))
        validationRules.Add(brokenRule)
      End If

      If includeSignature = True AndAlso hasSignatureSelection = False Then
        ' With Create access on SpecificFeature639, the user is asked to pick from the combo.
        ' Without it, the message explains the situation and the rule points at the checkbox
        ' instead of the combo.
        If hasListOwnSignaturePermission Then
          brokenRule = New Rule(Rule.LevelTypeEnum.Information, Constants.NeedSignature, "", CType(cboSigStaffMembers.Tag, String))
        Else
          brokenRule = New Rule(Rule.LevelTypeEnum.Information, Constants.NeedSignatureButCantUserOthers, "", CType(chkIncludeSignature.Tag, String))
        End If
        validationRules.Add(brokenRule)
      End If

      If includeLogo = True AndAlso hasLogoSelection = False Then
        brokenRule = New Rule(Rule.LevelTypeEnum.Information, Constants.NeedLogo, "", CType(cboLogo.Tag, String))
        validationRules.Add(brokenRule)
      End If

      ' Throwing ends validation, so btnOK_Click skips GenerateWordDocument and shows the rules
      ' through HandleException.
      If Not validationRules Is Nothing AndAlso validationRules.Count > 0 Then
        Throw New BusinessObjectException(validationRules)
      End If
    Finally
      brokenRule = Nothing
      validationRules = Nothing
    End Try
  End Sub

  ''' <summary>
  ''' Wraps the compressed bytes in a read stream, decompresses them into a memory stream and
  ''' returns that stream's contents; a Nothing input makes the MemoryStream constructor throw
  ''' ArgumentNullException.
  ''' </summary>
  Private Function DecompressImage(ByVal arrZip As Byte()) As Byte()
    Dim arrImage As Byte() = Nothing

    Using streamZip As New MemoryStream(arrZip)
      Using streamImage As New MemoryStream()
        WIC.Common.Compression.ImageCompressor.DecompressImage(streamZip, streamImage, Nothing)
        arrImage = streamImage.ToArray()
      End Using
    End Using

    Return arrImage
  End Function

  ''' <summary>
  ''' Needs a row chosen in cboLogo, which ValidateData guarantees when the logo box is checked. It
  ''' sends that row's LOGOID to the service and decompresses the CONTENTS of the first returned
  ''' row. It returns Nothing when the table, a row or the column is missing, and the Using block
  ''' disposes the DataSet either way.
  ''' </summary>
  Private Function GetLogo() As Byte()
    With WIC.ServiceAgents.Instance.VendorServicesAgent()
      Using logoDS As DataSet = .GetLogo(CStr(cboLogo.Items(cboLogo.SelectedIndex)(Constants.VendorLogoId)), True, Nothing)
        If Not logoDS Is Nothing AndAlso Not logoDS.Tables.Contains(Constants.VendorLogo) = False AndAlso _
              logoDS.Tables(Constants.VendorLogo).Rows.Count > 0 AndAlso _
              logoDS.Tables(Constants.VendorLogo).Columns.Contains(Constants.VendorLogoData) = True Then
          Return DecompressImage(CType(logoDS.Tables(Constants.VendorLogo).Rows(0).Item(Constants.VendorLogoData), Byte()))
        End If
      End Using
    End With

    Return Nothing
  End Function

  ''' <summary>
  ''' Fetches the signature for the UserId of the chosen combo row and decompresses its
  ''' SignatureData; like GetLogo, it relies on ValidateData having ensured a selection.
  ''' </summary>
  Private Function GetSignature() As Byte()
    Dim sig As WIC.Vendor.UserSignature

    With WIC.ServiceAgents.Instance.VendorServicesAgent()
      sig = .GetUserSignature(CStr(cboSigStaffMembers.Items(cboSigStaffMembers.SelectedIndex)(Constants.SignatureDescription)))
    End With

    Return DecompressImage(sig.SignatureData)
  End Function

  ''' <summary>
  ''' The document content follows call order: the logo image, then one line per selected field,
  ''' then the signature image. Success sets DialogResult OK and closes the form; btnOK_Click calls
  ''' ValidateData first, so the selections read here are already checked.
  ''' </summary>
  Private Sub GenerateWordDocument()
    Dim word As WordprocessingDocumentGenerator = Nothing
    Dim arrLogo As Byte() = Nothing
    Dim arrSignature As Byte() = Nothing

    Dim drv As DataRowView

    Try
      Cursor = Cursors.WaitCursor

      word = New WordprocessingDocumentGenerator()
      word.CreateTemplate()

      If chkIncludeLogo.Checked = True Then
        arrLogo = GetLogo()
        word.AppendImage(arrLogo, Nothing)
      End If

      ' Items yields DataRowView because the list is bound to SelectedFieldsView, so placeholders
      ' come out in FieldName order; e.g. "City" and "Name" append "<<City>>" then "<<Name>>".
      For Each drv In lstSelected.Items
        word.AppendText(CStr("<<" & drv.Item(Constants.FieldDescription) & ">>"))
      Next

      If chkIncludeSignature.Checked = True Then
        arrSignature = GetSignature()
        word.AppendImage(arrSignature, Nothing)
      End If

      word.SaveTemplate()
      word.ShowDocument(True)
      DialogResult = System.Windows.Forms.DialogResult.OK
      Me.Close()
    Catch ex As Exception
      ' The exception is passed up to btnOK_Click, which reports it through HandleException.
      Throw ex
    Finally
      ' The cursor is restored whether generation succeeded or failed.
      Cursor = Cursors.Default
      word = Nothing

      If Not arrLogo Is Nothing Then
        arrLogo = Nothing
        arrLogo = Nothing
      End If

      If Not arrSignature Is Nothing Then
        arrSignature = Nothing
        arrSignature = Nothing
      End If
    End Try
  End Sub

  ''' <summary>
  ''' Moves the selected rows in two phases: first import each into destTable, then remove from
  ''' srcTable only the rows whose import succeeded. A row that fails to import therefore stays in
  ''' its source list instead of vanishing. AcceptChanges brackets each phase, so the RejectChanges
  ''' in the handler only reverts changes since the last accept.
  ''' </summary>
  Private Sub MoveItems(ByVal srcListBox As GroupedListBoxControl, ByVal srcTable As DataTable, _
                        ByVal destListBox As GroupedListBoxControl, ByVal destTable As DataTable)
    Dim selectedViews As List(Of DataRowView) = Nothing
    Dim itemView As DataRowView

    Try
      ClearHalo()

      selectedViews = New List(Of DataRowView)()

      ' BeginUpdate and EndUpdate suspend list redrawing during the bulk change and must stay
      ' paired, which the Catch block also ensures.
      destListBox.ClearSelected()
      destListBox.BeginUpdate()
      destTable.AcceptChanges()
      For Each itemView In srcListBox.SelectedItems
        Try
          ' ImportRow copies the row's values into the destination table, whose schema matches
          ' because SelectedFields is a clone; a failing row is silently skipped and left out of
          ' selectedViews.
          destTable.ImportRow(itemView.Row)
          selectedViews.Add(itemView)
        Catch ex As Exception
          ' Just deal with these by not importing the rows
          ' or they are already in the table
        End Try
      Next
      destTable.AcceptChanges()
      destListBox.EndUpdate()

      ' The source selection is cleared before removal, so the removal loop must walk the saved
      ' selectedViews list rather than SelectedItems.
      srcListBox.ClearSelected()
      srcListBox.BeginUpdate()
      srcTable.AcceptChanges()
      For Each itemView In selectedViews
        Try
          ' Remove bound data view from list box
          srcTable.Rows.Remove(itemView.Row)
        Catch ex As Exception
          ' Just deal with these by not import the rows
        End Try
      Next
      srcTable.AcceptChanges()
      srcListBox.EndUpdate()

      ' After removal, whatever item now sits at the caret index is selected. E.g. with five
      ' items, caret 2, and the item at 2 moved, the next item becomes selected; a caret at or
      ' past the new count selects nothing.
      If 0 <= srcListBox.CaretIndex AndAlso srcListBox.CaretIndex < srcListBox.Items.Count Then
        Try
          ' set the selected item
          srcListBox.BeginUpdate()
          Dim caretIndex As Integer = srcListBox.CaretIndex
          srcListBox.ClearSelected()
          srcListBox.SelectedIndex = caretIndex
        Finally
          srcListBox.EndUpdate()
        End Try
      End If

      If 0 <= destListBox.CaretIndex AndAlso destListBox.CaretIndex < destListBox.Items.Count Then
        Try
          ' set the selected item
          destListBox.BeginUpdate()
          Dim caretIndex As Integer = destListBox.CaretIndex
          destListBox.ClearSelected()
          destListBox.SelectedIndex = caretIndex
        Finally
          destListBox.EndUpdate()
        End Try
      End If
    Catch ex As Exception
      destTable.RejectChanges()
      destListBox.EndUpdate()

      srcTable.RejectChanges()
      srcListBox.EndUpdate()

      Throw ex
    Finally
      selectedViews = Nothing
    End Try
  End Sub


  ''' <summary>
  ''' Derives each control's state from the item and selection counts. An empty list is disabled
  ''' with its select-all box and move button. A select-all box is checked only when its list has
  ''' items and every item is selected, e.g. 3 of 3 checks it, 2 of 3 or 0 of 0 leaves it unchecked.
  ''' </summary>
  Private Sub EnableDisableControls()
    If lstAvailable.Items.Count = 0 Then
      lstAvailable.Enabled = False
      chkSelectAllAvailable.Enabled = False

      btnAdd.Enabled = False
    Else
      lstAvailable.Enabled = True
      chkSelectAllAvailable.Enabled = True

      btnAdd.Enabled = If(lstAvailable.SelectedIndices.Count = 0, False, True)
    End If

    If lstSelected.Items.Count = 0 Then
      lstSelected.Enabled = False
      chkSelectAllSelected.Enabled = False

      btnRemove.Enabled = False
    Else
      lstSelected.Enabled = True
      chkSelectAllSelected.Enabled = True

      btnRemove.Enabled = If(lstSelected.SelectedIndices.Count = 0, False, True)
    End If

    If lstAvailable.Items.Count > 0 AndAlso lstAvailable.Items.Count = lstAvailable.SelectedIndices.Count Then
      chkSelectAllAvailable.Checked = True
    Else
      chkSelectAllAvailable.Checked = False
    End If

    If lstSelected.Items.Count > 0 AndAlso lstSelected.Items.Count = lstSelected.SelectedIndices.Count Then
      chkSelectAllSelected.Checked = True
    Else
      chkSelectAllSelected.Checked = False
    End If
  End Sub

  ''' <summary>
  ''' Detaches the four handlers that EnableDisableControls and the select-all logic can trigger.
  ''' Each call must be followed by exactly one AddHandlers, because adding without a prior removal
  ''' attaches a handler a second time.
  ''' </summary>
  Private Sub RemoveHandlers()
    RemoveHandler chkSelectAllAvailable.CheckedChanged, AddressOf chkSelectAllAvailable_CheckedChanged
    RemoveHandler chkSelectAllSelected.CheckedChanged, AddressOf chkSelectAllSelected_CheckedChanged

    RemoveHandler lstAvailable.SelectedIndexChanged, AddressOf lstAvailable_SelectedIndexChanged
    RemoveHandler lstSelected.SelectedIndexChanged, AddressOf lstSelected_SelectedIndexChanged
  End Sub
  Private Sub AddHandlers()
    AddHandler chkSelectAllAvailable.CheckedChanged, AddressOf chkSelectAllAvailable_CheckedChanged
    AddHandler chkSelectAllSelected.CheckedChanged, AddressOf chkSelectAllSelected_CheckedChanged

    AddHandler lstAvailable.SelectedIndexChanged, AddressOf lstAvailable_SelectedIndexChanged
    AddHandler lstSelected.SelectedIndexChanged, AddressOf lstSelected_SelectedIndexChanged
  End Sub
#End Region

#Region " Private Event Methods "
  ''' <summary>
  ''' LoadData must run before EnableDisableControls, because the enabled states are computed from
  ''' the freshly bound item counts; any failure is reported and the form stays open.
  ''' </summary>
  Private Sub frmCreateNewTemplate_Load(ByVal sender As Object, _
                                        ByVal e As EventArgs) Handles MyBase.Load
    Try
      Cursor = Cursors.WaitCursor

      HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & _
        HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Vendor)
      HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
      HelpProvider1.SetHelpKeyword(Me, "22000")

      btnAdd.Image = WIC.Common.ResourceManager.Images(WIC.Common.ResourceManager.ImageResourceLocatorTypeEnum.Add)
      btnRemove.Image = WIC.Common.ResourceManager.Images(WIC.Common.ResourceManager.ImageResourceLocatorTypeEnum.Remove)

      ' The buttons show only their images.
      btnAdd.Text = String.Empty
      btnRemove.Text = String.Empty

      LoadData()
      EnableDisableControls()
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Cursor = Cursors.Default
    End Try

  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles btnCancel.Click

    Try
      DialogResult = System.Windows.Forms.DialogResult.Cancel
      Me.Close()
    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, _
                          ByVal e As System.EventArgs) Handles btnOK.Click

    Try
      ' ClearHalo runs before validation, and ValidateData throws on any broken rule, so
      ' GenerateWordDocument runs only when the choices are valid.
      ClearHalo()
      ValidateData()
      GenerateWordDocument()
    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub

  Private Sub btnAdd_Click(ByVal sender As Object, _
                           ByVal e As EventArgs) Handles btnAdd.Click
    Dim handlersRemoved As Boolean = False

    Try
      Cursor = Cursors.WaitCursor

      ' Three cases: a selection is moved; an empty list reports that nothing is left to add; a
      ' non-empty list with no selection asks the user to select something.
      If Not lstAvailable.SelectedIndices Is Nothing AndAlso lstAvailable.SelectedIndices.Count > 0 Then
        ' Handlers stay detached while MoveItems and EnableDisableControls change selections and
        ' checkboxes, and the Finally re-attaches them even if the move throws.
        Try
          ' Remove Event Handlers
          RemoveHandlers()

          MoveItems(lstAvailable, AvailableFields, lstSelected, SelectedFields)

          EnableDisableControls()
        Finally
          AddHandlers()
        End Try
      ElseIf lstAvailable.Items Is Nothing OrElse lstAvailable.Items.Count = 0 Then
        RaiseBusinessException(Rule.LevelTypeEnum.Information, Constants.NoMoreAvailableItems, "", CStr(lstAvailable.Tag))
      Else
        RaiseBusinessException(Rule.LevelTypeEnum.Information, Constants.NoAvailableItemsSelected, "", CStr(lstAvailable.Tag))
      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Cursor = Cursors.Default
    End Try
  End Sub

  Private Sub btnRemove_Click(ByVal sender As Object, _
                              ByVal e As EventArgs) Handles btnRemove.Click
    Try
      Cursor = Cursors.WaitCursor

      ' Mirrors btnAdd_Click with the lists and tables swapped, returning rows to AvailableFields.
      If Not lstSelected.SelectedIndices Is Nothing AndAlso lstSelected.SelectedIndices.Count > 0 Then
        Try
          ' Remove Event Handler
          RemoveHandlers()

          MoveItems(lstSelected, SelectedFields, lstAvailable, AvailableFields)

          EnableDisableControls()
        Finally
          AddHandlers()
        End Try
      ElseIf lstSelected.Items Is Nothing OrElse lstSelected.Items.Count = 0 Then
        RaiseBusinessException(Rule.LevelTypeEnum.Information, Constants.NoMoreAvailableSelectedItems, "", CStr(lstSelected.Tag))
      Else
        RaiseBusinessException(Rule.LevelTypeEnum.Information, Constants.NoSelectedItemsSelected, "", CStr(lstSelected.Tag))
      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Cursor = Cursors.Default
    End Try
  End Sub
  ''' <summary>
  ''' Handlers are detached so that SelectAll or SelectNone, and the checkbox updates inside
  ''' EnableDisableControls, do not re-enter this handler or the list handlers.
  ''' </summary>
  Private Sub chkSelectAllAvailable_CheckedChanged(ByVal sender As Object, _
                                                   ByVal e As EventArgs) Handles chkSelectAllAvailable.CheckedChanged
    Try
      ' Remove Event Handler
      RemoveHandlers()

      If chkSelectAllAvailable.Checked = True Then
        lstAvailable.SelectAll()
      Else
        lstAvailable.SelectNone()
      End If
      EnableDisableControls()
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      AddHandlers()
    End Try
  End Sub
  ''' <summary>
  ''' Same as the available-side handler, applied to lstSelected.
  ''' </summary>
  Private Sub chkSelectAllSelected_CheckedChanged(ByVal sender As Object, _
                                                  ByVal e As EventArgs) Handles chkSelectAllSelected.CheckedChanged
    Try
      ' Remove Event Handler
      RemoveHandlers()

      If chkSelectAllSelected.Checked = True Then
        lstSelected.SelectAll()
      Else
        lstSelected.SelectNone()
      End If
      EnableDisableControls()
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      AddHandlers()
    End Try
  End Sub


  ''' <summary>
  ''' Only switches the wait cursor on and back off; no other work happens on a signature change.
  ''' </summary>
  Private Sub cboSigStaffMembers_SelectedIndexChanged(ByVal sender As Object, _
                                                      ByVal e As EventArgs) Handles cboSigStaffMembers.SelectedIndexChanged
    Cursor = Cursors.WaitCursor
    Try

    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Cursor = Cursors.Default
    End Try
  End Sub

  ''' <summary>
  ''' Without Create access on SpecificFeature665, checking the box shows resource string 5109D
  ''' formatted with "include" and "a logo" and undoes the check. With access, the first logo is
  ''' preselected when any exist. The combo is enabled only while the box is checked and permission
  ''' holds.
  ''' </summary>
  Private Sub chkIncludeLogo_CheckedChanged(ByVal sender As Object, _
                                            ByVal e As EventArgs) Handles chkIncludeLogo.CheckedChanged
    Dim hasListLogoPermission As Boolean = False
    Try
      hasListLogoPermission = CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.SpecificFeature665)
      If chkIncludeLogo.Checked = True Then
        If hasListLogoPermission = False Then
          Dim message As String = String.Format(ResourceManager.GetString(5109D), "include", "a logo")
          MsgBox(message, MsgBoxStyle.Exclamation, Me.Text)
          ' Unchecking from code raises CheckedChanged again, which re-enters this handler through
          ' its Else branch before the lines below run.
          chkIncludeLogo.Checked = False
          cboLogo.SelectedIndex = -1
          cboLogo.SelectedIndex = -1
        ElseIf Not cboLogo.Items Is Nothing AndAlso cboLogo.Items.Count > 0 Then
          cboLogo.SelectedIndex = 0
        End If
      Else
        cboLogo.SelectedIndex = -1
        cboLogo.SelectedIndex = -1
      End If
      cboLogo.Enabled = If(chkIncludeLogo.Checked = True AndAlso hasListLogoPermission = True, True, False)
    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub

  ''' <summary>
  ''' Either Read access on SpecificFeature648 or Create access on SpecificFeature639 allows a
  ''' signature. Lacking both shows the same formatted message as the logo handler and unchecks the
  ''' box; otherwise the first signature row is preselected.
  ''' </summary>
  Private Sub chkIncludeSignature_CheckedChanged(ByVal sender As Object, _
                                                 ByVal e As EventArgs) Handles chkIncludeSignature.CheckedChanged
    Dim hasReadFieldsPermission As Boolean = False
    Dim hasListOwnSignaturePermission As Boolean = False
    Try
      hasReadFieldsPermission = CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.SpecificFeature648)
      hasListOwnSignaturePermission = CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.SpecificFeature639)
      If chkIncludeSignature.Checked = True Then
        If hasReadFieldsPermission = False AndAlso hasListOwnSignaturePermission = False Then
          Dim message As String = String.Format(ResourceManager.GetString(5109D), "include", "a signature")
          MsgBox(message, MsgBoxStyle.Exclamation, Me.Text)
          chkIncludeSignature.Checked = False
          cboSigStaffMembers.SelectedIndex = -1
          cboSigStaffMembers.SelectedIndex = -1
        ElseIf Not cboSigStaffMembers.Items Is Nothing AndAlso cboSigStaffMembers.Items.Count > 0 Then
          cboSigStaffMembers.SelectedIndex = 0
        End If
      Else
        cboSigStaffMembers.SelectedIndex = -1
        cboSigStaffMembers.SelectedIndex = -1
      End If
      cboSigStaffMembers.Enabled = If(chkIncludeSignature.Checked = True AndAlso (hasReadFieldsPermission = True OrElse hasListOwnSignaturePermission = True), True, False)
    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub

  ''' <summary>
  ''' Errors raised by the list box's ExceptionOccured event are shown to the user; On Error Resume
  ''' Next keeps a failure while reporting from escaping the event.
  ''' </summary>
  Private Sub lbAvailable_ExceptionOccured(ex As Exception) Handles lstAvailable.ExceptionOccured
    On Error Resume Next

    HandleException(ex, Me.Text)
  End Sub


  Private Sub lbSelected_ExceptionOccured(ex As Exception) Handles lstSelected.ExceptionOccured
    On Error Resume Next

    HandleException(ex, Me.Text)
  End Sub


  Private Sub lstAvailable_SelectedIndexChanged(ByVal sender As Object, _
                                                 ByVal e As EventArgs) Handles lstAvailable.SelectedIndexChanged
    Dim changed As Boolean = False
    Try
      ' EnableDisableControls runs with all handlers detached; the Finally re-attaches them even
      ' if it throws.
      RemoveHandlers()
      Try
        EnableDisableControls()
      Finally
        AddHandlers()
      End Try

      ' The branches below handle the case where the select-all box still disagrees with the
      ' selection. Only that checkbox's handler is detached before flipping the box, and the
      ' changed flag makes the Finally re-attach it exactly once.
      If chkSelectAllAvailable.Checked = True AndAlso _
            lstAvailable.Items.Count <> lstAvailable.SelectedIndices.Count Then
        ' Remove Event Handler
        RemoveHandler chkSelectAllAvailable.CheckedChanged, AddressOf chkSelectAllAvailable_CheckedChanged
        changed = True

        chkSelectAllAvailable.Checked = False
      ElseIf chkSelectAllAvailable.Checked = False AndAlso _
             lstAvailable.Items.Count = lstAvailable.SelectedIndices.Count Then
        ' Remove Event Handler
        RemoveHandler chkSelectAllAvailable.CheckedChanged, AddressOf chkSelectAllAvailable_CheckedChanged
        changed = True

        chkSelectAllAvailable.Checked = True
      End If
      ' Recomputes the button states once more after the select-all box has been brought in line.
      EnableDisableControls()
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      If changed = True Then
        ' Restore Event Handler
        AddHandler chkSelectAllAvailable.CheckedChanged, AddressOf chkSelectAllAvailable_CheckedChanged
      End If
    End Try
  End Sub

  ''' <summary>
  ''' Same synchronisation as lstAvailable_SelectedIndexChanged for the selected list, without the
  ''' final EnableDisableControls call.
  ''' </summary>
  Private Sub lstSelected_SelectedIndexChanged(ByVal sender As Object, _
                                               ByVal e As EventArgs) Handles lstSelected.SelectedIndexChanged
    Dim changed As Boolean = False
    Try
      RemoveHandlers()
      Try
        EnableDisableControls()
      Finally
        AddHandlers()
      End Try

      If chkSelectAllSelected.Checked = True AndAlso lstSelected.Items.Count <> lstSelected.SelectedIndices.Count Then
        ' Remove Event Handler
        RemoveHandler chkSelectAllSelected.CheckedChanged, AddressOf chkSelectAllSelected_CheckedChanged
        changed = True

        chkSelectAllSelected.Checked = False
      ElseIf chkSelectAllSelected.Checked = False AndAlso lstSelected.Items.Count = lstSelected.SelectedIndices.Count Then
        ' Remove Event Handler
        RemoveHandler chkSelectAllSelected.CheckedChanged, AddressOf chkSelectAllSelected_CheckedChanged
        changed = True

        chkSelectAllSelected.Checked = True
      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      If changed Then
        ' Restore Event Handler
        AddHandler chkSelectAllSelected.CheckedChanged, AddressOf chkSelectAllSelected_CheckedChanged
      End If
    End Try
  End Sub

#Region " Private Properties "

#End Region

#End Region

End Class
