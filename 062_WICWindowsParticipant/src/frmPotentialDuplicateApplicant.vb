' Shows a list of participant records as potential duplicates and lets the user either open one of
' them or carry on with prescreening. Callers set the list, title parts, labels, display version
' and whether Cancel is allowed before showing the form. Load applies those settings, builds the
' grid columns for the chosen DisplayVersion and binds a new collection holding the same items,
' with names reformatted for display. Open Existing Folder runs Verify and then stores the current
' row in SelectedIndex, while Complete Prescreening stores -1. Both return DialogResult.OK, so the
' caller tells them apart by SelectedIndex.
Imports System.Text
Imports WIC.Windows.Common
Imports DRALENIA.BPDS

Public Class frmPotentialDuplicateApplicant

#Region "Constants"
    Private Const FormTitle As String = "Potential Duplicate Applicant/Participant"
    ''' <summary>
    ''' A DataGrid applies a table style to a bound collection only when MappingName matches the
    ''' collection's name, so this value must stay equal to the class name of the bound list.
    ''' </summary>
    Private Const TableMappingName As String = "ParticipantListItems"
    Private Const StateWicIdColumnWidth As Integer = 70
    Private Const NameColumnWidth As Integer = 125
    Private Const WicStatusColumnWidth As Integer = 80
    Private Const GenderColumnWidth As Integer = 50
    Private Const AddressColumnWidth As Integer = 150
    Private Const AgencyColumnWidth As Integer = 80
    Private Const ClinicColumnWidth As Integer = 50
    Private Const RaceEthnicityColumnWidth As Integer = 80
    Private Const MotherBirthNameColumnWidth As Integer = 125
    Private Const AuthorizedRepresentativeColumnWidth As Integer = 150

    'Column header names
    Private Const StateWicIdColumnName As String = "StateWicId"
    ''' <summary>
    ''' For Obrodor and Spirit this column shows the combined "Last, First MI." text that
    ''' PopulatePotentialDuplicatesGrid writes into FirstName.
    ''' </summary>
    Private Const FirstNameColumnName As String = "FirstName"
    Private Const WicStatusColumnName As String = "WicStatus"
    Private Const GenderColumnName As String = "Gender"
    Private Const AddressColumnName As String = "Address"
    Private Const AgencyIDColumnName As String = "AgencyID"
    Private Const ClinicIdColumnName As String = "ClinicId"
    Private Const RaceEthnicityColumnName As String = "RaceEthnicity"
    ''' <summary>
    ''' Holds the combined mother name, or "N/A", after PopulatePotentialDuplicatesGrid runs, not
    ''' just the last name.
    ''' </summary>
    Private Const MotherLastNameColumnName As String = "MotherLastName"
    ''' <summary>
    ''' Holds the combined representative name, or "N/A", after PopulatePotentialDuplicatesGrid
    ''' runs.
    ''' </summary>
    Private Const AuthRepFirstNameColumnName As String = "AuthRepFirstName"

    'Column display names
    Private Const StateWicIdDisplayName As String = "State WIC ID"
    Private Const FirstNameDisplayName As String = "Participant Name"
    Private Const WicStatusDisplayName As String = "Wic Category"
    Private Const GenderDisplayName As String = "Gender"
    Private Const AddressDisplayName As String = "Address"
    Private Const AgencyIDDisplayName As String = "Local Agency"
    Private Const ClinicIdDisplayName As String = "Clinic"
    Private Const RaceEthnicityDisplayName As String = "Race/Ethnicity"
    Private Const MotherLastNameDisplayName As String = "Mother Birth Name"
    Private Const AuthRepFirstNameDisplayName As String = "Authorized Representative"

    ''' <summary>
    ''' Replaces the {Control Label} token in the message Verify raises when no row is selected.
    ''' </summary>
    Private Const PotentialDuplicatesdisplaygrid As String = "Potential Duplicates display grid"
#End Region

#Region " Private Members "
    Private mParticipantListItems As WIC.Participant.ParticipantListItems

    ''' <summary>
    ''' After the dialog closes this is either the grid row chosen through Open Existing Folder or
    ''' -1 from Complete Prescreening.
    ''' </summary>
    Private mSelectedIndex As Integer
    'Form title variables
    Private mFormTitlePrefix As String = ""
    ''' <summary>
    ''' Set to FormTitle in the constructor, so the title is just FormTitle unless a caller supplies
    ''' a prefix or suffix.
    ''' </summary>
    Private mFormTitleSuffix As String

    'Column header names
    Private mIDColumnText As String = StateWicIdDisplayName

    'Column Visibility variable
    Private mVersion As DisplayVersion = DisplayVersion.Spirit

    'Open Existing Folder button label
    Private mOpenExistingButtonLabel As String = "Open Existing Folder"
    Private mCompletePrescreeningButtonLabel As String = "Complete Prescreening"
    Private mAllowCancel As Boolean

    'Grid Label control
    Private mGridLabel As String = "Potential Duplicates"
#End Region

    'Version enum
    Public Enum DisplayVersion
        Obrodor = 0
        Velvirex = 1
        Spirit = 2
        ''' <summary>
        ''' Potential shares the value 1 with Velvirex, so every Select Case on the version treats
        ''' it exactly like Velvirex.
        ''' </summary>
        Potential = Velvirex
    End Enum

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        mFormTitleSuffix = FormTitle
        ' The Cancel button is visible unless a caller sets AllowCancel to False before Load.
        mAllowCancel = True
    End Sub

#Region " Public Properties "
    ''' <summary>
    ''' Must be set before the form loads, because Load and Verify both walk this list. If it is
    ''' Nothing, Load's error goes to HandleException and the grid stays empty.
    ''' </summary>
    Public Property ParticipantListItems() As WIC.Participant.ParticipantListItems
        Get
            Return mParticipantListItems
        End Get
        Set(ByVal Value As WIC.Participant.ParticipantListItems)
            mParticipantListItems = Value
        End Set
    End Property

    Public WriteOnly Property FormTitlePrefix() As String
        Set(ByVal Value As String)
            mFormTitlePrefix = Value
        End Set
    End Property

    Public WriteOnly Property FormTitleSuffix() As String
        Set(ByVal Value As String)
            mFormTitleSuffix = Value
        End Set
    End Property

    Public WriteOnly Property GridLabel() As String
        Set(ByVal Value As String)
            mGridLabel = Value
        End Set
    End Property

    Public WriteOnly Property IDColumnText() As String
        Set(ByVal Value As String)
            mIDColumnText = Value
        End Set
    End Property

    ''' <summary>
    ''' Picks which column set AddParticipant builds and whether names get combined. The default is
    ''' Spirit.
    ''' </summary>
    Public WriteOnly Property DisplayGridVersion() As DisplayVersion
        Set(ByVal Value As DisplayVersion)
            mVersion = Value
        End Set
    End Property

    Public WriteOnly Property OpenExistingButtonLabel() As String
        Set(ByVal Value As String)
            mOpenExistingButtonLabel = Value
        End Set
    End Property

    Public WriteOnly Property CompletePrescreeningButtonLabel() As String
        Set(ByVal Value As String)
            mCompletePrescreeningButtonLabel = Value
        End Set
    End Property

    Public WriteOnly Property AllowCancel() As Boolean
        Set(ByVal Value As Boolean)
            mAllowCancel = Value
        End Set
    End Property

    Public Property SelectedIndex() As Integer
        Get
            Return mSelectedIndex
        End Get
        Set(ByVal Value As Integer)
            mSelectedIndex = Value
        End Set
    End Property
#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Clear the data grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ClearDataGrid()
        ' Removes the old binding and styles first, so a rebuild never adds a second style with
        ' the same mapping name, which DataGrid rejects.
        Try
            dgPotentialDuplicates.DataSource = Nothing
            dgPotentialDuplicates.TableStyles.Clear()
        Catch exc As Exception
            Throw exc
        End Try
    End Sub

    ''' <summary>
    ''' Add participant grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddParticipant()
        Dim tableStyle As DataGridTableStyle = New DataGridTableStyle()
        Try
            tableStyle.RowHeadersVisible = False
            tableStyle.MappingName = TableMappingName
            ' Obrodor and Spirit get ten columns, including address, agency, clinic, mother and
            ' representative. Velvirex, and therefore Potential, gets eight identity columns. Any
            ' other value adds an empty style.
            Select Case mVersion
                Case DisplayVersion.Obrodor, DisplayVersion.Spirit
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, StateWicIdColumnName, mIDColumnText, StateWicIdColumnWidth, "", HorizontalAlignment.Left, False)
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, FirstNameColumnName, FirstNameDisplayName, NameColumnWidth, "", HorizontalAlignment.Left, False)
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, WicStatusColumnName, WicStatusDisplayName, WicStatusColumnWidth, "", HorizontalAlignment.Left, False)
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, GenderColumnName, GenderDisplayName, GenderColumnWidth, "", HorizontalAlignment.Left, False)
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, AddressColumnName, AddressDisplayName, AddressColumnWidth, "", HorizontalAlignment.Left, False)
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, AgencyIDColumnName, AgencyIDDisplayName, AgencyColumnWidth, "", HorizontalAlignment.Left, False)
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, ClinicIdColumnName, ClinicIdDisplayName, ClinicColumnWidth, "", HorizontalAlignment.Left, False)
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, RaceEthnicityColumnName, RaceEthnicityDisplayName, RaceEthnicityColumnWidth, "", HorizontalAlignment.Left, False)
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, MotherLastNameColumnName, MotherLastNameDisplayName, MotherBirthNameColumnWidth, "", HorizontalAlignment.Left, False)
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, AuthRepFirstNameColumnName, AuthRepFirstNameDisplayName, AuthorizedRepresentativeColumnWidth, "", HorizontalAlignment.Left, False)

                Case DisplayVersion.Velvirex
                    ' Velvirex binds ExternalID under the configurable ID header, where the other
                    ' versions bind StateWicId.
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, "ExternalID", mIDColumnText, StateWicIdColumnWidth, "", HorizontalAlignment.Left, False)
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, "SSN", "SSN", StateWicIdColumnWidth, "", HorizontalAlignment.Left, False)
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, "LastName", "Last Name", NameColumnWidth, "", HorizontalAlignment.Left, False)
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, FirstNameColumnName, FirstNameDisplayName, NameColumnWidth, "", HorizontalAlignment.Left, False)
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, "MiddleInitial", "MI", 38, "", HorizontalAlignment.Left, False)
                    ' The format string shows dates as month/day/four-digit year, for example
                    ' 03/07/2015.
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, "DateOfBirth", "Date of Birth", 80, "MM/dd/yyyy", HorizontalAlignment.Left, False)
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, GenderColumnName, GenderDisplayName, GenderColumnWidth, "", HorizontalAlignment.Left, False)
                    Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, RaceEthnicityColumnName, RaceEthnicityDisplayName, RaceEthnicityColumnWidth, "", HorizontalAlignment.Left, False)
            End Select
            dgPotentialDuplicates.TableStyles.Add(tableStyle)
            ' Turning navigation off stops the grid from drilling into child relations of the
            ' bound items.
            dgPotentialDuplicates.AllowNavigation = False
            tableStyle = Nothing
        Catch exc As Exception
            Throw exc
        End Try
    End Sub

    ''' <summary>
    ''' This will add all the potential duplicate Participant records in the grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopulatePotentialDuplicatesGrid()
        ' The new collection holds the same item objects, so every name rewrite below also changes
        ' the items in the caller's ParticipantListItems.
        Dim Participant As WIC.Participant.ParticipantListItems = New WIC.Participant.ParticipantListItems
        Dim item As WIC.Participant.ParticipantListItem
        Dim nameText As System.Text.StringBuilder
        Try
            For Each item In mParticipantListItems
                ' Only Obrodor and Spirit get combined names. Velvirex shows LastName, FirstName
                ' and MiddleInitial in separate columns, so formatting there would repeat the last
                ' name.
                If mVersion = DisplayVersion.Obrodor Or mVersion = DisplayVersion.Spirit Then
                    'Format Applicant name for display
                    If item.FirstName <> String.Empty Then
                        nameText = New System.Text.StringBuilder
                        With nameText
                            .Append(item.LastName)
                            .Append(",")
                            .Append(" ")
                            .Append(item.FirstName)
                            .Append(" ")
                            .Append(IIf(item.MiddleInitial = String.Empty, "", item.MiddleInitial & "."))
                        End With
                        item.FirstName = nameText.ToString
                        nameText = Nothing
                    End If

                    'Format Applicant mother birth name for display
                    If item.MotherLastName <> String.Empty Then
                        nameText = New System.Text.StringBuilder
                        With nameText
                            .Append(item.MotherLastName)
                            .Append(",")
                            .Append(" ")
                            .Append(item.MotherFirstName)
                            .Append(" ")
                            .Append(IIf(item.MotherMiddleInitial = String.Empty, "", item.MotherMiddleInitial & "."))
                        End With
                        item.MotherLastName = nameText.ToString
                        nameText = Nothing
                    Else
                        item.MotherLastName = "N/A"
                    End If


                    'Format Applicant Auth Rep for display
                    If item.AuthRepFirstName <> String.Empty Then
                        nameText = New System.Text.StringBuilder
                        With nameText
                            .Append(item.AuthRepFirstName)
                            .Append(",")
                            .Append(" ")
                            .Append(item.AuthRepLastName)
                            .Append(" ")
                            .Append(IIf(item.AuthRepMiddleInitial = String.Empty, "", item.AuthRepMiddleInitial & "."))
                        End With
                        item.AuthRepFirstName = nameText.ToString
                        nameText = Nothing
                    Else
                        item.AuthRepFirstName = "N/A"
                    End If
                End If
                Participant.Add(item)
            Next

            dgPotentialDuplicates.DataSource = Participant

            ' Highlighting row 0 means Verify finds a selection even if the user never clicks a
            ' row. An empty list is bound without any selection.
            If mParticipantListItems.Count > 0 Then dgPotentialDuplicates.Select(0)

            dgPotentialDuplicates.Refresh()
        Catch exc As Exception
            Throw exc
        Finally
            ' This drops only the local reference; the grid keeps the collection as its
            ' DataSource.
            Participant = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Throws FormVerificationException when the list has rows but none is highlighted, or when the
    ''' check itself fails. An empty list passes. The exception is raised in Finally, after every
    ''' rule has been collected.
    ''' </summary>
    Private Sub Verify()
        Dim oRules As DRALENIA.BPDS.Rules
        Dim i As Integer
        Dim objResourceManager As New WIC.Common.ResourceManager
        oRules = New DRALENIA.BPDS.Rules
        Try
            oRules.Clear()
            ClearHalo()

            'Validate against NULL Selected one of the Potential Duplicate Applicant
            If mParticipantListItems.Count > 0 Then
                Dim participantSelected As Boolean = False
                ' Last valid row index. IsSelected checks highlighted rows, not the current cell.
                Dim listCount As Integer = mParticipantListItems.Count - 1

                'Loop start from 0
                For i = 0 To listCount
                    If dgPotentialDuplicates.IsSelected(i) Then
                        participantSelected = True
                        Exit For
                    End If
                Next

                If Not participantSelected Then
                    ' The message text comes from resource 10041 with the grid's label inserted,
                    ' and the grid's Tag is passed as the rule's last argument.
                    oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objResourceManager.GetString(CType(10041, Decimal)).Replace("{Control Label}", PotentialDuplicatesdisplaygrid), "", CType(dgPotentialDuplicates.Tag, String))
                End If
            End If
        Catch ex As Exception
            oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If oRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(oRules)
            End If

            objResourceManager = Nothing
            oRules = Nothing
        End Try
    End Sub

