' Lets staff assign and remove risk factors on a participant's certification using two grids, then
' saves the choice and its side effects. On load, reference risk factors are read from the local
' cache. They are matched on the participant's WIC status, age category, breastfeeding amounts and
' today's date. The available grid shows references not yet on the certification, and the selected
' grid shows those that are, minus entries with assignment method N or S. Add and remove edit
' mCertificationRiskFactors in memory and redraw both grids through DisplayRiskFactor, which also
' resets the high-risk checkboxes. The OK handler compares the selection with a snapshot taken at
' load, sends the risk factors to the participant service, recalculates priority, sets participant
' health fields for specific codes and saves participant and certification.
Imports System.ComponentModel
Imports System.Text

Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Security
Imports WIC.Participant
Imports WIC.Participant.Mapping
Imports WIC.Shared.Security
Imports WIC.Windows.Common
Imports WIC.Common.Enums
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.FoodInstruments

Partial Public Class frmCertificationRiskFactors
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Class Constants "
    ''' <summary>
    ''' Window title and help keyword applied by OnFormLoad; the keyword is looked up in the help
    ''' file whose path the Load handler sets.
    ''' </summary>
    Private Const FormTitle As String = "Assign Certification Risk Factors"
    Private Const HelpTopic As String = "7855"
    Private Const ParentNodeHeader As String = "Previous Certifications/Risk Factors"
    Private Const HyphenWithSpace As String = " - "
    Private Const CodeOpenBracate As String = "( "
    Private Const CodeCloseBracate As String = " )"

#End Region

