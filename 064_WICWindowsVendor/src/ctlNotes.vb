' A user control that lists a vendor's notes in a DataGrid and shows the selected note's full text
' in a text box, with add, edit and delete done through a frmNote dialog and saved by the vendor
' services. The host sets VendorNotes and VendorId and then calls Initialize, which sorts and
' binds the list, fills in staff names and sets the control mode from the current staff member's
' permissions. Load builds the grid's column style and caches the active user profiles that each
' dialog receives as its staff list. mRowIndex tracks the current grid row and is refreshed on
' selection changes and before edit or delete. Clicking a column header sorts the grid, unless the
' press began on a column resize border.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports System.Windows.Forms
Imports WIC.Windows.Common
Imports WIC.Vendor
Imports DRALENIA.BPDS


Public Class ctlNotes

    ''' <summary>
    ''' The list bound to the grid; a delete replaces it with a new VendorNotes that holds the
    ''' remaining notes.
    ''' </summary>
    Private mVendorNotes As VendorNotes
    Private mVendorId As String
    ''' <summary>
    ''' Index of the current grid row, or -1 when there are no notes.
    ''' </summary>
    Private mRowIndex As Integer
    ''' <summary>
    ''' Sort state that is handed to GuiUtils.SortDataGrid together with the clicked column on each
    ''' header click.
    ''' </summary>
    Private mSortDirection As SortDirection
    Private mSortColumn As String
    Private mdicStaffMembers As New Dictionary(Of String, Security.UserProfile)
    ''' <summary>
    ''' Active user profiles loaded in Load; Nothing if loading failed.
    ''' </summary>
    Private mUserProfiles As Security.UserProfiles

#Region "Constants"

    ''' <summary>
    ''' The same name is used to fetch the table style back when a column header is clicked.
    ''' </summary>
    Private Const TableMappingName As String = "VendorNotes"
    ''' <summary>
    ''' Also the sort key, so after sorting row 0 holds the newest note.
    ''' </summary>
    Private Const NoteDateMappingColumn As String = "CreateDate"
    ''' <summary>
    ''' UserName is filled in locally by GetStaffMemberName, by matching the note's UserId against
    ''' the clinic staff list.
    ''' </summary>
    Private Const StaffIdMappingColumn As String = "UserName"
    Private Const DescriptionMappingColumn As String = "Description"

    Private Const NoteDateHeaderText As String = "Date"
    Private Const StaffIdHeaderText As String = "Staff ID"
    Private Const DescriptionHeaderText As String = "Description"

    Private Const NoteDateColumnWidth As Integer = 70
    Private Const StaffIdColumnWidth As Integer = 150
    Private Const DescriptionColumnWidth As Integer = 520

    Private Const ControlTitle As String = "Notes"

