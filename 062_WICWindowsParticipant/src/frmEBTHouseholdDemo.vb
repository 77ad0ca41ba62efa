' Lets staff set up and maintain a household's EBT account. Staff choose the primary and alternate
' cardholders from household members and their representatives, assign or deactivate cards,
' correct representative birth dates and send the result to the EBT service. The caller supplies
' Participant, EBTHouseholdAccount and the mode flags before showing the form. The Load handler
' then fills a grid from the household, the proxy data and the card numbers the service holds.
' Each button edits grid cells and the shared EBTHouseholdAccount together, keeping the Cardholder
' column ("P" or "A") and the CardNumber column in step with the account's primary and alternate
' records. Nothing reaches the service until Send EBT Data, and closing with unsaved account
' changes offers to send them.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Utilities
Imports WIC.LocalCache
Imports WIC.LocalCache.BusinessRules
Imports WIC.Participant
Imports WIC.Shared.Security
Imports WIC.Shared.Security.ApplicationManager
Imports WIC.Security
Imports WIC.ServiceAgents

Imports System.IO

Partial Public Class frmEBTHouseholdDemo
    Inherits DRALENIA.BPDS.Windows.Forms.Form
#Region " Member Variables "

    ''' <summary>
    ''' Supplies the form icon in the Load handler; Verify sets this field to Nothing in its Finally
    ''' block.
    ''' </summary>
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Shared by Verify and VerifyDOB. Each clears it first, then throws a
    ''' FormVerificationException carrying it when a rule fails.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mParticipant As WIC.Participant.Participant
    Private mServiceSite As ServiceSite
    ''' <summary>
    ''' Working copy of the household's EBT account, set by the caller through the
    ''' EBTHouseholdAccount property before the form loads. Every button records its change here,
    ''' and btnSendEBTData serializes its dataset for the service.
    ''' </summary>
    Private mEbtHouseholdAccount As EBTHouseholdAccount
    Private mMembers As Members
    ''' <summary>
    ''' Proxy birth dates, read once through GetProxyData during InitializeInterface; AddProxyToGrid
    ''' looks up each representative's DOB here.
    ''' </summary>
    Private mProxyData As EBTProxy
    ''' <summary>
    ''' Set when a card lands on the primary row, either through Assign Card or through Set As
    ''' Primary moving an existing card. btnSendEBTData then captures a signature for that card and
    ''' clears the flag.
    ''' </summary>
    Private mPrimaryCardAssigned As Boolean
    ''' <summary>
    ''' Set when Assign Card gives the alternate a card; btnSendEBTData captures a signature for
    ''' that row, writes the alternate cardholder ID back to the household and clears the flag.
    ''' </summary>
    Private mAlternateCardAssigned As Boolean
    ''' <summary>
    ''' Set by the caller. It turns off the card buttons in DisableFieldsForGuidedScript and makes
    ''' AddProxyToGrid ask the service for a representative DOB that the proxy data left blank.
    ''' </summary>
    Private mGuidedScriptCardDisabled As Boolean
    Private mGuidedScriptCardUpdated As Boolean
    ''' <summary>
    ''' Selects the household-change variants: proxy data from GetProxyDataHHChange, cardholder
    ''' marks from a freshly loaded household, and representative DOBs from GetProxyDOBHHChange.
    ''' </summary>
    Private mIsHHChangeGuidedScript As Boolean = False
    Private mIsNewHousehold As Boolean = False
    ''' <summary>
    ''' Together with the household-change flag, adds the current member to the loaded members. In
    ''' btnSendEBTData it lets a DT1316 error response pass without stopping the send.
    ''' </summary>
    Private mIsRemoveCards As Boolean = False
    Private mIsAutoOpen As Boolean = False
    ''' <summary>
    ''' When True, Verify does not report a missing primary cardholder.
    ''' </summary>
    Private mIsClinicChange As Boolean = False
    Private mAgencyID As String
    Private mClinicID As String
    Private mIsComplianceBuy As Boolean = False
    ''' <summary>
    ''' Household account status read from the service at load, before any edit. It seeds the status
    ''' radio buttons, blocks card deactivation when False, and is the baseline that decides whether
    ''' a status change is sent.
    ''' </summary>
    Private mOriginalHHIsActive As Boolean = True
    ''' <summary>
    ''' Cap on grid rows holding a card, checked against CardCount in EnableDisableButtons;
    ''' InitializeInterface lowers it to 1 when EBTOffline() is true.
    ''' </summary>
    Private MaxCardCount As Integer = 2
    Private Enum CardholderStatus
        Active = 5
        OnHold = 4
        Unknown = 0
    End Enum

    ''' <summary>
    ''' These labels are written into the StateWicID column of representative rows, and comparing
    ''' against them is how every method tells those rows from member rows. The same text is also
    ''' prefixed to lblPrimaryCardHolder, so changing one changes every comparison that uses it.
    ''' </summary>
    Private Const authorizedRepText As String = "Authorized Rep: "
    Private Const altRep1Text As String = "Alt Rep/Proxy 1"
    Private Const altRep2Text As String = "Alt Rep/Proxy 2"
    Private Const ebtUpdateNeededText As String = "Status: EBT update needed"
    Private Const ebtReplacementCardUpdateNeededText As String = "Replacement Card has been assigned, send the change to the EBT system."
    Private Const primaryLabelText As String = "Participant ID: "
    Private Const ebtResetBadPinCount As String = "Status: Bad PIN count successfully reset"
    Private Const ebtResetPin As String = "Status: Reset PIN message has been successfully sent."
#End Region


