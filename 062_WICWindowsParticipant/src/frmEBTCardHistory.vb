' Shows the EBT card history of a participant's household and the name of its primary cardholder.
' On load it records the current staff member's agency and clinic, shows the household ID, and
' fetches the history as XML from the participant service into a dataset bound to the grid. It
' then reloads the household and member and works out the cardholder name. The View Signature
' button is enabled only while the chosen row's status is "Activated". Clicking it opens a
' signature dialog for that row. Participant must be set before the form loads, because Load reads
' it straight away.
Imports WIC.Common
Imports System.Windows.Forms
Imports DRALENIA.BPDS.Windows.Forms

Public Class frmEBTCardHistory
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    Private mParticipant As WIC.Participant.Participant
    ''' <summary>
    ''' Filled by GetCardHistory; its CardHistory table is the grid's data source.
    ''' </summary>
    Private mCardHistory As WIC.Participant.EBTCardHistory
    ''' <summary>
    ''' Agency and clinic of the logged-in staff member's location, taken at load and sent with the
    ''' history request.
    ''' </summary>
    Private mAgencyID As String
    Private mClinicID As String

    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal value As WIC.Participant.Participant)
            mParticipant = value
        End Set
    End Property



    ''' <summary>
    ''' The order of steps matters here. GetCardHistory reads lblHHID.Text and the agency and clinic
    ''' fields, so those must be set before it is called.
    ''' </summary>
    Private Sub frmEBTCardHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rm As New ResourceManager

        Me.Cursor = Cursors.WaitCursor

        Try
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
            Me.Icon = rm.GetIcon(4001D)
            Me.Text = "EBT Card History"

            mAgencyID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
            mClinicID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId

            '' Populate the cardholder and household ID labels
            Me.lblHHID.Text = Participant.Household.HouseholdId
            GetCardHistory()
            PopulatePrimaryCardHolder()

            ''' Populate the datagridview control
            Me.dgvCardHistory.AutoGenerateColumns = False
            ' With AutoGenerateColumns off, only the columns defined on the grid are shown, and
            ' they are read by name (colStatus, colCardNumber, colDate).
            Me.dgvCardHistory.DataSource = mCardHistory.CardHistoryDataset.CardHistory

            ' The first row sets the button's starting state. An empty history leaves the button
            ' disabled.
            If mCardHistory.CardHistoryDataset.Tables(0).Rows.Count > 0 Then
                If (dgvCardHistory.Rows(0).Cells("colStatus").Value = "Activated") Then
                    Me.btnViewSignature.Enabled = True
                Else
                    Me.btnViewSignature.Enabled = False
                End If
            Else
                Me.btnViewSignature.Enabled = False
            End If
        Catch ex As Exception
            ' Here sender is the form raising Load, so HandleException is a late-bound call
            ' resolved at run time.
            sender.HandleException(ex, Me.Text)
            Me.Close()
            ' Dispose is called explicitly only when the form is not shown modally.
            If Not Me.Modal Then Me.Dispose()
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Builds a new EBTCardHistory keyed by the household label. It asks the service for the
    ''' history XML, checks that XML for a reported exception, and then loads it into the dataset.
    ''' </summary>
    Private Sub GetCardHistory()
        Dim xmlData As String
        Dim xmlDataStream As IO.StringReader
        Dim dataSetTrans As New DataSetTranslator

        mCardHistory = New WIC.Participant.EBTCardHistory(New WIC.Participant.dsEBTCardHistory, Me.lblHHID.Text)

        ' The fourth argument is True when the household's alternate cardholder ID is not empty.
        xmlData = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetEBTCardHistory(mCardHistory.UserID, _
                                                                                      System.Environment.MachineName, _
                                                                                      Participant.Household.HouseholdId, _
                                                                                      Participant.Household.EbtAlternateCardholderID.Length > 0, _
                                                                                      mClinicID, _
                                                                                      mAgencyID)

        dataSetTrans.CheckForException(xmlData)

        xmlDataStream = New IO.StringReader(xmlData)

        ' The history comes in as Added rows. The AcceptChanges call below marks them Unchanged,
        ' so the dataset holds no pending edits.
        mCardHistory.CardHistoryDataset.ReadXml(xmlDataStream)

        xmlDataStream.Dispose()

        ''' The ReadXML toggles the RowState - so hack it back
        mCardHistory.CardHistoryDataset.AcceptChanges()
    End Sub


    ''' <summary>
    ''' Sets lblCardHolder to an empty string when the household has no primary cardholder ID, or
    ''' only a blank one. Otherwise the name comes from this participant or from the participant the
    ''' ID points to.
    ''' </summary>
    Private Sub PopulatePrimaryCardHolder()
        Dim strCardholderName As String = String.Empty

        ''' Refresh the participant member and household objects
        Participant.Household = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetHousehold(Participant.Household.HouseholdId)
        ' Both calls replace the objects on Participant, so the checks below use fresh household
        ' data.
        Participant.Member = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMember(Participant.StateWicId)

        If (mParticipant.Household.EbtPrimaryCardholderID IsNot Nothing) Then

            If (mParticipant.Household.EbtPrimaryCardholderID.Trim.Length > 0) Then
                ' InStr does a substring test, so an ID such as the participant's StateWicId
                ' followed by "_2" still matches this participant.
                If (InStr(Participant.Household.EbtPrimaryCardholderID, Participant.StateWicId) > 0) Then

                    '' Determine if this is a Proxy by looking for absense of '_'

                    strCardholderName = GetCardholderName(Participant)
                Else
                    Dim strPWID As String = mParticipant.Household.EbtPrimaryCardholderID
                    Dim primaryPart As WIC.Participant.Participant


                    ' InStr counts from 1. For the ID "12345_2" it returns 6, and Mid(…, 1, 5)
                    ' gives "12345", the part before the first underscore.
                    If (InStr(strPWID, "_") > 0) Then
                        strPWID = Mid(mParticipant.Household.EbtPrimaryCardholderID, 1, InStr(mParticipant.Household.EbtPrimaryCardholderID, "_") - 1)
                    End If


                    primaryPart = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(strPWID)

                    strCardholderName = GetCardholderName(primaryPart)

                End If

            End If
        End If

        Me.lblCardHolder.Text = strCardholderName

    End Sub

    ''' <summary>
    ''' An underscore in the household's primary cardholder ID selects the proxy path, which takes
    ''' the first, middle and last name from elements 1 to 3 of GetProxyName. Without an underscore
    ''' the member's name is used, with a "Participant ID: &lt;id&gt;, " prefix. A middle initial
    ''' gets ". " after it only when it is not blank, as in "Participant ID: 123, Ann B. Lee".
    ''' </summary>
    Function GetCardholderName(ByVal participant As WIC.Participant.Participant) As String

        Dim strCardholderName As String = String.Empty
        ' Only the proxy branch uses this account object.
        Dim data As New WIC.Participant.EBTHouseholdAccount(New WIC.Participant.dsEBTHouseholdAccount, System.Environment.MachineName)

        Dim strFirstName As String = String.Empty
        Dim strMiddleInitial As String = String.Empty
        Dim strLastName As String = String.Empty
        Dim strStateWICID As String = String.Empty
        Dim strName As String = String.Empty


        If (InStr(participant.Household.EbtPrimaryCardholderID, "_") > 0) Then
            Dim strProxyInfo() As String

            strProxyInfo = data.GetProxyName(participant, WIC.Common.Utilities.EBTHouseholdAccountActionCode.Item001)
            strFirstName = strProxyInfo(1)
            strMiddleInitial = strProxyInfo(2)
            strLastName = strProxyInfo(3)

            If (Not IsNothing(strMiddleInitial) AndAlso (strMiddleInitial.Trim.Length > 0)) Then
                strCardholderName = strFirstName & " " & strMiddleInitial & ". " & strLastName
            Else
                strCardholderName = strFirstName & " " & strLastName
            End If

        Else
            strFirstName = participant.Member.FirstName
            strMiddleInitial = participant.Member.MiddleInitial
            strLastName = participant.Member.LastName
            strStateWICID = participant.StateWicId
            strName = "Participant ID: "


            If (Not IsNothing(strMiddleInitial) AndAlso (strMiddleInitial.Trim.Length > 0)) Then
                strCardholderName = strName & strStateWICID & ", " & strFirstName & " " & strMiddleInitial & ". " & strLastName
            Else
                strCardholderName = strName & strStateWICID & ", " & strFirstName & " " & strLastName
            End If
        End If

        Return strCardholderName

    End Function

    Private Sub btnViewSignature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewSignature.Click
        Dim frm As New frmEBTViewSignature

        frm.StateWicID = mParticipant.StateWicId

        frm.HouseholdID = lblHHID.Text
        ' This strips the label prefix. A proxy name has no prefix, so it passes through
        ' unchanged.
        frm.ParticipantID = Replace(lblCardHolder.Text, "Participant ID: ", "")
        ' Card number and date come from the grid's current row. The CellClick handler checks that
        ' same row's status.
        frm.CardNumber = dgvCardHistory.Rows(dgvCardHistory.CurrentRow.Index).Cells("colCardNumber").Value
        frm.CreateDate = dgvCardHistory.Rows(dgvCardHistory.CurrentRow.Index).Cells("colDate").Value

        ' The dialog's result is not acted on.
        If frm.ShowDialog = DialogResult.OK Then
        End If

    End Sub

    ''' <summary>
    ''' Checks the button again on every cell click. When there is no current row, the button is
    ''' disabled.
    ''' </summary>
    Private Sub dgvCardHistory_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCardHistory.CellClick
        If dgvCardHistory.CurrentRow Is Nothing Then
            Me.btnViewSignature.Enabled = False
            Return
        End If

        If (dgvCardHistory.Rows(dgvCardHistory.CurrentRow.Index).Cells("colStatus").Value = "Activated") Then
            Me.btnViewSignature.Enabled = True
        Else
            Me.btnViewSignature.Enabled = False
        End If

    End Sub
End Class
