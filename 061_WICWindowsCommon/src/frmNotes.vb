' Lists a participant's health notes in a grid, filtered by note-type checkboxes and by the staff
' member's read permissions, shows the selected note's text, prints it, and opens dialogs that
' create new notes. Load, Refresh and each checkbox click run the same path: RetrieveNotes fills
' mHealthNotes from the participant service, then LoadGrid sorts and binds it. Selecting a row
' copies its text into txtNoteText, which printing and full-page view read. PrintNote empties
' mPrintContents and mStringToPrint; the PrintPage handler fills them on the first page and uses
' them up page by page.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Security
Imports WIC.Common.Utilities
Imports WIC.Shared.Security
Imports WIC.ServiceAgents
Imports WIC.Shared.Settings
Imports System.ComponentModel
Imports System.Text

Public Class frmNotes

#Region "Constants"

    'Note Type codes 

    Private Const SOAPType As String = "0"
    ''' <summary>
    ''' Type codes exchanged with the notes service: SOAP is "0", general "1" and breastfeeding "2",
    ''' while system notes use the literal "3" in RetrieveNotes. RetrieveNotes overwrites these four
    ''' codes with display labels, so codes other than these four are the only ones left in TypeCode
    ''' after retrieval.
    ''' </summary>
    Public Const GeneralType As String = "1"
    Private Const BFType As String = "2"

    ' Health Note chronological sort order

    Private Const HealthNoteChronologicalOrder As String = "C"

#End Region

#Region "Data Members"

    ''' <summary>
    ''' Created in the Load handler and read by the three create handlers for their permission
    ''' messages, so those handlers depend on Load having run first.
    ''' </summary>
    Private mResource As ResourceManager
    ''' <summary>
    ''' This field and mSortColumn are used only in the header-click sort call in
    ''' dgViewNotes_MouseUp, where they carry the form's sort state.
    ''' </summary>
    Private mSortDirection As SortDirection
    Private mSortColumn As String
    ''' <summary>
    ''' Sent to the notes service and to the create dialogs. It must be set, directly or through
    ''' Participant, before the form loads, because Load fetches notes for this id.
    ''' </summary>
    Private mStateWicId As String
    ''' <summary>
    ''' The filtered list bound to the grid. Row numbers from dgViewNotes.CurrentCell are used
    ''' directly as indexes into it by SetNoteText and the print handler.
    ''' </summary>
    Private mHealthNotes As New HealthNotes
    ''' <summary>
    ''' Declared WithEvents so that pdoc_PrintPage receives its PrintPage event for every page of a
    ''' print job.
    ''' </summary>
    Private WithEvents PrintDocument As New System.Drawing.Printing.PrintDocument
    Private mParticipant As Participant.Participant
    Private mCurrentApplicationAreaCode As String
    ''' <summary>
    ''' mPrintContents holds the full body text built on the first page of a job. mStringToPrint
    ''' holds the part of that text still waiting to be printed.
    ''' </summary>
    Private mPrintContents As New StringBuilder
    Private mStringToPrint As String = String.Empty
    ''' <summary>
    ''' Set by MouseDown when the press lands on a column border. MouseUp reads it, so that
    ''' finishing a column-resize drag does not also sort the grid.
    ''' </summary>
    Dim IsGridResize As Boolean = False