#Region " Class Member Declarations "
    ''' <summary>
    ''' Reference risk factors filled by LoadRiskFactorReferences. DisplayRiskFactor takes the
    ''' available list as their complement with the certification's risk factors and the selected
    ''' list as their intersection.
    ''' </summary>
    Protected mRiskFactorReferences As New RiskFactorReferences
    ''' <summary>
    ''' Second collection filled from the same filters as mRiskFactorReferences. It is intersected
    ''' with the certification's risk factors using different flags to build
    ''' mSelectedRiskFactorsWithHRFlagFromRFRTable.
    ''' </summary>
    Protected mRiskFactorReferences2 As New RiskFactorReferences
    ''' <summary>
    ''' Risk factors on the certification being edited. Adding appends new entries with assignment
    ''' method C, and removing drops unsaved entries or marks saved ones deleted. The OK handler
    ''' sends every entry, deleted ones included.
    ''' </summary>
    Protected mCertificationRiskFactors As New RiskFactors
    Protected mAvailableRiskFactors As New RiskFactorReferences
    ''' <summary>
    ''' Full intersection of references and certification risk factors, sorted by code, including
    ''' the N and S entries that the selected grid hides. The OK handler compares it with
    ''' mOriginalSelectedRiskFactors to decide whether anything changed.
    ''' </summary>
    Protected mSelectedRiskFactors As New RiskFactorReferences
    Protected mCertificationId As Integer
    Protected mStateWicId As String
    ''' <summary>
    ''' Sort state of the available grid, handed to GuiUtils.SortDataGrid on each column-header
    ''' click.
    ''' </summary>
    Protected mSortDirection As SortDirection
    Protected mSortColumn As String
    Protected mWicStatusCode As String
    Protected mDateOfBirth As DateTime
    Protected mUtils As WIC.Common.Utilities
    Protected mParticipant As WIC.Participant.Participant
    Protected mGsControl As GsControl
    ''' <summary>
    ''' Age category found at load, or empty when none matches. It is reused in the load filters, on
    ''' newly added risk factors, by the search form and in the cache queries made on save.
    ''' </summary>
    Protected mAgeCategoryId As String = ""
    ''' <summary>
    ''' Highest breastfeeding amount over all infants, read at load and used as a cache filter and
    ''' by the search form.
    ''' </summary>
    Protected mBreastfeedingCode As String
    ''' <summary>
    ''' Row index in the available grid, set to each highlighted row while adding and to the last
    ''' index returned by a search.
    ''' </summary>
    Protected mSelectedRiskFactor As Integer    'Tracks available risk factor
    ''' <summary>
    ''' Copy of mSelectedRiskFactors taken once in the Load handler after the first display. The OK
    ''' handler and HasRF335Changed compare the current selection against it.
    ''' </summary>
    Protected mOriginalSelectedRiskFactors As RiskFactorReferences
    ''' <summary>
    ''' Intersection built from mRiskFactorReferences2. CheckHighRisk looks here for a non-deleted
    ''' high-risk entry, and SelectRiskFactor copies IsHighRisk from these onto certification
    ''' entries with the same code.
    ''' </summary>
    Protected mSelectedRiskFactorsWithHRFlagFromRFRTable As New RiskFactorReferences
#End Region

#Region " Win32 Declarations "

    ''' <summary>
    ''' user32 calls used to bring a running guide window back: OpenIcon restores it if minimized
    ''' and SetForegroundWindow activates it.
    ''' </summary>
    Public Declare Function OpenIcon Lib "user32" (ByVal hwnd As IntPtr) As Integer
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer

#End Region

    Public Property CertificationId() As Integer
        Get
            Return mCertificationId
        End Get
        Set(ByVal Value As Integer)
            mCertificationId = Value
        End Set
    End Property

    ''' <summary>
    ''' The caller supplies the certification risk factors; the form edits this collection in place
    ''' and reads it when saving.
    ''' </summary>
    Public Property CertificationRiskFactors() As RiskFactors
        Get
            Return mCertificationRiskFactors
        End Get
        Set(ByVal Value As RiskFactors)
            mCertificationRiskFactors = Value
        End Set
    End Property
    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Participant key passed to AssignRiskFactors in the OK handler, so the caller must set it
    ''' before OK is pressed.
    ''' </summary>
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property DateOfBirth() As DateTime
        Get
            Return mDateOfBirth
        End Get
        Set(ByVal Value As DateTime)
            mDateOfBirth = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form loads, because the load path reads its certification, member and
    ''' breastfeeding data. The OK handler replaces it with the object returned by SaveParticipant.
    ''' </summary>
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    ''' <summary>
    ''' Optional host control. When present, its IsRiskfactorEntered flag is set by both OK and
    ''' Cancel.
    ''' </summary>
    Public Property GsControl() As GsControl
        Get
            Return mGsControl
        End Get
        Set(ByVal Value As GsControl)
            mGsControl = Value
        End Set
    End Property

#Region " Methods "

    ''' <summary>
    ''' Adds one table style to each grid showing risk factor code and description. Each style's
    ''' mapping name is the RiskFactorReferences type name, so it applies whenever the grid's
    ''' DataSource is a collection of that type. Called once during load, before the grids are
    ''' bound.
    ''' </summary>
    Private Sub BindRiskFactorsDisplay()
        Try
            Dim tableStyle As DataGridTableStyle
            tableStyle = New DataGridTableStyle

            tableStyle.RowHeadersVisible = False
            tableStyle.MappingName = GetType(RiskFactorReferences).Name
            GuiUtils.AddColumnToTableStyle(tableStyle, "RiskFactorCode", "Risk Factor", 97, "", System.Windows.Forms.HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "Description", "Description", 286, "", System.Windows.Forms.HorizontalAlignment.Left, False)

            dgAvailableRisk.TableStyles.Add(tableStyle)
            dgAvailableRisk.AllowSorting = True

            tableStyle = New DataGridTableStyle
            tableStyle.RowHeadersVisible = False
            tableStyle.MappingName = GetType(RiskFactorReferences).Name
            GuiUtils.AddColumnToTableStyle(tableStyle, "RiskFactorCode", "Risk Factor", 100, "", System.Windows.Forms.HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "Description", "Description", 289, "", System.Windows.Forms.HorizontalAlignment.Left, False)

            dgSelectedRisk.TableStyles.Add(tableStyle)
            dgSelectedRisk.AllowSorting = True


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sorts mRiskFactorReferences by PriorityCode in place and returns the first entry's code as
    ''' an integer, so the list must hold at least one entry.
    ''' </summary>
    Private Function GetMaximumPriority() As Integer
        If Not mRiskFactorReferences Is Nothing Then
            mRiskFactorReferences.Sort("PriorityCode")
            Return CInt(mRiskFactorReferences(0).PriorityCode)
        End If
    End Function

    ''' <summary>
    ''' Sets which high-risk checkbox is usable. Staff without Update permission on
    ''' FixSystemAssignedHighRiskOverride can never resolve. Otherwise, when either list holds
    ''' entries, a non-deleted high-risk entry in either one enables resolving and locks the manual
    ''' high-risk checkbox.
    ''' </summary>
    Private Sub CheckHighRisk()
        Try
            If Not ApplicationManager.CurrentStaffMember.HasPermission( _
                AccessLevelTypeEnum.Update, FeatureTypeEnum.FixSystemAssignedHighRiskOverride) Then
                Me.chkResolveHighRisk.Enabled = False
            ElseIf (Me.mSelectedRiskFactorsWithHRFlagFromRFRTable.Count > 0 _
            Or Me.mCertificationRiskFactors.Count > 0) Then
                ' Default when entries exist but none is high risk: the manual flag is editable
                ' and resolving is blocked. The two loops below reverse this on the first
                ' high-risk hit.
                Me.chkResolveHighRisk.Enabled = False
                Me.chkHighRisk.Enabled = True
                For i As Integer = 0 To Me.mCertificationRiskFactors.Count - 1
                    If Not mCertificationRiskFactors.Item(i).IsDeleted And _
                        Me.mCertificationRiskFactors.Item(i).IsHighRisk Then
                        Me.chkResolveHighRisk.Enabled = True
                        Me.chkHighRisk.Enabled = False
                        Exit For
                    End If
                Next
                For i As Integer = 0 To Me.mSelectedRiskFactorsWithHRFlagFromRFRTable.Count - 1
                    If Not mSelectedRiskFactorsWithHRFlagFromRFRTable.Item(i).IsDeleted And _
                        Me.mSelectedRiskFactorsWithHRFlagFromRFRTable.Item(i).IsHighRisk Then
                        Me.chkResolveHighRisk.Enabled = True
                        Me.chkHighRisk.Enabled = False
                        Exit For
                    End If
                Next
            Else
                Me.chkResolveHighRisk.Enabled = False
            End If
            ' The manual checkbox mirrors the member's stored flag whatever its enabled state.
            chkHighRisk.Checked = mParticipant.Member.IsHighRisk

            ' Clears a check left on a disabled resolve box. The Load handler sets this box from
            ' the certification after its own call here, so at load the stored value wins.
            If Not Me.chkResolveHighRisk.Enabled AndAlso _
                Me.chkResolveHighRisk.Checked Then
                Me.chkResolveHighRisk.Checked = False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes both grid lists from mRiskFactorReferences and mCertificationRiskFactors and
    ''' rebinds the grids. It is called at load and after every add or remove, so the grids follow
    ''' the in-memory certification list.
    ''' </summary>
    Private Sub DisplayRiskFactor()
        Try
            Initialize()
            ' Available Risk Factors = All RFR - CertRFs
            mAvailableRiskFactors = mRiskFactorReferences.GetComplement(mCertificationRiskFactors)

            ' A fresh BindingContext drops the old currency manager, so the grid starts the new
            ' list without a leftover position or selection.
            dgAvailableRisk.BindingContext = New BindingContext()
            dgAvailableRisk.DataSource = mAvailableRiskFactors

            ' mSelectedRiskFactors is replaced by a new collection on each call; the snapshot
            ' built in the Load handler is a separate collection and keeps its contents.
            mSelectedRiskFactors = mRiskFactorReferences.GetIntersection(mCertificationRiskFactors, True, False)
            mSelectedRiskFactorsWithHRFlagFromRFRTable = mRiskFactorReferences2.GetIntersection(mCertificationRiskFactors, False, False)

            Dim isCertUsingDefaultRF As Boolean = False
            Dim mSelectedRiskFactorsWithoutCustomRiskfactors As New RiskFactorReferences
            'Following loop filters Selected risk factor which are default risk factor  risk factors.
            For Each selectedRiskFactor As RiskFactorReference In mSelectedRiskFactors
                ' Entries with assignment method N or S stay in mSelectedRiskFactors but are left
                ' out of the selected grid, so they cannot be picked there for removal. Example:
                ' three matches with methods C, S and N leave one row in the grid.
                If Not (selectedRiskFactor.AssignmentMethod = "N" Or selectedRiskFactor.AssignmentMethod = "S") Then
                    mSelectedRiskFactorsWithoutCustomRiskfactors.Add(selectedRiskFactor)
                End If
                If selectedRiskFactor.AssignmentMethod = "C" AndAlso selectedRiskFactor.IsHighRisk Then
                    isCertUsingDefaultRF = True
                End If
            Next
            ' The sort runs after the grid's copy is built, so the grid keeps the intersection's
            ' order while mSelectedRiskFactors is ordered by code.
            mSelectedRiskFactors.Sort("RiskFactorCode")

            dgSelectedRisk.BindingContext = New BindingContext()
            dgSelectedRisk.DataSource = mSelectedRiskFactorsWithoutCustomRiskfactors
            ' The high-risk checkboxes depend on the lists just rebuilt, so this call must come
            ' after them.
            Me.CheckHighRisk()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Disables add and remove; the grids' selection handlers enable them again when a row becomes
    ''' current.
    ''' </summary>
    Private Sub Initialize()
        Try
            umeAddRiskFactors.Enabled = False
            umeRemoveRiskFactors.Enabled = False
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fills both reference collections from the local cache with the same filters. It matches WIC
    ''' status and age category from the certification when it has a status, else from the member.
    ''' It also requires assignment method not S, the two highest breastfeeding amounts over all
    ''' infants, and EffectiveDate &lt;= today &lt;= ExpirationDate. Overridable so a derived form
    ''' can load a different set.
    ''' </summary>
    Public Overridable Sub LoadRiskFactorReferences()
        Dim ageCat As AgeCategory
        Dim filtersSelect As Filters = New Filters
        Dim breastfeedingAmount1 As String
        Dim localRefData As LocalReferenceData
        Dim filtersCertRFs As Filters = New Filters

        'alter to pull based on certification status code (and age)
        If Me.Participant.Certification.WicStatusCode <> "" Then
            filtersSelect.Add(New Filter("WicStatus", OperatorType.Equal, Me.Participant.Certification.WicStatusCode), ComparerType.And)
            ageCat = ParticipantUtils.GetAgeCategory(Me.Participant.Certification.WicStatusCode, Me.Participant.Member.DateOfBirth)
        Else
            filtersSelect.Add(New Filter("WicStatus", OperatorType.Equal, Me.Participant.Member.WicStatusCode), ComparerType.And)
            ageCat = ParticipantUtils.GetAgeCategory(Me.Participant.Member.WicStatusCode, Me.Participant.Member.DateOfBirth)
        End If

        ' With no age category the filter compares against an empty string rather than Nothing.
        If ageCat IsNot Nothing Then
            mAgeCategoryId = ageCat.AgeCategoryId
        Else
            mAgeCategoryId = String.Empty
        End If

        mBreastfeedingCode = Me.Participant.GetMaximumBreastfeedingAmountOfAllInfants()
        breastfeedingAmount1 = Me.Participant.GetSecondHighestBreastfeedingAmountOfAllInfants

        '  add filter to get only those risk factors related to the risk factor
        filtersSelect.Add(New Filter("AgeCategoryId", OperatorType.Equal, mAgeCategoryId), ComparerType.And)
        ' S entries are never loaded, so they cannot appear in the available grid or be added from
        ' it.
        filtersSelect.Add(New Filter("AssignmentMethod", OperatorType.NotEqual, "S"), ComparerType.And)

        filtersSelect.Add(New Filter("AmountBreastfeeding", OperatorType.Equal, mBreastfeedingCode), ComparerType.And)
        filtersSelect.Add(New Filter("AmountBreastfeeding2", OperatorType.Equal, breastfeedingAmount1), ComparerType.And)

        ' Bug# 24933  CPROD 1306
        ' for the issue EffectiveDate<= today <= ExpirationDate
        filtersSelect.Add(New Filter("EffectiveDate", OperatorType.LessOrEqual, Date.Today), ComparerType.And)
        filtersSelect.Add(New Filter("ExpirationDate", OperatorType.GreaterOrEqual, Date.Today), ComparerType.And)

        ' get the risk factors from the cache based on age and WIC status 
        localRefData = New LocalReferenceData()
        ' Two separate collections are filled from identical filters, one for the grids and one
        ' for the high-risk flags.
        localRefData.GetData(LocalReferenceData.TableEnum.RiskFactorReference, RiskFactorReferenceMapping.GetMappings, mRiskFactorReferences, filtersSelect, False)

        localRefData.GetData(LocalReferenceData.TableEnum.RiskFactorReference, RiskFactorReferenceMapping.GetMappings, mRiskFactorReferences2, filtersSelect, False)

        ' for infant only
        If Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant Then
            ' For infants with no breastfeeding amount recorded, the user is told to enter it in
            ' Health Information; loading has already run with that empty amount as a filter.
            If (mBreastfeedingCode Is Nothing OrElse mBreastfeedingCode.Trim.Length = 0) Then
                Dim ss As String = "There are no risk factors to display.  Please go to Health Information and select Amount of Breastfeeding"
                MsgBox(ss)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Sets the title and help keyword; overridable so derived forms can change both.
    ''' </summary>
    Protected Overridable Sub OnFormLoad()
        ' set the index title
        Me.Text = FormTitle

        ' set the help topic
        HelpProvider1.SetHelpKeyword(Me, HelpTopic)

    End Sub
