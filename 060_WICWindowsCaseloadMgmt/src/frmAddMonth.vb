''' <summary>
''' A dialog for adding one calculated estimated eligible caseload month. On load it fills a
''' ProcessControl object from the system service's XML. That object supplies the start date of the
''' current federal year. On OK the entered date is checked against that start date and against the
''' months already in EligibleEstimates. The user must confirm dates far from today. The caseload
''' service then creates the month, and EligibleEstimates is rebuilt from the XML it returns, so the
''' caller should read the property back after an OK result.
''' </summary>
Public Class frmAddMonth
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constants"

    Private Const Title As String = "Add Calculated Estimated Eligible Caseload Month"

#End Region

#Region "Private Variables"

    Private mResourceManager As WIC.Common.ResourceManager
    Private mBrokenRules As DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Holds the months already present and is used for the duplicate check. After a successful
    ''' save it is replaced by the collection the service returns.
    ''' </summary>
    Private mEligibleEstimates As WIC.CaseloadMgmt.EligibleEstimates
    ''' <summary>
    ''' Filled in Load. The OK handler depends on it for FederalCurrentYearStartDate.
    ''' </summary>
    Private mProcessControl As WIC.Utilities.ProcessControl

#End Region

#Region "Properties"
    Public Property EligibleEstimates() As WIC.CaseloadMgmt.EligibleEstimates
        Get
            Return mEligibleEstimates
        End Get
        Set(ByVal Value As WIC.CaseloadMgmt.EligibleEstimates)
            mEligibleEstimates = Value
        End Set
    End Property

#End Region


    Private Sub frmAddMonth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim objTranslator As DRALENIA.BPDS.DataAccess.Translator
        Me.Cursor = Cursors.WaitCursor

        ' Set Help file
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.Windows)
        objTranslator = New DRALENIA.BPDS.DataAccess.Translator

        Try
            'Create an instance of the ResourceManager
            mResourceManager = New WIC.Common.ResourceManager

            'Use the ResourceManager to get your images and strings
            Me.Icon = mResourceManager.GetIcon(4135D)
            Me.Text = Title

            mProcessControl = New WIC.Utilities.ProcessControl

            ' The service returns the process control settings as XML, and the translator copies
            ' them into the new ProcessControl.
            objTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices().GetProcessControlInfo(), mProcessControl)

        Catch ex As Exception
            ' A load failure is reported, but the form still opens.
            HandleException(ex, Me.Text)
        Finally
            objTranslator = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim strDate As String
        Dim dtmDate As Date
        Dim strXML As String = String.Empty
        Dim objEligibleEstimate As WIC.CaseloadMgmt.EligibleEstimate
        Dim objTranslator As DRALENIA.BPDS.DataAccess.Translator

        Me.Cursor = Cursors.WaitCursor
        objTranslator = New DRALENIA.BPDS.DataAccess.Translator

        Try
            Call ClearHalo()
            mBrokenRules = New DRALENIA.BPDS.Rules

            strDate = Me.umeEstimateDate.Text.Trim

            ' Text made only of slashes counts as blank, so it gets the required-field message
            ' instead of the invalid-date one.
            If (strDate.Replace("/", String.Empty)) = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", Me.umeEstimateDate.Tag.ToString), "", Me.umeEstimateDate.Tag.ToString)
            ElseIf strDate.Length < 7 Or Not IsDate(strDate) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10004D), "", Me.umeEstimateDate.Tag.ToString)
            Else
                ' After the conversion, strDate is replaced by the year-month value. That value is
                ' used both for the duplicate comparison and for the save call.
                dtmDate = strDate
                strDate = WIC.Common.Utilities.GetYearMonth(dtmDate).ToString()

                ' A month earlier than the start of the current federal year is refused. The
                ' duplicate check is skipped in that case.
                If dtmDate < mProcessControl.FederalCurrentYearStartDate Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10439D).Replace("{Control Label}", Me.umeEstimateDate.Tag.ToString), "", Me.umeEstimateDate.Tag.ToString)
                ElseIf Not mEligibleEstimates Is Nothing AndAlso mEligibleEstimates.Count > 0 Then
                    For Each objEligibleEstimate In mEligibleEstimates
                        ' One matching year-month is enough to break the rule, so the loop stops
                        ' there.
                        If objEligibleEstimate.EstimateDate = strDate Then
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10375D).Replace("{Control Label}", Me.umeEstimateDate.Tag.ToString), "", Me.umeEstimateDate.Tag.ToString)
                            Exit For
                        End If
                    Next
                End If
            End If

            ' All broken rules are thrown together and handled in the Catch. DialogResult stays
            ' unset, so the user can correct the date.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

            ' A MonthDiff above 18, or of -1 or less, needs confirmation. No is the default
            ' button, and answering No leaves without saving.
            If WIC.Common.Utilities.MonthDiff(Today.Date, dtmDate) > 18 Then
                If MsgBox(mResourceManager.GetString(10440D).Replace("{Control Label}", Me.umeEstimateDate.Tag.ToString), MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                End If
            Else
                If WIC.Common.Utilities.MonthDiff(Today.Date, dtmDate) <= -1 Then
                    If MsgBox(mResourceManager.GetString(10441D).Replace("{Control Label}", Me.umeEstimateDate.Tag.ToString), MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            'create new eligible estimates for source date
            strXML = WIC.ServiceAgents.ServiceInstance.CaseLoadServices().SaveEligibleEstimatesMonth(strDate)

            'update the collection so users can add more dates
            objTranslator = New DRALENIA.BPDS.DataAccess.Translator
            ' The new collection replaces the old one rather than merging with it. This keeps the
            ' list in line with the service and lets later duplicate checks see the added month.
            mEligibleEstimates = New WIC.CaseloadMgmt.EligibleEstimates
            objTranslator.fromXML(strXML, mEligibleEstimates)

            ' Setting DialogResult closes a form shown with ShowDialog and tells the caller to
            ' reread EligibleEstimates.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            objTranslator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without calling the service, so EligibleEstimates is left as it was.
        Me.Close()
    End Sub

End Class