#Region " Properties "

    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    Public Property ServiceSite() As ServiceSite
        Get
            Return mServiceSite
        End Get
        Set(ByVal Value As ServiceSite)
            mServiceSite = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form loads: InitializeInterface and the handlers use
    ''' mEbtHouseholdAccount directly and never create one.
    ''' </summary>
    Public Property EBTHouseholdAccount() As EBTHouseholdAccount
        Get
            Return mEbtHouseholdAccount
        End Get
        Set(ByVal Value As EBTHouseholdAccount)
            mEbtHouseholdAccount = Value
        End Set
    End Property

    Public Property GuidedScriptCardDisabled() As Boolean
        Get
            Return mGuidedScriptCardDisabled
        End Get
        Set(Value As Boolean)
            mGuidedScriptCardDisabled = Value
        End Set
    End Property

    Public Property GuidedScriptCardUpdated() As Boolean
        Get
            Return mGuidedScriptCardUpdated
        End Get
        Set(Value As Boolean)
            mGuidedScriptCardUpdated = Value
        End Set
    End Property

    Public Property IsComplianceBuy() As Boolean
        Get
            Return mIsComplianceBuy
        End Get
        Set(Value As Boolean)
            mIsComplianceBuy = Value
        End Set
    End Property

    Public Property IsHHChangeGuidedScript() As Boolean
        Get
            Return mIsHHChangeGuidedScript
        End Get
        Set(Value As Boolean)
            mIsHHChangeGuidedScript = Value
        End Set
    End Property


    ''' <summary>
    ''' When True, AddProxyToGrid skips the proxy DOB lookup and btnDisableCard_Click refuses to
    ''' deactivate a card.
    ''' </summary>
    Public Property IsNewHousehold() As Boolean
        Get
            Return mIsNewHousehold
        End Get
        Set(ByVal value As Boolean)
            mIsNewHousehold = value
        End Set
    End Property

    Public Property IsClinicChange() As Boolean
        Get
            Return mIsClinicChange
        End Get
        Set(Value As Boolean)
            mIsClinicChange = Value
        End Set
    End Property

    Public Property IsRemoveCards As Boolean
        Get
            Return mIsRemoveCards
        End Get
        Set(ByVal value As Boolean)
            mIsRemoveCards = value
        End Set
    End Property

    Public Property IsAutoOpen As Boolean
        Get
            Return mIsAutoOpen
        End Get
        Set(ByVal value As Boolean)
            mIsAutoOpen = value
        End Set
    End Property

    ''' <summary>
    ''' Counts grid rows whose CardNumber is not empty. VB's comparison of an unset cell (Nothing)
    ''' with "" treats it as empty, so rows never given a card are not counted. Example: a primary
    ''' row with a card, an alternate row with a card and three cardless rows give 2.
    ''' </summary>
    Private ReadOnly Property CardCount() As Integer
        Get
            Dim count As Integer = 0

            If (dgvHouseholdMembers.Rows Is Nothing OrElse dgvHouseholdMembers.Rows.Count = 0) Then
                Return 0
            End If

            For Each row As DataGridViewRow In dgvHouseholdMembers.Rows
                If (row.Cells("CardNumber").Value <> "") Then
                    count += 1
                End If
            Next row
            Return count
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Called once from the Load handler after InitializeInterface, so its settings override the
    ''' ones EnableDisableButtons just made. With a disabled card, only viewing the grid stays
    ''' possible; with an updated card, Set As Primary and Reset PIN Count stay on. If both flags
    ''' are set, the updated-card settings win because they are applied last.
    ''' </summary>
    Public Sub DisableFieldsForGuidedScript()
        If mGuidedScriptCardDisabled Then
            btnAssignCard.Enabled = False
            btnDisableCard.Enabled = False
            btnSetPrimary.Enabled = False
            btnResetPinCount.Enabled = False
            dgvHouseholdMembers.Enabled = True
        End If

        If mGuidedScriptCardUpdated Then
            btnAssignCard.Enabled = False
            btnDisableCard.Enabled = False
            btnSetPrimary.Enabled = True
            btnResetPinCount.Enabled = True
            dgvHouseholdMembers.Enabled = True
        End If
    End Sub

#Region " Methods "

    ''' <summary>
    ''' Does nothing when no Participant was set, and the order of steps matters.
    ''' SetParticipantLabels blanks lblPrimaryCardHolder before LoadHouseholdMembers fills it.
    ''' mProxyData must exist before LoadHouseholdMembers calls AddProxyToGrid. GetCardNumbers needs
    ''' the P and A marks that LoadHouseholdMembers writes.
    ''' </summary>
    Private Sub InitializeInterface()
        If Not mParticipant Is Nothing Then
            SetParticipantLabels()
            ' In this mode only one card may be held in the household and the Reset PIN button is
            ' offered. Otherwise the button is hidden and also removed from the flow panel, so it
            ' takes no space.
            If EBTOffline() Then
                MaxCardCount = 1
                btnResetPin.Enabled = True
                btnResetPin.Visible = True
            Else
                btnResetPin.Enabled = False
                btnResetPin.Visible = False
                FlowLayoutPanel1.Controls.Remove(btnResetPin)
            End If

            ' Loaded before the grid is built because AddProxyToGrid reads representative DOBs
            ' from it.
            mProxyData = New EBTProxy(Me.GetProxyData)
            LoadHouseholdMembers()
            ' Uses the agency and clinic IDs that the Load handler stores before calling
            ' InitializeInterface.
            mOriginalHHIsActive = Instance.ParticipantServicesAgent().IsEBTHouseholdAccountStatusActive(mParticipant.Household.HouseholdId, System.Environment.MachineName(), mClinicID, mAgencyID, IsComplianceBuy)

            ' Only a household that already has a primary cardholder ID shows its stored status
            ' and card numbers; a household without one starts as Active with no cards. The stored
            ' primary and alternate IDs are also handed to the account object as its cardholders.
            If (mParticipant.Household.EbtPrimaryCardholderID.Trim().Length > 0) Then
                rbHhActStatIsActive.Checked = mOriginalHHIsActive
                rbHhActStatIsOnHold.Checked = (Not mOriginalHHIsActive)
                GetCardNumbers()
                mEbtHouseholdAccount.SetSPIRITCardholderID(EBTHouseholdAccountActionCode.Primary, mParticipant.Household.EbtPrimaryCardholderID, "")
                If (mParticipant.Household.EbtAlternateCardholderID.Trim().Length > 0) Then
                    mEbtHouseholdAccount.SetSPIRITCardholderID(EBTHouseholdAccountActionCode.Alternate, mParticipant.Household.EbtAlternateCardholderID, "")
                End If
            Else
                rbHhActStatIsActive.Checked = True
                rbHhActStatIsOnHold.Checked = False
            End If

            ' Shows the update-needed status straight away when the account object reports unsent
            ' changes for either role after loading.
            If mEbtHouseholdAccount.HasAccountChanges(EBTHouseholdAccountActionCode.Primary) Or mEbtHouseholdAccount.HasAccountChanges(EBTHouseholdAccountActionCode.Alternate) Then
                lblStatus.Text = ebtUpdateNeededText
            End If

            EnableDisableButtons()

        End If
    End Sub

    ''' <summary>
    ''' Checks the account before sending. A set primary cardholder needs a valid DOB. No primary at
    ''' all is an error unless this is a clinic change. An alternate account needs a valid DOB. Any
    ''' exception during the checks becomes a rule, and the Finally block then throws
    ''' FormVerificationException with DialogResult set to None, so btnSendEBTData stops before
    ''' serializing anything.
    ''' </summary>
    Private Sub Verify()

        Try
            mBrokenRules.Clear()
            Me.ClearHalo()

            ' An empty primary cardholder ID means no primary has been chosen yet.
            If mEbtHouseholdAccount.GetSPIRITPCardholderID(EBTHouseholdAccountActionCode.Primary) <> "" Then
                If mEbtHouseholdAccount.ValidDOB(EBTHouseholdAccountActionCode.Primary) = False Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Invalid/Missing Primary Cardholder Date of Birth", "", "")
                End If
            Else
                If Me.IsClinicChange = False Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Missing primary account." & vbCrLf & "Select a row and click Set As Primary to set the primary account holder.", "", "")
                End If
            End If

            If mEbtHouseholdAccount.HasAlternateAccount = True Then
                If mEbtHouseholdAccount.ValidDOB(EBTHouseholdAccountActionCode.Alternate) = False Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Invalid/Missing Alternate Date of Birth", "", "")
                End If
            End If

        Catch ex As Exception
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            mResourceManager = Nothing

            If mBrokenRules.Count > 0 Then
                Me.DialogResult = System.Windows.Forms.DialogResult.None
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

        End Try

    End Sub


    ''' <summary>
    ''' Rebuilds the grid. It adds one row per household member, then one row per named
    ''' representative, marks the stored primary and alternate holders P and A in the Cardholder
    ''' column, and finally sorts by the StateWicID column.
    ''' </summary>
    Private Sub LoadHouseholdMembers()
        Dim rowIndex As Integer
        Dim member As Member
        Dim origParticipant As New WIC.Participant.Participant

        mMembers = Instance.ParticipantServicesAgent.GetHouseholdMembers(mParticipant.Household.HouseholdId)

        ' origParticipant now refers to mParticipant itself, so reloading the household here also
        ' replaces mParticipant.Household. The marks below then come from the household as the
        ' service stores it.
        If IsHHChangeGuidedScript Then
            origParticipant = mParticipant
            origParticipant.Household = Instance.ParticipantServicesAgent.GetHousehold(origParticipant.Household.HouseholdId)
        End If

        ' In a card-removal guided script, the current member is appended to the loaded list.
        If (IsRemoveCards And IsHHChangeGuidedScript) Then
            mMembers.Add(mParticipant.Member)
        End If

        If (mMembers Is Nothing) Or (mMembers.Count = 0) Then
            ' Just load the current participant
            mMembers.Add(mParticipant.Member)
        End If

        Dim cellValue As String = String.Empty

        dgvHouseholdMembers.Rows.Clear()
        For Each member In mMembers
            rowIndex = dgvHouseholdMembers.Rows.Add

            ' The current participant's row uses the in-memory Member, so edits not yet saved show
            ' in the grid instead of the service copy.
            If member.StateWicId = Participant.Member.StateWicId Then
                member = Participant.Member
            End If

            dgvHouseholdMembers.Rows(rowIndex).Cells("StateWicID").Value = member.StateWicId
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrName").Value = BuildParticipantNameWithPeriod(member.FirstName, member.MiddleInitial, member.LastName)
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrFirstName").Value = member.FirstName
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrLastName").Value = member.LastName
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrMiddleInitial").Value = member.MiddleInitial
            dgvHouseholdMembers.Rows(rowIndex).Cells("DOB").Value = member.DateOfBirth.ToString("MM/dd/yyyy")
            ' Every row shows the household's phone number rather than a per-member one.
            dgvHouseholdMembers.Rows(rowIndex).Cells("PhoneNumber").Value = mParticipant.Household.Telephone1

            ' A member whose State WIC ID equals a stored cardholder ID gets that mark here.
            ' Representative holders are stored under a composite ID, so AddProxyToGrid marks
            ' those rows.
            If IsHHChangeGuidedScript Then
                If (member.StateWicId = origParticipant.Household.EbtPrimaryCardholderID) Then

                    lblPrimaryCardHolder.Text = ("State WIC ID: " + member.StateWicId + ", ") & dgvHouseholdMembers.Rows(rowIndex).Cells("MbrName").Value
                    dgvHouseholdMembers.Rows(rowIndex).Cells("Cardholder").Value = "P"
                ElseIf (member.StateWicId = origParticipant.Household.EbtAlternateCardholderID) Then
                    dgvHouseholdMembers.Rows(rowIndex).Cells("Cardholder").Value = "A"

                End If
            Else
                If (member.StateWicId = mParticipant.Household.EbtPrimaryCardholderID) Then

                    lblPrimaryCardHolder.Text = ("State WIC ID: " + member.StateWicId + ", ") & dgvHouseholdMembers.Rows(rowIndex).Cells("MbrName").Value
                    dgvHouseholdMembers.Rows(rowIndex).Cells("Cardholder").Value = "P"
                ElseIf (member.StateWicId = mParticipant.Household.EbtAlternateCardholderID) Then
                    dgvHouseholdMembers.Rows(rowIndex).Cells("Cardholder").Value = "A"

                End If
            End If

            ' Representatives are offered once per member. AddProxyToGrid skips a row that already
            ' exists by name, so each representative appears only once. Calling it for every
            ' member still lets it match a stored cardholder ID of the form member_sequence
            ' against each member's ID.
            If (mParticipant.Household.AuthRepFirstName.Trim.Length > 0) Then
                AddProxyToGrid(mParticipant.Household.AuthRepFirstName, mParticipant.Household.AuthRepLastName, mParticipant.Household.AuthRepMiddleInitial, member.StateWicId, "1")
            End If
            If (mParticipant.Household.AltRep1FirstName.Trim.Length > 0) Then
                AddProxyToGrid(mParticipant.Household.AltRep1FirstName, mParticipant.Household.AltRep1LastName, mParticipant.Household.AltRep1MiddleInitial, member.StateWicId, "2")
            End If
            If (mParticipant.Household.AltRep2FirstName.Trim.Length > 0) Then
                AddProxyToGrid(mParticipant.Household.AltRep2FirstName, mParticipant.Household.AltRep2LastName, mParticipant.Household.AltRep2MiddleInitial, member.StateWicId, "3")
            End If

        Next

        ' Sorting after all rows are added moves the Cardholder and CardNumber cells with their
        ' rows, so later code cannot rely on insertion order.
        dgvHouseholdMembers.Sort(dgvHouseholdMembers.Columns("StateWicID"), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Adds a representative row unless a row with the same built name already exists, fills its
    ''' DOB, and marks it P or A when the stored cardholder ID equals proxyToId &amp; "_" &amp;
    ''' proxySeqNo. Sequence "1" is labeled the authorized representative, and "2" and "3" the
    ''' alternate reps. Example: proxyToId "1001" with proxySeqNo "2" matches a stored primary ID
    ''' "1001_2".
    ''' </summary>
    Private Sub AddProxyToGrid(ByVal firstName As String, ByVal lastName As String, ByVal middleInitial As String, ByVal proxyToId As String, ByVal proxySeqNo As String)
        Dim alreadyExists As Boolean = False
        Dim memberName As String
        Dim mbrDOB As Date

        memberName = BuildParticipantNameWithPeriod(firstName, middleInitial, lastName)
        For Each row As DataGridViewRow In dgvHouseholdMembers.Rows
            If row.Cells("MbrName").Value = memberName Then
                alreadyExists = True
            End If
        Next

        ' A new household has no proxy records yet, so the DOB starts empty. Nothing for a Date is
        ' the type's default value, which the tests below treat as "no date".
        If (IsNewHousehold = False) Then
            mbrDOB = mProxyData.GetProxyDOB(proxyToId, proxySeqNo)
        Else
            mbrDOB = Nothing
        End If

        If alreadyExists = False Then
            Dim rowIndex As Integer = dgvHouseholdMembers.Rows.Add

            dgvHouseholdMembers.Rows(rowIndex).Cells("StateWicID").Value = authorizedRepText
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrName").Value = memberName
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrFirstName").Value = firstName
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrLastName").Value = lastName
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrMiddleInitial").Value = middleInitial

            If mbrDOB <> Nothing Then
                dgvHouseholdMembers.Rows(rowIndex).Cells("DOB").Value = mbrDOB.ToString("MM/dd/yyyy")
            Else
                dgvHouseholdMembers.Rows(rowIndex).Cells("DOB").Value = ""
            End If

            ' In the disabled-card guided script, a blank DOB is fetched from the service. The
            ' reply is XML that Translator.fromXML reads into ownerID, and CDate throws unless
            ' that holds a date string.
            If (mGuidedScriptCardDisabled = True) And dgvHouseholdMembers.Rows(rowIndex).Cells("DOB").Value = "" Then
                Dim ownerID As String = ""
                Dim sDOB As String
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator

                sDOB = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetProxyDOB(proxyToId, proxySeqNo)
                If sDOB <> "" Then
                    translator.fromXML(sDOB, ownerID)
                    mbrDOB = CDate(ownerID)
                End If

                If mbrDOB <> Nothing Then
                    dgvHouseholdMembers.Rows(rowIndex).Cells("DOB").Value = mbrDOB.ToString("MM/dd/yyyy")
                Else
                    dgvHouseholdMembers.Rows(rowIndex).Cells("DOB").Value = ""
                End If
            End If

            ' The row was first labeled as the authorized representative, and sequences 2 and 3
            ' relabel it. ProxyTo and ProxySeqNumber keep the two parts needed to rebuild the
            ' composite cardholder ID.
            If proxySeqNo = "2" Then
                dgvHouseholdMembers.Rows(rowIndex).Cells("StateWicID").Value = altRep1Text
            ElseIf proxySeqNo = "3" Then
                dgvHouseholdMembers.Rows(rowIndex).Cells("StateWicID").Value = altRep2Text
            End If
            dgvHouseholdMembers.Rows(rowIndex).Cells("PhoneNumber").Value = mParticipant.Household.Telephone1
            dgvHouseholdMembers.Rows(rowIndex).Cells("ProxySeqNumber").Value = proxySeqNo
            dgvHouseholdMembers.Rows(rowIndex).Cells("ProxyTo").Value = proxyToId

        End If

        ' In the household-change script, the first row with this representative's label gets its
        ' DOB replaced from GetProxyDOBHHChange for the household, even when the row already
        ' existed. mbrDOB keeps that value for the cardholder update below.
        If (IsHHChangeGuidedScript) Then
            If (proxySeqNo = "1") Then
                For Each row As DataGridViewRow In dgvHouseholdMembers.Rows
                    If row.Cells("StateWicID").Value = authorizedRepText Then
                        mbrDOB = mProxyData.GetProxyDOBHHChange("1", mParticipant.Household.HouseholdId)
                        If mbrDOB <> Nothing Then
                            row.Cells("DOB").Value = mbrDOB.ToString("MM/dd/yyyy")
                            Exit For
                        Else
                            row.Cells("DOB").Value = ""
                            Exit For
                        End If

                    End If
                Next
            ElseIf (proxySeqNo = "2") Then
                For Each row As DataGridViewRow In dgvHouseholdMembers.Rows
                    If row.Cells("StateWicID").Value = altRep1Text Then
                        mbrDOB = mProxyData.GetProxyDOBHHChange("2", mParticipant.Household.HouseholdId)
                        If mbrDOB <> Nothing Then
                            row.Cells("DOB").Value = mbrDOB.ToString("MM/dd/yyyy")
                            Exit For
                        Else
                            row.Cells("DOB").Value = ""
                            Exit For
                        End If
                    End If
                Next
            ElseIf (proxySeqNo = "3") Then
                For Each row As DataGridViewRow In dgvHouseholdMembers.Rows
                    If row.Cells("StateWicID").Value = altRep2Text Then
                        mbrDOB = mProxyData.GetProxyDOBHHChange("3", mParticipant.Household.HouseholdId)
                        If mbrDOB <> Nothing Then
                            row.Cells("DOB").Value = mbrDOB.ToString("MM/dd/yyyy")
                            Exit For
                        Else
                            row.Cells("DOB").Value = ""
                            Exit For
                        End If
                    End If
                Next
            End If
        End If

        ' Finds the index of this representative's row by label and name; the cardholder mark
        ' below is written to that row.
        Dim mbrPos As Integer = 0

        For Each row As DataGridViewRow In dgvHouseholdMembers.Rows
            If (row.Cells("StateWicID").Value = authorizedRepText Or _
                row.Cells("StateWicID").Value = altRep1Text Or row.Cells("StateWicID").Value = altRep2Text) _
                AndAlso row.Cells("MbrName").Value = memberName Then
                Exit For
            End If
            mbrPos = mbrPos + 1
        Next
        ' The stored ID for a representative cardholder is the composite member_sequence string,
        ' and the match is exact. Surrounding spaces or a different member ID leave the row
        ' unmarked.
        If (mParticipant.Household.EbtPrimaryCardholderID = proxyToId & "_" & proxySeqNo) Then
            ' Set cardholder designation and cardholder name on status bar to proxy.
            dgvHouseholdMembers.Rows(mbrPos).Cells("Cardholder").Value = "P"
            If dgvHouseholdMembers.Rows(mbrPos).Cells("StateWicID").Value = altRep1Text Then
                lblPrimaryCardHolder.Text = altRep1Text & dgvHouseholdMembers.Rows(mbrPos).Cells("MbrName").Value
            ElseIf dgvHouseholdMembers.Rows(mbrPos).Cells("StateWicID").Value = altRep2Text Then
                lblPrimaryCardHolder.Text = altRep2Text & dgvHouseholdMembers.Rows(mbrPos).Cells("MbrName").Value
            Else
                lblPrimaryCardHolder.Text = authorizedRepText & dgvHouseholdMembers.Rows(mbrPos).Cells("MbrName").Value
            End If
            ' Save the proxy DOB in the EBTHouseholdAccount object
            mEbtHouseholdAccount.UpdateDOB(EBTHouseholdAccountActionCode.Primary, mbrDOB, True)
            ' In the household-change script, the primary's demographics are also rewritten with
            ' the representative's name and the household's mailing address.
            If IsHHChangeGuidedScript Then
                mEbtHouseholdAccount.UpdateDemographics(EBTHouseholdAccountActionCode.Primary, mParticipant.Household.Telephone1, firstName, middleInitial, lastName, mParticipant.Household.MailAddress, "", mParticipant.Household.MailCity, mParticipant.Household.MailState, mParticipant.Household.MailZip, mbrDOB, mParticipant.Member.ClinicId, mParticipant.Household.LanguagePreferenceCode)
            End If
        ElseIf (mParticipant.Household.EbtAlternateCardholderID = proxyToId & "_" & proxySeqNo) Then
            dgvHouseholdMembers.Rows(mbrPos).Cells("Cardholder").Value = "A"
            ' Save the proxy DOB in the EBTHouseholdAccount object
            mEbtHouseholdAccount.UpdateDOB(EBTHouseholdAccountActionCode.Alternate, mbrDOB, True)
        End If

    End Sub

    ''' <summary>
    ''' Fetches the household's proxy XML from the service, using the household-change variant in
    ''' that script. CheckForException throws on an error response; otherwise the XML is loaded into
    ''' a typed dsEBTProxy that InitializeInterface wraps as mProxyData.
    ''' </summary>
    Public Function GetProxyData() As dsEBTProxy
        Dim proxyData As New dsEBTProxy
        Dim tbl As String = String.Empty

        If (Me.IsHHChangeGuidedScript) Then
            tbl = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetProxyDataHHChange(mParticipant.Household.HouseholdId)
        Else
            tbl = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetProxyData(mParticipant.Household.HouseholdId)
        End If

        Dim translator As New WIC.Common.DataSetTranslator
        translator.CheckForException(tbl)
        Dim stringReader As New StringReader(tbl)

        proxyData.ReadXml(stringReader)

        Return proxyData
    End Function

    ''' <summary>
    ''' Fills the header labels from the household; a failure is reported through HandleException
    ''' and leaves the remaining labels unchanged. The primary label is blanked here and set by
    ''' LoadHouseholdMembers, and EnableDisableButtons reads it to decide whether cards can be
    ''' assigned.
    ''' </summary>
    Private Sub SetParticipantLabels()
        Try
            lblHouseholdId.Text = mParticipant.Household.HouseholdId

            lblPhoneNumber.Text = FormatPhone(mParticipant.Household.Telephone1.ToString)
            lblAddress.Text = mParticipant.Household.MailAddress
            lblCity.Text = mParticipant.Household.MailCity
            lblState.Text = mParticipant.Household.MailState
            lblZipCode.Text = FormatZip(mParticipant.Household.MailZip.ToString)

            lblClinic.Text = GetServiceSiteByClinciID(mParticipant.Member.ClinicId).ServiceSiteNameWithId
            lblPrimaryCardHolder.Text = ""


        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' Looks up the clinic in the local reference cache by ServiceSiteId. When nothing matches, or
    ''' the lookup fails, it returns an empty ServiceSite, so the caller never receives Nothing.
    ''' </summary>
    Private Function GetServiceSiteByClinciID(ByVal clinicId As String) As ServiceSite
        Dim dbCache As New LocalReferenceData
        Dim site As New ServiceSite
        Dim siteFilters As New Filters
        Dim appManager As New ApplicationManager
        Dim sites As New ServiceSites

        Try
            siteFilters.Add(New Filter("ServiceSiteId", OperatorType.EqualTo, clinicId), ComparerType.And_)

            dbCache.GetData(LocalReferenceData.TableEnum.ServiceSite, Mapping.ServiceSiteMapping.GetMappings(), sites, siteFilters, False)

            If sites.Count > 0 Then
                site = sites(0)
            End If
            dbCache = Nothing
            sites = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
        Return site
    End Function

    ''' <summary>
    ''' Reads the account's card numbers from the service into a separate EBTHouseholdAccount and
    ''' copies them into the grid rows marked P and A. mEbtHouseholdAccount itself only receives an
    ''' alternate holder ID, and only when this method has to place the alternate on a row.
    ''' </summary>
    Private Sub GetCardNumbers()
        Dim additionalCardExists As Boolean = False
        Dim primaryCard As Boolean
        Dim alternateCard As Boolean
        Dim pan As String
        Dim altPan As String
        ' Tells the service whether an alternate card is expected, based on whether a stored
        ' alternate cardholder ID exists.
        If (mParticipant.Household.EbtAlternateCardholderID.Trim().Length > 0) Then
            additionalCardExists = True
        End If
        pan = WIC.ServiceAgents.ServiceInstance.ParticipantServices().LoadEBTHouseholdAccount(mParticipant.Household.HouseholdId.ToString, System.Environment.MachineName(), additionalCardExists, mClinicID, mAgencyID)
        Dim ds As New dsEBTHouseholdAccount
        Dim oStringReader As StringReader

        Dim oTranslator As WIC.Common.DataSetTranslator = New WIC.Common.DataSetTranslator()

        Try

            oTranslator.CheckForException(pan)
            oStringReader = New StringReader(pan)
            ds.ReadXml(oStringReader)
        Catch e As Exception
            ' With DT1012 the dataset stays empty, and the account below is built from that empty
            ' dataset.
            If e.Message.Contains("DT1012") Then
                'This just indicates that there is no EBT Household Account in the Local DB.  This will happen for everyone the first time
                'that they come through the EBT Household Demographics Screen.  So we can ignore this issue.
            Else
                Throw
            End If
        End Try
        Dim householdAccount As New EBTHouseholdAccount(ds, System.Environment.MachineName)

        pan = householdAccount.GetPrimaryCardNumber()
        altPan = householdAccount.GetAlternateCardNumber()

        ' Card numbers are copied into the marked rows only when a primary card exists; an
        ' alternate card that found no A row is placed by the block below.
        If pan.Trim.Length > 0 Then
            For Each Row As DataGridViewRow In dgvHouseholdMembers.Rows
                If Row.Cells("Cardholder").Value = "P" Then
                    Row.Cells("CardNumber").Value = pan
                    primaryCard = True
                End If
                If Row.Cells("Cardholder").Value = "A" Then
                    Row.Cells("CardNumber").Value = altPan
                    alternateCard = True
                End If
            Next
        End If

        ' If an alternate card exists but no row carries the A mark, the first row that passes
        ' this test gets the mark and the card. The last grid row always passes, so some row is
        ' chosen whenever the grid has rows.
        If (altPan.Trim.Length > 0) AndAlso (alternateCard = False) Then
            For Each r As DataGridViewRow In dgvHouseholdMembers.Rows
                If r.Cells("MbrName").Value = authorizedRepText Or r.Cells("MbrName").Value = altRep1Text Or r.Cells("MbrName").Value = altRep2Text Or r.Index = (dgvHouseholdMembers.RowCount - 1) Then 'Or alternate is last Name on Grid
                    With r
                        .Cells("Cardholder").Value = "A"
                        .Cells("CardNumber").Value = altPan
                        If .Cells("StateWicID").Value = authorizedRepText Or .Cells("StateWicID").Value = altRep1Text Or .Cells("StateWicID").Value = altRep2Text Then
                            mEbtHouseholdAccount.SetSPIRITCardholderID(EBTHouseholdAccountActionCode.Alternate, CType(.Cells("ProxyTo").Value, String), CType(.Cells("ProxySeqNumber").Value, String))
                        Else
                            mEbtHouseholdAccount.SetSPIRITCardholderID(EBTHouseholdAccountActionCode.Alternate, CType(.Cells("StateWicID").Value, String), "")
                        End If
                    End With
                    Exit For
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Sends each representative DOB edited through btnUpdate, which flagged the row with
    ''' DOBChanged "Y". A flag is cleared only after its response passes CheckForException, so on an
    ''' error the failing row and every later flagged row keep their flags.
    ''' </summary>
    Public Sub SaveProxyDOBs()
        Dim resp As String = String.Empty

        For Each row As DataGridViewRow In dgvHouseholdMembers.Rows
            If (row.Cells("DOBChanged").Value = "Y") Then
                resp = WIC.ServiceAgents.ServiceInstance.ParticipantServices.SaveProxyDOB(row.Cells("ProxyTo").Value, row.Cells("ProxySeqNumber").Value, row.Cells("DOB").Value, mParticipant.Household.HouseholdId)
                Dim translator As New WIC.Common.DataSetTranslator
                translator.CheckForException(resp)
                row.Cells("DOBChanged").Value = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets the buttons for the current row and needs a current row whenever the grid has rows. DOB
    ''' editing is allowed only on representative rows. Assigning or disabling a card requires a
    ''' chosen primary, with assigning only for a cardless row and disabling only for a row with a
    ''' card. Set As Primary is only for a cardless, non-primary row, PIN actions need a card, and
    ''' assigning stops once CardCount reaches MaxCardCount.
    ''' </summary>
    Private Sub EnableDisableButtons()
        If dgvHouseholdMembers.Rows.Count > 0 Then
            If dgvHouseholdMembers.CurrentRow.Cells("StateWicID").Value = authorizedRepText Or dgvHouseholdMembers.CurrentRow.Cells("StateWicID").Value = altRep1Text Or dgvHouseholdMembers.CurrentRow.Cells("StateWicID").Value = altRep2Text Then
                ChangeDOBVisibility(True)
                ' A representative without a DOB gets today's date as the editor's starting value.
                If dgvHouseholdMembers.CurrentRow.Cells("DOB").Value.ToString.Trim.Length > 0 Then
                    uccDateOfBirth.Text = dgvHouseholdMembers.CurrentRow.Cells("DOB").Value
                Else
                    uccDateOfBirth.Text = Date.Now.ToShortDateString
                End If
            Else
                ChangeDOBVisibility(False)
            End If

            If lblPrimaryCardHolder.Text.Trim.Length > 0 Then
                If (dgvHouseholdMembers.CurrentRow.Cells("CardNumber").Value = "") Then
                    btnAssignCard.Enabled = True
                    btnDisableCard.Enabled = False
                Else
                    btnAssignCard.Enabled = False
                    btnDisableCard.Enabled = True
                End If

            Else
                btnAssignCard.Enabled = False
                btnDisableCard.Enabled = False
            End If

            If dgvHouseholdMembers.CurrentRow.Cells("Cardholder").Value = "P" Or dgvHouseholdMembers.CurrentRow.Cells("CardNumber").Value <> "" Then
                btnSetPrimary.Enabled = False
            Else
                btnSetPrimary.Enabled = True
            End If

            If dgvHouseholdMembers.CurrentRow.Cells("CardNumber").Value <> "" Then
                btnResetPinCount.Enabled = True
                btnResetPin.Enabled = True
            Else
                btnResetPinCount.Enabled = False
                btnResetPin.Enabled = False
            End If
            ' Example: with MaxCardCount 2 and two rows holding cards, Assign Card is disabled
            ' even on a cardless row; when InitializeInterface has set the cap to 1, one card is
            ' enough.
            If Me.CardCount >= Me.MaxCardCount Then
                btnAssignCard.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the DOB editor and its Update button together. The group caption changes only
    ''' for representative rows, so on member rows it keeps its last caption while hidden.
    ''' </summary>
    Private Sub ChangeDOBVisibility(ByVal DOBVisible As Boolean)
        If dgvHouseholdMembers.CurrentRow.Cells("StateWicID").Value = authorizedRepText Then
            grpDOB.Text = "Authorized Representative DOB"
        ElseIf dgvHouseholdMembers.CurrentRow.Cells("StateWicID").Value = altRep1Text Then
            grpDOB.Text = "Alt Rep/Proxy 1 DOB"
        ElseIf dgvHouseholdMembers.CurrentRow.Cells("StateWicID").Value = altRep2Text Then
            grpDOB.Text = "Alt Rep/Proxy 2 DOB"
        End If
        grpDOB.Visible = DOBVisible
        uccDateOfBirth.Visible = DOBVisible
        uccDateOfBirth.Enabled = DOBVisible
        btnUpdate.Visible = DOBVisible
        btnUpdate.Enabled = DOBVisible
    End Sub