#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Order matters here. References must be loaded before binding and display, and display must
    ''' run before mSelectedRiskFactors is copied into the snapshot. The resolve checkbox is set
    ''' from the certification after CheckHighRisk, so a stored resolution shows even on a disabled
    ''' box. Any failure goes to HandleException and leaves the form open.
    ''' </summary>
    Private Sub frmCertificationRiskFactors_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        '**************Help File Integration*********
        '****************************************
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\" & "Clinic.chm"
        '****************************************
        Dim resources As New ResourceManager
        Dim selectedReference As RiskFactorReference

        Try
            OnFormLoad()
            umeAddRiskFactors.Enabled = False
            umeRemoveRiskFactors.Enabled = False


            Icon = resources.GetIcon(4005D)
            umeAddRiskFactors.Appearance.Image = resources.GetImage(21D)
            umeRemoveRiskFactors.Appearance.Image = resources.GetImage(22D)

            ' Sets risk factors
            Me.LoadRiskFactorReferences()
            BindRiskFactorsDisplay()
            DisplayRiskFactor()
            ' Items are copied into a new collection, so later reassignments of
            ' mSelectedRiskFactors by DisplayRiskFactor leave this snapshot as it was at load.
            mOriginalSelectedRiskFactors = New RiskFactorReferences
            For Each selectedReference In mSelectedRiskFactors
                mOriginalSelectedRiskFactors.Add(selectedReference)
            Next

            ' The previous-certifications control is created here, given the participant, and
            ' docked to fill its group box.
            CtlRiskFactors = New ctlRiskFactors
            CtlRiskFactors.Participant = mParticipant
            grpPrevCertsRiskFactors.Controls.Add(CtlRiskFactors)
            CtlRiskFactors.Dock = DockStyle.Fill

            Me.CheckHighRisk()

            ' ResolveHighRisk is a string code: only 3 shows the box checked, and any other value,
            ' including 2 or empty, leaves it unchecked.
            If mParticipant.Certification.ResolveHighRisk = "3" Then
                chkResolveHighRisk.Checked = True
            Else
                chkResolveHighRisk.Checked = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resources = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closes without saving, but still sets the host control's IsRiskfactorEntered flag as OK
    ''' does. Edits already made to mCertificationRiskFactors are not undone here.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        If mGsControl IsNot Nothing Then
            mGsControl.IsRiskfactorEntered = True
        End If
        Dispose()
    End Sub

    ''' <summary>
    ''' Adds each highlighted row of the available grid to mCertificationRiskFactors as a new entry
    ''' with assignment method C. The grids are rebound only after the loop, so row indexes read
    ''' from the grid stay valid while several rows are added.
    ''' </summary>
    Private Sub SelectRiskFactor(ByVal sender As Object, ByVal e As EventArgs) Handles umeAddRiskFactors.Click
        Cursor = Cursors.WaitCursor
        Dim resources As New ResourceManager

        Try
            ' Adding needs Create permission on health info and removing needs Update. A refusal
            ' shows a resource message and changes nothing.
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.UpdateHealthInfo) Then
                MsgBox(resources.GetString(5019D), MsgBoxStyle.Exclamation, Me.Text)
                Return
            End If

            Dim rowIndex As Integer
            ' CurrentRowIndex is -1 when the grid has no current row, and then nothing is added.
            If (dgAvailableRisk.CurrentRowIndex >= 0) Then
                For rowIndex = 0 To mAvailableRiskFactors.Count - 1
                    If dgAvailableRisk.IsSelected(rowIndex) Then
                        Dim crf As New RiskFactor

                        mSelectedRiskFactor = rowIndex
                        With crf
                            ' IsSelected and the grid indexer both use grid row numbers, so the
                            ' code read from column 0 is the one on the highlighted row.
                            .RiskFactorCode = CStr(CType(dgAvailableRisk(mSelectedRiskFactor, 0), String))
                            .IsDeleted = False
                            .AssignmentMethod = "C"
                            ' Status comes from the certification unless it is blank after
                            ' trimming, then from the member, as in LoadRiskFactorReferences.
                            If Me.Participant.Certification.WicStatusCode.Trim.Length > 0 Then
                                .WicStatusCode = Me.Participant.Certification.WicStatusCode
                            Else
                                .WicStatusCode = Me.Participant.Member.WicStatusCode
                            End If
                            .AgeCategoryId = mAgeCategoryId
                            .AmountBreastfeeding = Me.Participant.GetMaximumBreastfeedingAmountOfAllInfants()
                            .AmountBreastfeeding2 = Me.Participant.GetSecondHighestBreastfeedingAmountOfAllInfants()
                        End With

                        mCertificationRiskFactors.Add(crf)
                        ' The list is resorted by code after each addition.
                        mCertificationRiskFactors.Sort("RiskFactorCode")
                        crf = Nothing

                    End If
                Next
                ' The rebuild runs first so mSelectedRiskFactorsWithHRFlagFromRFRTable includes
                ' the new codes. Each certification entry with a matching code then takes that
                ' reference's IsHighRisk. Example: adding a code whose reference is high risk sets
                ' the new entry's IsHighRisk True before it is sent on save.
                DisplayRiskFactor()
                For rowIndex = 0 To Me.mSelectedRiskFactorsWithHRFlagFromRFRTable.Count - 1
                    For index As Integer = 0 To mCertificationRiskFactors.Count - 1
                        If mSelectedRiskFactorsWithHRFlagFromRFRTable.Item(rowIndex).RiskFactorCode = mCertificationRiskFactors.Item(index).RiskFactorCode Then
                            mCertificationRiskFactors.Item(index).IsHighRisk = mSelectedRiskFactorsWithHRFlagFromRFRTable.Item(rowIndex).IsHighRisk
                        End If
                    Next
                Next

            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resources = Nothing
            Cursor = Cursors.Default
            btnOK.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Removes the current row of the selected grid from the certification, needing Update
    ''' permission on health info. Only the first certification entry with that code is touched. An
    ''' unsaved entry is removed from the list, and a saved one is flagged IsDeleted so the save
    ''' still sends it.
    ''' </summary>
    Private Sub UnselectRiskFactor(ByVal sender As Object, ByVal e As EventArgs) Handles umeRemoveRiskFactors.Click
        Cursor = Cursors.WaitCursor
        Dim resources As New ResourceManager

        Try
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.UpdateHealthInfo) Then
                MsgBox(resources.GetString(5019D), MsgBoxStyle.Exclamation, Me.Text)
                Return
            End If

            Dim counter As Integer
            Dim index As Integer

            If dgSelectedRisk.CurrentRowIndex >= 0 Then
                index = dgSelectedRisk.CurrentCell.RowNumber
                For counter = 0 To mCertificationRiskFactors.Count - 1
                    ' The code is read from column 0 of the current grid row, so the match is by
                    ' code, not by position in mCertificationRiskFactors.
                    If mCertificationRiskFactors.Item(counter).RiskFactorCode = CStr(CType(dgSelectedRisk(index, 0), String)) Then
                        If mCertificationRiskFactors.Item(counter).IsNew Then
                            mCertificationRiskFactors.RemoveAt(counter)
                        Else
                            mCertificationRiskFactors.Item(counter).IsDeleted = True
                        End If
                        Exit For
                    End If
                Next
                DisplayRiskFactor()

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resources = Nothing
            Cursor = Cursors.Default
            btnOK.Focus()
            ' Runs even after an error or a refused permission, keeping remove disabled once the
            ' selected grid is empty.
            If dgSelectedRisk.RowCount = 0 Then
                umeRemoveRiskFactors.Enabled = False
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Clears highlights in the available grid and opens the search form on the current available
    ''' list. It then highlights every index the form returns and scrolls to the last one.
    ''' SearchedRiskFactorIndex of -1 means nothing was found, and the grid stays cleared.
    ''' </summary>
    Private Sub SearchForRiskFactors(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        Cursor = Cursors.WaitCursor
        Dim frmSearch As New frmRiskFactorSearch

        Try
            Dim index As Integer
            Dim index2 As Integer
            Dim index3 As Integer
            ' removes all highlights
            For index = 0 To Me.BindingContext(dgAvailableRisk.DataSource, dgAvailableRisk.DataMember).Count - 1
                If dgAvailableRisk.IsSelected(index) Then
                    dgAvailableRisk.UnSelect(index)
                End If
            Next

            frmSearch.RiskFactorReferences = mAvailableRiskFactors
            frmSearch.WicStatusCode = Me.Participant.Certification.WicStatusCode
            frmSearch.AgeCategoryId = mAgeCategoryId
            frmSearch.BreastfeedingCode = mBreastfeedingCode
            ' Any dialog result other than OK leaves the grid with no highlights.
            If frmSearch.ShowDialog() = DialogResult.OK Then
                index2 = dgAvailableRisk.CurrentCell.RowNumber
                If frmSearch.SearchedRiskFactorIndex <> -1 Then
                    dgAvailableRisk.UnSelect(dgAvailableRisk.CurrentCell.RowNumber)
                    ' Rebinding drops the old position before the found rows are highlighted.
                    dgAvailableRisk.BindingContext = New BindingContext()
                    dgAvailableRisk.Refresh()
                    With frmSearch
                        For index3 = 0 To .SearchedRiskFactorIndexes.Count - 1
                            .SearchedRiskFactorIndex = CInt(.SearchedRiskFactorIndexes.Item(index3))
                            dgAvailableRisk.Select(.SearchedRiskFactorIndex)
                        Next
                    End With
                    ' After the loop SearchedRiskFactorIndex holds the last returned index, which
                    ' is the row scrolled to and remembered in mSelectedRiskFactor.
                    dgAvailableRisk.ScrollToRow(frmSearch.SearchedRiskFactorIndex)
                    mSelectedRiskFactor = frmSearch.SearchedRiskFactorIndex
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' The search dialog is disposed on every path, errors included.
            frmSearch.Dispose()
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens a risk factor guide workbook in Excel, chosen by the member's WIC status with one
    ''' suffix per status and plain .xls otherwise. The started process id is kept in a Static local
    ''' that lasts as long as this form instance. A second click therefore brings the same window
    ''' forward instead of starting another Excel.
    ''' </summary>
    Private Sub ShowRiskFactorDetailGuide(ByVal sender As Object, ByVal e As EventArgs) Handles btnRiskFactorsDetailsGuide.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim workBook As String = "..\Templates\RiskFactorGuide"
            Dim proc As Process
            Dim result As Long
            Dim guideHwnd As Long

            Static guideWindows As Integer

            'Figure out which workbook to open depending on participant type
            Select Case mParticipant.Member.WicStatusCode
                Case WIC.Common.Enums.WicStatusCode.Infant
                    workBook &= "_Infant.xls"
                Case WIC.Common.Enums.WicStatusCode.Pregnant
                    workBook &= "_Pregnant.xls"
                Case WIC.Common.Enums.WicStatusCode.BreastFeeding
                    workBook &= "_BF.xls"
                Case WIC.Common.Enums.WicStatusCode.NonBreastFeeding
                    workBook &= "_NBF.xls"
                Case WIC.Common.Enums.WicStatusCode.Child
                    workBook &= "_Child.xls"
                Case Else
                    workBook &= ".xls"
            End Select

            'Check if previous started app is still running to activate again
            If guideWindows > 0 Then
                ' GetProcessById throws when the process is no longer running, and the catch then
                ' starts a fresh Excel. A start that returns False resets the id to 0, so the next
                ' click starts again.
                Try
                    proc = Process.GetProcessById(guideWindows)
                    guideHwnd = proc.MainWindowHandle.ToInt32
                    result = OpenIcon(guideHwnd)
                    result = SetForegroundWindow(guideHwnd)
                Catch ex As Exception
                    'Window has already been closed
                    proc = New Process
                    proc.StartInfo.FileName = "EXCEL.EXE"
                    proc.StartInfo.Arguments = workBook
                    If proc.Start() = True Then
                        guideWindows = proc.Id
                    Else
                        guideWindows = 0
                    End If
                End Try
            Else
                proc = New Process
                proc.StartInfo.FileName = "EXCEL.EXE"
                proc.StartInfo.Arguments = workBook
                If proc.Start() = True Then
                    guideWindows = proc.Id
                Else
                    guideWindows = 0
                End If
            End If


            Exit Sub

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Handles OK in a fixed order. It first resolves or un-resolves system-assigned high risk
    ''' after confirmation and syncs the member's high-risk flag. If the selection differs from the
    ''' load snapshot, it sends all certification risk factors, recalculates priority and sets
    ''' health fields. It then saves participant and certification as flagged, informs the host
    ''' control, may recreate food prescriptions, and closes with OK.
    ''' </summary>
    Private Sub SaveCertificationRiskFactors(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim updateParticipant As Boolean = False  'Procedure will determine whether participant needs to be saved.  We save the Participant object once below using ParticipantServicesAgent().SaveParticipant
            Dim updateCert As Boolean = False  'Indicates that the OK clicker has decided to resolve a system-assigned High Risk and triggers the upcoming cert to be updated and withthe resolution date flagged as today
            ' One flag per risk factor code that drives a participant health field. Each becomes
            ' True only when a non-deleted certification entry carries that code.
            Dim firstRiskFactorAssigned As Boolean = False
            Dim secondRiskFactorAssigned As Boolean = False
            Dim thirdRiskFactorAssigned As Boolean = False
            Dim eighthRiskFactorAssigned As Boolean = False
            Dim tenthRiskFactorAssigned As Boolean = False
            Dim thirteenthRiskFactorAssigned As Boolean = False
            Dim fiftythreeRiskFactorAssigned As Boolean = False
            Dim hundredFiveRiskFactorAsssigned As Boolean = False

            'if previously assigned high risk cert value of resolve high risk is equal to 2
            'and the user has checked the resolve High Risk designation checkbox
            'enable the save and sets the variable updatecert = true the risk factor to true
            If mParticipant.Certification.ResolveHighRisk = "2" AndAlso chkResolveHighRisk.Checked Then
                ' Confirming moves the code from 2 to 3 and immediately saves a protected system
                ' health note naming the current user. The note is already stored even if a later
                ' step fails.
                If MessageBox.Show("Are you sure you want to resolve the system assigned high risk designations for the current certification?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    mParticipant.Certification.ResolveHighRisk = "3"
                    updateCert = True
                    Dim noteParticipant As New WIC.Participant.HealthNote
                    Dim createUser As New WIC.Security.UserProfile
                    Dim notetext As New StringBuilder
                    Dim authentManager As New AuthenticationManager

                    createUser = ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(authentManager.CurrentUser.UserId)
                    ' The name is built as first name, then the middle initial with a period when
                    ' present, then last name, for example First M. Last.
                    notetext.Append(createUser.FirstName)
                    If createUser.MiddleInitial <> String.Empty Then
                        notetext.Append(" ")
                        notetext.Append(createUser.MiddleInitial)
                        notetext.Append(".")
                    End If
                    notetext.Append(" ")
                    notetext.Append(createUser.LastName)
                    createUser = Nothing

                    With noteParticipant
                        .StateWicId = mParticipant.StateWicId
                        .TypeCode = "1"

                        ' The note subject is HR only when the business rule for note subjects is
                        ' on; otherwise it is empty.
                        If BusinessRules.IncludeNotesSubject Then
                            .NoteSubjectID = "HR"
                        Else
                            .NoteSubjectID = ""
                        End If

                        .IsSystemNote = True
                        .ApplicationAreaCode = "6"
                        .UpdateRecordCode = "N"
                        .CreateUserId = authentManager.CurrentUser.UserId
                        .CreateDate = System.DateTime.Now
                        .IsProtected = True
                        .Text = "System assigned high risk resolved by " & notetext.ToString & " on " & System.DateTime.Now.ToString
                    End With
                    ServiceAgents.Instance.ParticipantServicesAgent.SaveHealthNote(noteParticipant)
                Else
                    ' Returning here skips every save and leaves the dialog open.
                    Return
                End If
            End If

            ' The reverse case: a stored 3 with the box now unchecked goes back to 2 after
            ' confirmation. The two prompts cannot both appear in one click, since one needs the
            ' box checked and the other unchecked.
            If mParticipant.Certification.ResolveHighRisk = "3" AndAlso Me.chkResolveHighRisk.Checked = False Then
                If MessageBox.Show("Are you sure you want to undo the resolution of the system assigned high risk designations for the current certification?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    mParticipant.Certification.ResolveHighRisk = "2"
                    updateCert = True
                Else
                    Return
                End If
            End If

            ' The participant is saved for this flag only when the checkbox differs from the
            ' member's value, unless the risk factor block below forces a save anyway.
            If chkHighRisk.Checked AndAlso Not mParticipant.Member.IsHighRisk Then
                mParticipant.Member.IsHighRisk = True
                updateParticipant = True
            ElseIf Not chkHighRisk.Checked AndAlso mParticipant.Member.IsHighRisk Then
                mParticipant.Member.IsHighRisk = False
                updateParticipant = True
            End If

            ' Counts are compared first, then complements in both directions, so any added or
            ' removed code runs the save block. An unchanged selection skips it entirely.
            If mOriginalSelectedRiskFactors.Count <> mSelectedRiskFactors.Count _
                OrElse mOriginalSelectedRiskFactors.GetComplement(mSelectedRiskFactors).Count <> 0 _
                OrElse mSelectedRiskFactors.GetComplement(mOriginalSelectedRiskFactors).Count <> 0 Then

                Dim assignedRiskFactors As RiskFactorReferences
                assignedRiskFactors = New RiskFactorReferences
                Dim riskFactorRef As RiskFactorReference

                Dim rfc As RiskFactor
                Dim breastfeedingCode2 As String
                Dim cachedRiskFactors As RiskFactorReferences
                Dim mName As String

                ' Every certification entry is sent, deleted ones included, so the service sees
                ' the removals.
                For Each rfc In mCertificationRiskFactors

                    ' The amount is compared as a string: 1, 2, 4 and 5 are kept, and anything
                    ' else becomes 4. Example: 3 fails the not-equal-3 test and becomes 4, and an
                    ' empty or Nothing value fails the >= 1 test and also becomes 4.
                    breastfeedingCode2 = mParticipant.GetMaximumBreastfeedingAmountOfAllInfants

                    If (breastfeedingCode2 >= "1" AndAlso breastfeedingCode2 <= "5") _
                    AndAlso (Not breastfeedingCode2 = "3") Then

                        ' NO-OP

                    Else
                        breastfeedingCode2 = "4"
                    End If

                    ' Each entry's priority is looked up in the cache by its code, the member's
                    ' WIC status, the age category and the adjusted breastfeeding amount.
                    Dim riskFactorFilters As Filters = New Filters()
                    riskFactorFilters.Add(New Filter("RiskFactorID", OperatorType.Equal, rfc.RiskFactorCode), ComparerType.And)
                    riskFactorFilters.Add(New Filter("WicStatus", OperatorType.Equal, mParticipant.Member.WicStatusCode), ComparerType.And)
                    riskFactorFilters.Add(New Filter("AgeCategoryID", OperatorType.Equal, mAgeCategoryId), ComparerType.And)
                    riskFactorFilters.Add(New Filter("AmountBreastfeeding", OperatorType.Equal, breastfeedingCode2), ComparerType.And)

                    Dim localRefData As LocalReferenceData = New LocalReferenceData()

                    cachedRiskFactors = New RiskFactorReferences()
                    localRefData.GetData(LocalReferenceData.TableEnum.RiskFactorReference, RiskFactorReferenceMapping.GetMappings(), cachedRiskFactors, riskFactorFilters, False)

                    ' Priority defaults to 7 when the cache has no match, and any value outside 1
                    ' to 7 by string comparison also becomes 7. Example: a cached 0 or an empty
                    ' code compares below 1 and is replaced; a cached 4 is kept.
                    mName = "7"
                    If Not cachedRiskFactors Is Nothing AndAlso cachedRiskFactors.Count > 0 Then
                        mName = CStr(cachedRiskFactors.Item(0).PriorityCode)
                    End If

                    ' set to default risk factor
                    ' if RFR is null
                    If (mName < "1" Or mName > "7") Then
                        mName = "7"
                    End If

                    ' set the riskfactor reference
                    riskFactorRef = New RiskFactorReference
                    With riskFactorRef
                        .RiskFactorCode = rfc.RiskFactorCode
                        .IsDeleted = rfc.IsDeleted

                        ' Deleted entries carry only the code and the IsDeleted flag. The other
                        ' fields and the code flags are set only for kept entries, so removing 335
                        ' leaves eighthRiskFactorAssigned False.
                        If Not .IsDeleted Then
                            .IsHighRisk = rfc.IsHighRisk
                            .IsCpaAssigned = True
                            .WicStatusCode = rfc.WicStatusCode
                            .AgeCategoryCode = rfc.AgeCategoryId
                            .AssignmentMethod = rfc.AssignmentMethod
                            .PriorityCode = mName
                            .AmountBreastfeeding = breastfeedingCode2
                            .AmountBreastfeeding2 = mParticipant.GetSecondHighestBreastfeedingAmountOfAllInfants

                            If .RiskFactorCode = "302" Then
                                firstRiskFactorAssigned = True
                            End If

                            If .RiskFactorCode = "303" Then
                                secondRiskFactorAssigned = True
                            End If

                            If .RiskFactorCode = "304" Then
                                thirdRiskFactorAssigned = True
                            End If

                            If .RiskFactorCode = "335" Then
                                eighthRiskFactorAssigned = True
                            End If

                            If .RiskFactorCode = "343" Then
                                tenthRiskFactorAssigned = True
                            End If

                            If .RiskFactorCode = "345" Then
                                thirteenthRiskFactorAssigned = True
                            End If


                            If .RiskFactorCode = "601" Then
                                fiftythreeRiskFactorAssigned = True
                            End If

                            If .RiskFactorCode = "332" Then
                                hundredFiveRiskFactorAsssigned = True
                            End If
                        End If
                    End With

                    assignedRiskFactors.Add(riskFactorRef)
                Next


                'Commit changes of selected Risk Factors
                ServiceAgents.Instance.ParticipantServicesAgent.AssignRiskFactors(StateWicId, assignedRiskFactors)

                ' Update Cert PriorityCode based on new risk factors
                If mParticipant.Certification IsNot Nothing Then
                    ' Priority recalculation: references for the member's status and age category
                    ' are intersected with the certification risk factors fetched from the service
                    ' after AssignRiskFactors. The result is sorted by PriorityCode and the first
                    ' entry's code is taken, with 6 when nothing matches.
                    Dim maxPriorityCode As Integer = 6
                    Dim localCertRFs As RiskFactorReferences = New RiskFactorReferences
                    Dim localRefData As LocalReferenceData = New LocalReferenceData
                    Dim localFilters As Filters = New Filters()

                    localFilters.Add(New Filter("WicStatus", OperatorType.Equal, mParticipant.Member.WicStatusCode), ComparerType.And)
                    localFilters.Add(New Filter("AgeCategoryId", OperatorType.Equal, mAgeCategoryId), ComparerType.And)

                    localRefData.GetData(LocalReferenceData.TableEnum.RiskFactorReference, RiskFactorReferenceMapping.GetMappings(), localCertRFs, localFilters, False)

                    Dim staticCertRFs As RiskFactorReferences
                    staticCertRFs = localCertRFs.GetIntersection(ServiceAgents.Instance.ParticipantServicesAgent.GetCertificationRiskFactors(mParticipant.Certification.CertificationId), False, True)
                    staticCertRFs.Sort("PriorityCode")

                    If staticCertRFs.Count > 0 Then
                        maxPriorityCode = CInt(staticCertRFs(0).PriorityCode)
                    End If

                    ' An empty assigned priority is first set to 6.
                    If Me.Participant.Certification.AssignedPriorityCode = "" Then
                        Me.Participant.Certification.AssignedPriorityCode = "6"
                    End If

                    ' AssignedPriorityCode is a string compared with an integer, so it is
                    ' converted to a number. It is replaced unless it is already lower than
                    ' maxPriorityCode. Example: assigned 4 with a first entry of 2 becomes 2,
                    ' while assigned 1 with 2 stays 1.
                    If maxPriorityCode > 0 AndAlso Not Me.Participant.Certification.AssignedPriorityCode < maxPriorityCode Then
                        Me.Participant.Certification.AssignedPriorityCode = CStr(maxPriorityCode)
                    End If

                    ' Which health fields follow the risk factors depends on certification status.
                    ' Pregnant updates all eight codes, breastfeeding and non-breastfeeding all
                    ' but 302, infant and child only 343 and 345, and other statuses none.
                    If Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant Then
                        Assign302(firstRiskFactorAssigned)

                        Assign303(secondRiskFactorAssigned)

                        Assign304(thirdRiskFactorAssigned)

                        Assign335(eighthRiskFactorAssigned)

                        Assign343(tenthRiskFactorAssigned)

                        Assign345(thirteenthRiskFactorAssigned)

                        Assign601(fiftythreeRiskFactorAssigned)

                        Assign332(hundredFiveRiskFactorAsssigned)

                    ElseIf Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding _
                      OrElse Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding Then
                        Assign303(secondRiskFactorAssigned)

                        Assign304(thirdRiskFactorAssigned)

                        Assign335(eighthRiskFactorAssigned)

                        Assign343(tenthRiskFactorAssigned)

                        Assign345(thirteenthRiskFactorAssigned)

                        Assign601(fiftythreeRiskFactorAssigned)

                        Assign332(hundredFiveRiskFactorAsssigned)

                    ElseIf Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant _
                      OrElse Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child Then

                        Assign343(tenthRiskFactorAssigned)

                        Assign345(thirteenthRiskFactorAssigned)
                    End If

                    ' Bug 22535 - updateCert might not be true here if system
                    ' assigned high risk resolved button is from yes to no,
                    ' but Assign###() will updated cert since changed
                    ' risk factors. (UI)
                    updateCert = True
                End If
                ' Any selection change forces a participant save, so the health fields set by the
                ' Assign methods are stored along with the certification save set just above.
                updateParticipant = True
            End If

            If updateParticipant Then
                ' Data is compacted before saving, and the participant returned by the service
                ' replaces the local one, so later steps read the saved state.
                mParticipant.CompactData()
                'Return the updated Participant if needed
                mParticipant = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(mParticipant)
            End If

            ' The certification is saved from the participant just returned, and the saved
            ' certification replaces it.
            If updateCert Then
                'Flag the upcoming cert to be updated
                mParticipant.Certification = ServiceAgents.Instance.ParticipantServicesAgent.SaveCertification(mParticipant.Certification)
            End If

            ' Bug 20839 - Lets parent form know if data changed 
            ' so cert can be saved (as opposed to cancelled).
            If Not mGsControl Is Nothing Then
                ' The flag is set on every pass that reaches this point, whether or not anything
                ' changed.
                mGsControl.IsRiskfactorEntered = True
            End If

            'Defect#23316
            If mParticipant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant AndAlso HasRF335Changed() AndAlso mParticipant.Pregnancy.HasValidBreastfeedingValues Then

                ' Needs Update or Create permission on ViewCert. With current or future
                ' prescriptions, each prescription dated today or later is deleted and the list is
                ' reloaded from the certification start date. A default prescription dialog is
                ' then offered.
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.ViewCert) OrElse _
                ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.ViewCert) Then
                    If Me.Participant.HasCurrentorFuturePrescriptions Then
                        Dim message As String = "A default food prescription was created for this participant because of the change of the expecting multiples indicator."

                        For Each fp As WIC.FoodInstruments.FoodPrescription In Me.Participant.FoodPrescriptions
                            ' Prescriptions dated before today are kept.
                            If fp.PrescriptionDate >= Today Then
                                ServiceAgents.Instance.FoodInstrumentServiceAgent.DeleteFoodPrescription(fp.StateWicId, fp.PrescriptionDate)
                            End If
                        Next
                        Me.Participant.FoodPrescriptions = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodPrescriptions(Me.Participant.StateWicId, Me.Participant.Certification.StartDate, Me.Participant.Member.DateOfBirth)

                        Try
                            ' Errors from the default prescription dialog are reported without
                            ' leaving the outer handler, so the form still closes with OK.
                            Dim defaultPrescriptionDialog As New DefaultPrescripton(Me.Participant, Today, MyBase.Text, False, True)

                            If defaultPrescriptionDialog.DialogCanceled Then
                                'No code to execute if dialog canceled
                            Else
                                defaultPrescriptionDialog.AddToParticipantAndSave()
                                MsgBox(message, MsgBoxStyle.Information, MyBase.Text)
                            End If
                        Catch ex As Exception
                            HandleException(ex, MyBase.Text)
                        End Try
                    End If
                End If
            End If

            ' Allow close of form
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' True when code 335 is in exactly one of the load snapshot and the current selection, which
    ''' means it was added or removed since load.
    ''' </summary>
    Private Function HasRF335Changed() As Boolean
        Dim rfOrig As Boolean = False
        Dim rfSelected As Boolean = False

        ' Original Selected has been set
        For Each record As RiskFactorReference In mOriginalSelectedRiskFactors
            If record.RiskFactorCode = "335" Then
                rfOrig = True
                Exit For
            End If
        Next

        For Each record As RiskFactorReference In mSelectedRiskFactors
            If record.RiskFactorCode = "335" Then
                rfSelected = True
                Exit For
            End If
        Next
        Return (rfOrig <> rfSelected)
    End Function

    ''' <summary>
    ''' Code 302 sets or clears the pregnancy's GestationalDiabetes, only for pregnant
    ''' certifications and only when pregnancy data exists.
    ''' </summary>
    Private Sub Assign302(ByVal riskFactorSet As Boolean)
        Select Case Me.Participant.Certification.WicStatusCode
            Case WIC.Common.Enums.WicStatusCode.Pregnant
                If riskFactorSet Then
                    If Not Me.Participant.Pregnancy Is Nothing Then
                        Me.Participant.Pregnancy.GestationalDiabetes = True
                    End If
                Else
                    If Not Me.Participant.Pregnancy Is Nothing Then
                        Me.Participant.Pregnancy.GestationalDiabetes = False
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Code 303 sets the woman's gestational diabetes history for pregnant, breastfeeding and
    ''' non-breastfeeding certifications. Clearing is skipped when the service reports 303 on a
    ''' previous certification, so history from earlier certifications survives removal here.
    ''' </summary>
    Private Sub Assign303(ByVal riskFactorSet As Boolean)
        Select Case Me.Participant.Certification.WicStatusCode
            Case WIC.Common.Enums.WicStatusCode.Pregnant
                If riskFactorSet Then
                    If Not Me.Participant.Woman Is Nothing Then
                        Me.Participant.Woman.HasHistoryGestationalDiabetes = True
                    End If
                Else
                    If Not Me.Participant.Woman Is Nothing AndAlso Not ServiceAgents.Instance.ParticipantServicesAgent.IsRiskFactorFromPreviousCert(Me.Participant.StateWicId, "303") Then
                        Me.Participant.Woman.HasHistoryGestationalDiabetes = False
                    End If
                End If
            Case WIC.Common.Enums.WicStatusCode.BreastFeeding, WIC.Common.Enums.WicStatusCode.NonBreastFeeding
                If riskFactorSet Then
                    If Not Me.Participant.Woman Is Nothing Then
                        Me.Participant.Woman.HasHistoryGestationalDiabetes = True
                    End If
                Else
                    If Not Me.Participant.Woman Is Nothing AndAlso Not ServiceAgents.Instance.ParticipantServicesAgent.IsRiskFactorFromPreviousCert(Me.Participant.StateWicId, "303") Then
                        Me.Participant.Woman.HasHistoryGestationalDiabetes = False
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Code 304 handles the woman's preeclampsia history the same way as 303: set when present,
    ''' cleared only when no previous certification carries 304.
    ''' </summary>
    Private Sub Assign304(ByVal riskFactorSet As Boolean)
        Select Case Me.Participant.Certification.WicStatusCode
            Case WIC.Common.Enums.WicStatusCode.Pregnant
                If riskFactorSet Then
                    If Not Me.Participant.Woman Is Nothing Then
                        Me.Participant.Woman.HasHistoryPreeclampsia = True
                    End If
                Else
                    If Not Me.Participant.Woman Is Nothing AndAlso Not ServiceAgents.Instance.ParticipantServicesAgent.IsRiskFactorFromPreviousCert(Me.Participant.StateWicId, "304") Then
                        Me.Participant.Woman.HasHistoryPreeclampsia = False
                    End If
                End If
            Case WIC.Common.Enums.WicStatusCode.BreastFeeding, WIC.Common.Enums.WicStatusCode.NonBreastFeeding
                If riskFactorSet Then
                    If Not Me.Participant.Woman Is Nothing Then
                        Me.Participant.Woman.HasHistoryPreeclampsia = True
                    End If
                Else
                    If Not Me.Participant.Woman Is Nothing AndAlso Not ServiceAgents.Instance.ParticipantServicesAgent.IsRiskFactorFromPreviousCert(Me.Participant.StateWicId, "304") Then
                        Me.Participant.Woman.HasHistoryPreeclampsia = False
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Code 335 maps to IsExpectingMultipleBirths on pregnancy data for pregnant certifications and
    ''' to MultiFetalGestation on postpartum data for breastfeeding and non-breastfeeding ones. The
    ''' value set matches the flag.
    ''' </summary>
    Private Sub Assign335(ByVal riskFactorSet As Boolean)
        Select Case Me.Participant.Certification.WicStatusCode
            Case WIC.Common.Enums.WicStatusCode.Pregnant
                If Not Me.Participant.Pregnancy Is Nothing Then
                    If riskFactorSet Then
                        Me.Participant.Pregnancy.IsExpectingMultipleBirths = True
                    Else
                        Me.Participant.Pregnancy.IsExpectingMultipleBirths = False
                    End If
                End If
            Case WIC.Common.Enums.WicStatusCode.BreastFeeding, WIC.Common.Enums.WicStatusCode.NonBreastFeeding
                If riskFactorSet Then
                    If Not Me.Participant.Postpartum Is Nothing Then
                        Me.Participant.Postpartum.MultiFetalGestation = True
                    End If
                Else
                    If Not Me.Participant.Postpartum Is Nothing Then
                        Me.Participant.Postpartum.MultiFetalGestation = False
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Code 343 sets both the current DiabetesMellitus on pregnancy or postpartum data and the
    ''' woman's history flag, and for infants and children the child's DiabetesMellitus. Unlike 303
    ''' and 304, the history is cleared without checking previous certifications.
    ''' </summary>
    Private Sub Assign343(ByVal riskFactorSet As Boolean)
        Select Case Me.Participant.Certification.WicStatusCode
            Case WIC.Common.Enums.WicStatusCode.Pregnant
                If riskFactorSet Then
                    If Not Me.Participant.Pregnancy Is Nothing Then
                        Me.Participant.Pregnancy.DiabetesMellitus = True
                    End If
                    If Not Me.Participant.Woman Is Nothing Then
                        Me.Participant.Woman.HasHistoryDiabetesMellitus = True
                    End If
                Else
                    If Not Me.Participant.Pregnancy Is Nothing Then
                        Me.Participant.Pregnancy.DiabetesMellitus = False
                    End If
                    If Not Me.Participant.Woman Is Nothing Then
                        Me.Participant.Woman.HasHistoryDiabetesMellitus = False
                    End If
                End If
            Case WIC.Common.Enums.WicStatusCode.BreastFeeding, WIC.Common.Enums.WicStatusCode.NonBreastFeeding
                If riskFactorSet Then
                    If Not Me.Participant.Postpartum Is Nothing Then
                        Me.Participant.Postpartum.DiabetesMellitus = True
                    End If
                    If Not Me.Participant.Woman Is Nothing Then
                        Me.Participant.Woman.HasHistoryDiabetesMellitus = True
                    End If
                Else
                    If Not Me.Participant.Postpartum Is Nothing Then
                        Me.Participant.Postpartum.DiabetesMellitus = False
                    End If
                    If Not Me.Participant.Woman Is Nothing Then
                        Me.Participant.Woman.HasHistoryDiabetesMellitus = False
                    End If
                End If
            Case WIC.Common.Enums.WicStatusCode.Infant, WIC.Common.Enums.WicStatusCode.Child
                If riskFactorSet Then
                    If Not Me.Participant.Child Is Nothing Then
                        Me.Participant.Child.DiabetesMellitus = True
                    End If
                Else
                    If Not Me.Participant.Child Is Nothing Then
                        Me.Participant.Child.DiabetesMellitus = False
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Code 345 sets Hypertension on pregnancy, postpartum or child data according to the
    ''' certification status, each only when that data exists.
    ''' </summary>
    Private Sub Assign345(ByVal riskFactorSet As Boolean)
        Select Case Me.Participant.Certification.WicStatusCode
            Case WIC.Common.Enums.WicStatusCode.Pregnant
                If riskFactorSet Then
                    If Not Me.Participant.Pregnancy Is Nothing Then
                        Me.Participant.Pregnancy.Hypertension = True
                    End If
                Else
                    If Not Me.Participant.Pregnancy Is Nothing Then
                        Me.Participant.Pregnancy.Hypertension = False
                    End If
                End If
            Case WIC.Common.Enums.WicStatusCode.BreastFeeding, WIC.Common.Enums.WicStatusCode.NonBreastFeeding
                If riskFactorSet Then
                    If Not Me.Participant.Postpartum Is Nothing Then
                        Me.Participant.Postpartum.Hypertension = True
                    End If
                Else
                    If Not Me.Participant.Postpartum Is Nothing Then
                        Me.Participant.Postpartum.Hypertension = False
                    End If
                End If
            Case WIC.Common.Enums.WicStatusCode.Child, WIC.Common.Enums.WicStatusCode.Infant
                If riskFactorSet Then
                    If Not Me.Participant.Child Is Nothing Then
                        Me.Participant.Child.Hypertension = True
                    End If
                Else
                    If Not Me.Participant.Child Is Nothing Then
                        Me.Participant.Child.Hypertension = False
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Code 601 checks no status itself and relies on the caller, which invokes it for pregnant,
    ''' breastfeeding and non-breastfeeding certifications. Setting marks breastfeeding an infant
    ''' and clears breastfeeding a child, while clearing resets only the infant flag.
    ''' </summary>
    Private Sub Assign601(ByVal riskFactorSet As Boolean)
        If riskFactorSet Then
            If Not Me.Participant.Pregnancy Is Nothing Then
                Me.Participant.Pregnancy.IsCurrentlyBreastfeedingInfant = True
                Me.Participant.Pregnancy.IsCurrentlyBreastfeedingChild = False
            End If
        Else
            If Not Me.Participant.Pregnancy Is Nothing Then
                Me.Participant.Pregnancy.IsCurrentlyBreastfeedingInfant = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Code 332 sets LiveBirthWithin18Months on pregnancy data for pregnant certifications and on
    ''' postpartum data for breastfeeding and non-breastfeeding ones.
    ''' </summary>
    Private Sub Assign332(ByVal riskFactorSet As Boolean)
        If Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant Then
            If riskFactorSet Then
                If Not Me.Participant.Pregnancy Is Nothing Then
                    Me.Participant.Pregnancy.LiveBirthWithin18Months = True
                End If
            Else
                If Not Me.Participant.Pregnancy Is Nothing Then
                    Me.Participant.Pregnancy.LiveBirthWithin18Months = False
                End If
            End If
        ElseIf Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding _
            Or Me.Participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding Then
            If riskFactorSet Then
                If Not Me.Participant.Postpartum Is Nothing Then
                    Me.Participant.Postpartum.LiveBirthWithin18Months = True
                End If
            Else
                If Not Me.Participant.Postpartum Is Nothing Then
                    Me.Participant.Postpartum.LiveBirthWithin18Months = False
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Drops the form's references to its working lists when it closes.
    ''' </summary>
    Private Sub frmCertificationRiskFactors_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        Try
            mRiskFactorReferences = Nothing
            mCertificationRiskFactors = Nothing
            mAvailableRiskFactors = Nothing
            mSelectedRiskFactors = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub chkHighRisk_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkHighRisk.CheckStateChanged
    End Sub

    ''' <summary>
    ''' Enables remove, then looks up the current row's code in the participant's certification risk
    ''' factors. Remove is disabled again if the first match has assignment method S or N. The row
    ''' is read from the grid's DataSource, which is the filtered list set by DisplayRiskFactor.
    ''' </summary>
    Private Sub dgSelectedRisk_SelectionChanged() Handles dgSelectedRisk.SelectionChanged
        Try
            umeRemoveRiskFactors.Enabled = True
            Dim certRF As RiskFactor
            If dgSelectedRisk.VisibleRowCount > 0 AndAlso mParticipant.CertificationRiskFactors IsNot Nothing Then
                For Each certRF In mParticipant.CertificationRiskFactors
                    If CType(Me.dgSelectedRisk.DataSource, RiskFactorReferences).Item(dgSelectedRisk.CurrentCell.RowNumber).RiskFactorCode = certRF.RiskFactorCode Then
                        If certRF.AssignmentMethod = "S" Or certRF.AssignmentMethod = "N" Then
                            umeRemoveRiskFactors.Enabled = False
                        Else
                            umeRemoveRiskFactors.Enabled = True
                        End If
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' A click on a column header sorts the available grid by that column's mapping name, passing
    ''' the remembered sort column and direction to GuiUtils.SortDataGrid. Clicks elsewhere do
    ''' nothing here.
    ''' </summary>
    Private Sub dgAvailableRisk_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgAvailableRisk.MouseUp
        Cursor = Cursors.WaitCursor
        Dim mouseDownPoint As New Point(e.X, e.Y)

        Try

            Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = dgAvailableRisk.HitTest(mouseDownPoint)
            If hti.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then
                GuiUtils.SortDataGrid(dgAvailableRisk, dgAvailableRisk.TableStyles(0).GridColumnStyles.Item(hti.Column).MappingName, mSortColumn, mSortDirection)
            End If
            hti = Nothing

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mouseDownPoint = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Add is enabled only while the grid has a current row; with no visible rows the button keeps
    ''' its previous state.
    ''' </summary>
    Private Sub dgAvailableRisk_SelectionChanged() Handles dgAvailableRisk.SelectionChanged
        If dgAvailableRisk.VisibleRowCount > 0 Then
            If dgAvailableRisk.CurrentRowIndex >= 0 Then
                umeAddRiskFactors.Enabled = True
            Else
                umeAddRiskFactors.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scrolling the selected grid clears a highlight on the first row of the available grid.
    ''' </summary>
    Private Sub dgSelectedRisk_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgSelectedRisk.Scroll
        If dgAvailableRisk.VisibleRowCount > 0 AndAlso CType(dgAvailableRisk, System.Windows.Forms.DataGrid).IsSelected(0) = True Then
            CType(dgAvailableRisk, System.Windows.Forms.DataGrid).UnSelect(0)
        End If

    End Sub
#End Region

End Class
