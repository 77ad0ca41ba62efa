' Shows two participant records side by side and lets the user assign an investigation code to the
' pair, saving it through the participant service agent. The caller sets
' InvestigationResultListItem before showing the form. On load, the code list is bound first and
' then the item's fields are copied into labels and the combo is positioned on the item's current
' code. Changing the code stamps or clears the investigation date label. OK sends both state WIC
' IDs and the chosen code, then writes the returned code and date back into the same item for the
' caller to read.
#Region " Imports "

Imports WIC.Participant
Imports WIC.LocalCache


#End Region

Public Class frmInvestigationResult
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "Constants"

#End Region

#Region " Properties "

    Private mInvestigationResultListItem As New InvestigationResultListItem
    Private mInvestigationResults As New InvestigationResults
    Public Property InvestigationResultListItem() As InvestigationResultListItem

        Get
            Return mInvestigationResultListItem
        End Get

        Set(ByVal Value As InvestigationResultListItem)
            mInvestigationResultListItem = Value
        End Set

    End Property


#End Region

#Region " Private Methods "

    Private Sub InitialInterface()
        'Assign all the Value
        Try

            Dim strTemp As String

            lblAgencyValue.Text = mInvestigationResultListItem.AgencyId & "-" & mInvestigationResultListItem.AgencyName
            lblDateOfBirthValue.Text = mInvestigationResultListItem.DateOfBirth1
            lblDateOfBirth2Value.Text = mInvestigationResultListItem.DateOfBirth2
            lblStateWicIdValue.Text = mInvestigationResultListItem.StateWicId1
            lblStateWicId2Value.Text = mInvestigationResultListItem.StateWicId2
            ' An empty middle initial inserts a single space, leaving two spaces between names,
            ' e.g. "Ann  Lee"; otherwise it gives "Ann B. Lee".
            lblNameValue.Text = mInvestigationResultListItem.FirstName1 & " " _
                                & (If(String.IsNullOrEmpty(mInvestigationResultListItem.MiddileInitial1), " ", mInvestigationResultListItem.MiddileInitial1 & ". ")) _
                                & mInvestigationResultListItem.LastName1
            lblHouseHoldIdValue.Text = mInvestigationResultListItem.Household1
            lblHouseHoldId2Value.Text = mInvestigationResultListItem.HouseholdId2
            lblGender2Value.Text = mInvestigationResultListItem.Gender2
            lblGender1Value.Text = mInvestigationResultListItem.Gender1
            ' Set Participation Date
            strTemp = mInvestigationResultListItem.ParticipationCYM.ToString

            ' A slash is only recognised after the first character; a value already formatted like
            ' "03/2024" is shown as is.
            If strTemp.IndexOf("/") > 0 Then
                lblParticipationDateValue.Text = strTemp
            Else
                ' Reorders a year-month value, e.g. "202403" becomes "03/2024"; a value shorter
                ' than six characters throws here and ends up in the Load handler's exception
                ' handling.
                lblParticipationDateValue.Text = strTemp.Substring(4, 2) & "/" & strTemp.Substring(0, 4)
            End If

            lblServicesiteIdValue.Text = mInvestigationResultListItem.ServiceSiteId & "-" & mInvestigationResultListItem.ServiceSiteName
            'Bind dropdown Investigation Code
            cboInvestigationCode.SelectedValue = mInvestigationResultListItem.InvestigationCode
            lblName2Value.Text = mInvestigationResultListItem.FirstName2 & " " _
                        & (If(String.IsNullOrEmpty(mInvestigationResultListItem.MiddileInitial2), " ", mInvestigationResultListItem.MiddileInitial2 & ". ")) _
                        & mInvestigationResultListItem.LastName2
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub LoadInvestigationCode()
        Dim objDicListItems As New DictionaryListItems
        Dim objDicListItem As New DictionaryListItem

        Try
            objDicListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.InvestigationCode, False, False)
            ' A fresh BindingContext gives the combo its own currency manager, so its position is
            ' not shared with other controls bound to the same list.
            cboInvestigationCode.BindingContext = New BindingContext

            ' The added "None" entry has no ExternalID set and is sorted in among the real codes
            ' by description.
            objDicListItem.Description = "None"
            objDicListItems.Add(objDicListItem)

            objDicListItems.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            If objDicListItems.Count > 0 Then
                With cboInvestigationCode
                    .DataSource = objDicListItems
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    ' The first item is selected, and if it carries an ExternalID the "None" entry
                    ' is selected instead, so a real code is never preselected by default.
                    .SelectedIndex = 0
                    If cboInvestigationCode.SelectedValue <> String.Empty Then
                        .SelectedItem = objDicListItem
                    End If
                End With
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Only the local reference is cleared; the combo keeps the list as its DataSource.
            objDicListItems = Nothing
        End Try

    End Sub

#End Region

#Region " Event Handlers "

    Private Sub frmInvestigationResult_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cursor = Cursors.WaitCursor
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC32, WIC.Common.HelpIntegration.MainExecutableModeEnum.Admin)
        Dim rm As New WIC.Common.ResourceManager
        Try

            Me.Icon = rm.GetIcon(WIC.Common.ResourceManager.ResourceIcons.DeleteEdit)
            Cursor = Cursors.WaitCursor

            ' Order matters: the combo must be filled before InitialInterface selects the item's
            ' code in it.
            LoadInvestigationCode()
            InitialInterface()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            rm = Nothing
            Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub cboInvestigationCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInvestigationCode.SelectedIndexChanged
        Cursor = Cursors.WaitCursor

        Try
            Dim selItem As DictionaryListItem = TryCast(cboInvestigationCode.SelectedItem, DictionaryListItem)
            ' Matching on the "None" description ties this check to the entry added in
            ' LoadInvestigationCode.
            If selItem IsNot Nothing AndAlso selItem.Description <> "None" Then
                ' Only the date part of today is shown, as no time is included.
                lblInvestigationDateValue.Text = DateTime.Today
            Else
                lblInvestigationDateValue.Text = ""
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

        Cursor = Cursors.Default
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor

        Dim invResult As New InvestigationResult

        Try
            ' The IDs are read from the labels, so they are the values InitialInterface copied
            ' from the list item.
            invResult = ServiceAgents.Instance.ParticipantServicesAgent.SaveInvestigationCode(lblStateWicIdValue.Text, _
                                                                        lblStateWicId2Value.Text, _
                                                                        cboInvestigationCode.SelectedValue)

            mInvestigationResultListItem.InvestigationCode = invResult.InvestigationCode
            mInvestigationResultListItem.InvestigationDate = invResult.InvestigationDate



            ' Only reached when the save succeeds; on an exception the dialog result stays unset
            ' and the form remains open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
        Cursor = Cursors.Default

    End Sub

#End Region

End Class
