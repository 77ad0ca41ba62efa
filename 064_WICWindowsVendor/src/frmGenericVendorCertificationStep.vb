''' <summary>
''' Records a completed vendor certification step, or shows one read-only, depending on mFormMode,
''' which must be set before Load runs. In Add mode, Load fills the step list from the vendor
''' service. btnOK_Click then checks the chosen step and date and saves them through
''' SaveCustomActivity. The XML reply is read into a FollowupActivity, which replaces mOccurence so
''' the caller can read the saved record. In View mode, Load fetches the existing activity by
''' mOccurence.OccurenceID and locks every input. Edit mode is refused with an exception.
''' </summary>
Public Class frmGenericVendorCertificationStep
    Inherits WIC.Windows.Vendor.frmDialogBase


#Region "Private Members"
    ''' <summary>
    ''' Typed dataset whose table names are copied, by position, onto the service result so that
    ''' Merge lands the rows in the matching typed tables.
    ''' </summary>
    Private mStepsDS As New dsVendorCertificationSteps
    Private mPeerGroups As PeerGroups
#End Region


#Region "Constructors/Dispose"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New(ByVal VendorInfo As VendorInfo)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Kept for btnOK_Click, which sends this vendor's VendorId with the saved activity.
        mVendorInfo = VendorInfo
    End Sub


#End Region

#Region "Form Events"

    Private Sub frmGenericVendorCertificationStep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = WIC.Common.ResourceManager.Icons( _
        WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Vendor _
        )

        ' The help file is found one folder above the application's base directory.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"

        '*****************************************
        'Set the context sensitive help for this page
        'EN-20600 VEN: Help reference for Vendor-Other forms
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "20600")
        '*****************************************

        Try
            ' Any mode other than the three listed leaves the form unfilled.
            Select Case mFormMode
                Case WIC.Windows.Common.FormModeTypeEnum.Add
                    'Load the LOV's
                    Dim tempDataSet As DataSet = WIC.ServiceAgents.ServiceInstance.VendorServices.GetVendorCertificationSteps
                    Dim i As Integer
                    ' This assumes the service returns no more tables than mStepsDS holds; an
                    ' extra table would fail on the index.
                    For i = 0 To tempDataSet.Tables.Count - 1
                        tempDataSet.Tables(i).TableName = mStepsDS.Tables(i).TableName
                    Next
                    mStepsDS.Merge(tempDataSet)
                    ' Only active steps for follow-up event 66 are listed, sorted by name, so the
                    ' combo's selection comes from this filtered view.
                    mStepsDS.CertificationSteps.DefaultView.RowFilter = "Active = 1 and FollowupEventID = " & 66
                    mStepsDS.CertificationSteps.DefaultView.Sort = "Name ASC"
                    cboEvents.DataSource = mStepsDS.CertificationSteps.DefaultView
                    Me.uccEventDate.Value = Today()
                Case WIC.Windows.Common.FormModeTypeEnum.Edit
                    'This is not allowed
                    Throw New Exception("Edit is not an allowed mode for this activity.")

                Case WIC.Windows.Common.FormModeTypeEnum.View
                    Dim tempDataSet As DataSet
                    ' The date comes from row 0, so an empty result throws here and is passed to
                    ' HandleException.
                    tempDataSet = WIC.ServiceAgents.ServiceInstance.VendorServices.GetCustomActivity(mOccurence.OccurenceID)

                    cboEvents.DisplayMember = "Description"
                    cboEvents.DataSource = tempDataSet.Tables(0)
                    cboEvents.Enabled = False
                    Me.uccEventDate.Value = tempDataSet.Tables(0).Rows(0).Item("DateCompleted")
                    Me.uccEventDate.Enabled = False
                    Me.btnOK.Visible = False
                    Me.btnCancel.Text = "Close"
            End Select
        Catch ex As Exception
            ' Errors are shown to the user, and the dialog stays open with no DialogResult set.
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            ClearHalo()

            If IsViewOnly Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Exit Sub
            End If

            Dim Rules As New DRALENIA.BPDS.Rules


            ' A missing date fails the first check; a date such as tomorrow passes it but fails
            ' the second check.
            If Me.uccEventDate.Value Is DBNull.Value OrElse Me.uccEventDate.Text.Trim.Length = 0 Then
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "An entry is required for the " & lblDate.Text & ".", "", Me.uccEventDate.Tag)
            ElseIf CType(Me.uccEventDate.Value, Date) > Today() Then
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The " & lblDate.Text & " entered must be less than or equal to today's date.", "", Me.uccEventDate.Tag)
            End If

            If Me.cboEvents.SelectedIndex < 0 Then
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "A selection is required for " & lblActivity.Text & ".", "", Me.cboEvents.Tag)
            End If

            ' All failed rules are gathered and raised as one exception, so the user sees every
            ' problem at once through HandleException.
            If Rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(Rules)
            End If


            Dim t As New DRALENIA.BPDS.DataAccess.Translator
            Dim xmlResponse As String = Nothing
            Dim FollowupActivity As New FollowupActivity

            ' The selected step's value is converted to Integer and sent together with the
            ' occurrence start date and the parent id and flag.
            xmlResponse = WIC.ServiceAgents.ServiceInstance.VendorServices.SaveCustomActivity _
                (mOccurence.StartDate, mParentId, mParentIsAnEvent, mVendorInfo.Vendor.VendorId, _
                CDate(Me.uccEventDate.Value), CType(Me.cboEvents.SelectedValue, Integer))

            t.ReadXMLResponse(xmlResponse, CType(FollowupActivity, Object), "", "")

            ' This replaces the original occurrence, so View-mode data is lost if the form is
            ' reused.
            mOccurence = FollowupActivity

            ' OK is reached only after a successful save, which closes the dialog for the caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
