Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor

''' <summary>
''' Returned compliance buy benefits, one benefit per page of the returned benefit panel. Add:
''' Next keeps the page's benefit and opens a page for another; Finish asks the meeting's date and
''' time (064 frmComplianceBuyMeeting), keeps the last page (when anything was entered on it, or
''' when it is the only one), saves the returned compliance buy under its parent occurrence and
''' sends its meeting letter. View pages through the saved benefits.
''' </summary>
Public Class frmComplianceBuyChecksReturnedWizard

#Region "Fields"
    Private Const Title As String = "Returned Compliance Buy Benefits"
    Private mReturnedComplianceBuy As ReturnedComplianceBuy
    Private mPage As WIC.Windows.Vendor.ctlComplianceBuyCheckReturndDetail
    Private mSequence As Short
    Private mBenefitNumbers As New System.Collections.ArrayList
#End Region

#Region "Constructors"
    Public Sub New(ByVal vendorInfo As VendorInfo)
        MyBase.New()
        InitializeComponent()
        mVendorInfo = vendorInfo
    End Sub
#End Region

#Region "Form Events"
    Private Sub frmComplianceBuyChecksReturnedWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = Title
            Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.ComplianceBuy)
            If IsViewOnly Then
                mReturnedComplianceBuy = New ReturnedComplianceBuy
                Dim translator As New Translator
                translator.ReadXMLResponse(ServiceAgents.ServiceInstance.VendorServices.GetReturnedComplianceBuy(mOccurence.OccurenceID), CObj(mReturnedComplianceBuy))
                btnFinish.Visible = False
                btnCancel.Text = "Close"
                If mReturnedComplianceBuy.ReturnedComplianceBuyChecks IsNot Nothing AndAlso mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count > 0 Then
                    ShowPage(1)
                Else
                    btnNext.Enabled = False
                End If
            Else
                mReturnedComplianceBuy = New ReturnedComplianceBuy
                With mReturnedComplianceBuy
                    .VendorId = mVendorInfo.Vendor.VendorId
                    .UpdateRecordCode = "N"
                    .Violations = New Violations
                    .ReturnedComplianceBuyChecks = New ReturnedComplianceBuyChecks
                End With
                ShowPage(1)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click
        If mSequence > 1 Then ShowPage(CShort(mSequence - 1))
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If IsViewOnly Then
            If mSequence < mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count Then ShowPage(CShort(mSequence + 1))
        ElseIf KeepPage() Then
            ShowPage(CShort(mSequence + 1))
        End If
    End Sub

    Private Sub btnFinish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        Try
            Using meeting As New frmComplianceBuyMeeting
                meeting.ProgramMode = WIC.Windows.Common.FormModeTypeEnum.NewModeType
                meeting.ReturnedComplianceBuy = mReturnedComplianceBuy
                If meeting.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            End Using
            ' A page left empty after Next adds nothing; the first page is always kept, and its benefit number is required.
            If mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count = 0 OrElse mPage.UserMadeChanges() Then
                If Not KeepPage() Then Exit Sub
            End If
            Dim request As String = String.Empty
            Dim translator As New Translator
            translator.toXML(mReturnedComplianceBuy, request)
            Dim response As String = ServiceAgents.ServiceInstance.VendorServices.SaveReturnedComplianceBuy(mOccurence.StartDate, mParentId, mParentIsAnEvent, 0, 0, request, False)
            Dim activity As New FollowupActivity
            translator = New Translator
            translator.fromXML(response, CType(activity, BusinessObject))
            ' The saved follow-up activity replaces the occurrence handed in.
            mOccurence = activity
            Using letter As New frmSendLetters(mOccurence, mVendorInfo, VendorLetterTypeEnum.ComplianceBuyMeeting)
                letter.ReturnedComplianceBuy = mReturnedComplianceBuy
                letter.ShowDialog(Me)
            End Using
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Saves the page's benefit into the returned compliance buy; False when the page refused it
    ''' (the page shows why).
    ''' </summary>
    Private Function KeepPage() As Boolean
        mPage.Save()
        If Not mPage.FormSaved Then Return False
        Dim checks As ReturnedComplianceBuyChecks = mReturnedComplianceBuy.ReturnedComplianceBuyChecks
        Dim serialNo As String = checks(checks.Count - 1).SerialNo
        If Not mBenefitNumbers.Contains(serialNo) Then mBenefitNumbers.Add(serialNo)
        Return True
    End Function

    ''' <summary>Shows the page of benefit sequence (from 1): a saved one in view, a new one in add.</summary>
    Private Sub ShowPage(ByVal sequence As Short)
        Dim mode As WIC.Windows.Common.FormModeTypeEnum = If(IsViewOnly, WIC.Windows.Common.FormModeTypeEnum.View, WIC.Windows.Common.FormModeTypeEnum.Add)
        If mPage IsNot Nothing Then
            pnlPage.Controls.Remove(mPage)
            mPage.Dispose()
        End If
        mSequence = sequence
        mPage = New WIC.Windows.Vendor.ctlComplianceBuyCheckReturndDetail
        With mPage
            .VendorInfo = mVendorInfo
            .WizardMode = mode
            .ProgramMode = mode
            .ReturnedComplianceBuyInstance = mReturnedComplianceBuy
            .SequenceNo = sequence
            .BenefitNumbers = mBenefitNumbers
            .Dock = DockStyle.Fill
        End With
        pnlPage.Controls.Add(mPage)
        lblPage.Text = "Benefit " & sequence
        btnBack.Visible = IsViewOnly
        btnBack.Enabled = sequence > 1
        If IsViewOnly Then
            btnNext.Enabled = sequence < mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count
        End If
    End Sub
#End Region

End Class
