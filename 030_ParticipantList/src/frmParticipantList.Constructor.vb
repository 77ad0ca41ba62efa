#Region "Imports Statements"

Imports WIC.Utilities
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.BusinessObject
Imports WIC.Utilities.Mapping
Imports WIC.Messages.AppStateListener
Imports WIC.Windows.Participant
Imports WIC.Windows.Security
Imports WIC.LocalCache

#End Region

Partial Public Class frmParticipantList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class Variables"
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Read once when the form is created, so a later change to the staff member's location is not
    ''' seen by this instance. Kept as the location has them ("011"), as the searches send them.
    ''' </summary>
    Private mCurrentClinicId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
    Private mCurrentAgencyId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
    Private mEBTHouseholdID As String = ""
    Private mPreviousRowIndex As Integer = -1
    Public StateWicIDCollection As Hashtable = New Hashtable

    ' Application State Listener Event Handling
    Private WithEvents mListener As ApplicationStateListener
    Private WithEvents mMIMETOPreferences As MIMETOPreferences = New MIMETOPreferences()
    Private mInitialcontact As InitialContact = New InitialContact()

    ' Form references for ParticipantList Form
#End Region

#Region "Constructor"

    ''' <summary>
    ''' InitializeComponent must run first, because DatagridviewSetup works on the grid and column
    ''' objects it creates.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.

        InitializeComponent()

        ' This is required for setting up the grid
        DatagridviewSetup()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

    ''' <summary>
    ''' Loads the agency list only when the combo box is empty or holds just the blank entry, so
    ''' later calls keep the current binding and do not reload.
    ''' </summary>
    Private Sub PopulateAgencyComboBox()
        Dim agencies As New Agencies
        Dim refData As New LocalReferenceData
        ' Read before rebinding, because assigning DataSource resets the selection.
        Dim previousIndex As Integer = cboAgency.SelectedIndex

        Try
            If cboAgency.Items.Count < 2 Then
                Dim filters As New Filters
                ' Agencies whose HIDDENAGENCY flag is not "N" never reach the list.
                filters.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.And)
                refData.GetData(LocalReferenceData.TableEnum.Agencies, AgencyMapping.GetMappings(), agencies, filters, False)
                refData = Nothing

                Dim item As New Agency
                ' The blank Agency at index 0 gives the user an empty choice. It is also why fewer
                ' than two items means the list has not been loaded yet.
                agencies.Insert(0, item)
                For Each tai As Agency In agencies
                    Dim sb As New System.Text.StringBuilder
                    ' Comparing a Nothing string to "" is True in VB, so the blank entry and any
                    ' agency missing an ID or a name keep their Name unchanged. For example, ID
                    ' "12" and name "North" display as "12 - North".
                    If Not tai.AgencyId = "" And Not tai.Name = "" Then
                        With sb
                            .Append(tai.AgencyId)
                            .Append(" - ")
                            .Append(tai.Name)
                        End With
                        tai.Name = sb.ToString
                    End If
                    sb = Nothing
                Next
            End If

            ' When the first block was skipped, agencies is still empty, and this check keeps it
            ' from replacing the bound list.
            If cboAgency.Items.Count < 2 Then
                With cboAgency
                    .DataSource = agencies
                    .DisplayMember = "Name"
                    .ValueMember = "AgencyId"
                    ' Restores the earlier position only if it still exists in the rebound list. A
                    ' previous index of -1 passes this check and leaves nothing selected.
                    If previousIndex < cboAgency.Items.Count Then
                        .SelectedIndex = previousIndex
                    Else
                        .SelectedIndex = -1
                    End If
                End With
            End If

        Catch ex As Exception
            Throw ex
        Finally
            agencies = Nothing
        End Try

    End Sub

End Class
