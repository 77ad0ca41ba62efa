' Adds a corrective action plan for the base form's occurrence, or shows a saved one read-only.
' The inherited Mode sets the path on load: ADD sets the date to today, VIEW disables the fields
' and fetches the saved plan, and EDIT throws, so that error is reported. In ADD, OK runs Verify,
' builds a plan from the date and comments, and saves it. The service's returned occurrence then
' replaces the base form's copy before the dialog closes with OK.
Imports WIC.Common
Imports DRALENIA.BPDS
Imports WIC.Windows.Common
Imports WIC.Vendor

Public Class frmCorrectiveActionPlan

    ' Private fields
    Private mBrokenRules As New Rules
    Private mResourceManager As New ResourceManager
    Private mComplaintTypes As New ComplaintTypes

    Private Sub frmCorrectiveAction_Load( _
      ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles MyBase.Load

        Try
            'Set the icon
            Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.VendorAddOrUpdateCorrectiveActionPlan)

            ' Set the help key and namespace
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Vendor, WIC.Common.HelpIntegration.MainExecutableModeEnum.DEFAULT)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "31800")

            ' Determine the mode
            Select Case MyBase.Mode
                Case FormModeTypeEnum.ADD
                    uccActionDate.Value = Now.Today

                Case FormModeTypeEnum.EDIT
                    ' Control jumps to the handler below, which reports the error, so the rest of
                    ' the setup is skipped.
                    Throw New Exception("Edit not supported")

                Case FormModeTypeEnum.VIEW
                    EnableAllFields(False, Nothing)

                    ' Load in the controls data
                    LoadData()

                    ' Show the close button vs Cancel
                    btnOK.Visible = False
                    btnCancel.Text = "Close"

                    ' With OK hidden, Enter now closes the dialog instead of trying to save.
                    Me.AcceptButton = btnCancel

                    btnCancel.Focus()
                    btnCancel.Select()


            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try

    End Sub

    Private Sub LoadData()
        Dim oCorrectiveActionPlan As WIC.Vendor.CorrectiveActionPlan
        Dim sComments As String

        ' Get the corrective action plan
        oCorrectiveActionPlan = ServiceAgents.Instance.VendorServicesAgent().GetCorrectiveActionPlan(MyBase.mOccurence.OccurenceID)

        ' Display each control
        uccActionDate.Value = oCorrectiveActionPlan.PlanDate

        ' Line feed fix
        sComments = oCorrectiveActionPlan.Comments
        ' The order matters. For "a\rb\r\nc" the first step gives "a\rb\nc", the second "a\nb\nc",
        ' and the third "a\r\nb\r\nc". Converting LF to CRLF first would turn an existing CRLF
        ' into CR CR LF.
        sComments = sComments.Replace(Chr(13) & Chr(10), Chr(10))
        sComments = sComments.Replace(Chr(13), Chr(10))
        sComments = sComments.Replace(Chr(10), Chr(13) & Chr(10))

        txtComments.Text = sComments

    End Sub

    Private Sub btnOK_Click( _
      ByVal sender As System.Object, _
      ByVal e As System.EventArgs) _
      Handles btnOK.Click

        Dim oCorrectiveActionPlan As WIC.Vendor.CorrectiveActionPlan

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Verify
            Me.Verify()

            ' Map properties
            oCorrectiveActionPlan = New WIC.Vendor.CorrectiveActionPlan()

            ' Uses Value, not the displayed text, so the culture's date format does not matter.
            ' A value that does not convert throws, is handled below, and leaves the dialog open without saving.
            oCorrectiveActionPlan.PlanDate = CType(uccActionDate.Value, Date)
            ' The vendor comes from the occurrence the base form holds, not from anything the user
            ' enters.
            oCorrectiveActionPlan.VendorID = MyBase.mOccurence.VendorId
            oCorrectiveActionPlan.Comments = txtComments.Text

            'Save the corrective action plan
            MyBase.mOccurence = ServiceAgents.Instance.VendorServicesAgent().SaveCorrectiveActionPlan( _
                 MyBase.mOccurence.StartDate, _
                 MyBase.mParentId, _
                 MyBase.mParentIsAnEvent, _
                 oCorrectiveActionPlan)

            ' Success
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' Verification failures arrive here as FormVerificationException, alongside service
            ' errors. DialogResult stays unset, so nothing closes.
            HandleException(ex, Me.Text)

        Finally
            ' Runs whether the save succeeded or failed, so the wait cursor never sticks.
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub Verify()

        'Initialize broken rules
        ClearHalo()
        mBrokenRules.Clear()

        ' Cannot be null or blank
        If uccActionDate.Value Is System.DBNull.Value Then
            ' Message 10024 is a template; its "{Control Label}" placeholder is filled with the
            ' field's label text.
            mBrokenRules.Add( _
              New Rule(Rule.LevelTypeEnum.Err, _
                mResourceManager.GetString(10024D).Replace("{Control Label}", lblDate.Text), _
                "", _
                CType(uccActionDate.Tag, String)))

        End If

        ' Cannot be null or blank
        If txtComments.Text.Trim.Length = 0 Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Err, _
              mResourceManager.GetString(10024D).Replace("{Control Label}", lblComments.Text), "", CType(txtComments.Tag, String)))

        End If

        ' Both checks run before this throw, so an empty date and empty comments are reported
        ' together.
        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)

        End If

    End Sub

    Private Sub uccActionDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccActionDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the date field submits as if OK were clicked, with the same verification
            ' and save.
            Me.btnOK.PerformClick()
        End If
    End Sub

End Class
