' Shows two possibly duplicate participants side by side and records how the user resolves the
' pair. The constructor loads the comparison criteria, both participants' rows and the agency and
' clinic name lookups. Load scores the pair, restores any earlier resolution and fills the grid,
' highlighting criteria that failed. OK then either clears the saved resolution, marks the pair as
' not duplicates, or keeps one participant and terminates the other. Each of these paths confirms
' with the user before saving through the participant service agent.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports WIC.Participant
Imports WIC.Utilities

Public Class frmComparePotentialDuplicateParticipants
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mstatewicid1 As String
    Private mstatewicid2 As String
    Private mdsCrit As dsDuplicateParticipantConfiguration
    Private mdsdata As dsuspGetDuplicateParticipantData
    ''' <summary>
    ''' Rows for the first and second state WIC IDs. The constructor throws unless both are found,
    ''' so later code uses them without null checks.
    ''' </summary>
    Private mR1 As dsuspGetDuplicateParticipantData.uspGetDuplicateParticipantDataRow
    Private mR2 As dsuspGetDuplicateParticipantData.uspGetDuplicateParticipantDataRow
    ''' <summary>
    ''' Display text keyed by agency ID and by service-site key. LoadAgencies fills both, and the
    ''' grid formatters fall back to the raw value when a key is absent.
    ''' </summary>
    Private mAgencies As New Collections.Generic.Dictionary(Of String, String)
    Private mClinics As New Collections.Generic.Dictionary(Of String, String)
    ''' <summary>
    ''' Key of the saved pair, set only when the pair is saved as duplicate or not duplicate, and
    ''' left unchanged by an undo.
    ''' </summary>
    Public DuplicatedKey As String = ""
    ''' <summary>
    ''' Match score from the comparer, set in Load and written to the saved record by
    ''' SetIsDuplicate.
    ''' </summary>
    Private mPercentMatch As Integer = 0
    ''' <summary>
    ''' Set by ActivateDeactivate when the user does not answer Yes, so the OK handler keeps the
    ''' form open.
    ''' </summary>
    Private mActivateDeclined As Boolean = False

    Public Sub New(ByVal statewicid1 As String, ByVal statewicid2 As String, ByVal icn As Icon, ByVal fromStateOffice As Boolean)
        MyBase.New()
        InitializeComponent()
        Me.Icon = icn
        mstatewicid1 = statewicid1
        mstatewicid2 = statewicid2
        mdsCrit = ServiceAgents.Instance.ParticipantServicesAgent.GetDuplicatePartCriteria
        ' Both IDs go to the service as one comma-joined string. The loop below picks each
        ' participant's row by matching STATEWICID.
        mdsdata = ServiceAgents.Instance.ParticipantServicesAgent.GetDuplicateParticipantData(mstatewicid1 & "," & mstatewicid2)
        cParticipant1.HeaderText &= mstatewicid1
        cParticipant2.HeaderText &= mstatewicid2
        ' The radio captions are format strings. Both IDs fill their {0} and {1} placeholders.
        rbActive1.Text = String.Format(rbActive1.Text, mstatewicid1, mstatewicid2)
        rbActive2.Text = String.Format(rbActive2.Text, mstatewicid1, mstatewicid2)
        For Each r As dsuspGetDuplicateParticipantData.uspGetDuplicateParticipantDataRow In mdsdata.uspGetDuplicateParticipantData.Rows
            If r.STATEWICID = mstatewicid1 Then mR1 = r
            If r.STATEWICID = mstatewicid2 Then mR2 = r
        Next
        If mR1 Is Nothing OrElse mR2 Is Nothing Then Throw New Exception("Unable to load part data")

        LoadAgencies()

        Dim hlp As New HelpProvider
        If fromStateOffice Then
            ' The help file is chosen by whether the form was opened from the state office or from
            ' an agency executable.
            hlp.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICSTATE, WIC.Common.HelpIntegration.MainExecutableModeEnum.ONLINE)
        Else
            hlp.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICAGENCY, WIC.Common.HelpIntegration.MainExecutableModeEnum.ONLINE)
        End If
        hlp.SetHelpNavigator(Me, HelpNavigator.TopicId)
        hlp.SetHelpKeyword(Me, "97700")
    End Sub

    Private Sub frmComparePotentialDuplicateParticipants_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'check for duuplication resolution
        Dim comp As New DuplicateParticipantComparer(mdsCrit.dtDuplicateParticipantConfiguration, True)
        ' Compare returns the match percentage and also fills comp.Key and comp.FailedTests, which
        ' the rest of this handler uses.
        mPercentMatch = comp.Compare(mR1, mR2)
        Dim dp As dsuspGetPotentialDupliateParticipants = New dsuspGetPotentialDupliateParticipants
        ' Looks up any earlier resolution of this pair by the comparer's key. Only the first
        ' returned row is used.
        dp = ServiceAgents.Instance.ParticipantServicesAgent.GetPotentialDuplicateParticipants(comp.Key)
        If dp.uspGetPotentialDupliateParticipants.Rows.Count > 0 Then
            Dim r As dsuspGetPotentialDupliateParticipants.uspGetPotentialDupliateParticipantsRow = dp.uspGetPotentialDupliateParticipants(0)
            lblUser.Text = r.MODIFYUSERID
            lblDate.Text = Format(r.MODIFYDTTM, "MM/dd/yyyy h:mmtt")
            If r.IsIsDuplicateNull Then
                chkUndo.Visible = False
            Else
                If r.IsDuplicate = "N" Then
                    rbNotDupes.Checked = True
                    chkUndo.Visible = True
                    chkUndo.Top = rbNotDupes.Top
                End If
                If r.IsDuplicate = "Y" Then
                    ' A participant terminated as a duplicate is moved to agency "88" by
                    ' ActivateDeactivate. So if participant 1 is in agency 88, participant 2 was
                    ' the one kept, and the matching radio is selected. chkUndo is moved beside
                    ' that radio.
                    If mR1.AGENCYID = "88" Then
                        rbActive2.Checked = True
                        chkUndo.Visible = True
                        chkUndo.Top = rbActive2.Top
                    End If
                    If mR2.AGENCYID = "88" Then
                        rbActive1.Checked = True
                        chkUndo.Visible = True
                        chkUndo.Top = rbActive1.Top
                    End If
                End If
            End If
        Else
            lblUser.Text = ""
            lblDate.Text = ""
            chkUndo.Visible = False
        End If

        For Each cr As dsDuplicateParticipantConfiguration.dtDuplicateParticipantConfigurationRow In mdsCrit.dtDuplicateParticipantConfiguration.Rows
            ' Only criteria flagged for display become grid rows, but FailedTests still reflects
            ' every criterion the comparer applied.
            If cr.IncludeInDisplay <> "Y" Then Continue For
            Dim s(5) As String
            ' The sort column is text, so padding makes it order numerically. For example, 2
            ' becomes "02" and sorts before "10".
            s(0) = cr.SortOrder.ToString.PadLeft(2, "0"c)
            s(1) = cr.FieldCriteriaID.ToString
            s(2) = cr.DisplayName
            s(3) = If(mR1.Field(Of Object)(cr.FieldCriteriaID), "").ToString
            s(4) = If(mR2.Field(Of Object)(cr.FieldCriteriaID), "").ToString
            Select Case cr.FieldCriteriaID
                Case 1, 17, 18 'DOBs and death date
                    s(3) = FormatDate(s(3))
                    s(4) = FormatDate(s(4))
                Case 19
                    s(3) = FormatAgency(s(3))
                    s(4) = FormatAgency(s(4))
                Case 20
                    ' The clinic lookup key joins the raw agency value from criterion 19 with the
                    ' raw clinic value, for example "12,3". Criterion 19 is reread from the row
                    ' because s(3) may already hold the formatted agency text.
                    s(3) = FormatClinic(mR1.Field(Of Object)(19).ToString & "," & s(3))
                    s(4) = FormatClinic(mR2.Field(Of Object)(19).ToString & "," & s(4))
                Case 22
                    s(3) = FormatGender(s(3))
                    s(4) = FormatGender(s(4))
                Case 9, 10
                    s(3) = FormatPhone(s(3))
                    s(4) = FormatPhone(s(4))
            End Select
            ' Stored as "True" or "False" text in the grid row and read back with CBool to colour
            ' both participant cells yellow.
            s(5) = comp.FailedTests.Contains(cr.FieldCriteriaID).ToString
            Dim i As Integer = dgv.Rows.Add(s)
            If CBool(s(5)) Then
                dgv.Rows.Item(i).Cells(3).Style.BackColor = Color.Yellow
                dgv.Rows.Item(i).Cells(4).Style.BackColor = Color.Yellow
            End If
        Next

        dgv.Sort(cSortOrder, System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    Private Function FormatDate(ByVal s As String) As String
        Dim d As Date
        If Date.TryParse(s, d) Then
            ' A date of 1/1/1900 is shown blank. Text that does not parse as a date is returned
            ' unchanged.
            If d = #1/1/1900# Then Return ""
            Return Format(d, "MM/dd/yyyy")
        End If
        Return s
    End Function

    Private Function FormatClinic(ByVal s As String) As String
        If mClinics.ContainsKey(s) Then Return mClinics.Item(s)
        Return s
    End Function


    Private Function FormatAgency(ByVal s As String) As String
        If mAgencies.ContainsKey(s) Then Return mAgencies.Item(s)
        Return s
    End Function

    Private Function FormatGender(ByVal s As String) As String
        If s = "F" Then Return "Female"
        If s = "M" Then Return "Male"
        Return s
    End Function

    Private Function FormatPhone(ByVal s As String) As String
        ' For example, "1234567890" becomes "123-456-7890" and "1234567" becomes "123-4567". Any
        ' other length is returned as is.
        Select Case s.Length
            Case 10
                Return s.Substring(0, 3) & "-" & s.Substring(3, 3) & "-" & s.Substring(6)
            Case 7
                Return s.Substring(0, 3) & "-" & s.Substring(3)
            Case Else
                Return s
        End Select
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The undo checkbox takes priority over the radio buttons. Passing Nothing to
            ' SetIsDuplicate clears the saved resolution.
            If chkUndo.Checked Then
                Dim Msg As String = "Are you sure you want to undo this resolution?"
                ' OkCancel (1) Or AbortRetryIgnore (2) gives style 3, which is YesNoCancel, so the
                ' dialog can return Yes.
                Dim result As MsgBoxResult = MsgBox(Msg, MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, Me.Text)
                If result = MsgBoxResult.Yes Then
                    SetIsDuplicate(Nothing)
                Else
                    Exit Sub
                End If
            Else
                ' Select Case True runs the branch of the first radio button that is checked.
                Select Case True
                    Case rbActive1.Checked
                        ActivateDeactivate(mstatewicid1, mstatewicid2)
                        If mActivateDeclined Then Exit Sub
                    Case rbActive2.Checked
                        ActivateDeactivate(mstatewicid2, mstatewicid1)
                        If mActivateDeclined Then Exit Sub
                    Case rbNotDupes.Checked
                        Dim Msg As String = "Are you sure these participants are not duplicates?"
                        Dim result As MsgBoxResult = MsgBox(Msg, MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, Me.Text)
                        If result = MsgBoxResult.Yes Then
                            SetIsDuplicate(False)
                        Else
                            Exit Sub
                        End If
                    Case Else
                        Dim t As String
                        t = "A selection is required for Resolve Duplicates."
                        RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Warning, t, , CStr(Me.grpResolveDuplicates.Tag))
                        Exit Sub
                End Select
            End If

            ' Close is reached only after a confirmed save. Declined prompts and missing
            ' selections exit early, and exceptions go to HandleException, leaving the form open.
            Me.Close()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try


    End Sub

    Private Sub SetIsDuplicate(ByVal value As Boolean?, Optional ByVal swap As Boolean = False)
        Dim dp As New DuplicateParticipant
        dp.StateWICID1 = mstatewicid1
        dp.StateWICID2 = mstatewicid2
        ' The key comes from the pair in the form's order, before any swap, so the lookup and
        ' DuplicatedKey use the same key.
        dp.SetKey()

        'if dp exists, overwrite comparison values with compare values
        dp = ServiceAgents.Instance.ParticipantServicesAgent.GetDuplicateParticipant(dp.DuplicateParticipantID)
        ' Empty IDs on the returned record are filled from the form's pair before saving.
        If dp.StateWICID1 = "" Then dp.StateWICID1 = mstatewicid1
        If dp.StateWICID2 = "" Then dp.StateWICID2 = mstatewicid2
        If dp.PercentMatch <> mPercentMatch Then
            dp.PercentMatch = mPercentMatch
        End If

        ' A Nothing value does not equal True or False here, so an undo falls to Case Else and
        ' saves a blank IsDuplicate.
        Select Case value
            Case True
                dp.IsDuplicate = "Y"
                DuplicatedKey = dp.DuplicateParticipantID
                ' When participant 1 is the one terminated, the saved pair is reversed so that
                ' StateWICID1 is the participant kept.
                If swap Then
                    dp.StateWICID1 = mstatewicid2
                    dp.StateWICID2 = mstatewicid1
                End If
            Case False
                dp.IsDuplicate = "N"
                DuplicatedKey = dp.DuplicateParticipantID
            Case Else
                dp.IsDuplicate = ""
        End Select
        ServiceAgents.Instance.ParticipantServicesAgent.SaveDuplicateParticipant(dp)

    End Sub

    Private Sub ActivateDeactivate(ByVal ActiveStateWicID As String, ByVal DeactivateStateWicID As String)

        Dim Msg As String = "Are you sure you want to keep <StateWICID1> active and terminate <StateWICID2> as a duplicate participant?"
        Msg = Msg.Replace("<StateWICID1>", ActiveStateWicID)
        Msg = Msg.Replace("<StateWICID2>", DeactivateStateWicID)
        Dim result As MsgBoxResult = MsgBox(Msg, MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, Me.Text)
        ' OK reads this flag to tell a declined prompt from a completed save.
        mActivateDeclined = (result <> MsgBoxResult.Yes)
        If result <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        ' The duplicate record is saved first, then the participant is terminated. If the
        ' participant save fails, the pair is still recorded as duplicate.
        If DeactivateStateWicID = mstatewicid1 Then
            SetIsDuplicate(True, True)
        Else
            SetIsDuplicate(True)
        End If

        'set participant to terminated
        Dim dpart As WIC.Participant.Participant = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(DeactivateStateWicID)
        ' Agency and clinic are always moved to "88", which Load later uses to tell which
        ' participant was terminated. The termination fields are set only when the participant is
        ' not yet terminated and has a certification.
        dpart.Member.AgencyId = "88"
        dpart.Member.ClinicId = "88"
        If Not dpart.Member.IsTerminated AndAlso dpart.Certification IsNot Nothing Then
            dpart.Member.TerminatedDate = Today
            dpart.Member.IsTerminated = True
            dpart.Member.HasVocDocument = True
            dpart.Member.HasValidCertification = False
            dpart.Certification.TerminationReasonCode = "$"
            dpart.Certification.TerminationDate = Today
        End If
        dpart.CompactData()
        ' Verification is turned off on the member before SaveParticipant is called.
        dpart.Member.VerifyEnabled = False
        dpart = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(dpart)

    End Sub

    Private Sub LoadAgencies()
        'Get All the agency name
        Dim FM As New Filters
        ' This local collection has the same name as the field, so the field is reached through
        ' Me. Dictionary.Add throws if an agency ID or service-site key repeats.
        Dim mAgencies As New Agencies()
        Dim lr As New WIC.LocalCache.LocalReferenceData
        ' Hidden agencies are filtered out, so their IDs show unformatted in the grid.
        FM.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.NotApplicable)
        lr.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Agencies, WIC.Utilities.Mapping.AgencyMapping.GetMappings, mAgencies, FM, False)
        For Each agncy As Agency In mAgencies
            Me.mAgencies.Add(agncy.AgencyId, agncy.AgencyId & " - " & agncy.Name)

        Next

        Dim mServiceSite As New ServiceSites()
        lr = New WIC.LocalCache.LocalReferenceData
        lr.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSites, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, mServiceSite, Nothing, False)
        For Each Clinic As ServiceSite In mServiceSite
            Me.mClinics.Add(Clinic.ServiceSiteKey, Clinic.ServiceSiteId & " - " & Clinic.Name)
        Next
    End Sub

End Class