#End Region

#Region " Events "

    Private Sub frmPotentialDuplicateApplicant_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set Help File link.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        Me.Cursor = Cursors.WaitCursor
        Dim objResourceManager As New WIC.Common.ResourceManager

        Try
            Me.Icon = objResourceManager.GetIcon(CType(4032, Decimal))

            'Set the form title
            Me.Text = mFormTitlePrefix & mFormTitleSuffix

            Me.btnOpenFolder.Text = mOpenExistingButtonLabel

            Me.btnCompletePrescreening.Text = mCompletePrescreeningButtonLabel

            Me.btnCancel.Visible = mAllowCancel

            'Set the label for the potential duplicates grid
            Me.grpPotentialDuplicates.Text = mGridLabel

            'Fills grid with appropriate table style
            ClearDataGrid()
            ' Order matters: the old style is cleared, the new style is added, and only then is
            ' data bound, so the matching style is in place when the collection is attached.
            AddParticipant()

            PopulatePotentialDuplicatesGrid()
        Catch ex As Exception
            ' Any failure while loading is reported through HandleException, and the form still
            ' opens with whatever was set up.
            HandleException(ex, Me.Text)
        Finally
            objResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOpenFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenFolder.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            ' If Verify throws, the catch reports it and DialogResult is never set, so the dialog
            ' stays open for the user to pick a row.
            Verify()
            ' The current cell's row indexes the bound collection, which holds the items in the
            ' same order as mParticipantListItems, so the caller can use it on either list.
            Me.SelectedIndex = dgPotentialDuplicates.CurrentCell.RowNumber()
            ' Setting DialogResult on a modally shown form closes it and returns this value to the
            ' caller.
            Me.DialogResult = DialogResult.OK
        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' The button is only visible when AllowCancel was left True. This returns Cancel and
            ' leaves SelectedIndex unchanged.
            Me.DialogResult = DialogResult.Cancel
        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    Private Sub btnCompletePrescreening_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCompletePrescreening.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' -1 tells the caller that no existing record was chosen, even though the result is
            ' also OK.
            SelectedIndex = -1
            Me.DialogResult = DialogResult.OK
        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            Me.Close()
        End Try
    End Sub

#End Region

End Class
