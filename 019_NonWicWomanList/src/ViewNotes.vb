' Shows the notes kept for one person, whose id must be set through NonWicWomanId before the form
' loads. On load the form builds the grid columns, fetches the notes through the service agent,
' cuts each creation date to its date part, sorts by that date in the direction a business rule
' picks, and binds the list. Selecting a row shows that note's full text. Creating a note opens a
' modal dialog and then reloads the list. Clicking a column header sorts the grid, except when the
' mouse went down on a column-resize border. NonWicWomanList holds shared reference data: a states
' list sorted once, a state profile loaded on first request, and a clinic set by UpdateClinicInfo.
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.WicException
Imports WIC.NonWicApp
Imports WIC.LocalCache
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Inventory
Imports WIC.Windows.Common
Imports WIC.Windows.Security
Imports WIC.ServiceAgents

Public Class frmNotes

    Private mResource As ResourceManager
    ''' <summary>
    ''' Sort direction and column from the last header click; they are handed to
    ''' GuiUtils.SortDataGrid each time a header is clicked.
    ''' </summary>
    Private mSortDirection As SortDirection
    Private mSortColumn As String


    Private mNonWicWomanId As Integer
    Private mNotes As NonWicNotes
    ''' <summary>
    ''' Compared with BusinessRules.GetHealthNoteSortOrder: this value sorts notes oldest first, and
    ''' any other value sorts them newest first.
    ''' </summary>
    Private Const HealthNoteChronologicalOrder As String = "C"
    'mark grid resize by user
    Private IsGridResize As Boolean = False

    Public Property NonWicWomanId() As Integer
        Get
            Return mNonWicWomanId
        End Get
        Set(ByVal Value As Integer)
            mNonWicWomanId = Value
        End Set
    End Property

    ''' <summary>
    ''' The style is applied only when MappingName matches the list name the grid reports for
    ''' mNotes. It sets date, staff and abbreviated-text columns with widths 90, 200 and 350.
    ''' </summary>
    Private Sub SetDataGridTableStyles()
        Dim tableStyle As New DataGridTableStyle

        ClearGrid()
        tableStyle.RowHeadersVisible = False
        tableStyle.MappingName = "NonWicNotes"

        GuiUtils.AddColumnToTableStyle(tableStyle, "CreateDate", "Date Created", 90, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "CreateUserId", "Staff Member", 200, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "AbbreviatedText", "Text", 350, "", HorizontalAlignment.Left, False)

        Me.dgViewNotes.TableStyles.Add(tableStyle)

        tableStyle.AllowSorting = True
        tableStyle = Nothing
    End Sub


    Private Sub ClearGrid()
        Me.dgViewNotes.DataSource = Nothing
        Me.dgViewNotes.Refresh()
    End Sub


    Private Sub LoadGrid()
        Try
            ' An empty result clears and disables the grid, so that SetNoteText and header sorting
            ' have no rows to act on.
            If mNotes.Count > 0 Then
                For Each item As NonWicNote In mNotes
                    ' Converting through the short date string drops the time of day. For example,
                    ' a note made at 3:45 PM is shown with that date at midnight.
                    item.CreateDate = CDate(item.CreateDate.ToShortDateString)
                Next

                Me.dgViewNotes.Enabled = True

                If (BusinessRules.GetHealthNoteSortOrder = HealthNoteChronologicalOrder) Then
                    mNotes.Sort("CreateDate", SortDirection.Ascending)
                Else
                    mNotes.Sort("CreateDate", SortDirection.Descending)
                End If

                ' A fresh BindingContext drops the currency manager of the previous list, so the
                ' current row starts over on the reloaded notes.
                Me.dgViewNotes.BindingContext = New BindingContext()
                Me.dgViewNotes.DataSource = mNotes
                Me.dgViewNotes.Refresh()
            Else
                Me.ClearGrid()
                Me.dgViewNotes.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    Private Sub SetNoteText()
        Try
            ' Without this guard, an empty grid would have no current row to index into mNotes.
            If Me.dgViewNotes.VisibleRowCount > 0 Then
                ' Replacing bare line feeds with CRLF makes the multiline text box show the line
                ' breaks stored in the note.
                Me.txtNoteText.Text = Replace(mNotes(Me.dgViewNotes.CurrentCell.RowNumber).Text, vbLf, vbCrLf)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub LoadNotes()
        ' LoadNotes swaps in the list the service returns, so mNotes must already exist. Load
        ' creates an empty list before the first call.
        mNotes.Clear()
        mNotes = WIC.ServiceAgents.Instance.NonWicServicesAgent.GetNotes(mNonWicWomanId)
    End Sub


    Private Sub frmViewNotes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ex As Exception

        Me.Cursor = Cursors.WaitCursor

        hpNonWicWoman.HelpNamespace = NonWicWomanList.HelpConstants.HelpFile
        hpNonWicWoman.SetHelpKeyword(Me, "OtherBPI\View_Notes_SCREEN.htm")
        Me.Text = "Manage Notes"

        Try
            mResource = New ResourceManager
            ' Created empty here because LoadNotes calls Clear on it before replacing it.
            mNotes = New NonWicNotes

            Me.dgViewNotes.BindingContext = New BindingContext()

            SetDataGridTableStyles()

            LoadNotes()

            LoadGrid()


            Me.Icon = mResource.GetIcon(4178D)

        Catch ex
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The call to Me.Close() with no arguments resolves to Form.Close, not back to this handler,
    ''' so closing always returns OK to the caller.
    ''' </summary>
    Private Overloads Sub Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CreateGeneralNote(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateGeneralNote.Click
        Dim frmCreateNote As frmCreateHealthNote

        Try
            frmCreateNote = New frmCreateHealthNote
            frmCreateNote.NonWicWomanId = mNonWicWomanId
            ' The call blocks until the dialog closes. The list is then reloaded whatever the
            ' dialog's result, so a newly saved note appears.
            frmCreateNote.ShowDialog()
            frmCreateNote.Dispose()
            LoadNotes()
            LoadGrid()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    Private Sub dgViewNotes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgViewNotes.MouseUp
        ' A MouseUp that ends a column resize is ignored, so dragging a border does not sort.
        If Me.IsGridResize = True Then
            Return
        End If

        Me.Cursor = Cursors.WaitCursor

        ' get the coordinates where the mouse click occurred
        Dim loc As System.Drawing.Point = New System.Drawing.Point(e.X, e.Y)
        ' get the part of the grid that was clicked
        Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = CType(sender, System.Windows.Forms.DataGrid).HitTest(loc)

        Try
            ' hti.Column indexes the column styles of the first table style. Its MappingName is
            ' the data property that the grid is sorted by.
            If hti.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then
                ' clicked on a column header; sort by that column
                GuiUtils.SortDataGrid(Me.dgViewNotes, Me.dgViewNotes.TableStyles(Me.dgViewNotes.TableStyles(0).MappingName).GridColumnStyles(hti.Column).MappingName, mSortColumn, mSortDirection)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            loc = Nothing
        End Try

    End Sub

    Private Sub dgViewNotes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgViewNotes.MouseDown
        Try
            Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = Me.dgViewNotes.HitTest(e.X, e.Y)
            ' Any failure during the hit test clears the flag, so the next header click still
            ' sorts.
            IsGridResize = (hti.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnResize)
        Catch ex As Exception
            IsGridResize = False
        End Try
    End Sub

    Private Sub dgViewNotes_SelectionChanged() Handles dgViewNotes.SelectionChanged
        SetNoteText()
    End Sub
End Class

Public Class NonWicWomanList

#Region " Constants "


    '*** MODULE CONSTANTS ***************************************************
    '*
    '*	Module:		-	[none]
    '*
    '***********************************************************************

    Public NotInheritable Class HelpConstants

        'Used to describe the value that gets passed in as a parameter to the help file.
        Public Shared ReadOnly HelpFile As String
        Public Const NonWicWomanListKeyWord As String = "34000"
        Public Const NonWicWomanTabKeyWord As String = "OtherBPI\Woman_SCREEN.htm"
        Public Const NonWicInfantTabKeyWord As String = "OtherBPI\Infant_SCREEN.htm"
        Public Const NonWicInfantDialogKeyword As String = "OtherBPI\Infant_Information_SCREEN.htm"
        Public Const NonWicNotesKeyword As String = "OtherBPI\View_Notes_SCREEN.htm"
        Public Const NonWicCreateNotesKeyword As String = "OtherBPI\Create_Note_SCREEN.htm"

        Shared Sub New()
            ' Built once per application domain from the application base directory and the
            ' production help path. The form assigns it to its help provider on load.
            HelpFile = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.NonWicWomanList, WIC.Common.HelpIntegration.MainExecutableModeEnum.Production)
        End Sub
    End Class