#End Region

    ''' <summary>
    ''' Set on mouse-down when the pointer is on a column resize border, so the mouse-up that ends a
    ''' resize is not taken as a header click.
    ''' </summary>
    Private IsGridResize As Boolean = False

    Public Sub New()

        InitializeComponent()

    End Sub

    Public Property VendorNotes() As VendorNotes
        Get
            Return mVendorNotes
        End Get
        Set(ByVal value As VendorNotes)
            mVendorNotes = value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal value As String)
            mVendorId = value
        End Set
    End Property

    ''' <summary>
    ''' Binding must come before setting the mode; SetModeByPermissionLevel only changes the base
    ''' Mode.
    ''' </summary>
    Public Sub Initialize()

        OnSetControlValues()
        SetModeByPermissionLevel()

    End Sub

    ''' <summary>
    ''' Does nothing when VendorNotes is Nothing. An empty list is still bound, so the grid is
    ''' cleared, and Edit and Delete are disabled because there is no row to act on.
    ''' </summary>
    Private Sub OnSetControlValues()

        Try

            If Not VendorNotes Is Nothing Then
                VendorNotes.Sort(NoteDateMappingColumn, SortDirection.DESC)

                If VendorNotes.Count > 0 Then

                    GetStaffMemberName()

                    dgNotes.DataSource = VendorNotes
                    dgNotes.SelectRow(0)
                    ' In VB "\n" is the two characters backslash and n, not a newline, so any
                    ' stored literal "\n" is shown as a real line break.
                    txtNotes.Text = VendorNotes(0).Text.Replace("\n", ControlChars.CrLf)
                Else
                    dgNotes.DataSource = VendorNotes
                    dgNotes.Refresh()
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                End If
            End If

        Catch ex As Exception
            HandleException(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Checks from the highest level down, so a user with both Admin and Modify gets Admin. A user
    ''' with none of the three levels keeps whatever Mode was already set.
    ''' </summary>
    Private Sub SetModeByPermissionLevel()

        If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Admin, _
                Security.FeatureTypeEnum.WIC_Staff_Vendor) Then
            MyBase.Mode = FormModeTypeEnum.Admin

        ElseIf WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Modify, _
               Security.FeatureTypeEnum.WIC_Staff_Vendor) Then
            MyBase.Mode = FormModeTypeEnum.AddEdit

        ElseIf WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Inquire, _
               Security.FeatureTypeEnum.WIC_Staff_Vendor) Then
            MyBase.Mode = FormModeTypeEnum.Inquire
        End If

    End Sub

    ''' <summary>
    ''' One table style with three read-only columns in the order date, staff, description. Row
    ''' headers are hidden and the date column is formatted MM/dd/yyyy.
    ''' </summary>
    Private Sub AddColumnsToGrid()

        Dim grdTableStyle As New DataGridTableStyle
        grdTableStyle.RowHeadersVisible = False
        grdTableStyle.MappingName = TableMappingName

        GuiUtils.AddColumnToTableStyle(grdTableStyle, NoteDateMappingColumn, NoteDateHeaderText, _
        NoteDateColumnWidth, "MM/dd/yyyy", System.Windows.Forms.HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(grdTableStyle, StaffIdMappingColumn, StaffIdHeaderText, _
        StaffIdColumnWidth, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(grdTableStyle, DescriptionMappingColumn, DescriptionHeaderText, _
            DescriptionColumnWidth, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        dgNotes.TableStyles.Add(grdTableStyle)
        dgNotes.AllowNavigation = False

    End Sub

    ''' <summary>
    ''' For each note, scans the staff list and copies the Name of the first member whose
    ''' UserProfileId equals the note's UserId. The cost grows with notes times staff members, and
    ''' errors are reported through the parent form.
    ''' </summary>
    Private Sub GetStaffMemberName()

        Dim staffMembers As New StaffMembers
        Dim xmlStaffMembers As String
        Dim vendorTranslator As New Translator
        Dim index As Integer
        Dim staffMember As StaffMember

        Try
            ' The whole clinic staff list is fetched from the service on every call, including
            ' after each add and edit.
            xmlStaffMembers = ServiceInstance.SystemServices().GetClinicStaffMembers("", "")
            vendorTranslator.fromXML(xmlStaffMembers, staffMembers)
            staffMember = New StaffMember

            For index = 0 To VendorNotes.Count - 1
                For Each staffMember In staffMembers
                    If VendorNotes(index).UserId = staffMember.UserProfileId Then
                        VendorNotes(index).UserName = staffMember.Name
                        ' Only notes with a matching staff member get a name. The grid column
                        ' format shows the date alone, so the stored time of day is kept.

                        Exit For
                    End If
                Next
            Next

        Catch ex As Exception

            Me.ParentForm.HandleException(ex, Me.ParentForm.Text)

        End Try

    End Sub

    ''' <summary>
    ''' The row comes from the grid's current cell, so it follows what the user has selected.
    ''' </summary>
    Private Sub GetSelectedRow()

        If (mVendorNotes.Count > 0) Then
            mRowIndex = dgNotes.CurrentCell.RowNumber
        Else
            mRowIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' A new note is stamped with VendorId and edited in AddEdit mode. On OK it is saved, and the
    ''' XML the service returns is read back into the note before it is added, re-sorted and shown
    ''' at row 0.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim frmNote As frmNote = Nothing
        Dim note As New VendorNote
        Dim xmlVendorNotes As String = String.Empty
        Dim xmlNote As String
        Dim notesTranslator As New Translator


        Try
            frmNote = New frmNote(FormModeTypeEnum.AddEdit)
            frmNote.VendorNote = note
            frmNote.VendorNote.VendorId = VendorId
            frmNote.StaffMembers = mUserProfiles
            If frmNote.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                note = frmNote.VendorNote

                notesTranslator.toXML(note, xmlVendorNotes)
                xmlNote = ServiceInstance.VendorServices.SaveVendorNote(xmlVendorNotes)
                ' Values in the returned XML replace those of the local note.
                notesTranslator.fromXML(xmlNote, note)

                VendorNotes.Add(note)
                GetStaffMemberName()

                ' A fresh BindingContext drops the grid's old currency manager, so rebinding
                ' re-reads the changed list.
                dgNotes.BindingContext = New BindingContext

                VendorNotes.Sort(NoteDateMappingColumn, SortDirection.DESC)

                dgNotes.DataSource = VendorNotes
                dgNotes.SelectRow(0)

                btnEdit.Enabled = True
                btnDelete.Enabled = True

                txtNotes.Text = VendorNotes(0).Text.Replace("\n", ControlChars.CrLf)

                'Reset the buttons according to the permission levels. 
                SetModeByPermissionLevel()

            End If

        Catch ex As Exception
            HandleException(ex)
        Finally
            notesTranslator = Nothing

            If Not frmNote Is Nothing Then
                ' The dialog is disposed on every path, including cancel and errors.
                frmNote.Dispose()
                frmNote = Nothing
            End If
            note = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Opens the note at the current row in Admin mode. On OK it replaces that entry, saves it,
    ''' refreshes the names and rebinds the grid. Selection then returns to row 0 and that note's
    ''' text is shown.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        Dim frmNote As frmNote = Nothing
        Dim xmlNotes As String = String.Empty
        Dim notesTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim authenticationManager As New WIC.Shared.Security.AuthenticationManager
        Dim resourceManager As New WIC.Common.ResourceManager

        Try

            GetSelectedRow()

            frmNote = New frmNote(FormModeTypeEnum.Admin)

            frmNote.VendorNote = VendorNotes(mRowIndex)
            frmNote.StaffMembers = mUserProfiles
            If frmNote.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                VendorNotes(mRowIndex) = frmNote.VendorNote
                notesTranslator.toXML(VendorNotes(mRowIndex), xmlNotes)
                ServiceInstance.VendorServices.SaveVendorNote(xmlNotes)
                GetStaffMemberName()
                dgNotes.BindingContext = New BindingContext


                dgNotes.DataSource = VendorNotes
                dgNotes.SelectRow(0)
                txtNotes.Text = VendorNotes(0).Text.Replace("\n", ControlChars.CrLf)

            End If

        Catch ex As Exception
            HandleException(ex)
        Finally
            notesTranslator = Nothing

            If Not frmNote Is Nothing Then
                frmNote.Dispose()
                frmNote = Nothing
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Needs delete permission and a Yes answer. The note at mRowIndex is then deleted through the
    ''' service, removed from the bound list and the remaining notes are copied into a new list.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim gridVendorNotes As New VendorNotes
        Dim xmlVendorNote As String = String.Empty
        Dim notesTranslator As New Translator
        Dim questionString As String

        Try
            gridVendorNotes = CType(dgNotes.DataSource, VendorNotes)
            GetSelectedRow()
            If CanDelete() Then

                questionString = "Are you sure you want to delete the selected Note?"

                If AskQuestion(questionString) = MsgBoxResult.Yes Then

                    notesTranslator.toXML(VendorNotes(mRowIndex), xmlVendorNote)
                    ServiceInstance.VendorServices.DeleteVendorNote(xmlVendorNote)
                    gridVendorNotes.RemoveAt(dgNotes.CurrentCell.RowNumber)

                    mVendorNotes = New VendorNotes

                    Dim vendorNote As VendorNote

                    For Each vendorNote In gridVendorNotes
                        mVendorNotes.Add(vendorNote)
                    Next


                    ' Binding Nothing first makes the grid release the old list before the new one
                    ' is bound.
                    dgNotes.DataSource = Nothing
                    dgNotes.Refresh()
                    dgNotes.DataSource = mVendorNotes
                    dgNotes.Refresh()

                    ' When no notes remain, the buttons are disabled and mRowIndex goes back to
                    ' -1, matching the state after Initialize with an empty list.
                    If VendorNotes.Count > 0 Then
                        If dgNotes.RowCount > 0 Then
                            dgNotes.SelectRow(0)
                        End If
                        mRowIndex = 0
                        txtNotes.Text = VendorNotes(0).Text.Replace("\n", ControlChars.CrLf)
                    Else

                        btnEdit.Enabled = False
                        btnDelete.Enabled = False
                        txtNotes.Text = String.Empty
                        mRowIndex = -1

                    End If
                End If
            End If

        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    Private Sub ctlNotes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The help file path is relative to the application's base directory, one level up.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "39000")

        AddColumnsToGrid()
        mUserProfiles = LoadUserProfiles()

    End Sub
    ''' <summary>
    ''' Returns only profiles whose InActiveDate is blank, sorted by StaffMember in ascending order.
    ''' An empty service result is returned as it is, and on error the function returns Nothing.
    ''' </summary>
    Private Function LoadUserProfiles() As Security.UserProfiles

        Dim loUserProfiles As New Security.UserProfiles
        Dim serviceResult As String
        Dim translator As New Translator

        Try

            serviceResult = ServiceInstance.SecurityServices.GetUserProfiles()
            translator.fromXML(serviceResult, loUserProfiles)
            If (loUserProfiles.Count > 0) Then
                Dim filters As Filters = New Filters
                filters.Add(New Filter("InActiveDate", OperatorType.IsBlank, Date.MinValue), ComparerType.And)
                loUserProfiles = CType(loUserProfiles.Search(filters), Security.UserProfiles)

                loUserProfiles.Sort("StaffMember", SortDirection.ASC)

            End If

            Return loUserProfiles
        Catch ex As Exception
            ' On failure the error is reported and the dialogs receive Nothing as their staff list.
            HandleException(ex)
            Return Nothing

        Finally
            ' The return value is fixed before Finally runs, so clearing the local variable does
            ' not affect what the caller receives.
            loUserProfiles = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Header clicks sort by the mapping name of the clicked column. hti.Column indexes
    ''' GridColumnStyles in the order AddColumnsToGrid added them.
    ''' </summary>
    Private Sub dgNotes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgNotes.MouseUp
        If IsGridResize Then Exit Sub
        Dim pnt As New Point(e.X, e.Y)
        Try
            Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = CType(sender, System.Windows.Forms.DataGrid).HitTest(pnt)
            If dgNotes.DataSource IsNot Nothing AndAlso hti.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader And Not (dgNotes.DataSource Is Nothing) Then
                GuiUtils.SortDataGrid(dgNotes, dgNotes.TableStyles(TableMappingName).GridColumnStyles(hti.Column).MappingName, mSortColumn, mSortDirection)
            End If
        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Any hit-test failure counts as "not resizing", so the next mouse-up is still handled.
    ''' </summary>
    Private Sub dgNotes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgNotes.MouseDown
        Try
            Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = dgNotes.HitTest(e.X, e.Y)
            IsGridResize = hti.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnResize

        Catch ex As Exception
            IsGridResize = False
        End Try
    End Sub

    ''' <summary>
    ''' Keeps mRowIndex in step with the grid and shows the selected note's text. A row number of -1
    ''' means there is no current row, and the text is left unchanged.
    ''' </summary>
    Private Sub dgNotes_SelectionChanged() Handles dgNotes.SelectionChanged
        Try

            mRowIndex = dgNotes.CurrentCell.RowNumber
            If mRowIndex = -1 Then
                Return
            End If

            txtNotes.Text = VendorNotes(mRowIndex).Text.Replace("\n", ControlChars.CrLf)

        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' A short-lived Inquire dialog performs the check, and its return value is not used here. Only
    ''' an exception counts as failure: the control is hidden, the error is reported and False is
    ''' returned.
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean

        Try

            Dim frmNote As New frmNote(FormModeTypeEnum.Inquire)
            'this is done to check if the user has permission to view vendor notes.  
            'This is done by checking the add event.  
            Using frmNote
                frmNote.CheckPreConditionsOK()
            End Using

        Catch ex As Exception
            If Me.Visible Then Me.Visible = False
            HandleException(ex)
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Delegates to CheckCanDelete on a short-lived Inquire dialog, which Using disposes even on
    ''' the early Return. An exception is reported and counts as False.
    ''' </summary>
    Public Function CanDelete() As Boolean
        Try

            Dim frmNote As New frmNote(FormModeTypeEnum.Inquire)
            Using frmNote
                Return frmNote.CheckCanDelete()
            End Using

        Catch ex As Exception
            HandleException(ex)
            Return False
        End Try

    End Function
End Class
