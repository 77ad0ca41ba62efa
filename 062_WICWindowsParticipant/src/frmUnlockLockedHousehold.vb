' Shows the households locked for one agency and lets the user unlock the selected one. The caller
' must set AgencyId before the form loads, because the Load handler sets up context help and then
' calls LoadGrid with that id. Unlocking sends the selected row's HouseholdId to the participant
' service. It then calls LoadGrid again, which refreshes the list and decides whether Unlock stays
' enabled.
Imports WIC.Common

Public Class frmUnlockLockedHousehold

    Dim mAgencyId As String

#Region "constants"
    Private Const TitleBar As String = "Unlock Locked Household"
#End Region

#Region "Properties"

    ''' <summary>
    ''' The Agency Id property
    ''' </summary>
    ''' <value>The Agency Id value</value>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property

#End Region

#Region "Private Methods"
    Sub LoadGrid()
        Dim ds As New DataSet

        ' Unlock is disabled before anything else, so it stays off when the service returns
        ' Nothing or no rows.
        btnUnlock.Enabled = False
        'get the data
        ds = ServiceAgents.Instance.ParticipantServicesAgent.GetLockedHouseholds(mAgencyId)

        ' On Nothing the grid's data source is left unchanged.
        If ds Is Nothing Then Exit Sub

        'set up datagrid
        dgLockedHouseholds.AutoGenerateColumns = False
        ' Only the first table is shown, and the grid uses its designer-defined columns rather
        ' than generated ones.
        dgLockedHouseholds.DataSource = ds.Tables(0)

        If dgLockedHouseholds.Rows.Count > 0 Then
            btnUnlock.Enabled = True
        End If

    End Sub
    Private Function GetHelpNamespace() As String

        ' Any mode not listed below falls back to the Clinic help file.
        Dim helpFileName As String = "Clinic"

        ' Get help file name based on application mode
        Select Case WIC.Common.Utilities.ApplicationMode
            Case WIC.Common.Utilities.ApplicationModeType.ClinicAdmin
                helpFileName = "Clinic"
            Case WIC.Common.Utilities.ApplicationModeType.StateAdmin
                helpFileName = "SO"
            Case WIC.Common.Utilities.ApplicationModeType.CAS
                helpFileName = "CAS"
        End Select

        ' For StateAdmin this yields BaseDirectory & "..\help\SO.chm", a help folder beside the
        ' application folder.
        Return System.AppDomain.CurrentDomain.BaseDirectory & "..\help\" & helpFileName & ".chm"

    End Function

#End Region

    Private Sub frmUnlockLockedHousehold_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            With HelpProvider1
                .HelpNamespace = GetHelpNamespace()
                ' Only the Clinic help file uses the Clinic topic folder; SO and CAS both use
                ' Common.
                If .HelpNamespace.EndsWith("Clinic.chm") Then
                    .SetHelpKeyword(Me, "Clinic\Unlock_Locked_Household__SCREEN.htm")
                Else
                    .SetHelpKeyword(Me, "Common\Unlock_Locked_Household__SCREEN.htm")
                End If

                .SetHelpNavigator(Me, HelpNavigator.Topic)
                .SetShowHelp(Me, True)
            End With

            LoadGrid()
        Catch ex As Exception
            HandleException(ex, TitleBar)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub btnUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnlock.Click
        Try
            If dgLockedHouseholds.CurrentRow.Index = -1 Then Exit Sub

            ' The row's HouseholdId cell identifies the household to unlock.
            Dim HhId As String = CStr(dgLockedHouseholds.CurrentRow.Cells.Item("HouseholdId").Value)

            ServiceAgents.Instance.ParticipantServicesAgent.UnlockHousehold(HhId, False)

            ' Reloading drops the unlocked household from the list and re-evaluates whether Unlock
            ' stays enabled.
            LoadGrid()

        Catch ex As Exception
            HandleException(ex, TitleBar)
        End Try
    End Sub

End Class
