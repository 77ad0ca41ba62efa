Public Class frmViewAppointmentTypes
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' The designer sets the window text from this constant, so it serves as the title before and
    ''' after Load.
    ''' </summary>
    Private Const FormTitle As String = "Appointment Type"
    Private Const TableMappingName As String = "AppointmentTypes"
    Private Const DescriptionColumnName As String = "Description"
    Private Const DescriptionDisplayName As String = "Description"
    Private Const DescriptionColumnWidth As Integer = 275

    ''' <summary>
    ''' Names the IsNoDelete property. It is both the check box column and the sort key, so a type
    ''' with this flag set can never be deleted here.
    ''' </summary>
    Private Const SystemDefinedColumnName As String = "IsNoDelete"
    Private Const SystemDefinedDisplayName As String = "System Defined"
    Private Const SystemDefinedColumnWidth As Integer = 90

    Private mAgencyId As String
    Private mAppointmentTypes As WIC.Calendar.AppointmentTypes
    Private mResourceManager As WIC.Common.ResourceManager
    Private mAppointmentType As New WIC.Calendar.AppointmentType
    Private mSortDirection As DRALENIA.BPDS.DataAccess.SortDirection
    Private mSortColumn As String
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Set in MouseDown and read in MouseUp so that releasing the mouse after dragging a column
    ''' border does not also sort.
    ''' </summary>
    Private IsGridResize As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Must be set before the form loads. Every service call and the clinic filter use this agency.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    ''' <summary>
    ''' The style is used only when MappingName matches the name the grid gives the bound list. If
    ''' it does not match, the grid falls back to its default columns.
    ''' </summary>
    Public Sub LoadGridLayout()
        Dim table As DataGridTableStyle = New DataGridTableStyle

        Try
            table.RowHeadersVisible = False

            'Configure TableStyle for Appointment Types
            table.MappingName = TableMappingName

            'Configure Description column
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(table, DescriptionColumnName, DescriptionDisplayName, _
                DescriptionColumnWidth, String.Empty, HorizontalAlignment.Left, False)

            'Configure SystemDefined column
            WIC.Windows.Common.GuiUtils.AddCheckboxColumnToTableStyle(table, SystemDefinedColumnName, _
                SystemDefinedDisplayName, SystemDefinedColumnWidth, True)

            'Bind TableStyle to grid
            dgAppointmentTypes.TableStyles.Add(table)
            dgAppointmentTypes.AllowSorting = True
            ' Blocks navigation to child rows, so row numbers always refer to mAppointmentTypes.
            dgAppointmentTypes.AllowNavigation = False

            'release table object
            table = Nothing
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the whole list from the service and replaces mAppointmentTypes. Callers clear the
    ''' DataSource first so the grid binds to the new collection. An empty list disables Edit and
    ''' Delete.
    ''' </summary>
    Private Sub DisplayAppointmentTypes()
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            mAppointmentTypes = New WIC.Calendar.AppointmentTypes
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices().GetAppointmentTypes(mAgencyId), mAppointmentTypes)

            If mAppointmentTypes.Count = 0 Then
                btnEdit.Enabled = False
                btnDelete.Enabled = False

            Else
                ' Ascending on the flag puts deletable types (False) before system-defined ones.
                ' Sorting happens before binding because grid row numbers are used as indexes into
                ' this collection.
                mAppointmentTypes.Sort(SystemDefinedColumnName, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                'Bind data to grid
                dgAppointmentTypes.DataSource = mAppointmentTypes

                dgAppointmentTypes.Refresh()
                ' The Delete button starts disabled in the designer. Row 0's flag decides it here
                ' because the selection handler may not have set it yet.
                dgAppointmentTypes.Select(0)

                'If the first appointment type grid row is not a system defined
                'appointment type, activate the Delete button accordingly.
                mAppointmentType = mAppointmentTypes(0)
                If mAppointmentTypes(0).IsNoDelete = False Then
                    btnDelete.Enabled = True
                Else
                    btnDelete.Enabled = False
                End If
                btnEdit.Enabled = True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            translator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' This function returns a list of service site id's delimited by a comma.
    ''' It is used when calling business services that require a clinic list.
    ''' </summary>
    ''' <returns>String</returns>
    Private Function GetClinicIds() As String
        ' Builds ids as comma-separated text with ", " after every id, the last one included. For
        ' example, sites 3 and 7 give "3, 7, ". An agency with no sites gives an empty string.
        Dim serviceSites As WIC.Utilities.ServiceSites
        Dim localRefData As WIC.LocalCache.LocalReferenceData
        Dim clinicBuilder As System.Text.StringBuilder
        Dim serviceSite As WIC.Utilities.ServiceSite

        Try
            'Get all service sites for the current agency id.
            serviceSites = New WIC.Utilities.ServiceSites
            localRefData = New WIC.LocalCache.LocalReferenceData
            localRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSites, _
                WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), serviceSites, Nothing, False)

            Dim filters As New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equals, mAgencyId), DRALENIA.BPDS.DataAccess.ComparerType.Equals)
            ' The local cache holds sites for all agencies, so only this agency's sites are kept.
            serviceSites = serviceSites.Search(filters)

            ' Create the string builder instance
            clinicBuilder = New System.Text.StringBuilder()

            ' if at least one service site was returned from the above call
            If serviceSites.Count > 0 Then
                ' loop thru each service site
                For Each serviceSite In serviceSites
                    ' add the current service site id to the string
                    clinicBuilder.Append(serviceSite.ServiceSiteId)

                    ' add a comma to delimit the next clinic id
                    clinicBuilder.Append(", ")
                Next
            End If

            ' return the string of clinic id values. ( returns an empty string if no clinic id's exist )
            Return clinicBuilder.ToString()

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ' Appointments should not exist for an Appointment Type if the user
    ' is allowed to delete it.
    Private Function AppointmentsExist() As Boolean
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            Dim today As DateTime = DateTime.Today
            ' A one-year window starting today. DateAdd by year moves 29 Feb to 28 Feb of the next
            ' year.
            Dim oneYearFromToday As DateTime = DateAdd(DateInterval.Year, 1, today)

            Dim userAppointmentListItems As New WIC.Calendar.AppointmentListItems
            Dim clinicIds As String = GetClinicIds()
            ' The list is queried twice, with the last flag True and then False. A match in either
            ' result blocks deletion.
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices().GetUpcomingAppointments(mAgencyId, clinicIds, today, oneYearFromToday, 0, True), userAppointmentListItems)

            Dim list As WIC.Calendar.AppointmentListItem
            For Each list In userAppointmentListItems
                ' Compares with mAppointmentType, the row last chosen in the grid, not the type
                ' shown in a dialog.
                If list.AppointmentTypeId = mAppointmentType.AppointmentTypeId Then
                    Return True
                End If
            Next

            ' A new translator is used to fill the same collection a second time.
            translator = New DRALENIA.BPDS.DataAccess.Translator

            translator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices().GetUpcomingAppointments(mAgencyId, clinicIds, today, oneYearFromToday, 0, False), userAppointmentListItems)

            Dim appointmentItem As WIC.Calendar.AppointmentListItem
            For Each appointmentItem In userAppointmentListItems
                If appointmentItem.AppointmentTypeId = mAppointmentType.AppointmentTypeId Then
                    Return True
                End If
            Next

            Return False
        Catch ex As Exception
            Throw ex
        Finally
            translator = Nothing
        End Try
    End Function


    'validates UI data, checks for object errors, and updates UI
    Private Sub Verify()
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            'clear the halo
            Me.ClearHalo()
            Me.mBrokenRules.Clear()

            ' The question defaults to No (DefaultButton2), so pressing Enter cancels. Answering
            ' No changes nothing and raises no error.
            Me.mResourceManager = New WIC.Common.ResourceManager()
            If MsgBox(Me.mResourceManager.GetString(10217), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                ' VERIFY NO CHILD APPOINTMENT TYPES EXIST
                If Me.AppointmentsExist = True Then
                    Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                        "There are appointments associated with the appointment type.", "", "")
                Else
                    Dim appointmentTypeXML As String = String.Empty
                    translator.toXML(Me.mAppointmentType, appointmentTypeXML)
                    ' The type is deleted on the server first. Only after that is it removed from
                    ' the local list and the grid reloaded.
                    WIC.ServiceAgents.ServiceInstance.CalendarServices().DeleteAppointmentType(appointmentTypeXML)

                    Me.mAppointmentTypes.Remove(Me.mAppointmentType)

                    'Release the current Appointment Types grid
                    Me.dgAppointmentTypes.DataSource = Nothing

                    ' Repopulate the grid with Appointment Types.
                    Me.DisplayAppointmentTypes()
                End If
            End If
        Catch ex As Exception
            ' Service failures are turned into broken rules so they reach the caller the same way
            ' as the appointments-exist rule.
            Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            translator = Nothing
            ' Throwing from Finally means every error, caught or rule-based, reaches
            ' btnDelete_Click as a single FormVerificationException.
            If Me.mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

    Private Sub frmViewAppointmentTypes_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor

        'Display the help file that's delivered with the WIC.exe.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & _
            WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Wic, _
            WIC.Common.HelpIntegration.MainExecutableModeEnum.Calendar)

        Try
            mResourceManager = New WIC.Common.ResourceManager

            Me.Icon = Me.mResourceManager.GetIcon(4054)
            Me.Text = FormTitle

            ' Load grid layout
            LoadGridLayout()

            ' Fill grid with appointment types
            DisplayAppointmentTypes()
        Catch ex As Exception
            ' Load failures are shown to the user instead of being raised, and the form still
            ' opens.
            Me.HandleException(ex, Me.Text)
        Finally
            mResourceManager = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub


    'allows the user to enter Add Appointment Type screen
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Cursor = Cursors.WaitCursor

        Try
            Dim formAddAppointmentType As frmAddAppointmentType = New frmAddAppointmentType

            With formAddAppointmentType
                .AgencyId = Me.mAgencyId
                ' The dialog gets the live collection. The grid is reloaded from the service only
                ' when the dialog returns OK.
                .AppointmentTypes = mAppointmentTypes

                Try
                    If .ShowDialog() = DialogResult.OK Then
                        ' Release the current Appointment Types grid
                        dgAppointmentTypes.DataSource = Nothing

                        ' Repopulate the grid with Appointment Types.
                        DisplayAppointmentTypes()
                    End If
                Finally
                    .Dispose()
                End Try
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    'allows the user to bring up the edit screen
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Cursor = Cursors.WaitCursor

        Try
            Dim formEditAppointmentType As frmEditAppointmentType = New frmEditAppointmentType

            With formEditAppointmentType
                .AgencyId = Me.mAgencyId
                .AppointmentTypes = mAppointmentTypes
                ' Indexes the collection by grid row. This holds only while the grid shows the
                ' collection in its own order. Edit is disabled when there are no rows.
                .SelectedAppointmentType = mAppointmentTypes(dgAppointmentTypes.CurrentCell.RowNumber)

                If .ShowDialog() = DialogResult.OK Then
                    ' Release the current Appointment Types grid
                    dgAppointmentTypes.DataSource = Nothing

                    ' Repopulate the grid with Appointment Types.
                    DisplayAppointmentTypes()
                End If

                .Dispose()
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    'allows the user to delete the currently selected item 
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Cursor = Cursors.WaitCursor

        Try
            Verify()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    'close the current screen
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub

    Private Sub dgAppointmentTypes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgAppointmentTypes.MouseUp
        ' A mouse release that ends a column resize must not be treated as a header click.
        If IsGridResize Then Return

        Cursor = Cursors.WaitCursor

        Dim mouseLocation As New System.Drawing.Point(e.X, e.Y)
        Dim hInfo As System.Windows.Forms.DataGrid.HitTestInfo = CType(sender, DataGrid).HitTest(mouseLocation)

        Try
            ' Only clicks on a column header sort. Clicks on cells fall through to the selection
            ' handling.
            If hInfo.Type = DataGrid.HitTestType.ColumnHeader Then
                ' Passes the mapping name of the clicked column together with the form's sort
                ' fields, which persist between clicks.
                WIC.Windows.Common.GuiUtils.SortDataGrid(dgAppointmentTypes, _
                 dgAppointmentTypes.TableStyles(dgAppointmentTypes.TableStyles(0).MappingName).GridColumnStyles(hInfo.Column).MappingName, _
                 mSortColumn, mSortDirection)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mouseLocation = Nothing
            hInfo = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub dgAppointmentTypes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgAppointmentTypes.MouseDown

        Try
            'Determines if the mouse is being used to resize a column
            Dim hti As DataGrid.HitTestInfo = dgAppointmentTypes.HitTest(e.X, e.Y)
            ' If the hit test fails, the click is treated as not a resize, so header sorting still
            ' works.
            IsGridResize = (hti.Type = DataGrid.HitTestType.ColumnResize)
        Catch exc As Exception
            'Error has ocurred
            IsGridResize = False
        End Try
    End Sub


    Private Sub frmViewAppointmentTypes_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Null out private members.
        mResourceManager = Nothing
        mBrokenRules = Nothing
        mAppointmentTypes = Nothing
        mAppointmentType = Nothing
    End Sub

    Private Sub dgAppointmentTypes_SelectionChanged() Handles dgAppointmentTypes.SelectionChanged
        Cursor = Cursors.WaitCursor

        Try
            ' Selection events fire while the grid is unbound during a reload, and indexing the
            ' collection then would fail.
            If dgAppointmentTypes.DataSource Is Nothing = False Then
                ' This sets the record that Delete acts on, so Delete always targets the last
                ' selected row.
                mAppointmentType = mAppointmentTypes(dgAppointmentTypes.CurrentCell.RowNumber)
                If mAppointmentType.IsNoDelete = True Then
                    btnDelete.Enabled = False
                Else
                    btnDelete.Enabled = True
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgAppointmentTypes_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgAppointmentTypes.Scroll
        dgAppointmentTypes.Refresh()
    End Sub


End Class
