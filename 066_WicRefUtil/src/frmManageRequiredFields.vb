' Lets a user mark which fields are required for each WIC status, keeping all edits in the
' in-memory mRequiredFields collection until they are saved. On load the whole collection is read
' from local reference data and the statuses are bound to cboWICStatus. Choosing a status splits
' the collection into four list boxes by CertificationType ("C" or "V") and Required ("N" or "Y").
' The add and remove buttons flip one field's Required flag and rebuild the lists, so the lists
' are views of the collection rather than separate data. OK and Apply send the entire collection,
' as XML, to the system service, while Cancel closes without sending it.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Utilities
Imports WIC.Common
Imports WIC.Common.Mapping
Imports WIC.ServiceAgents
Imports WIC.LocalCache
Imports WIC.Utilities.Mapping


Public Class frmManageRequiredFields
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Holds the required-field rows for all statuses: filled once on load, edited in place by
    ''' UpdateRequiredField, filtered by LoadRequiredFields and saved whole by SaveRequiredFields.
    ''' </summary>
    Dim mRequiredFields As New RequiredFields()

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Event Handlers "


    Private Sub frmManageRequiredFields_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim mResourceMgr As New ResourceManager
            Dim Reference As LocalReferenceData

            'Set the form icon
            Me.Icon = _
                    ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.Utilities, ResourceManager.IconDimension.Small)

            ' Set the help namespace
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "403300")
            umeCertAdd.Appearance.Image = mResourceMgr.GetImage(97D)
            umeCertRemove.Appearance.Image = mResourceMgr.GetImage(98D)
            umeVocAdd.Appearance.Image = mResourceMgr.GetImage(97D)
            umeVocRemove.Appearance.Image = mResourceMgr.GetImage(98D)
            ' Every move button starts disabled and is enabled only by a selection change in the
            ' list it moves from.
            umeCertAdd.Enabled = False
            umeCertRemove.Enabled = False
            umeVocAdd.Enabled = False
            umeVocRemove.Enabled = False
            ' The collection is filled before LoadWicStatuses binds the combo, so it is ready by
            ' the time any status change filters it.
            Reference = New LocalReferenceData()
            Reference.GetData(LocalReferenceData.TableEnum.RequiredFields, _
                             RequiredFieldMapping.GetMappings(), _
                             mRequiredFields, Nothing, True)

            LoadWicStatuses()

        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        End Try
    End Sub

    Private Sub cboWICStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboWICStatus.SelectedIndexChanged
        Try
            RefreshRequiredFields()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub umeCertAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeCertAdd.Click
        Try
            ' Marks the chosen field as required ("Y") and rebinds all four lists so it moves to
            ' lstCertSelected; selecting the first destination item fires its SelectedIndexChanged
            ' and re-enables the remove button that RefreshRequiredFields just disabled.
            UpdateRequiredField(CInt(lstCertAvailable.SelectedValue), "Y")
            RefreshRequiredFields()
            If lstCertSelected.Items.Count > 0 Then
                lstCertSelected.SetSelected(0, True)
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub umeCertRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeCertRemove.Click
        Try
            ' Same sequence in reverse: the field becomes "N", moves back to lstCertAvailable, and
            ' selecting its first item re-enables the add button.
            UpdateRequiredField(CInt(lstCertSelected.SelectedValue), "N")
            RefreshRequiredFields()
            If lstCertAvailable.Items.Count > 0 Then
                lstCertAvailable.SetSelected(0, True)
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub umeVocAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeVocAdd.Click
        Try
            ' Works like the certificate add, but on the "V" lists.
            UpdateRequiredField(CInt(lstVOCAvailable.SelectedValue), "Y")
            RefreshRequiredFields()
            If lstVocSelected.Items.Count > 0 Then
                lstVocSelected.SetSelected(0, True)
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub umeVocRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeVocRemove.Click
        Try
            ' Works like the certificate remove, but on the "V" lists.
            UpdateRequiredField(CInt(lstVocSelected.SelectedValue), "N")
            RefreshRequiredFields()
            If lstVOCAvailable.Items.Count > 0 Then
                lstVOCAvailable.SetSelected(0, True)
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is written until SaveRequiredFields runs, so closing here leaves the edits in
    ''' mRequiredFields unsaved.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' Save runs before Close, so an exception from it skips the close.
            SaveRequiredFields()
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Saves but keeps the form open; the collection keeps its edits, so a later OK sends them all
    ''' again.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Try
            SaveRequiredFields()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub lstCertAvailable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCertAvailable.SelectedIndexChanged
        Try
            umeCertAdd.Enabled = True
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub lstCertSelected_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCertSelected.SelectedIndexChanged
        Try
            umeCertRemove.Enabled = True
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' This is the only place umeVocAdd is turned on; RefreshRequiredFields turns it off again
    ''' after every rebind.
    ''' </summary>
    Private Sub lstVocAvailable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstVOCAvailable.SelectedIndexChanged
        umeVocAdd.Enabled = True
    End Sub

    Private Sub lstVocSelected_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstVocSelected.SelectedIndexChanged
        umeVocRemove.Enabled = True
    End Sub

