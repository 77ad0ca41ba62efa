' A dialog that lists the other members of a household and copies one chosen member's
' representatives, language, marital status, education level, insurance type and, where the
' business rule allows, medical home onto the Participant the caller supplies. The caller must set
' SelectedStateWicId, SelectedHouseholdId and Participant before showing it. On Load the grid is
' styled, then the members are fetched and bound. Each selection change refreshes the insurance
' and medical home labels through SelectRow. OK writes the chosen member's values into
' Participant, stores the Replace checkbox in ReplaceExistingInfo and returns DialogResult.OK.
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Windows.Common
Imports WIC.Participant.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.DataAccess

Public Class frmCopyDemographics

    ''' <summary>
    ''' The grid applies the table style only when this name matches the name it uses for the bound
    ''' HouseHoldMemberItems list.
    ''' </summary>
    Private Const MappingName As String = "HouseholdMemberItems"
    Private Const FormText As String = "Copy Demographics from Another Household Member"
    Private Const WhiteSpace As Char = " "c
    ''' <summary>
    ''' SplitNames splits on WhiteSpace, then turns each '$' in a token back into a space, so
    ''' "Mary$Ann Lee" gives the first name "Mary Ann" and the last name "Lee".
    ''' </summary>
    Private Const WhiteSpaceReplacer As Char = "$"c
    Private Const IncompleteCertificationOnly As Boolean = False
    ''' <summary>
    ''' This is appended to a pregnant member's gestation weeks, so 20 becomes "20 Weeks of
    ''' Gestation" in the Age column.
    ''' </summary>
    Private Const WeeksofGestation As String = " Weeks of Gestation"

    Private mSelectedHouseholdId As String
    Private mSelectedStateWicId As String

    Private mSortDirection As SortDirection
    Private mSortColumn As String
    Private mReplaceExistingInfo As Boolean
    Private mSelectedHouseholdMemberItem As HouseHoldMemberItem
    Private mSelectedHouseholdMemberItems As HouseHoldMemberItems
    Private mParticipant As WIC.Participant.Participant

    ''' <summary>
    ''' Verify fills this collection and throws it. It is cleared at the start of every Verify call,
    ''' so rules never carry over from one call to the next.
    ''' </summary>
    Private mBrokenRules As New Rules

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub


    Public Property SelectedHouseholdId() As String
        Get
            Return mSelectedHouseholdId
        End Get
        Set(ByVal Value As String)
            mSelectedHouseholdId = Value
        End Set
    End Property

    Public Property SelectedStateWicId() As String
        Get
            Return mSelectedStateWicId
        End Get
        Set(ByVal Value As String)
            mSelectedStateWicId = Value
        End Set
    End Property

    Public Property ReplaceExistingInfo() As Boolean
        Get
            Return mReplaceExistingInfo
        End Get
        Set(ByVal Value As Boolean)
            mReplaceExistingInfo = Value
        End Set
    End Property

    Public Property SelectedHouseholdMemberItem() As HouseHoldMemberItem
        Get
            Return mSelectedHouseholdMemberItem
        End Get
        Set(ByVal Value As HouseHoldMemberItem)
            mSelectedHouseholdMemberItem = Value
        End Set
    End Property

    Public Property SelectedHouseholdMemberItems() As HouseHoldMemberItems
        Get
            Return mSelectedHouseholdMemberItems
        End Get
        Set(ByVal Value As HouseHoldMemberItems)
            mSelectedHouseholdMemberItems = Value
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


    Private Sub BindDataGrid()
        Dim objTableStyle As New DataGridTableStyle

        Try
            ' Informs the grid to display or hide row headers.
            objTableStyle.RowHeadersVisible = False

            ' Informs the grid to display columns from the datasource HouseholdMemberItems.
            objTableStyle.MappingName = MappingName

            ' Informs the grid to display or hide an added column in the table.
            GuiUtils.AddColumnToTableStyle(objTableStyle, "Name", "Name", 160, "", HorizontalAlignment.Left, False)

            GuiUtils.AddColumnToTableStyle(objTableStyle, "WICSTATUS", "WIC Category", 150, "", HorizontalAlignment.Left, False)

            ' The Age column shows text built in DisplayOtherHouseholdMembers, either an age
            ' description or a gestation phrase, rather than a number.
            GuiUtils.AddColumnToTableStyle(objTableStyle, "Age", "Age", 150, "", HorizontalAlignment.Left, False)

            ' Informs the grid to display columns with these properties.
            dgHouseholdMembers.TableStyles.Add(objTableStyle)
            ' Sorting stays off because SelectRow maps the grid's row number straight onto
            ' SelectedHouseholdMemberItems. A re-sorted grid would make a click pick the wrong
            ' member.
            dgHouseholdMembers.AllowSorting = False
            dgHouseholdMembers.AllowNavigation = False
        Catch ex As Exception
            ' Errors pass up to frmCopyDemographics_Load, which reports them through
            ' HandleException.
            Throw ex
        End Try
    End Sub


    Private Sub DisplayOtherHouseholdMembers()
        Dim mOtherHouseHoldMemberItems As New HouseHoldMemberItems

        Try
            ' SelectedStateWicId set from calling screen
            ' SelectedHouseholdId set from calling screen
            ' Pass false to exclude member with same stateid
            SelectedHouseholdMemberItems = Instance.ParticipantServicesAgent().GetOtherHouseHoldMembers(SelectedStateWicId, SelectedHouseholdId, False)

            'Sort the member items by dob.  When there are two infants on the copy from screen the first
            'infant should always be the one with the greater dob.
            SelectedHouseholdMemberItems.Sort("DateOfBirth", SortDirection.Descending)

            ' Bind data to the grid
            For Each item As HouseHoldMemberItem In SelectedHouseholdMemberItems

                ' Pregnant members have no meaningful age, so the Age text comes from
                ' WeeksGestation instead of the date of birth.
                If item.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant Then
                    item.Age = item.WeeksGestation & WeeksofGestation
                Else
                    item.Age = WIC.Common.Utilities.DescriptiveValueOfAge(item.DateOfBirth, item.WicStatusCode, #1/1/1900#, False, False, False)
                End If

                ' Items go into the bound list in the same order as SelectedHouseholdMemberItems,
                ' so grid row n and collection index n are the same member.
                mOtherHouseHoldMemberItems.Add(item)
            Next
            ' The grid keeps its own reference to this list, so setting the local variable to
            ' Nothing in Finally does not unbind the grid.
            dgHouseholdMembers.DataSource = mOtherHouseHoldMemberItems

            ' Determine if list has data & enter at least one row
            If SelectedHouseholdMemberItems.Count > 0 Then
                ' Making row 0 current gives SelectRow a valid CurrentCell, so the labels show the
                ' first, youngest member at once.
                dgHouseholdMembers.Select(0)
                ' Display Values on Bottom of Form - Insurance & Medical Home
                SelectRow()
            Else
                ' With no other members there is nothing to copy, so the Replace option is
                ' disabled. OK still closes the dialog with DialogResult.OK.
                chkReplace.Enabled = False
            End If

        Catch ex As Exception
            Throw ex
        Finally
            mOtherHouseHoldMemberItems = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Refreshes the bottom labels for the member at the grid's current row. The insurance
    ''' description comes from the dictionary cache and the medical home name from the local
    ''' reference cache.
    ''' </summary>
    Private Sub SelectRow()
        Dim mInsuranceResults As New DictionaryListItems
        Dim mIssuranceItem As DictionaryListItem

        Const LabelInsuranceType As Integer = WIC.LocalCache.Dictionary.DictionaryCategoryEnum.InsuranceType
        ' The list is loaded outside the Try block, so a failure here goes straight to the caller,
        ' which is Load or the SelectionChanged handler.
        mInsuranceResults = WIC.LocalCache.Dictionary.GetList(LabelInsuranceType, False, False)

        Try

            'Clear out display values
            ClearValues()

            If SelectedHouseholdMemberItems.Count > 0 Then
                ' This index relies on the grid order matching SelectedHouseholdMemberItems, which
                ' BindDataGrid keeps by disabling sorting.
                Me.SelectedHouseholdMemberItem = Me.SelectedHouseholdMemberItems.Item(Me.dgHouseholdMembers.CurrentCell.RowNumber)
                With SelectedHouseholdMemberItem


                    If mInsuranceResults.Count > 0 Then
                        For Each mIssuranceItem In mInsuranceResults
                            ' The loop blanks the label on each mismatch and stops at the first
                            ' match. If no code matches, the label ends empty. If the dictionary
                            ' is empty, the label stays cleared by ClearValues.
                            If .InsuranceTypeCode = mIssuranceItem.ExternalID Then
                                lblInsuranceTypeValue.Text = mIssuranceItem.Description
                                Exit For
                            Else
                                lblInsuranceTypeValue.Text = ""
                            End If
                        Next
                    End If

                    If BusinessRules.GetCaptureMedicalHome() Then
                        ' Get Medical Home Data from local cache
                        Dim mMedicalHomeResults As New MedicalHomes
                        Dim mMedicalHomeItem As MedicalHome
                        Dim mLocalRef As New WIC.LocalCache.LocalReferenceData

                        ' Medical homes are loaded from the local cache again on every selection
                        ' change rather than being held by the form.
                        mLocalRef.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.MedicalHomes, MedicalHomeMapping.GetMappings, _
                        mMedicalHomeResults, Nothing, False)
                        mLocalRef = Nothing

                        If mMedicalHomeResults.Count > 0 Then
                            For Each mMedicalHomeItem In mMedicalHomeResults
                                ' The member stores MedicalHomeId as a string, so the cached
                                ' numeric id is converted before comparing. An unmatched id leaves
                                ' the label empty.
                                If .MedicalHomeId = CType(mMedicalHomeItem.MedicalHomeId, String) Then
                                    lblMedicalHomeValue.Text = mMedicalHomeItem.Name
                                    Exit For
                                Else
                                    lblMedicalHomeValue.Text = ""
                                End If
                            Next
                        End If
                    Else
                        lblMedicalHomeValue.Text = ""
                    End If
                End With
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ClearValues()
        lblInsuranceTypeValue.Text = ""
        lblMedicalHomeValue.Text = ""
    End Sub

    ''' <summary>
    ''' Splits a name on single spaces into {first, middle, last}. "Ann Lee" gives {"Ann", "",
    ''' "Lee"} and "Ann Marie Lee" gives {"Ann", "Marie", "Lee"}. With four to six tokens only the
    ''' first three are used. With more than six, all three parts stay empty. Repeated spaces yield
    ''' empty tokens that count toward the length.
    ''' </summary>
    Private Function SplitNames(ByVal RepresentativeName As String) As String()
        Dim RepresentativeNames() As String
        Dim Names(2) As String
        Names(0) = ""
        Names(1) = ""
        Names(2) = ""
        RepresentativeNames = RepresentativeName.Split(WhiteSpace)
        Select Case RepresentativeNames.Length
            Case 1
                Names(0) = Replace(RepresentativeNames(0), WhiteSpaceReplacer, WhiteSpace)
            Case 2
                Names(0) = Replace(RepresentativeNames(0), WhiteSpaceReplacer, WhiteSpace)
                Names(2) = Replace(RepresentativeNames(1), WhiteSpaceReplacer, WhiteSpace)
            Case 3 To 6
                Names(0) = Replace(RepresentativeNames(0), WhiteSpaceReplacer, WhiteSpace)
                Names(1) = Replace(RepresentativeNames(1), WhiteSpaceReplacer, WhiteSpace)
                Names(2) = Replace(RepresentativeNames(2), WhiteSpaceReplacer, WhiteSpace)
        End Select
        Return Names
    End Function
    ''' <summary>
    ''' Collects failures in mBrokenRules and throws them together as one FormVerificationException
    ''' from Finally. Any unexpected exception is also turned into a rule, so the caller only sees
    ''' the verification exception.
    ''' </summary>
    Private Sub Verify()

        Const ControlLabel As String = "{Control Label}"
        Dim Message As String
        Dim ResourceMgr As New WIC.Common.ResourceManager

        Try
            mBrokenRules.Clear()
            ClearHalo()
            ' CurrentRowIndex is -1 when the grid has no current row, for example when the
            ' household has no other members.
            If Me.dgHouseholdMembers.CurrentRowIndex = -1 Then
                ' The {Control Label} placeholder in the resource text is replaced with the group
                ' box caption, so the message names the household members area.
                Message = ResourceMgr.GetString(10007D).Replace(ControlLabel, Me.grpHHLDMembers.Text)
                mBrokenRules.Add(Rule.LevelTypeEnum.Failure, Message, "", "HouseholdMembers")
            End If
        Catch ex As Exception
            mBrokenRules.Add(Rule.LevelTypeEnum.Failure, ex.Message, "", "")
        Finally
            ResourceMgr = Nothing
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Sets up help for the current application mode, then styles and fills the grid. Any failure
    ''' is reported through HandleException, leaving the form open with whatever loaded.
    ''' </summary>
    Private Sub frmCopyDemographics_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Modes other than the three tested here leave HelpNamespace unset, though the keyword
        ' below is still assigned.
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.DirectClinic Then

            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath( _
                                          HelpIntegration.MainExecutableEnum.WIC, _
                                          HelpIntegration.MainExecutableModeEnum.ClinicMode)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.OnlineApplication Then

            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath( _
                                          HelpIntegration.MainExecutableEnum.WIC, _
                                          HelpIntegration.MainExecutableModeEnum.OnlineApplicationMode)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.HealthCareAgency Then
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath( _
                                          HelpIntegration.MainExecutableEnum.WIC, _
                                          HelpIntegration.MainExecutableModeEnum.HealthCareAgency)
        End If

        HelpProvider1.SetHelpKeyword(Me, "Clinic\Copy_Demographics_from_Another_Household_Member_SCREEN.htm")


        Cursor = Cursors.WaitCursor

        'Set title bar text.
        Me.Text = FormText
        Dim mResourceMgr As New WIC.Common.ResourceManager
        Me.Icon = mResourceMgr.GetIcon(4001D)

        Try

            ' The table style is added before the data source is assigned, so the columns appear
            ' with the configured headers and widths from the first display.
            BindDataGrid()
            DisplayOtherHouseholdMembers()

        Catch mExcept As Exception
            HandleException(mExcept, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Copies the selected member's values into Participant. Participant must already be assigned,
    ''' because its Household and Member are written here.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Cursor = Cursors.WaitCursor

        Dim mCurrentMember As Member = Nothing

        Try

            If SelectedHouseholdMemberItems.Count > 0 Then
                mReplaceExistingInfo = chkReplace.Checked
                With Me.SelectedHouseholdMemberItem
                    Me.Participant.Household.AuthRepLastName = Me.SelectedHouseholdMemberItem.AuthRepLastName
                    Me.Participant.Household.AuthRepFirstName = Me.SelectedHouseholdMemberItem.AuthRepFirstName
                    Me.Participant.Household.AuthRepMiddleInitial = Me.SelectedHouseholdMemberItem.AuthRepMiddleInitial
                    ' The member's alternate authorized representative fills AltRep1 and the proxy
                    ' fills AltRep2.
                    Me.Participant.Household.AltRep1LastName = Me.SelectedHouseholdMemberItem.AltAuthRepLastName
                    Me.Participant.Household.AltRep1FirstName = Me.SelectedHouseholdMemberItem.AltAuthRepFirstName
                    Me.Participant.Household.AltRep1MiddleInitial = Me.SelectedHouseholdMemberItem.AltAuthRepMiddleInitial
                    Me.Participant.Household.AltRep2LastName = Me.SelectedHouseholdMemberItem.ProxyLastName
                    Me.Participant.Household.AltRep2FirstName = Me.SelectedHouseholdMemberItem.ProxyFirstName
                    Me.Participant.Household.AltRep2MiddleInitial = Me.SelectedHouseholdMemberItem.ProxyMiddleInitial
                    Me.Participant.Member.InsuranceTypeCode = Me.SelectedHouseholdMemberItem.InsuranceTypeCode
                    ' When the capture rule is off, the participant keeps its own medical home,
                    ' matching SelectRow, which then shows no medical home.
                    If BusinessRules.GetCaptureMedicalHome() Then
                        Me.Participant.Member.MedicalHomeId = Me.SelectedHouseholdMemberItem.MedicalHomeId
                    End If
                    Me.Participant.Household.Language1Code = Me.SelectedHouseholdMemberItem.LanguageCode
                    Me.Participant.Household.AuthRepMaritalStatus = Me.SelectedHouseholdMemberItem.MaritalStatusCode
                    Me.Participant.Household.AuthRepEducationLevel = Me.SelectedHouseholdMemberItem.EducationLevelCode
                End With
            End If
            ' Setting DialogResult closes the modal dialog. If an exception occurs first,
            ' HandleException reports it and the dialog stays open.
            DialogResult = System.Windows.Forms.DialogResult.OK

        Catch mExcept As Exception

            HandleException(mExcept, FormText)

        Finally
            If Not mCurrentMember Is Nothing Then
                mCurrentMember = Nothing
            End If
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Each selection change re-reads the current row. Errors are shown to the user here instead of
    ''' propagating out of the event.
    ''' </summary>
    Private Sub dgHouseholdMembers_SelectionChanged() Handles dgHouseholdMembers.SelectionChanged

        Cursor = Cursors.WaitCursor

        Try

            SelectRow()

        Catch mExcept As Exception

            HandleException(mExcept, Me.Text)

        Finally
            Cursor = Cursors.Default
        End Try


    End Sub
End Class