#End Region

#Region " Events "

    ''' <summary>
    ''' Sets up help, the icon and the title, records the staff member's agency and clinic IDs, then
    ''' builds the form. Any failure closes the form: a message containing error code 20415 gets a
    ''' retry-later notice, and everything else goes through HandleException.
    ''' </summary>
    Private Sub frmEBTHouseholdDemo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Cursor = Cursors.WaitCursor
        If IsComplianceBuy Then
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Compliance, HelpIntegration.MainExecutableModeEnum.None)
        Else
            ' Outside compliance, help points at a file only in Management mode; otherwise
            ' HelpNamespace keeps its default value.
            If (WIC.Common.Utilities.ApplicationMode = ApplicationModeType.Management) Then
                'set to the path to the .chm file & filename
                Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Wic, HelpIntegration.MainExecutableModeEnum.ManagementExe)

            End If
        End If

        'set HelpNavigator property to a "HelpNavigator.TopicId" 
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "34500")

        ' Set form icon and text.
        Try

            With Me
                .Icon = mResourceManager.GetIcon(4001)
                .Text = "EBT Household Demographics"
            End With

            ' These must be set before InitializeInterface, whose service calls pass them.
            mAgencyID = CurrentStaffMember.Location.AgencyId
            mClinicID = CurrentStaffMember.Location.ClinicId
            InitializeInterface()

            ' Runs after InitializeInterface so the guided-script settings override the button
            ' states it set.
            DisableFieldsForGuidedScript()

        Catch ex As Exception
            If ex.Message.Contains("<err:code>20415</err:code>") Then
                MsgBox("Temporarily unable to communicate with JP Morgan." & vbCrLf & "Please try again later.", MsgBoxStyle.Exclamation, Me.Text)
            Else
                Me.HandleException(ex, Me.Text)
            End If

            Me.Close()
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Makes the current row the primary cardholder, checking its DOB first so a bad date aborts
    ''' before any cell changes. The old primary loses its P mark and its card, and that card number
    ''' moves to the new primary. The card therefore stays with the primary role rather than with
    ''' the person.
    ''' </summary>
    Private Sub btnSetPrimary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetPrimary.Click
        Cursor = Cursors.WaitCursor
        Dim pan As String = String.Empty
        Try
            VerifyDOB(dgvHouseholdMembers.CurrentRow.Cells("DOB").Value)
            'Clear the current primary cardholder and the card assigned to the primary account
            For Each Row As DataGridViewRow In dgvHouseholdMembers.Rows
                If Row.Cells("Cardholder").Value = "P" Then
                    Row.Cells("Cardholder").Value = ""
                    pan = Row.Cells("CardNumber").Value
                    Row.Cells("CardNumber").Value = ""
                End If
            Next
            With dgvHouseholdMembers.CurrentRow
                ' Representative rows are identified to the account by ProxyTo and sequence
                ' number; member rows by their State WIC ID.
                If ((.Cells("StateWicID").Value = authorizedRepText Or .Cells("StateWicID").Value = altRep1Text Or .Cells("StateWicID").Value = altRep2Text)) Then
                    mEbtHouseholdAccount.SetSPIRITCardholderID(EBTHouseholdAccountActionCode.Primary, CType(.Cells("ProxyTo").Value, String), CType(.Cells("ProxySeqNumber").Value, String))
                Else
                    mEbtHouseholdAccount.SetSPIRITCardholderID(EBTHouseholdAccountActionCode.Primary, CType(.Cells("StateWicID").Value, String), "")
                End If
                ' This test runs before the row is marked P, so it sees the old mark. Promoting
                ' the alternate therefore disables the alternate account.
                If (.Cells("Cardholder").Value = "A") Then
                    mEbtHouseholdAccount.DisableAccount(EBTHouseholdAccountActionCode.Alternate)
                End If

                ' CType of the DOB cell to Date throws for text that is not a date, but VerifyDOB
                ' above has already rejected blank or unparseable values.
                mEbtHouseholdAccount.UpdateDemographics(EBTHouseholdAccountActionCode.Primary, mParticipant.Household.Telephone1, CType(.Cells("MbrFirstName").Value, String), CType(.Cells("MbrMiddleInitial").Value, String), CType(.Cells("MbrLastName").Value, String), mParticipant.Household.MailAddress, "", mParticipant.Household.MailCity, mParticipant.Household.MailState, mParticipant.Household.MailZip, CType(.Cells("DOB").Value, Date), mParticipant.Member.ClinicId, mParticipant.Household.LanguagePreferenceCode)
                .Cells("CardNumber").Value = pan
                .Cells("Cardholder").Value = "P"
                lblPrimaryCardHolder.Text = "State WIC ID: " & .Cells("StateWicId").Value & ", " & .Cells("MbrName").Value
                ' A signature capture is queued for Send EBT Data only when a card came across
                ' from the old primary.
                If (dgvHouseholdMembers.CurrentRow.Cells("CardNumber").Value IsNot Nothing) AndAlso (.Cells("CardNumber").Value.ToString.Trim.Length > 0) Then
                    mPrimaryCardAssigned = True
                End If
            End With

            EnableDisableButtons()

            lblStatus.Text = ebtUpdateNeededText
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Assigns the card number returned by frmEBTAssignCard to the current row, and any row without
    ''' a P mark becomes the alternate. Whether this counts as a replacement is read before the
    ''' dialog, from the account's disabled state for the row's role. That only changes the status
    ''' text shown afterwards.
    ''' </summary>
    Private Sub btnAssignCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignCard.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim frm As New frmEBTAssignCard()
            Dim MemberNeedsReplacementCard As Boolean = False

            frm.MemberName = dgvHouseholdMembers.CurrentRow.Cells("MbrName").Value.ToString

            If dgvHouseholdMembers.CurrentRow.Cells("Cardholder").Value = "P" Then
                MemberNeedsReplacementCard = mEbtHouseholdAccount.CardDisabled(EBTHouseholdAccountActionCode.Primary)
            ElseIf dgvHouseholdMembers.CurrentRow.Cells("Cardholder").Value = "A" Then
                MemberNeedsReplacementCard = mEbtHouseholdAccount.CardDisabled(EBTHouseholdAccountActionCode.Alternate)
            End If

            ' The DOB is checked before the dialog, so a row with a bad DOB never opens it.
            VerifyDOB(dgvHouseholdMembers.CurrentRow.Cells("DOB").Value)
            If (frm.ShowDialog() = DialogResult.OK) Then
                ' One pass keeps the household consistent. A number already on another row is
                ' removed from it, but giving the primary's number to a non-primary row is
                ' refused. When assigning to a non-primary row, any existing alternate loses both
                ' its mark and its card, so at most one row carries A.
                For Each Row As DataGridViewRow In dgvHouseholdMembers.Rows
                    If (Row.Cells("CardNumber").Value IsNot Nothing) AndAlso (Row.Cells("CardNumber").Value.ToString.Trim = frm.PAN) Then
                        If (Row.Cells("Cardholder").Value = "P") And (dgvHouseholdMembers.CurrentRow.Cells("Cardholder").Value <> "P") Then
                            Throw New Exception("This card is already asigned to the primary cardholder" & vbCrLf & "To assign a new primary cardholder click the Set As Primary button")
                        End If
                        Row.Cells("CardNumber").Value = ""
                    End If
                    If (dgvHouseholdMembers.CurrentRow.Cells("Cardholder").Value <> "P") AndAlso (Row.Cells("Cardholder").Value = "A") Then
                        Row.Cells("Cardholder").Value = ""
                        Row.Cells("CardNumber").Value = ""
                    End If
                Next

                ' The current row takes the number in every case; the P branch below only adds
                ' issuing it on the primary account.
                dgvHouseholdMembers.CurrentRow.Cells("CardNumber").Value = frm.PAN

                If dgvHouseholdMembers.CurrentRow.Cells("Cardholder").Value = "P" Then
                    dgvHouseholdMembers.CurrentRow.Cells("CardNumber").Value = frm.PAN
                    mEbtHouseholdAccount.IssueCard(frm.PAN, EBTHouseholdAccountActionCode.Primary)
                    mPrimaryCardAssigned = True
                Else
                    With dgvHouseholdMembers.CurrentRow
                        .Cells("CardNumber").Value = frm.PAN
                        .Cells("Cardholder").Value = "A"

                        ' An existing alternate account gets its demographics updated; otherwise
                        ' one is created, with CChar keeping only the first character of the
                        ' language code.
                        If mEbtHouseholdAccount.HasAlternateAccount() = True Then
                            mEbtHouseholdAccount.UpdateDemographics(EBTHouseholdAccountActionCode.Alternate, mParticipant.Household.Telephone1, CType(.Cells("MbrFirstName").Value, String), CType(.Cells("MbrMiddleInitial").Value, String), CType(.Cells("MbrLastName").Value, String), mParticipant.Household.MailAddress, "", mParticipant.Household.MailCity, mParticipant.Household.MailState, mParticipant.Household.MailZip, CType(.Cells("DOB").Value, Date), mParticipant.Member.ClinicId, mParticipant.Household.LanguagePreferenceCode)
                        Else
                            mEbtHouseholdAccount.AddDemographicInfo(mParticipant.Household.HouseholdId, EBTHouseholdAccountActionCode.Alternate, mParticipant.Household.Telephone1, CType(.Cells("MbrFirstName").Value, String), CType(.Cells("MbrMiddleInitial").Value, String), CType(.Cells("MbrLastName").Value, String), mParticipant.Household.MailAddress, "", mParticipant.Household.MailCity, mParticipant.Household.MailState, mParticipant.Household.MailZip, CType(.Cells("DOB").Value, Date), mParticipant.Member.ClinicId, CChar(mParticipant.Household.LanguagePreferenceCode))
                        End If
                        If (.Cells("StateWicID").Value = authorizedRepText Or .Cells("StateWicID").Value = altRep1Text Or .Cells("StateWicID").Value = altRep2Text) Then
                            mEbtHouseholdAccount.SetSPIRITCardholderID(EBTHouseholdAccountActionCode.Alternate, CType(.Cells("ProxyTo").Value, String), CType(.Cells("ProxySeqNumber").Value, String))
                        Else
                            mEbtHouseholdAccount.SetSPIRITCardholderID(EBTHouseholdAccountActionCode.Alternate, CType(.Cells("StateWicID").Value, String), "")
                        End If

                        mEbtHouseholdAccount.IssueCard(frm.PAN, EBTHouseholdAccountActionCode.Alternate)

                        mAlternateCardAssigned = True
                    End With
                End If

                If (MemberNeedsReplacementCard) Then
                    lblStatus.Text = ebtReplacementCardUpdateNeededText
                Else
                    lblStatus.Text = ebtUpdateNeededText
                End If


                EnableDisableButtons()
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Throws FormVerificationException when the DOB text is blank or not a date, with the message
    ''' chosen by the current row's label. The two alternate representative rows get their own
    ''' messages, and every other row gets the authorized representative message. When
    ''' PrimaryCardholderAgeLimit() is true, the date must also lie at least five years back.
    ''' </summary>
    Private Sub VerifyDOB(ByVal dobText As String)
        mBrokenRules.Clear()
        ClearHalo()
        If (dobText.Trim.Length = 0) Or (Not IsDate(dobText)) Then
            If dgvHouseholdMembers.CurrentRow.Cells("StateWicID").Value = altRep1Text Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Invalid/Missing Alternate Representative/Proxy 1 Date of Birth.", "", "")
            ElseIf dgvHouseholdMembers.CurrentRow.Cells("StateWicID").Value = altRep2Text Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Invalid/Missing Alternate Representative/Proxy 2 Date of Birth.", "", "")
            Else
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Invalid/Missing Authorized Representative Date of Birth.", "", "")
            End If
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If

        If (IsDate(dobText) AndAlso PrimaryCardholderAgeLimit()) Then
            Dim dateOfBirthNow As Date = CType(dobText, Date)
            ' Date.Now carries the time of day while the parsed DOB is midnight. So a birth date
            ' exactly five years before today passes once the day has begun, while one four years
            ' back fails.
            If dateOfBirthNow > Date.Now.AddYears(-5) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Primary Cardholder must be 5 years or older.", "", "")
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Deactivates the current row's card by disabling its account role: a P row disables the
    ''' primary, and any other row with a card disables the alternate. Only the card number is
    ''' cleared, so the row keeps its Cardholder mark and can take a new card through Assign Card.
    ''' </summary>
    Private Sub btnDisableCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisableCard.Click
        Cursor = Cursors.WaitCursor
        Try
            If (dgvHouseholdMembers.CurrentRow.Cells("CardNumber").Value <> "") Then
                ' Refused while the stored account status is not active or the household is new,
                ' as the message explains.
                If mOriginalHHIsActive = False Or IsNewHousehold = True Then
                    MsgBox("Deactivating an account before establishing an EBT account is not supported. Please click the Send EBT Data button before attempting to deactivate the account. If an error occurs when the Send EBT Data button is clicked, please close the EBT Household Demographics screen and try again.", MsgBoxStyle.Exclamation, "EBT Household Demographics")
                Else
                    If (dgvHouseholdMembers.CurrentRow.Cells("Cardholder").Value = "P") Then
                        mEbtHouseholdAccount.DisableAccount(EBTHouseholdAccountActionCode.Primary)
                    Else
                        mEbtHouseholdAccount.DisableAccount(EBTHouseholdAccountActionCode.Alternate)
                    End If

                    dgvHouseholdMembers.CurrentRow.Cells("CardNumber").Value = ""
                    EnableDisableButtons()
                    lblStatus.Text = "The account has been deactivated. Send the change to the EBT system."
                End If
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Requires the EBTSetPin execute permission. Send EBT Data is disabled while the service call
    ''' runs and is re-enabled in Finally on every path, including the permission refusal.
    ''' </summary>
    Private Sub btnResetPinCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetPinCount.Click
        Cursor = Cursors.WaitCursor
        Dim resp As String = String.Empty
        Dim translator As New WIC.Common.DataSetTranslator
        Try
            If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Execute, FeatureTypeEnum.EBTSetPin) Then
                If (dgvHouseholdMembers.CurrentRow.Cells("CardNumber").Value <> "") Then
                    btnSendEBTData.Enabled = False
                    resp = WIC.ServiceAgents.ServiceInstance.ParticipantServices().EbtResetBadPinCount(CType(dgvHouseholdMembers.CurrentRow.Cells("CardNumber").Value, String), System.Environment.MachineName(), mClinicID, mAgencyID)
                    translator.CheckForException(resp)
                    lblStatus.Text = ebtResetBadPinCount
                End If
            Else
                MsgBox("You do not have sufficient permission to Reset Bad PIN Count.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
            btnSendEBTData.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, writes the current row's card number into the account dataset row found
    ''' by indicator "01", serializes the whole dataset and sends it to EBTResetPin. That card
    ''' number stays in mEbtHouseholdAccount's dataset after the call. Send EBT Data is disabled
    ''' during the call and re-enabled in Finally.
    ''' </summary>
    Private Sub btnResetPin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetPin.Click
        If MsgBox("This will Reset PIN on the current card assigned to this Participant. Are you sure?", MsgBoxStyle.OkCancel, "Reset PIN") = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim resp As String = String.Empty
        Dim CaptureXmlDoc As String = String.Empty
        Try
            If (dgvHouseholdMembers.CurrentRow.Cells("CardNumber").Value <> "") Then
                Dim accountRow As dsEBTHouseholdAccount.EBTAccountRow = mEbtHouseholdAccount.DataSet.EBTAccount.FindByPrimaryAltIndicator("01")
                If (accountRow IsNot Nothing) Then
                    accountRow.CardNumber = dgvHouseholdMembers.CurrentRow.Cells("CardNumber").Value
                End If
                btnSendEBTData.Enabled = False
                Dim tmpCardholderManager As New ParticipantManager()
                Dim tmpCardholder As Object = mEbtHouseholdAccount.DataSet
                Dim translator As New WIC.Common.DataSetTranslator
                translator.WriteXMLResponse(tmpCardholder, CaptureXmlDoc, "", "")


                resp = WIC.ServiceAgents.ServiceInstance.ParticipantServices().EBTResetPin(CaptureXmlDoc, mClinicID, mAgencyID, mIsComplianceBuy, True)
                translator.CheckForException(resp)

                lblStatus.Text = ebtResetPin
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
            btnSendEBTData.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Saves the DOB editor's value to the current row; the Update button is shown only for
    ''' representative rows. Blank, unparseable and future dates are reported through
    ''' RaiseBusinessException. A row marked P or A also updates the account's DOB for that role,
    ''' and every row gets DOBChanged "Y" so SaveProxyDOBs sends the date when the account is sent.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Cursor = Cursors.WaitCursor
        Dim dateOfBirth As Date

        Try
            If ( _
                IsDBNull(uccDateOfBirth.Value) OrElse _
                Date.TryParse(uccDateOfBirth.Value, dateOfBirth) = False _
               ) Then
                Dim errMessage As String = ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.InvalidDate)

                RaiseBusinessException( _
                 Rule.LevelTypeEnum.Error, errMessage, _
                 "", uccDateOfBirth.Tag)

            ElseIf uccDateOfBirth.Value > Date.Today Then
                Dim errMessage As String = ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FutureDate)

                RaiseBusinessException( _
                 Rule.LevelTypeEnum.Error, errMessage, _
                 "", uccDateOfBirth.Tag)

            End If

            If (dgvHouseholdMembers.CurrentRow.Cells("Cardholder").Value = "P") Then
                mEbtHouseholdAccount.UpdateDOB(EBTHouseholdAccountActionCode.Primary, CType(dateOfBirth, Date), False)
            ElseIf (dgvHouseholdMembers.CurrentRow.Cells("Cardholder").Value = "A") Then
                mEbtHouseholdAccount.UpdateDOB(EBTHouseholdAccountActionCode.Alternate, CType(dateOfBirth, Date), False)
            End If

            dgvHouseholdMembers.CurrentRow.Cells("DOB").Value = dateOfBirth.ToString("MM/dd/yyyy")
            dgvHouseholdMembers.CurrentRow.Cells("DOBChanged").Value = "Y"
            lblStatus.Text = ebtUpdateNeededText
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SendCardholderStatus()
        Dim cardholderStatusCode As CardholderStatus = CardholderStatus.Unknown

        Select Case True
            Case rbHhActStatIsActive.Checked
                cardholderStatusCode = CardholderStatus.Active
            Case rbHhActStatIsOnHold.Checked
                cardholderStatusCode = CardholderStatus.OnHold
        End Select

    End Sub

    Private Sub GetCardholderStatus()

    End Sub

    ''' <summary>
    ''' Runs the send in order. Verify first, then serialize mEbtHouseholdAccount's dataset and save
    ''' it through the service, save the edited representative DOBs, and mark the account changes
    ''' saved. Then capture signatures for new cards, write cardholder IDs back to the household,
    ''' record the staff task, send any status change, and close with OK. Any exception stops the
    ''' chain where it occurs and the form stays open.
    ''' </summary>
    Private Sub btnSendEBTData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendEBTData.Click
        Dim resp As String = String.Empty
        Dim captureXmlDoc As String = String.Empty
        Dim translator As New WIC.Common.DataSetTranslator

        Cursor = Cursors.WaitCursor
        Try
            Me.Verify()
            Dim eBTHouseholdAccountDataSet As Object = mEbtHouseholdAccount.DataSet

            btnSendEBTData.Enabled = False

            Dim oCaptureESignatureForm As frmEBTCaptureCardESignature

            ' The on-screen status choice is read here and compared below with the status loaded
            ' at startup.
            Dim accountIsActive As Boolean = rbHhActStatIsActive.Checked


            translator.WriteXMLResponse(eBTHouseholdAccountDataSet, captureXmlDoc, "", "")

            If IsAutoOpen Then
                Dim accountRow As dsEBTHouseholdAccount.EBTAccountRow = mEbtHouseholdAccount.DataSet.EBTAccount.FindByPrimaryAltIndicator("01")
                If (accountRow IsNot Nothing) Then
                    accountRow.CardNumber = ""
                End If

                accountRow = mEbtHouseholdAccount.DataSet.EBTAccount.FindByPrimaryAltIndicator("04")
                If (accountRow IsNot Nothing) Then
                    accountRow.CardNumber = ""
                End If
            End If

            resp = WIC.ServiceAgents.ServiceInstance.ParticipantServices.SaveEBTHouseholdAccount(captureXmlDoc, mClinicID, mAgencyID, mIsComplianceBuy)

            ' Only in the card-removal flow is a DT1316 response allowed through; every other
            ' error response throws.
            If IsRemoveCards Then
                Try
                    translator.CheckForException(resp)
                Catch ex As Exception
                    If ex.Message.Contains("DT1316") Then
                        'do nothing because this just indicates that there were no accounts for this household in the EBT system and this
                        'only happens after removing a card in Guided Script and also disabling participant services.
                    Else
                        Throw
                    End If
                End Try
            Else
                translator.CheckForException(resp)
            End If
            ' Representative DOBs are saved only after the account save succeeded. If this step
            ' fails, the account is already saved but MarkAccountChangesAsSaved has not yet run.
            Me.SaveProxyDOBs()

            MsgBox("Changes to the EBT household demographics saved.", MsgBoxStyle.OkOnly, Me.Text)

            ' Clearing the change state here lets the Close at the end pass FormClosing without a
            ' save prompt.
            mEbtHouseholdAccount.MarkAccountChangesAsSaved()

            ' Each newly assigned card gets one signature capture on its row. IDs written back to
            ' the household use the member's State WIC ID or, for a representative, ProxyTo & "_"
            ' & ProxySeqNumber. For example, "1001" and "3" give "1001_3", the same form
            ' AddProxyToGrid matches when the grid is rebuilt.
            If mPrimaryCardAssigned OrElse mAlternateCardAssigned Then
                For Each Row As DataGridViewRow In dgvHouseholdMembers.Rows
                    If mPrimaryCardAssigned AndAlso Row.Cells("Cardholder").Value = "P" Then
                        oCaptureESignatureForm = New frmEBTCaptureCardESignature
                        oCaptureESignatureForm.MemberFirstName = CType(Row.Cells("MbrFirstName").Value, String)
                        oCaptureESignatureForm.MemberLastName = CType(Row.Cells("MbrLastName").Value, String)
                        If (Row.Cells("StateWicID").Value <> authorizedRepText AndAlso Row.Cells("StateWicID").Value <> altRep1Text AndAlso Row.Cells("StateWicID").Value <> altRep2Text) Then
                            oCaptureESignatureForm.StateWicId = CType(Row.Cells("StateWicID").Value, String)
                        Else
                            oCaptureESignatureForm.StateWicId = CType(Row.Cells("ProxyTo").Value, String)
                            oCaptureESignatureForm.ProxyID = CType(Row.Cells("ProxySeqNumber").Value, String)
                        End If
                        oCaptureESignatureForm.PAN = CType(Row.Cells("CardNumber").Value, String)
                        oCaptureESignatureForm.ShowDialog()
                        If (Row.Cells("StateWicID").Value = authorizedRepText Or Row.Cells("StateWicID").Value = altRep1Text Or Row.Cells("StateWicID").Value = altRep2Text) Then
                            mParticipant.Household.EbtPrimaryCardholderID = Row.Cells("ProxyTo").Value + "_" + Row.Cells("ProxySeqNumber").Value
                        Else
                            mParticipant.Household.EbtPrimaryCardholderID = Row.Cells("StateWicID").Value
                        End If
                        ' Clearing the flag after the P row stops later rows from reaching the
                        ' ElseIf, so the P row's ID is the last primary ID written to the
                        ' household.
                        mPrimaryCardAssigned = False
                    ElseIf mPrimaryCardAssigned Then
                        If (Row.Cells("StateWicID").Value = authorizedRepText Or Row.Cells("StateWicID").Value = altRep1Text Or Row.Cells("StateWicID").Value = altRep2Text) Then
                            mParticipant.Household.EbtPrimaryCardholderID = Row.Cells("ProxyTo").Value + "_" + Row.Cells("ProxySeqNumber").Value
                        Else
                            mParticipant.Household.EbtPrimaryCardholderID = Row.Cells("StateWicID").Value
                        End If
                    End If
                    If mAlternateCardAssigned AndAlso Row.Cells("Cardholder").Value = "A" Then
                        oCaptureESignatureForm = New frmEBTCaptureCardESignature
                        oCaptureESignatureForm.MemberFirstName = CType(Row.Cells("MbrFirstName").Value, String)
                        oCaptureESignatureForm.MemberLastName = CType(Row.Cells("MbrLastName").Value, String)
                        If (Row.Cells("StateWicID").Value <> authorizedRepText AndAlso Row.Cells("StateWicID").Value <> altRep1Text AndAlso Row.Cells("StateWicID").Value <> altRep2Text) Then
                            oCaptureESignatureForm.StateWicId = CType(Row.Cells("StateWicID").Value, String)
                            mParticipant.Household.EbtAlternateCardholderID = CType(Row.Cells("StateWicID").Value, String)
                        Else
                            oCaptureESignatureForm.StateWicId = CType(Row.Cells("ProxyTo").Value, String)
                            oCaptureESignatureForm.ProxyID = CType(Row.Cells("ProxySeqNumber").Value, String)
                            mParticipant.Household.EbtAlternateCardholderID = Row.Cells("ProxyTo").Value + "_" + Row.Cells("ProxySeqNumber").Value
                        End If
                        oCaptureESignatureForm.PAN = CType(Row.Cells("CardNumber").Value, String)
                        oCaptureESignatureForm.ShowDialog()
                        mAlternateCardAssigned = False
                    ElseIf mAlternateCardAssigned Then
                        If Row.Cells("StateWicID").Value <> authorizedRepText Then
                            mParticipant.Household.EbtAlternateCardholderID = CType(Row.Cells("StateWicID").Value, String)
                        Else
                            mParticipant.Household.EbtAlternateCardholderID = Row.Cells("ProxyTo").Value + "_" + Row.Cells("ProxySeqNumber").Value
                        End If
                    End If
                Next
            End If

            Instance.SystemServicesAgent().RecordStaffTask(CStr(StaffTask.EBTAccountSetup), 1)
            ' Only a change from an account that was active at load to on hold is sent here.
            If mOriginalHHIsActive AndAlso accountIsActive = False Then
                Instance.ParticipantServicesAgent().SetEBTHouseholdAccountStatusActive(mParticipant.Household.HouseholdId, System.Environment.MachineName(), accountIsActive, mClinicID, mAgencyID)
            End If

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
            btnSendEBTData.Enabled = True
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Shown as a dialog, Exit (the Cancel button) closes the window by its DialogResult.
            If Not Me.Modal Then Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs for every close, including the one at the end of Send EBT Data, which passes silently
    ''' because the changes were just marked saved. BeginInvoke lets this closing event finish
    ''' before the send starts. The send then closes the form itself, and if it fails the changes
    ''' remain and the form stays open.
    ''' </summary>
    Private Sub frmEBTHouseholdDemo_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The save prompt only appears with unsaved account changes. Yes sends them as Send EBT
            ' Data does (which closes the form once they are saved); Cancel keeps the form open.
            If mEbtHouseholdAccount.HasAccountChanges(EBTHouseholdAccountActionCode.Primary) Or mEbtHouseholdAccount.HasAccountChanges(EBTHouseholdAccountActionCode.Alternate) Then
                Dim answer As MsgBoxResult = MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, Me.Text)
                If answer = MsgBoxResult.No Then
                    'user does not want to save changes.  Allow the exit.
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Else
                    ' cancel the exit.
                    e.Cancel = True

                    ' set the dialog result to "None" so that the form does not close
                    ' when the user calls this form with Sub Main.
                    Me.DialogResult = System.Windows.Forms.DialogResult.None
                    If answer = MsgBoxResult.Yes Then BeginInvoke(New MethodInvoker(AddressOf btnSendEBTData.PerformClick))
                End If
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the button states in line with the newly selected row.
    ''' </summary>
    Private Sub dgvHouseholdMembers_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvHouseholdMembers.SelectionChanged
        Try
            EnableDisableButtons()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Only updates the status text; the chosen state is read when Send EBT Data runs. Switching
    ''' back to the original state leaves the text unchanged.
    ''' </summary>
    Private Sub rbHhActStatIsActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbHhActStatIsActive.CheckedChanged
        Dim activeState As Boolean = rbHhActStatIsActive.Checked

        If (activeState <> mOriginalHHIsActive) Then
            lblStatus.Text = ebtUpdateNeededText
        End If
    End Sub
    Private Sub UltraLabel7_DoubleClick(sender As Object, e As System.EventArgs) Handles UltraLabel7.DoubleClick
    End Sub
#End Region

End Class
