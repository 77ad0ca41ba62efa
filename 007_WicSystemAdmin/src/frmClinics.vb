' Loads the clinic (service site) list for the agency in AgencyId, shows it in a read-only grid,
' and lets a user with full access edit and save one clinic. On load the form builds the grid
' columns, fetches the list as XML from the system services, translates it into mServiceSites,
' reformats each zip code and then binds the grid. A mouse click on the grid stores the chosen row
' in RowIndex, and editing uses that index both to pick the clinic and to write the saved copy
' back. AgencyId must be set before the form loads, because the load handler reads it.
Imports WIC.Common
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Security
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports WIC.ServiceAgents


Partial Public Class frmClinics

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Declarations"
    Private mAgencyId As String
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Set only by the grid's MouseUp handler, so it stays 0 until the user clicks a row, and
    ''' editing before any click works on the first clinic.
    ''' </summary>
    Private RowIndex As Integer
    Private mServiceSites As New ServiceSites
    Const WindowTitle As String = "Clinic Information Maintenance"
    Const TableMappingName As String = "ServiceSites"
    Const ClinicIdMappingColumn As String = "ServiceSiteId"
    Const ClinicIdHeaderText As String = "Clinic ID"
    Const ClinicIdColumnWidth As Integer = 50
    Const ClinicNameMappingColumn As String = "Name"
    Const ClinicNameHeaderText As String = "Name"
    Const ClinicNameColumnWidth As Integer = 200
    Const ClinicAddressMappingColumn As String = "Address"
    Const ClinicAddressHeaderText As String = "Address"
    Const ClinicAddressColumnWidth As Integer = 200
    Const ClinicCityMappingColumn As String = "City"
    Const ClinicCityHeaderText As String = "City"
    Const ClinicCityColumnWidth As Integer = 200
    Const ClinicZipMappingColumn As String = "ZipCode"
    Const ClinicZipHeaderText As String = "Zip"
    Const ClinicZipColumnWidth As Integer = 100

#End Region

#Region "Properties"
    ' Get  Set the AgencyId for the ServiceSite list being used
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property
#End Region

