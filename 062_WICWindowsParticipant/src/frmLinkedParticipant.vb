' Dialog that lets a user pick a participant to link to the current one: possible mothers found by
' a child's date of birth, or possible children found by a mother's delivery date. The caller sets
' LinkType, Participant and the matching date before showing it. Load fetches candidates from the
' participant service, builds the grid's columns, and binds the list filtered to the current
' participant's household. When nothing was fetched, Load runs Verify to report why and then
' disposes the form. Show all rebinds the unfiltered list, header clicks sort it, and OK runs
' Verify again before copying the chosen row's WIC ID and date of birth back into the properties.
Imports System.ComponentModel
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Public Class frmLinkedParticipant
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Direction of the link. Load acts only on the values 1 and 2, so a LinkType left at its
    ''' default of 0 fetches nothing and the form closes itself after loading.
    ''' </summary>
    Enum LinkTypeEnum
        lteChildToMother = 1
        lteMotherToChild = 2
    End Enum

    Private mDateOfBirth As Date
    Private mStateWicId As String
    Private mDeliveryDate As Date
    Private mLinkType As LinkTypeEnum
    ''' <summary>
    ''' Candidate list as fetched. It starts as an empty list, so an unset LinkType still leaves
    ''' something to count. The grid is bound either to this list or to a filtered search of it.
    ''' </summary>
    Private mParticipantLinkItems As New ParticipantLinkItems
    ''' <summary>
    ''' Sort column and direction kept between header clicks and handed to GuiUtils.SortDataGrid on
    ''' each click.
    ''' </summary>
    Private mSortDirection As SortDirection
    Private mSortColumn As String
    Private mParticipant As WIC.Participant.Participant

    ''' <summary>
    ''' Must match the bound collection's mapping name so the table style applies. It is used again
    ''' to look up the grid columns when a header is clicked.
    ''' </summary>
    Private Const TableMappingName As String = "ParticipantLinkItems"
    Private Const StateWicIdColumnWidth As Integer = 80

    Private Const HouseholdIdColumnWidth As Integer = 80
    Private Const NameColumnWidth As Integer = 125
    ''' <summary>
    ''' A width of zero keeps the date of birth out of sight while it stays the fourth grid column,
    ''' which OK reads.
    ''' </summary>
    Private Const DateOfBirthColumnWidth As Integer = 0

    Private Const StateWicIdColumnName As String = "StateWicId"
    Private Const HouseholdIdColumnName As String = "HouseholdId"
    Private Const NameColumnName As String = "Name"
    Private Const DateOfBirthColumnName As String = "DateOfBirth"

    Private Const StateWicIdDisplayName As String = "State WIC ID"
    Private Const HouseholdIdDisplayName As String = "Household ID"
    Private Const NameDisplayName As String = "Name"
    Private Const DateOfBirthDisplayName As String = "DateOfBirth"

    ''' <summary>
    ''' Set on mouse down when the press lands on a column border, so the following mouse up does
    ''' not treat a resize as a sort click.
    ''' </summary>
    Private IsGridResize As Boolean = False

    ''' <summary>
    ''' After OK this holds the WIC ID of the selected row. It is reset to Nothing whenever a
    ''' non-empty list is bound.
    ''' </summary>
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property
    ''' <summary>
    ''' A value of Nothing means unset, and Verify reports the empty-list error only for a date that
    ''' was set. After OK this holds the chosen row's date of birth.
    ''' </summary>
    Public Property DateOfBirth() As Date
        Get
            Return mDateOfBirth
        End Get
        Set(ByVal Value As Date)
            mDateOfBirth = Value
        End Set
    End Property
    Public Property DeliveryDate() As Date
        Get
            Return mDeliveryDate
        End Get
        Set(ByVal Value As Date)
            mDeliveryDate = Value
        End Set
    End Property
    Public Property LinkType() As LinkTypeEnum
        Get
            Return mLinkType
        End Get
        Set(ByVal Value As LinkTypeEnum)
            mLinkType = Value
        End Set
    End Property
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property
    ''' <summary>
    ''' Collects each problem as a rule and throws them together as one FormVerificationException
    ''' from Finally. Callers therefore see either no exception or one carrying all rules, and the
    ''' OK path relies on that throw to stop before copying values.
    ''' </summary>
    Private Sub Verify()
        Dim aMothers As PostPartumInfants
        Dim rules As DRALENIA.BPDS.Rules
        Dim aMother As Postpartum
        Dim aRow As Integer
        Dim rm As New ResourceManager()
        Dim IsAlreadyLinked As Boolean
        Dim aLinkedMotherId As String = ""
        Dim aPostPartumsInfant As New PostPartumInfants

        rules = New DRALENIA.BPDS.Rules

        Try
            rules.Clear()
            ClearHalo()

            '-- THERE'S AT LEAST ONE ROW
            If (dgLinkedParticipants.DataSource.Count > 0) Then
                ' Only the first selected row is checked. The flag is set for either link type
                ' once a selected row is found, not just when a mother is chosen.
                Dim IsMotherSelected As Boolean = False
                '-- IS A ROW SELECTED ?
                For aRow = 0 To dgLinkedParticipants.DataSource.Count - 1 Step 1
                    If (dgLinkedParticipants.IsSelected(aRow) = True) Then
                        '-- IF A CHILD, IS ALREADY LINKED TO A MOTHER ?
                        If (LinkType = LinkTypeEnum.lteMotherToChild) Then
                            ' For a mother-to-child link, fetches the selected child's
                            ' postpartum-infant records by its WIC ID and checks each owning
                            ' postpartum. Example: a record under the current mother's other
                            ' postpartum is skipped, while a record under mother X stops the loop
                            ' with X reported as the linked mother.
                            aMothers = ServiceAgents.Instance.ParticipantServicesAgent.GetPostpartumInfants(0, "", CType(dgLinkedParticipants.DataSource, ParticipantLinkItems)(aRow).StateWicId)

                            If (Not (aMothers Is Nothing OrElse aMothers.Count <= 0)) Then
                                For Each aInfant As PostPartumInfant In aMothers
                                    aMother = ServiceAgents.Instance.ParticipantServicesAgent.GetPostpartum(aInfant.PostPartumId)
                                    If (Not (aMother Is Nothing)) Then
                                        aLinkedMotherId = aMother.StateWicId
                                        ' A record for the current mother counts as linked only
                                        ' when it is the same postpartum; another postpartum of
                                        ' hers is skipped. Any other mother counts as linked at
                                        ' once.
                                        If (aMother.StateWicId = Me.Participant.StateWicId) Then
                                            If (aMother.PostpartumId = Me.Participant.Postpartum.PostpartumId) Then
                                                IsAlreadyLinked = True
                                                Exit For
                                            End If
                                            Continue For
                                        End If
                                        IsAlreadyLinked = True
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                        IsMotherSelected = True
                        Exit For
                    End If
                Next

                ' No row is selected. The resource message gets the form's title in place of its
                ' label placeholder.
                If (IsMotherSelected = False) Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, rm.GetString(10041D).Replace("{Control Label}", Me.Text), "", CType(dgLinkedParticipants.Tag, String))
                End If

                If (IsAlreadyLinked = True) Then
                    If (aLinkedMotherId <> "") Then
                        rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, "The infant is already linked to a mother (WIC ID: " & aLinkedMotherId & "). Please verify that you selected the correct infant.", "", CType(dgLinkedParticipants.Tag, String))
                    Else
                        rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, "The infant is already linked to a mother. Please verify that you selected the correct infant.", "", CType(dgLinkedParticipants.Tag, String))
                    End If
                    ' Exit Sub still runs Finally, which throws the rule just added.
                    Exit Sub
                End If
            Else
                ' With an empty grid, an error is added for each date that was set. If neither
                ' date was set, no rule is added and Verify returns without throwing.
                If (DateOfBirth <> Nothing) Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, rm.GetString(10076D), "", CType(dgLinkedParticipants.Tag, String))
                End If
                If (DeliveryDate <> Nothing) Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, rm.GetString(10086D), "", CType(dgLinkedParticipants.Tag, String))
                End If
            End If
        Catch e As System.Net.WebException
            ' Network failures are rethrown as they are. Any other exception becomes a rule and so
            ' reaches the caller as a verification failure.
            Throw
        Catch err As Exception
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, err.Message, "", "")
        Finally

            If (rules.Count > 0) Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
            rm = Nothing
            rules = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Unbinds the grid and drops its table styles, so the style added next does not clash with an
    ''' earlier one of the same mapping name.
    ''' </summary>
    Private Sub ClearDataGrid()
        Try
            dgLinkedParticipants.DataSource = Nothing
            dgLinkedParticipants.TableStyles.Clear()
        Catch err As System.Exception
            Throw err
        End Try
    End Sub

    ''' <summary>
    ''' Defines the grid's four columns in a fixed order: WIC ID, household ID, name, date of birth.
    ''' OK reads cells by positions 0, 2 and 3, so reordering these calls changes what OK returns.
    ''' </summary>
    Private Sub AddParticipant()
        Dim tableStyle As New DataGridTableStyle
        Dim aParticipantLinkItem As New ParticipantLinkItem
        Try
            tableStyle.RowHeadersVisible = False
            tableStyle.MappingName = TableMappingName
            GuiUtils.AddColumnToTableStyle(tableStyle, StateWicIdColumnName, StateWicIdDisplayName, StateWicIdColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, HouseholdIdColumnName, HouseholdIdDisplayName, HouseholdIdColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "Name", "Name", NameColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "DateOfBirth", "DateOfBirth", DateOfBirthColumnWidth, "", HorizontalAlignment.Left, False)
            dgLinkedParticipants.TableStyles.Add(tableStyle)
            dgLinkedParticipants.AllowNavigation = False
            tableStyle = Nothing
            aParticipantLinkItem = Nothing
        Catch err As Exception
            Throw err
        End Try
    End Sub
    ''' <summary>
    ''' Fetches candidates for the link type, rebuilds the grid and binds the household-filtered
    ''' list. When the fetch returned nothing, Verify runs so its rules reach the user through
    ''' HandleException. Finally then disposes the form whether or not Verify threw.
    ''' </summary>
    Private Sub frmLinkedParticipant_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Dim closeform As Boolean
        Dim rm As New ResourceManager()
        Try
            Me.Icon = rm.GetIcon(4016D)

            If (LinkType = LinkTypeEnum.lteChildToMother) Then
                mParticipantLinkItems = ServiceAgents.Instance.ParticipantServicesAgent.GetPossibleMothers(DateOfBirth)
            ElseIf (LinkType = LinkTypeEnum.lteMotherToChild) Then
                mParticipantLinkItems = ServiceAgents.Instance.ParticipantServicesAgent.GetPossibleChildren(DeliveryDate)
            End If
            ClearDataGrid()
            AddParticipant()
            closeform = LoadParticipantLinkItems(False)

            If closeform = True Then
                Verify()
            End If
        Catch err As Exception
            HandleException(err, Me.Text)
        Finally
            rm = Nothing
            Me.Cursor = Cursors.Default
            If closeform = True Then
                Me.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Binds the grid and returns whether the form should close. The result depends only on the
    ''' unfiltered list: True when it is Nothing or empty. Example: ten candidates with none in this
    ''' household bind an empty grid but return False, so the user can still tick Show all.
    ''' </summary>
    Private Function LoadParticipantLinkItems(ByVal showAll As Boolean) As Boolean
        If (Not (mParticipantLinkItems Is Nothing)) AndAlso (mParticipantLinkItems.Count > 0) Then
            mParticipantLinkItems.Sort(NameColumnName, SortDirection.Ascending)
        End If
        dgLinkedParticipants.AllowSorting = True
        If (showAll) Then
            dgLinkedParticipants.DataSource = mParticipantLinkItems
        Else

            Dim filters As New Filters
            ' Needs Participant and its Member set, because the household value is read before the
            ' Nothing check below.
            filters.Add(New Filter(HouseholdIdColumnName, OperatorType.otEqual, mParticipant.Member.HouseholdId), ComparerType.ctAnd)

            If (mParticipantLinkItems Is Nothing) Then
                dgLinkedParticipants.DataSource = New ParticipantLinkItems
            Else
                dgLinkedParticipants.DataSource = mParticipantLinkItems.Search(filters)
            End If
        End If

        ' Selecting the first row gives Verify a selected row by default.
        If (dgLinkedParticipants.DataSource.Count > 0) Then
            dgLinkedParticipants.Select(0)
            StateWicId = Nothing
        End If

        If (Not (mParticipantLinkItems Is Nothing)) AndAlso (mParticipantLinkItems.Count <> 0) Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Rebinds with or without the household filter. The close flag returned here is ignored.
    ''' </summary>
    Private Sub chkShowAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAll.CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            LoadParticipantLinkItems(chkShowAll.Checked)
        Catch err As System.Exception
            HandleException(err, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    ''' <summary>
    ''' If Verify throws, HandleException shows the rules and DialogResult stays unset, so the
    ''' dialog remains open. Values are read by column position from the row of the current cell.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            StateWicId = CStr(dgLinkedParticipants(dgLinkedParticipants.CurrentCell.RowNumber, 0))
            Name = CStr(dgLinkedParticipants(dgLinkedParticipants.CurrentCell.RowNumber, 2))
            DateOfBirth = CDate(dgLinkedParticipants(dgLinkedParticipants.CurrentCell.RowNumber, 3))
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch err As System.Exception
            HandleException(err, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub frmLinkedParticipant_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Releases the candidate list as the form closes.
            mParticipantLinkItems = Nothing
        Catch err As System.Exception
            HandleException(err, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' A mouse up on a column header sorts the bound list by that column, passing the stored sort
    ''' column and direction. A mouse up that ends a column resize is ignored via the flag set in
    ''' MouseDown.
    ''' </summary>
    Private Sub SelectRow(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgLinkedParticipants.MouseUp
        If IsGridResize = True Then
            Exit Sub
        End If
        Dim MousePosition As New System.Drawing.Point(e.X, e.Y)
        Try
            Dim HitTestInfo As DataGrid.HitTestInfo

            HitTestInfo = (CType(sender, System.Windows.Forms.DataGrid)).HitTest(MousePosition)
            If (HitTestInfo.Type = DataGrid.HitTestType.ColumnHeader And (Not dgLinkedParticipants.DataSource Is Nothing)) Then
                ' The hit column index is mapped through the table style to the bound property
                ' name.
                GuiUtils.SortDataGrid(dgLinkedParticipants, dgLinkedParticipants.TableStyles(TableMappingName).GridColumnStyles(HitTestInfo.Column).MappingName, mSortColumn, mSortDirection)
            End If
            HitTestInfo = Nothing
        Catch err As System.Exception
            HandleException(err, Me.Text)
        Finally
            MousePosition = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Runs before MouseUp and records whether the press began on a column border. A failed hit
    ''' test clears the flag so sorting is not blocked.
    ''' </summary>
    Private Sub dgLinkedParticipants_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgLinkedParticipants.MouseDown
        Try
            Dim aHitTestInfo As DataGrid.HitTestInfo
            aHitTestInfo = dgLinkedParticipants.HitTest(e.X, e.Y)
            IsGridResize = (aHitTestInfo.Type = DataGrid.HitTestType.ColumnResize)
        Catch ex As Exception
            IsGridResize = False
        End Try
    End Sub
End Class
