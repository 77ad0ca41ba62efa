Namespace Global.WIC.Windows.CaseloadMgmt

    ''' <summary>
    ''' Estimated eligibles by county and by municipality for one fiscal year (newest first). Staff
    ''' with Write permission on County Caseload edit the estimates and scores and save both lists
    ''' with OK; everyone else sees them read-only.
    ''' </summary>
    Partial Public Class frmCountyCaseloads

        Private Const Title As String = "Estimated Caseload(County)"

        Private mFiscalYearItems As WIC.CaseloadMgmt.FiscalYearItems
        Private mCountyEstimates As WIC.CaseloadMgmt.CountyEstimatedItems
        Private mMunicipalityEstimates As WIC.CaseloadMgmt.MunicipalityEstimatedItems

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()
        End Sub

        Private Sub frmCountyCaseloads_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Dim xmlTranslator As New DRALENIA.BPDS.DataAccess.Translator

            Me.Cursor = Cursors.WaitCursor
            Try
                Me.Text = Title
                dgCounties.AutoGenerateColumns = False
                dgMunicipalities.AutoGenerateColumns = False

                mFiscalYearItems = New WIC.CaseloadMgmt.FiscalYearItems()
                xmlTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.CaseLoadServices().GetFiscalYears(), CType(mFiscalYearItems, DRALENIA.BPDS.BusinessObjectCollection))

                ' With no fiscal year there is nothing to show or save.
                If mFiscalYearItems.Count > 0 Then
                    mFiscalYearItems.Sort("FiscalYearId", DRALENIA.BPDS.DataAccess.SortDirection.DESC)
                    RemoveHandler cboFiscalYears.SelectionChangeCommitted, AddressOf cboFiscalYears_SelectionChangeCommitted
                    With cboFiscalYears
                        .DataSource = mFiscalYearItems
                        .ValueMember = "FiscalYearId"
                        .DisplayMember = "FiscalYearId"
                        .SelectedIndex = 0
                    End With
                    AddHandler cboFiscalYears.SelectionChangeCommitted, AddressOf cboFiscalYears_SelectionChangeCommitted
                    LoadEstimates()
                Else
                    btnOK.Enabled = False
                End If

                If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Write, WIC.Security.FeatureTypeEnum.CountyCaseload) Then
                    dgCounties.ReadOnly = True
                    dgMunicipalities.ReadOnly = True
                    btnOK.Visible = False
                    btnCancel.Text = "Close"
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                xmlTranslator = Nothing
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Fills both grids with the estimates of the fiscal year selected in the combo.
        ''' </summary>
        Private Sub LoadEstimates()
            Dim xmlTranslator As New DRALENIA.BPDS.DataAccess.Translator
            Dim fiscalYearId As String = CStr(cboFiscalYears.SelectedValue)

            mCountyEstimates = New WIC.CaseloadMgmt.CountyEstimatedItems()
            xmlTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.CaseLoadServices().GetCountyEstimates(fiscalYearId), CType(mCountyEstimates, DRALENIA.BPDS.BusinessObjectCollection))
            ' The estimates hold the county code alone; the Name column shows the county's name.
            Dim counties As New WIC.Utilities.Counties()
            Call New WIC.LocalCache.LocalReferenceData().GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Counties, WIC.Utilities.Mapping.CountyMapping.GetMappings, counties)
            For Each county As WIC.Utilities.County In counties
                For i As Integer = 0 To mCountyEstimates.Count - 1
                    If mCountyEstimates(i).CountyCode = county.CountyCode Then mCountyEstimates(i).CountyName = county.Name
                Next
            Next
            mMunicipalityEstimates = New WIC.CaseloadMgmt.MunicipalityEstimatedItems()
            xmlTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.CaseLoadServices().GetMunicipalityEstimates(fiscalYearId), CType(mMunicipalityEstimates, DRALENIA.BPDS.BusinessObjectCollection))

            dgCounties.DataSource = Nothing
            dgCounties.DataSource = mCountyEstimates
            dgMunicipalities.DataSource = Nothing
            dgMunicipalities.DataSource = mMunicipalityEstimates
        End Sub

        Private Sub cboFiscalYears_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
            Me.Cursor = Cursors.WaitCursor
            Try
                LoadEstimates()
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Saves the edited county and municipality estimates in one call and closes the form.
        ''' </summary>
        Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
            Dim xmlTranslator As New DRALENIA.BPDS.DataAccess.Translator
            Dim countyXml As String = String.Empty
            Dim municipalityXml As String = String.Empty

            Me.Cursor = Cursors.WaitCursor
            Try
                ' Ends an edit still open in a cell so its value reaches the bound item.
                dgCounties.EndEdit()
                dgMunicipalities.EndEdit()

                Dim userId As String = WIC.Common.Utilities.GetModifyUserID
                For i As Integer = 0 To mCountyEstimates.Count - 1
                    mCountyEstimates(i).ModifyUserId = userId
                    mCountyEstimates(i).ModifyDate = Now
                Next
                For i As Integer = 0 To mMunicipalityEstimates.Count - 1
                    mMunicipalityEstimates(i).ModifyUserId = userId
                    mMunicipalityEstimates(i).ModifyDate = Now
                Next

                xmlTranslator.toXML(mMunicipalityEstimates, municipalityXml)
                xmlTranslator.toXML(mCountyEstimates, countyXml)
                Dim reply As String = WIC.ServiceAgents.ServiceInstance.CaseLoadServices().SaveCountyMunicipalityCaseload(municipalityXml, countyXml)
                ' The translator throws an ERROR reply as an exception; an empty reply is a save.
                If Not String.IsNullOrEmpty(reply) Then
                    xmlTranslator.fromXML(reply, reply)
                End If

                Me.DialogResult = DialogResult.OK
                Me.Close()
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                xmlTranslator = Nothing
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' A value that is not a number is refused and the cell keeps its old value.
        ''' </summary>
        Private Sub Grid_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgCounties.DataError, dgMunicipalities.DataError
            MsgBox("Please enter a number.", MsgBoxStyle.Exclamation, Me.Text)
            e.Cancel = True
        End Sub

    End Class

End Namespace
