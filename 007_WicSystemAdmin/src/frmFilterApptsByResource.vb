' Shows the appointment resources of one agency in a grid with a checkbox column and saves each
' checkbox toggle straight to the calendar service. The caller sets AgencyId before the form
' loads. Load then builds the columns, fetches the resources as XML for that agency, deserialises
' them into mAppointmentResources and binds the grid when any exist. A click on a checkbox cell
' flips IsAppointmentsViewable on the current row's resource and sends that one resource back as
' XML. It then reloads and rebinds the whole collection, so after a successful save the grid shows
' the list as the service returns it.
Imports Wic.ServiceAgents
Imports Wic.Common
Imports Wic.LocalCache
Imports Wic.Calendar

Public Class frmFilterApptsByResource

#Region " Class Scope Declarations "
    ' Agency ID specifies the Agency for which the resources are requested
    Private mAgencyId As String
    ' Appointment resources is a collection of AppointmentResource objects
    Private mAppointmentResources As New AppointmentResources
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mAfterCurrentCellChanged As Boolean

    ''' <summary>
    ''' The resource column binds to the Name property; the second column binds to
    ''' IsAppointmentsViewable.
    ''' </summary>
    Private Const ResourceIdMappingColumn As String = "Name"
    Private Const ResourceIdHeaderText As String = "Resource"
    Private Const ResourceIdColumnWidth As Integer = 215
    Private Const IncludeMappingColumn As String = "IsAppointmentsViewable"
    Private Const IncludeHeaderColumn As String = "Include"
    Private Const IncludeColumnWidth As Integer = 50
    ''' <summary>
    ''' Has to match the name the grid reports for the bound collection for this style to be used.
    ''' </summary>
    Private Const TableMappingName As String = "AppointmentResources"

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property
#End Region

#Region "Helper Methods"
    Private Sub AddColumnsToGrid()


        ' Create the Table Style
        Dim aTableStyle As New DataGridTableStyle
        ' Do not show the row header
        aTableStyle.RowHeadersVisible = False
        ' Set the table Mapping
        aTableStyle.MappingName = TableMappingName

        ' Add column for Resource
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, ResourceIdMappingColumn, ResourceIdHeaderText, ResourceIdColumnWidth, "", HorizontalAlignment.Left, False)

        ' The checkbox column is the second column added, index 1, which is the index the click
        ' handler tests for.
        WIC.Windows.Common.GuiUtils.AddCheckboxColumnToTableStyle(aTableStyle, _
                                                IncludeMappingColumn, _
                                                IncludeHeaderColumn, _
                                                IncludeColumnWidth, _
                                                False)

        ' Add the Table Style to the Data Grid
        dgFilters.TableStyles.Add(aTableStyle)
        dgFilters.AllowNavigation = False

    End Sub
    ''' <summary>
    ''' Replaces mAppointmentResources with a new collection filled from the service's XML for
    ''' mAgencyId. Any failure is rethrown, so the Load and click handlers report it.
    ''' </summary>
    Private Sub GetResourceName()

        Dim strResourcesName As String
        Dim objLocalReferenceData As New LocalReferenceData
        Dim objFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim objTranslator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            strResourcesName = WIC.ServiceAgents.ServiceInstance.CalendarServices.GetAppointmentResources(mAgencyId)
            mAppointmentResources = New AppointmentResources
            objTranslator.fromXML(strResourcesName, mAppointmentResources)
        Catch ex As System.Exception
            Throw ex
        Finally
            objLocalReferenceData = Nothing
            objTranslator = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Columns are added first, then data is fetched; binding is left to the caller.
    ''' </summary>
    Private Sub OnSetControlValues()

        AddColumnsToGrid()
        GetResourceName()

    End Sub
#End Region

#Region " Windows Form Event Handlers "

    'Add Handlers and associated code for form events here

    Private Sub frmFilterApptsByResource_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & _
                            WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.SystemAdmin, WIC.Common.HelpIntegration.MainExecutableModeEnum.MainApplication)
        Try

            Me.Icon = mResourceManager.GetIcon(4117D)
            ' A new BindingContext gives the grid its own currency manager.
            dgFilters.BindingContext = New BindingContext

            OnSetControlValues()
            ' With no resources the grid stays unbound, which also makes the click handler return
            ' at once.
            If mAppointmentResources.Count > 0 Then
                dgFilters.Refresh()
                dgFilters.DataSource = mAppointmentResources
                dgFilters.Refresh()
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As System.Exception
            Me.Cursor = System.Windows.Forms.Cursors.Default
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub dgFilters_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgFilters.Click

        ' Index of the Include checkbox column, the second column added in AddColumnsToGrid.
        Dim indexStatus As Integer = 1
        Dim objAppointmentResource As New AppointmentResource
        Dim strDgAppointmentResources As String
        Dim objBindingManagerBase As BindingManagerBase
        Dim objHitTestInfo As System.Windows.Forms.DataGrid.HitTestInfo
        Dim pt As Point
        Dim objTranslator As DRALENIA.BPDS.DataAccess.Translator

        If dgFilters.DataSource Is Nothing Then Exit Sub
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try

            ' Control.MousePosition is in screen coordinates, so it is converted to grid client
            ' coordinates before hit-testing.
            pt = dgFilters.PointToClient(Control.MousePosition)
            objHitTestInfo = dgFilters.HitTest(pt)
            objBindingManagerBase = Me.BindingContext(dgFilters.DataSource, dgFilters.DataMember)
            ' Only a click on a data cell in the checkbox column counts, and the hit row must lie
            ' within the bound rows before the collection is touched.
            If objHitTestInfo.Row < objBindingManagerBase.Count AndAlso _
                objHitTestInfo.Type = System.Windows.Forms.DataGrid.HitTestType.Cell AndAlso _
                objHitTestInfo.Column = indexStatus Then
                ' The cell's current value decides the new one: a checked box (True) sets the flag
                ' False, and an unchecked one sets it True. The value is read from the clicked row
                ' but written to the resource at the current cell's row.
                If CBool(dgFilters(objHitTestInfo.Row, indexStatus)) Then
                    mAppointmentResources(dgFilters.CurrentCell.RowNumber).IsAppointmentsViewable = False
                Else
                    mAppointmentResources(dgFilters.CurrentCell.RowNumber).IsAppointmentsViewable = True
                End If

                objAppointmentResource = mAppointmentResources(dgFilters.CurrentCell.RowNumber)
                objTranslator = New DRALENIA.BPDS.DataAccess.Translator
                strDgAppointmentResources = String.Empty
                ' Only the toggled resource is serialised and sent to SaveAppointmentResource.
                objTranslator.toXML(objAppointmentResource, strDgAppointmentResources)
                strDgAppointmentResources = WIC.ServiceAgents.ServiceInstance.CalendarServices.SaveAppointmentResource(strDgAppointmentResources)

                ' GetResourceName swaps in a new collection object, so the grid is unbound first
                ' and then rebound to the new object with a fresh BindingContext.
                dgFilters.DataSource = Nothing
                dgFilters.Refresh()
                GetResourceName()
                ' If the reload returns no resources the grid is left unbound.
                If mAppointmentResources.Count > 0 Then
                    dgFilters.BindingContext = New BindingContext
                    dgFilters.DataSource = mAppointmentResources
                    dgFilters.Refresh()
                End If
            End If

            mAfterCurrentCellChanged = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As System.Exception
            Me.Cursor = System.Windows.Forms.Cursors.Default
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub dgFilters_SelectionChanged() Handles dgFilters.SelectionChanged

    End Sub

#End Region

End Class