#Region "Methods"
    Private Sub AddColumnsToGrid()
        ' The grid uses a table style only when its MappingName matches the bound list, so
        ' TableMappingName must stay in step with the mServiceSites data source.
        Dim tableStyle As DataGridTableStyle = New DataGridTableStyle
        tableStyle.RowHeadersVisible = False
        tableStyle.MappingName = TableMappingName
        GuiUtils.AddColumnToTableStyle(tableStyle, ClinicIdMappingColumn, ClinicIdHeaderText, ClinicIdColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, ClinicNameMappingColumn, ClinicNameHeaderText, ClinicNameColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, ClinicAddressMappingColumn, ClinicAddressHeaderText, ClinicAddressColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, ClinicCityMappingColumn, ClinicCityHeaderText, ClinicCityColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, ClinicZipMappingColumn, ClinicZipHeaderText, ClinicZipColumnWidth, "", HorizontalAlignment.Left, False)
        dgServiceSites.TableStyles.Add(tableStyle)
        ' Turning off navigation keeps the grid flat, with no child-table links.
        dgServiceSites.AllowNavigation = False
    End Sub

    ''' <summary>
    ''' Inserts a dash after the first five characters, so "123456789" becomes "12345-6789", while
    ''' "12345" and an empty string come back unchanged. A value of 1 to 4 characters makes
    ''' Substring throw, and that exception reaches the caller.
    ''' </summary>
    Private Function FormatZip(ByVal zip As String) As String
        Try
            Dim sb As New System.Text.StringBuilder
            If zip.Length > 0 Then
                sb.Append(zip.Substring(0, 5))
                If zip.Length > 5 Then
                    sb.Append("-" & zip.Substring(5, zip.Length - 5))
                End If
            End If
            Return sb.ToString()
        Catch exc As Exception
            Throw exc
        End Try


    End Function
#End Region

#Region " Control Events Section "

    Private Sub frmClinics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initialize variables
        Dim xmlString As String
        Dim translator As New Translator
        Dim i As Integer
        Me.Cursor = Cursors.WaitCursor
        ' The help file path is the application's base directory joined to the user-mode help path
        ' for the main executable.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & WIC.Common.HelpIntegration.GetHelpPath( _
                                                   WIC.Common.HelpIntegration.MainExecutableEnum.WicApplication, _
                                                   WIC.Common.HelpIntegration.MainExecutableModeEnum.User)
        Try
            Me.Icon = mResourceManager.GetIcon(4068D)
            Me.Text = WindowTitle
            AddColumnsToGrid()
            xmlString = ServiceInstance.SystemServices.GetServiceSites(mAgencyId)
            translator.fromXML(xmlString, mServiceSites)
            ' Zip codes are reformatted in the list itself before binding, so the grid shows the
            ' dashed form. A zip of 1 to 4 characters throws here, which abandons the load and
            ' leaves the grid unbound.
            For i = 0 To mServiceSites.Count - 1
                mServiceSites(i).ZipCode = FormatZip(mServiceSites(i).ZipCode)
            Next

            ' With no clinics the grid is never bound, so DataSource stays Nothing and the MouseUp
            ' handler does nothing.
            If mServiceSites.Count > 0 Then
                dgServiceSites.Refresh()
                ' A fresh BindingContext drops any earlier currency position before the list is
                ' bound.
                dgServiceSites.BindingContext = New BindingContext
                dgServiceSites.DataSource = mServiceSites
                dgServiceSites.Refresh()
                dgServiceSites.Select(0)
            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            translator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing closes the form and frees its controls.
        Me.Dispose()
    End Sub

    Private Sub dgServiceSites_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgServiceSites.DoubleClick
        ' Double-clicking goes through the same permission check as the Edit button.
        btnEdit_Click(sender, e)
    End Sub


    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            ' Only full access to Clinic Information Maintenance allows editing; other users just
            ' get a warning message.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.FullAccess, FeatureTypeEnum.ClinicInformationMaintenance) = True Then
                EditServiceSite()
            Else
                MsgBox(ResourceManager.GetString(5109D, "update", "Clinic Information"), MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, Me.Text)
            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    Private Sub EditServiceSite()
        Dim serviceSiteDialog As New frmClinic
        Dim xmlString As String = String.Empty
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Me.Cursor = Cursors.WaitCursor

        Try
            ' The dialog is given the clinic at the row stored by the last MouseUp. On an empty
            ' list this indexing throws, and the catch block reports it.
            serviceSiteDialog.ServiceSite = mServiceSites(RowIndex)

            If serviceSiteDialog.ShowDialog() = DialogResult.OK Then
                mServiceSites(RowIndex) = serviceSiteDialog.ServiceSite
                ' The edited clinic is sent to the service as XML, and the XML it returns is read
                ' back into the same list entry, so the entry takes on any values set by the
                ' server.
                translator.toXML(mServiceSites(RowIndex), xmlString)

                xmlString = ServiceInstance.SystemServices.SaveServiceSite(xmlString)

                translator.fromXML(xmlString, mServiceSites(RowIndex))
                dgServiceSites.Refresh()
                dgServiceSites.BindingContext = New BindingContext

                mServiceSites(RowIndex) = serviceSiteDialog.ServiceSite
                ' Scrolls to the grid's current row before the list is bound again, so the edited
                ' row stays in view.
                dgServiceSites.ScrollToRow(dgServiceSites.CurrentCell.RowNumber)
                dgServiceSites.DataSource = mServiceSites
                dgServiceSites.Refresh()
            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            translator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgServiceSites_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgServiceSites.MouseUp
        ' Without a bound source there are no rows, so the current cell is read only once data is
        ' shown.
        If (dgServiceSites.DataSource Is Nothing = False) Then
            ' get selected row 
            RowIndex = dgServiceSites.CurrentCell.RowNumber
            dgServiceSites.Select(RowIndex)
        End If
    End Sub

#End Region

End Class