#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region "Properties"

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    ''' <summary>
    ''' Besides the participant, the print heading reads mParticipant.Member for the name, so
    ''' printing also needs this property to be set.
    ''' </summary>
    Public Property Participant() As Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As Participant.Participant)

            mParticipant = Value
            ' Setting Participant replaces any StateWicId assigned earlier. It reads from the new
            ' value, so Nothing cannot be assigned here.
            mStateWicId = mParticipant.StateWicId
        End Set
    End Property

    ''' <summary>
    ''' Handed to each create dialog so the new note records this area.
    ''' </summary>
    Public Property CurrentApplicationAreaCode() As String
        Get
            Return mCurrentApplicationAreaCode
        End Get
        Set(ByVal Value As String)
            mCurrentApplicationAreaCode = Value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Builds the only table style the grid uses, with a column for each note property shown. The
    ''' Load handler calls it once, before any notes are bound.
    ''' </summary>
    Private Sub SetDataGridTableStyles()
        Dim Table1 As New DataGridTableStyle()
        ' Unbinds any current list before the style is added.
        ClearGrid()
        Table1.RowHeadersVisible = False
        ' Must match the name the grid gives the bound HealthNotes list, or the columns defined
        ' here are not applied.
        Table1.MappingName = "HealthNotes"
        GuiUtils.AddColumnToTableStyle(Table1, "TypeCode", "Note Type", 120, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(Table1, "CreateDate", "Date Created", 90, "MM/dd/yyyy", HorizontalAlignment.Left, False)

        ' The same business rule decides whether the printout includes a Subject line, so the grid
        ' and the printout stay consistent.
        If BusinessRules.IncludeNotesSubject() Then
            GuiUtils.AddColumnToTableStyle(Table1, "NoteSubjectDescription", "Subject", 100, "", HorizontalAlignment.Left, False)
        End If

        GuiUtils.AddColumnToTableStyle(Table1, "ApplicationArea", "Application Area", 210, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(Table1, "CreateUserId", "Staff Member", 200, "", HorizontalAlignment.Left, False)
        dgViewNotes.TableStyles.Add(Table1)
        Table1.AllowSorting = True
        Table1 = Nothing
    End Sub

    ''' <summary>
    ''' Unbinds the grid and disables the two actions that need a selected row. It leaves
    ''' mHealthNotes and txtNoteText unchanged.
    ''' </summary>
    Private Sub ClearGrid()
        dgViewNotes.DataSource = Nothing
        dgViewNotes.Refresh()
        btnPrintNote.Enabled = False
        btnFullPageView.Enabled = False
    End Sub

    ''' <summary>
    ''' Binds mHealthNotes after RetrieveNotes has filled it. The print and full-page buttons are
    ''' enabled only when at least one row ends up showing.
    ''' </summary>
    Private Sub LoadGrid()

        Try
            If mHealthNotes.Count > 0 Then

                dgViewNotes.Enabled = True

                ' When the configured order is "C", notes sort oldest first by CreateDate. Any
                ' other value gives newest first. For example, notes from 01/05 and 03/10 show
                ' 01/05 on top under "C" and 03/10 on top otherwise.
                If BusinessRules.GetNoteSortOrder() = HealthNoteChronologicalOrder Then
                    mHealthNotes.Sort("CreateDate")
                Else
                    mHealthNotes.Sort("CreateDate", SortDirection.DESCENDING)
                End If

                ' Gives the grid a new binding context before the list is rebound, so the rows
                ' come from this new binding rather than the earlier one.
                dgViewNotes.BindingContext = New BindingContext
                dgViewNotes.DataSource = mHealthNotes
                dgViewNotes.Refresh()

                If Not dgViewNotes.DataSource Is Nothing AndAlso dgViewNotes.RowCount > 0 Then
                    btnPrintNote.Enabled = True
                    btnFullPageView.Enabled = True
                Else
                    btnPrintNote.Enabled = False
                    btnFullPageView.Enabled = False
                End If

            Else
                ' With no notes left after filtering, the grid is also disabled so no row can be
                ' selected.
                ClearGrid()
                dgViewNotes.Enabled = False
                btnPrintNote.Enabled = False
                btnFullPageView.Enabled = False
            End If

        Catch exc As Exception

            HandleException(exc, Me.Text)
        End Try
    End Sub

    ' <summary>
    ' This routine is event handler for the PrintPage event of PrintDocument object.
    ' </summary>
    Private Sub pdoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage

        ' Static, so the value survives from one PrintPage call to the next within a job. It is 0
        ' on the first page and then holds the total number of body characters already printed. It
        ' is set back to 0 after the last page so the next job starts clean.
        Static mCurrentPageIndex As Integer

        Try

            Dim fnt As Drawing.Font
            Dim strFormat As StringFormat
            Dim lineCount As Integer
            Dim linesFilled As Integer
            Dim printableHeight As Integer
            Dim printableWidth As Integer
            Dim leftStart As Integer
            Dim topStart As Integer
            Dim linesPerPage As Integer

            Dim lineHeight As Single = 0
            Dim strFull As String = String.Empty
            Dim strStaff As String = String.Empty

            'Create the font to print
            fnt = New Drawing.Font("Microsoft Sans Serif", 10)

            With PrintDocument.DefaultPageSettings
                'Calculate the number of lines per page
                printableHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom - 1
                printableWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
                leftStart = .Margins.Left
                topStart = .Margins.Top
            End With

            linesPerPage = CInt(printableHeight / fnt.Height)

            Dim Line As String

            ' Builds the participant name shown in the heading from first name, middle initial and
            ' last name.
            Dim fullName As String = BuildParticipantNameWithPeriod( _
                 mParticipant.Member.FirstName, mParticipant.Member.MiddleInitial, _
                 mParticipant.Member.LastName)

            ' Uses the selected row's TypeCode, which RetrieveNotes has already turned into a
            ' label, giving for example "SOAP Note for " followed by the name.
            Line = mHealthNotes(dgViewNotes.CurrentCell.RowNumber).TypeCode _
                 & " Note for " & fullName & ControlChars.NewLine

            Dim rectPrintingArea As System.Drawing.RectangleF

            rectPrintingArea = New System.Drawing.RectangleF(leftStart, topStart, printableWidth, printableHeight)

            ' LineLimit stops the heading at the last whole line that fits. Center alignment
            ' places it in the middle of the printable width.
            strFormat = New StringFormat(StringFormatFlags.LineLimit)
            strFormat.Alignment = StringAlignment.Center

            ' Print the heading line.
            e.Graphics.DrawString(Mid(Line, mCurrentPageIndex + 1), fnt, Brushes.Black, rectPrintingArea, strFormat)
            ' The position one font line below the top margin, where the blank string below is
            ' drawn.
            lineHeight = PrintDocument.DefaultPageSettings.Margins.Top + ((1) * fnt.GetHeight(e.Graphics))

            ' Now print the Subject, Date Created and Staff Member
            ' The CRLF at the beginning of these prints the information on the 3rd line.
            e.Graphics.DrawString(" ", fnt, Brushes.Black, PrintDocument.DefaultPageSettings.Margins.Left, lineHeight)


            ' The body is assembled only on the first page. Later pages print what is left of
            ' mStringToPrint. On those pages Mid above starts the heading at the offset held in
            ' mCurrentPageIndex, so the heading is cut short or left empty.
            If mCurrentPageIndex = 0 Then
                Dim nSubject As String = String.Empty
                nSubject = mHealthNotes(dgViewNotes.CurrentCell.RowNumber).NoteSubjectDescription.Trim
                nSubject = "Subject: " & nSubject

                strFull = "Date Created: " & mHealthNotes(dgViewNotes.CurrentCell.RowNumber).CreateDate.ToString("MM/dd/yyyy")

                Dim staffMember As String
                staffMember = String.Empty

                ' Looks up the full name of the note's creator through the system services agent.
                ' If that name comes back empty, the raw CreateUserId is printed instead.
                staffMember = ServiceAgents.Instance.SystemServicesAgent().GetUserProfile(
                    mHealthNotes(dgViewNotes.CurrentCell.RowNumber).CreateUserId).FullName

                'Just in case no first/last IS assigned.
                If staffMember Is Nothing OrElse Trim(staffMember) = String.Empty Then
                    staffMember = mHealthNotes(dgViewNotes.CurrentCell.RowNumber).CreateUserId
                End If

                strStaff = "Staff Member: " & staffMember

                With mPrintContents
                    ' The body is drawn in the same rectangle as the heading, starting at the top
                    ' margin. These two leading blank lines keep the body from overprinting the
                    ' heading.
                    .Append(ControlChars.NewLine & ControlChars.NewLine)
                    ' Same Subject rule as the grid column in SetDataGridTableStyles.
                    If BusinessRules.IncludeNotesSubject() Then
                        .Append(nSubject).Append(ControlChars.NewLine)
                    End If
                    .Append(strFull).Append(ControlChars.NewLine)
                    .Append(strStaff).Append(ControlChars.NewLine & ControlChars.NewLine)
                    ' The note body comes from txtNoteText, which SetNoteText filled from the
                    ' selected row with normalized line breaks.
                    .Append("Note:").Append(ControlChars.NewLine).Append(txtNoteText.Text)
                End With

                mStringToPrint = mPrintContents.ToString()
            End If

            ' Determine the total number of lines per page available.

            linesPerPage = CInt(printableHeight / fnt.Height)

            strFormat.Dispose()
            ' A new format without center alignment, so the body prints left-aligned. LineLimit
            ' keeps only whole lines in the rectangle.
            strFormat = New StringFormat(StringFormatFlags.LineLimit)

            ' The sixth argument receives the number of characters that fit on this page, not
            ' lines. For example, if 1800 of 2500 characters fit, lineCount becomes 1800.
            e.Graphics.MeasureString(mStringToPrint, fnt, New SizeF(printableWidth, printableHeight), strFormat, lineCount, linesFilled)
            e.Graphics.DrawString(mStringToPrint, fnt, Brushes.Black, rectPrintingArea, strFormat)

            ' Drops the characters already printed. In the example, 700 remain.
            mStringToPrint = mStringToPrint.Substring(lineCount)

            ' Any text remaining asks the print system for another page, which calls this handler
            ' again.
            e.HasMorePages = mStringToPrint.Length > 0
            If Not e.HasMorePages Then
                ' After the last page the buffer is restored to the full text and the page index
                ' is reset for a possible next job.
                mStringToPrint = mPrintContents.ToString()
                mCurrentPageIndex = 0
            Else
                mCurrentPageIndex += lineCount
            End If
            rectPrintingArea = Nothing
            strFormat.Dispose()
            strFormat = Nothing

            fnt.Dispose()
            fnt = Nothing

        Catch exc As Exception

            ' Errors pass out through PrintDocument.Print to the handler in PrintNote.
            Throw exc

        End Try

    End Sub


    ' <summary>
    ' Set the text of the selected note.
    ' </summary>
    Private Sub SetNoteText()

        Try
            If dgViewNotes.VisibleRowCount > 0 Then
                ' Turns every line ending into CRLF so the text box breaks lines correctly. The
                ' first Replace turns CRLF into LF, and the second turns every LF into CRLF. For
                ' example, "a LF b CRLF c" becomes "a CRLF b CRLF c". Nothing happens when no rows
                ' are visible.
                txtNoteText.Text = Replace(Replace(mHealthNotes(dgViewNotes.CurrentCell.RowNumber).Text, ControlChars.CrLf, vbLf), vbLf, ControlChars.CrLf)
            End If

        Catch exc As Exception

            Throw exc

        End Try
    End Sub


    ' <summary>
    ' Retrieve the Health Notes for the specified member.
    ' </summary>
    Public Sub RetrieveNotes()

        ' Refills mHealthNotes for the current StateWicId. Only types whose checkbox is ticked are
        ' requested, and a note is kept only if the user may read it.
        Dim osql As New StringBuilder
        Dim mHealthNote As New HealthNotes
        Dim bSystemNote As Boolean
        Dim bBFNote As Boolean
        Dim bGeneralNote As Boolean
        Dim bSOAPNote As Boolean
        Dim bOtherNote As Boolean
        Dim bRetNoteFlag As Boolean

        ' Read-only access to NOTE_CMH is what allows protected notes of any type to be shown.
        bOtherNote = ApplicationManager.CurrentStaffMember.HasPermission( _
            AccessLevelTypeEnum.READONLY, FeatureTypeEnum.NOTE_CMH)
        bSystemNote = ApplicationManager.CurrentStaffMember.HasPermission( _
            AccessLevelTypeEnum.READONLY, FeatureTypeEnum.NOTE_MANAGEMENT)
        bSOAPNote = ApplicationManager.CurrentStaffMember.HasPermission( _
            AccessLevelTypeEnum.READONLY, FeatureTypeEnum.NOTE_SOAP)
        bGeneralNote = ApplicationManager.CurrentStaffMember.HasPermission( _
            AccessLevelTypeEnum.READONLY, FeatureTypeEnum.NOTE_GENERAL)
        bBFNote = ApplicationManager.CurrentStaffMember.HasPermission( _
            AccessLevelTypeEnum.READONLY, FeatureTypeEnum.NOTE_BREASTFEEDING)

        bRetNoteFlag = True

        Try

            ' Clears the previous results and the grid first, so a failed call leaves an empty
            ' list rather than stale rows.
            mHealthNotes.Clear()
            ClearGrid()

            ' Builds a comma-separated list of type codes with a trailing comma. For example,
            ' ticking System and General gives "3,1,". With no box ticked the empty string is
            ' sent, but every caller returns early in that case.
            If chkSystemNotes.Checked = True Then
                osql.Append("3,")
            End If

            If chkBFNotes.Checked = True Then
                osql.Append(BFType & ",")
            End If

            If chkGeneralNotes.Checked = True Then
                osql.Append(GeneralType & ",")
            End If

            If chkSoapNotes.Checked = True Then
                osql.Append(SOAPType & ",")
            End If

            mHealthNote = ServiceAgents.Instance.ParticipantServicesAgent.GetHealthNotes(mStateWicId, _
                                                                                                 osql.ToString())
            For Each oHealthNote As HealthNote In mHealthNote
                ' The stored text uses "#XX#" as a line-break marker, which is replaced with CRLF
                ' here.
                oHealthNote.Text = oHealthNote.Text.Replace("#XX#", vbCrLf)
                ' Replaces the code with a label in place. The permission tests below compare
                ' against these labels, so this mapping must run first.
                Select Case oHealthNote.TypeCode
                    Case "3"
                        oHealthNote.TypeCode = "System"
                    Case BFType
                        oHealthNote.TypeCode = "Breastfeeding"
                    Case GeneralType
                        oHealthNote.TypeCode = "General"
                    Case SOAPType
                        oHealthNote.TypeCode = "SOAP"
                End Select

                ' Tests run in order: a protected note is dropped without the NOTE_CMH permission
                ' whatever its type. Otherwise its type's own read permission decides. Types that
                ' match none of the labels are kept.
                If oHealthNote.IsProtected AndAlso
                   Not bOtherNote = True Then
                    bRetNoteFlag = False
                ElseIf oHealthNote.TypeCode = "Breastfeeding" AndAlso
                       Not bBFNote = True Then
                    bRetNoteFlag = False
                ElseIf oHealthNote.TypeCode = "General" AndAlso
                       Not bGeneralNote = True Then
                    bRetNoteFlag = False
                ElseIf oHealthNote.TypeCode = "SOAP" AndAlso
                       Not bSOAPNote = True Then
                    bRetNoteFlag = False
                ElseIf oHealthNote.TypeCode = "System" AndAlso
                       Not bSystemNote = True Then
                    bRetNoteFlag = False
                Else
                    bRetNoteFlag = True
                End If

                If bRetNoteFlag = True Then
                    mHealthNotes.Add(oHealthNote)
                End If
            Next

        Catch exc As Exception

            ' Notes added before a failure stay in mHealthNotes, and LoadGrid will still bind
            ' them.
            HandleException(exc, Me.Text)

        Finally

            mHealthNote = Nothing

        End Try

    End Sub


#End Region

#Region "EventHandlers"

    ''' <summary>
    ''' Sets up help, the grid style and the checkboxes according to the user's permissions, then
    ''' loads notes. The cursor is restored in Finally even if a step fails.
    ''' </summary>
    Private Sub frmViewNotes_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Cursor = Cursors.WaitCursor

        ' The help file sits in a help folder one level above the application base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"

        HelpProvider1.SetHelpKeyword(Me, "common/view_notes_screen.htm")

        btnPrintNote.Enabled = False
        btnFullPageView.Enabled = False
        Me.Text = "Manage Notes"

        Try
            dgViewNotes.BindingContext = New BindingContext()
            SetDataGridTableStyles()

            ' Each type checkbox starts ticked and enabled only when the user has read access to
            ' that type. Otherwise it is unticked and locked, so RetrieveNotes never asks for that
            ' type.
            If ApplicationManager.CurrentStaffMember.HasPermission( _
                AccessLevelTypeEnum.READONLY, FeatureTypeEnum.NOTE_MANAGEMENT) Then
                chkSystemNotes.Checked = True
                chkSystemNotes.Enabled = True
            Else
                chkSystemNotes.Checked = False
                chkSystemNotes.Enabled = False
            End If

            If ApplicationManager.CurrentStaffMember.HasPermission(
                AccessLevelTypeEnum.READONLY, FeatureTypeEnum.NOTE_SOAP) Then
                chkSoapNotes.Checked = True
                chkSoapNotes.Enabled = True
            Else
                chkSoapNotes.Checked = False
                chkSoapNotes.Enabled = False
            End If

            If ApplicationManager.CurrentStaffMember.HasPermission(
                AccessLevelTypeEnum.READONLY, FeatureTypeEnum.NOTE_GENERAL) Then
                chkGeneralNotes.Checked = True
                chkGeneralNotes.Enabled = True
            Else
                chkGeneralNotes.Checked = False
                chkGeneralNotes.Enabled = False
            End If

            If ApplicationManager.CurrentStaffMember.HasPermission(
                AccessLevelTypeEnum.READONLY, FeatureTypeEnum.NOTE_BREASTFEEDING) Then
                chkBFNotes.Checked = True
                chkBFNotes.Enabled = True
            Else
                chkBFNotes.Checked = False
                chkBFNotes.Enabled = False
            End If

            If ApplicationManager.CurrentStaffMember.HasPermission(
                AccessLevelTypeEnum.CREATE, FeatureTypeEnum.NOTE_BREASTFEEDING) Then
                btnCreateBFNote.Enabled = True
            Else
                btnCreateBFNote.Enabled = False
            End If

            '***********************************************************************************
            '* PM-17584
            '* Breastfeeding Notes - Create breastfeeding note permission validation 
            If ApplicationManager.CurrentStaffMember.HasPermission(
                AccessLevelTypeEnum.UPDATE, FeatureTypeEnum.NOTE_BREASTFEEDING) Then
                btnCreateBFNote.Enabled = True
            Else
                btnCreateBFNote.Enabled = False
            End If
            '***********************************************************************************

            mResource = New ResourceManager
            ' mResource is created just before this, and the notes are loaded once with the
            ' checkbox states set above.
            RetrieveNotes()
            LoadGrid()
            Me.Icon = mResource.GetIcon(4178)

            ' Outside LOCALCACHE mode all three create buttons are disabled whatever the
            ' permissions above decided. Inside it all three are enabled, and the handlers check
            ' CREATE permission again.
            If ApplicationMode = ApplicationModeType.LOCALCACHE Then
                btnCreateSOAPNote.Enabled = True
                btnCreateGeneralNote.Enabled = True
                btnCreateBFNote.Enabled = True
            Else
                btnCreateSOAPNote.Enabled = False
                btnCreateGeneralNote.Enabled = False
                btnCreateBFNote.Enabled = False
            End If

        Catch exc As Exception
            HandleException(exc, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The parameterless Me.Close call resolves to the form's own Close, not to this handler, so
    ''' there is no recursion.
    ''' </summary>
    Private Overloads Sub Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens a modal viewer with the current note text and the application area of the grid's
    ''' current row.
    ''' </summary>
    Private Sub ViewFullPage(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFullPageView.Click

        Dim objViewHealthNote As New frmViewHealthNote
        objViewHealthNote.NoteText = txtNoteText.Text.ToString
        ' A late-bound index into the bound list, using the grid's current row.
        objViewHealthNote.CurrentApplicationAreaCode = dgViewNotes.DataSource(dgViewNotes.CurrentRowIndex).ApplicationAreaCode
        objViewHealthNote.ShowDialog()
        objViewHealthNote = Nothing
    End Sub

    ''' <summary>
    ''' Checks CREATE permission again at click time, because the button may be enabled by
    ''' application mode alone.
    ''' </summary>
    Private Sub CreateSoapNote(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateSOAPNote.Click
        Try

            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.CREATE, FeatureTypeEnum.NOTE_SOAP) Then
                ' Message 5001 is a template whose "#MSG#" placeholder is replaced by the
                ' type-specific text.
                MsgBox(mResource.GetString(5001).Replace("#MSG#", mResource.GetString(5040)), _
                       MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            Dim objCreateSoapNote As New frmCreateHealthNote

            With objCreateSoapNote
                .StateWicId = mStateWicId
                .Participant = mParticipant
                .NoteType = SOAPType
                .CurrentApplicationAreaCode = mCurrentApplicationAreaCode

                If .ShowDialog() = DialogResult.OK Then
                    ' Reloading through the Refresh button applies the current checkbox filter, so
                    ' a new note of an unticked type does not appear.
                    btnRefresh.PerformClick()
                End If

                .Dispose()

            End With

        Catch exc As Exception
            HandleException(exc, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as CreateSoapNote, except that the dialog receives no Participant, only the WIC
    ''' id, area code and type.
    ''' </summary>
    Private Sub CreateBfNote(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateBFNote.Click
        Try

            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.CREATE, FeatureTypeEnum.NOTE_BREASTFEEDING) Then
                MsgBox(mResource.GetString(5001).Replace("#MSG#", mResource.GetString(5042)), _
                       MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            Dim objCreateBFNote As New frmCreateHealthNote

            With objCreateBFNote
                .StateWicId = mStateWicId
                .CurrentApplicationAreaCode = mCurrentApplicationAreaCode
                .NoteType = BFType

                If .ShowDialog() = DialogResult.OK Then
                    btnRefresh.PerformClick()
                End If

                .Dispose()

            End With

        Catch exc As Exception
            HandleException(exc, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as CreateSoapNote for general notes.
    ''' </summary>
    Private Sub CreateGeneralNote(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateGeneralNote.Click

        Try

            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.CREATE, FeatureTypeEnum.NOTE_GENERAL) Then
                MsgBox(mResource.GetString(5001).Replace("#MSG#", mResource.GetString(5041)), _
                       MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            Dim objCreateGeneralNote As New frmCreateHealthNote

            With objCreateGeneralNote
                .StateWicId = mStateWicId
                .Participant = mParticipant
                .CurrentApplicationAreaCode = mCurrentApplicationAreaCode
                .NoteType = GeneralType

                If .ShowDialog() = DialogResult.OK Then
                    btnRefresh.PerformClick()
                End If

                .Dispose()

            End With

        Catch exc As Exception
            HandleException(exc, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Reloads notes with the current checkbox filter. The create handlers also call it through
    ''' PerformClick after a note is saved.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            ' If all the checkboxes are off then clear the grid
            If chkSystemNotes.Checked = False AndAlso
               chkBFNotes.Checked = False AndAlso
               chkGeneralNotes.Checked = False AndAlso
               chkSoapNotes.Checked = False Then

                txtNoteText.Clear()
                ClearGrid()
                ' Exit Sub inside Try still runs the Finally block, so the cursor is restored.
                Exit Sub
            End If

            txtNoteText.Clear()
            RetrieveNotes()
            LoadGrid()

        Catch exc As Exception
            HandleException(exc, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sorts by the clicked column header unless the mouse press began a column resize.
    ''' </summary>
    Private Sub dgViewNotes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgViewNotes.MouseUp

        If IsGridResize Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim p As New System.Drawing.Point(e.X, e.Y)
        Dim hti As DataGrid.HitTestInfo
        hti = DirectCast(sender, DataGrid).HitTest(p)

        Try
            If hti.Type = DataGrid.HitTestType.ColumnHeader Then
                ' Takes the clicked column's MappingName from the single table style and hands it
                ' to the shared sort helper.
                GuiUtils.SortDataGrid(dgViewNotes, dgViewNotes.TableStyles(dgViewNotes.TableStyles(0).MappingName).GridColumnStyles(hti.Column).MappingName, mSortColumn, mSortDirection)
            End If

        Catch exc As Exception
            HandleException(exc, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
            p = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Records whether this press is on a column border so MouseUp can tell a resize from a header
    ''' click. Any failure of the hit test counts as not resizing.
    ''' </summary>
    Private Sub dgViewNotes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgViewNotes.MouseDown
        Try
            Dim hti As DataGrid.HitTestInfo
            hti = dgViewNotes.HitTest(e.X, e.Y)

            If hti.Type = DataGrid.HitTestType.ColumnResize Then
                IsGridResize = True
            Else
                IsGridResize = False
            End If

        Catch exc As Exception
            IsGridResize = False
        End Try
    End Sub

    ''' <summary>
    ''' Sends the selected note to the workstation's report printer. PrintDocument.Print raises
    ''' PrintPage once per page.
    ''' </summary>
    Private Sub PrintNote(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNote.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Get the default report printer name
            Dim sPrinterName As String
            Dim oPrinterSetting As PrinterSetting = New PrinterSetting
            ' The printer comes from the workstation's default-printer settings for the report
            ' printer type. A missing setting is raised as an error that is shown to the user.
            oPrinterSetting = frmDefaultPrinters.GetReportPrinterName(PrinterType.REPORT_PRINTER)

            If oPrinterSetting Is Nothing Then
                Throw New ApplicationException("No printer has been specified for this workstation.")
            End If

            ' Always set the printer name to the default report printer

            sPrinterName = oPrinterSetting.PrinterName
            ' A printer name of "[None]" skips printing without any message.
            If Not sPrinterName = "[None]" Then
                ' Empties both buffers so the first PrintPage call rebuilds the text for the
                ' currently selected note, instead of appending to text from an earlier print.
                mPrintContents.Remove(0, mPrintContents.ToString.Length)
                mStringToPrint = String.Empty
                PrintDocument.PrinterSettings.PrinterName = sPrinterName
                PrintDocument.Print()
            End If

        Catch exc As Exception

            HandleException(exc, Me.Text)

        Finally
            PrintDocument.Dispose()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Click is raised after the box has toggled, so Checked already holds the new state. With all
    ''' four boxes clear, the text and grid are emptied instead of calling the service.
    ''' </summary>
    Private Sub chkSystemNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSystemNotes.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            ' If all the checkboxes are off then clear the grid
            If chkSystemNotes.Checked = False AndAlso
               chkBFNotes.Checked = False AndAlso
               chkGeneralNotes.Checked = False AndAlso
               chkSoapNotes.Checked = False Then

                txtNoteText.Clear()
                ClearGrid()
                Exit Sub
            End If

            txtNoteText.Clear()
            RetrieveNotes()
            LoadGrid()

        Catch exc As Exception
            HandleException(exc, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same logic as chkSystemNotes_Click, for the SOAP checkbox.
    ''' </summary>
    Private Sub chkSoapNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSoapNotes.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' If all the checkboxes are off then clear the grid
            If chkSystemNotes.Checked = False AndAlso
               chkBFNotes.Checked = False AndAlso
               chkGeneralNotes.Checked = False AndAlso
               chkSoapNotes.Checked = False Then

                txtNoteText.Clear()
                ClearGrid()
                Exit Sub
            End If

            txtNoteText.Clear()
            RetrieveNotes()
            LoadGrid()

        Catch exc As Exception
            HandleException(exc, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same logic as chkSystemNotes_Click, for the general checkbox.
    ''' </summary>
    Private Sub chkGeneralNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGeneralNotes.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' If all the checkboxes are off then clear the grid
            If chkSystemNotes.Checked = False AndAlso
               chkBFNotes.Checked = False AndAlso
               chkGeneralNotes.Checked = False AndAlso
               chkSoapNotes.Checked = False Then

                txtNoteText.Clear()
                ClearGrid()
                Exit Sub
            End If

            txtNoteText.Clear()
            RetrieveNotes()
            LoadGrid()

        Catch exc As Exception
            HandleException(exc, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same logic as chkSystemNotes_Click, for the breastfeeding checkbox.
    ''' </summary>
    Private Sub chkBFNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBFNotes.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' If all the checkboxes are off then clear the grid
            If chkSystemNotes.Checked = False AndAlso
               chkBFNotes.Checked = False AndAlso
               chkGeneralNotes.Checked = False AndAlso
               chkSoapNotes.Checked = False Then

                txtNoteText.Clear()
                ClearGrid()
                Exit Sub
            End If

            txtNoteText.Clear()
            RetrieveNotes()
            LoadGrid()

        Catch exc As Exception
            HandleException(exc, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the text box in step with the grid selection, and printing and full-page view read
    ''' from that text box.
    ''' </summary>
    Private Sub dgViewNotes_SelectionChanged() Handles dgViewNotes.SelectionChanged
        SetNoteText()
    End Sub

#End Region

End Class