#End Region

    'Local property to store data about organization state
    Private Shared mStateProfile As StateProfile
    Private Shared mLocalReferenceData As New LocalReferenceData()
    Private Shared mDictionaryListItems As DictionaryListItems
    Private Shared mClinic As ServiceSite


    ' -----------------------------------------------------------
    ' Clinic shared for use across
    ' -----------------------------------------------------------
    Public Shared ReadOnly Property Clinic() As ServiceSite
        Get
            Return NonWicWomanList.mClinic
        End Get
    End Property

    ''' <summary>
    ''' Runs once, before any shared member is used. It loads the states dictionary and sorts it by
    ''' SortValue, so GetStates returns a list that is already ordered.
    ''' </summary>
    Shared Sub New() ' needed to support PDS command line 
        ' States
        If mDictionaryListItems Is Nothing Then
            mDictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.States, False, False)
            mDictionaryListItems.Sort("SortValue", SortDirection.Ascending)
        End If
    End Sub

    ''' <summary>
    ''' Loads on first call and keeps the first record. If no record exists it returns Nothing, and
    ''' the next call queries again.
    ''' </summary>
    Public Shared Function GetStateProfile() As StateProfile
        If mStateProfile Is Nothing Then
            Dim records As New StateProfiles
            mLocalReferenceData.GetData(LocalReferenceData.TableEnum.StateProfile, WIC.Common.Mapping.StateProfileMapping.GetMappings, records, Nothing, False)

            If records.Count > 0 Then
                mStateProfile = records(0)
            End If
        End If

        Return mStateProfile
    End Function

    Public Shared Function GetStates() As DictionaryListItems
        Return mDictionaryListItems
    End Function


    ''' <summary>
    ''' middleInitial must not be Nothing. Examples: ("Ana", "", "Ruiz") gives "Ruiz Ana", and
    ''' ("Ana", "M", "Ruiz") gives "Ana M. Ruiz".
    ''' </summary>
    Public Shared Function GetFullName(ByVal firstName As String, ByVal middleInitial As String, ByVal lastName As String) As String
        If middleInitial.Trim.Length = 0 Then
            Return lastName & " " & firstName
        Else
            Return firstName & " " & middleInitial & ". " & lastName
        End If
    End Function

    Public Shared Sub UpdateClinicInfo(ByVal clinicId As String)
        ' The length is used as a Boolean, so any nonzero length passes. A blank or
        ' whitespace-only id leaves the current clinic unchanged.
        If clinicId.Trim.Length Then
            Dim clinics As New ServiceSites
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters()
            filters.Add(New Filter("ServiceSiteId", OperatorType.Equal, clinicId.Trim), ComparerType.[And])
            mLocalReferenceData.GetData(LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, clinics, filters, False)
            ' When no service site matches the trimmed id, mClinic keeps its previous value, which
            ' may be Nothing.
            If clinics.Count Then
                mClinic = clinics(0)
            End If
        End If
    End Sub
End Class