#End Region

#Region " Private Methods "


    Private Sub SaveRequiredFields()
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim BTranslator As New Translator()
            Dim strXml As String = ""

            ' The whole collection, for every status and not only the one shown, is serialized
            ' into strXml and sent in one service call.
            BTranslator.toXML(CType(mRequiredFields, BusinessObjectCollection), strXml)
            strXml = WIC.ServiceAgents.ServiceInstance.SystemServices().SaveRequiredFields(strXml)

        Catch ex As Exception
            ' Rethrown, so the caller shows the error and OK does not close the form.
            Throw
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Scans mRequiredFields for the first entry whose FieldId matches and sets its Required flag,
    ''' leaving the collection unchanged if none matches; for example, FieldId 12 with "Y" sets only
    ''' that row to "Y" and stops.
    ''' </summary>
    Private Sub UpdateRequiredField(ByVal FieldId As Integer, ByVal Required As String)
        Dim Filters As New Filters()
        Dim RequiredField As RequiredField
        'set the required column of the field
        For Each RequiredField In mRequiredFields
            If RequiredField.FieldId = FieldId Then
                RequiredField.Required = Required
                Exit Sub 'stop looking
            End If
        Next

    End Sub

    Private Sub RefreshRequiredFields()
        ' Each call filters by the selected status code plus one CertificationType and Required
        ' pair; for example, "C" with "N" fills lstCertAvailable.
        LoadRequiredFields(CStr(cboWICStatus.SelectedValue), "C", "N", lstCertAvailable)
        LoadRequiredFields(CStr(cboWICStatus.SelectedValue), "C", "Y", lstCertSelected)
        LoadRequiredFields(CStr(cboWICStatus.SelectedValue), "V", "N", lstVOCAvailable)
        LoadRequiredFields(CStr(cboWICStatus.SelectedValue), "V", "Y", lstVocSelected)
        ' The buttons are disabled after all four rebinds, so selection events raised while
        ' rebinding cannot leave any of them enabled.
        umeCertAdd.Enabled = False
        umeCertRemove.Enabled = False
        umeVocAdd.Enabled = False
        umeVocRemove.Enabled = False

    End Sub

    ''' <summary>
    ''' Builds three equality filters joined with And, searches mRequiredFields with them, and binds
    ''' the result to list so DisplayText is shown and FieldId becomes SelectedValue.
    ''' </summary>
    Private Sub LoadRequiredFields(ByVal WicCategory As String, ByVal CertificationType As String, ByVal Required As String, ByRef list As ListBox)
        Dim mfilters As New Filters
        mfilters.Add(New Filter("WicCategory", OperatorType.Equal, WicCategory), ComparerType.[And])
        mfilters.Add(New Filter("CertificationType", OperatorType.Equal, CertificationType), ComparerType.[And])
        mfilters.Add(New Filter("Required", OperatorType.Equal, Required), ComparerType.[And])
        Dim selected As RequiredFields = CType(CType(mRequiredFields, BusinessObjectCollection).Search(mfilters), RequiredFields)
        ' An empty collection stands in for a Nothing search result, so the list is still rebound
        ' and shows no items.
        If selected Is Nothing Then
            selected = New RequiredFields()
        End If

        With list
            ' Each list gets its own BindingContext, so its current position is tracked apart from
            ' the form's.
            .BindingContext = New BindingContext()
            .DataSource = selected
            .DisplayMember = "DisplayText"
            .ValueMember = "FieldId"
            ' The list starts with no selection, so SelectedValue stays Nothing until an item is
            ' picked.
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub LoadWicStatuses()

        Dim wicStatuses As New WicStatuses()

        Try
            ' Detached during binding, so setting DataSource and SelectedIndex does not run
            ' RefreshRequiredFields before a status is chosen.
            RemoveHandler cboWICStatus.SelectedIndexChanged, AddressOf Me.cboWICStatus_SelectedIndexChanged

            Dim Reference As New LocalReferenceData()

            Reference.GetData(LocalReferenceData.TableEnum.WicStatuses, WicStatusMapping.GetMappings(), wicStatuses, Nothing, False)

            ' With no statuses the combo is left unbound and the lists stay empty.
            If wicStatuses.Count > 0 Then
                With Me.cboWICStatus
                    .BindingContext = New BindingContext()
                    .DataSource = wicStatuses
                    .DisplayMember = "Description"
                    .ValueMember = "WicStatusCode"
                    ' No status is preselected, so the four lists stay empty until the user picks
                    ' one.
                    .SelectedIndex = -1
                End With
            End If

            AddHandler cboWICStatus.SelectedIndexChanged, AddressOf Me.cboWICStatus_SelectedIndexChanged

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            wicStatuses = Nothing
        End Try

    End Sub
#End Region

End Class
