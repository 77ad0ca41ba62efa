' Records returned benefits for a vendor as one bundle: a received date and a grid of benefit
' numbers, plus a reason column of up to 3 characters when the protected constructor sets mDenied.
' In view mode Load fetches the bundle saved for the occurrence, fills the grid and locks the
' form; otherwise the date starts at today. OK runs Verify, which throws FormVerificationException
' with every broken rule so nothing is saved. It then rebuilds the bundle's check list from the
' grid, resolving each serial number to an instrument id through the service, and saves it with
' the occurrence's type, description and start date. The vendor event returned replaces
' mOccurence.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' Returned benefits approved for payment: the date they were received and their benefit
''' numbers. Add checks each number against the issued benefits and saves them as one bundle under
''' the occurrence's type; view shows the saved bundle.
''' </summary>
Public Class frmChecksApproved

#Region "Fields"
    ''' <summary>
    ''' These names are also the cell keys read in Load, btnOK_Click and Verify, so renaming one
    ''' changes every lookup.
    ''' </summary>
    Private Const BenefitNumberColumn As String = "Benefit Number"
    Private Const ReasonDeniedColumn As String = "Reason Denied"
    ''' <summary>
    ''' The protected constructor replaces this, and Load copies it into the caption.
    ''' </summary>
    Private mFormTitle As String = "Approved Benefits"
    ''' <summary>True for benefits not approved: each number also takes the reason it was denied.</summary>
    Protected mDenied As Boolean = False
    ''' <summary>
    ''' Filled from the service in view mode; in add mode its check list is rebuilt on each OK.
    ''' </summary>
    Private mBundle As New WIC.Vendor.ReturnedCheckBundle
    ''' <summary>
    ''' Cleared at the start of each Verify so rules from an earlier attempt are not shown again.
    ''' </summary>
    Private mBrokenRules As New Rules
#End Region

#Region "Constructors"
    Public Sub New(ByVal vendorInfo As WIC.Vendor.VendorInfo)
        MyBase.New()
        InitializeComponent()
        mVendorInfo = vendorInfo
    End Sub

    ''' <summary>
    ''' Chains to the public constructor so InitializeComponent runs and the vendor is set before
    ''' the title and the reason column are turned on.
    ''' </summary>
    Protected Sub New(ByVal vendorInfo As WIC.Vendor.VendorInfo, ByVal formTitle As String)
        Me.New(vendorInfo)
        mFormTitle = formTitle
        mDenied = True
    End Sub
#End Region

#Region "Form Events"
    Private Sub frmChecksApproved_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim resourceManager As New WIC.Common.ResourceManager
        Try
            Me.Icon = resourceManager.GetIcon(4069)
            Me.Text = mFormTitle
            ' Columns are added at run time before any rows, so which columns exist depends only
            ' on mDenied.
            dgvChecks.Columns.Add(BenefitNumberColumn, BenefitNumberColumn)
            If mDenied Then
                ' The reason is saved as ReturnedCheck.ReasonDeniedCode, whose column (REASONDENIED) holds 3 characters.
                dgvChecks.Columns.Add(New DataGridViewTextBoxColumn With {.Name = ReasonDeniedColumn, .HeaderText = ReasonDeniedColumn, .CellTemplate = New DataGridViewTextBoxCell With {.MaxInputLength = 3}})
            End If
            If IsViewOnly Then
                Dim translator As New Translator
                ' The translator fills mBundle from the XML returned for this occurrence id.
                translator.fromXML(ServiceAgents.ServiceInstance.VendorServices.GetFoodCheckBundle(mOccurence.OccurenceID), mBundle)
                uccDateReceived.Value = mBundle.ReceivedDate
                If mBundle.Checks IsNot Nothing Then
                    For Each check As WIC.Vendor.ReturnedCheck In mBundle.Checks
                        ' Rows.Add returns the new row's index, which is used to set the reason
                        ' cell in that same row.
                        Dim index As Integer = dgvChecks.Rows.Add(SerialNumberOf(check))
                        If mDenied Then dgvChecks.Rows(index).Cells(ReasonDeniedColumn).Value = check.ReasonDeniedCode
                    Next
                End If
                uccDateReceived.Enabled = False
                dgvChecks.ReadOnly = True
                ' Hiding the new-row placeholder keeps an empty editable line out of view mode.
                dgvChecks.AllowUserToAddRows = False
                btnOK.Visible = False
                btnCancel.Text = "Close"
            Else
                ' Today passes Verify, since only later dates are rejected.
                uccDateReceived.Value = Date.Today
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim translator As New Translator
        Try
            ' Verify throws on any broken rule, so nothing below runs and the catch shows the
            ' rules.
            Verify()
            mBundle.ReceivedDate = CDate(uccDateReceived.Value)
            mBundle.VendorId = mVendorInfo.Vendor.VendorId
            ' A fresh list on each OK keeps a retry after a failed save from adding the checks
            ' twice.
            mBundle.Checks = New WIC.Vendor.ReturnedChecks
            For Each row As DataGridViewRow In dgvChecks.Rows
                ' The placeholder row for new entries holds no value.
                If row.IsNewRow Then Continue For
                ' Prefixing "" turns a Nothing cell into an empty string before Trim: a blank cell
                ' gives "".
                Dim serialNo As String = ("" & CStr(row.Cells(BenefitNumberColumn).Value)).Trim
                Dim check As New WIC.Vendor.ReturnedCheck
                ' This repeats the service lookup made in Verify, which has already rejected
                ' numbers that give 0.
                check.FoodIntrumentId = FoodInstrumentIdOf(serialNo)
                check.SerialNumber = serialNo
                If mDenied Then check.ReasonDeniedCode = ("" & CStr(row.Cells(ReasonDeniedColumn).Value)).Trim
                mBundle.Checks.Add(check)
            Next

            Dim bundleXml As String = String.Empty
            translator.toXML(mBundle, bundleXml)
            Dim vendorEvent As New WIC.Vendor.VendorEvent
            translator.fromXML(ServiceAgents.ServiceInstance.VendorServices.SaveFoodCheckBundle(bundleXml, CStr(mOccurence.Type), mOccurence.Description, mOccurence.StartDate), vendorEvent)
            ' The saved event replaces the occurrence handed in.
            mOccurence = vendorEvent
            ' Reached only after a successful save. Setting DialogResult closes the modal dialog.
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
    ''' The date received is required and not later than today; at least one benefit number is
    ''' required, and each must be an issued benefit.
    ''' </summary>
    Private Sub Verify()
        Dim resourceManager As New WIC.Common.ResourceManager
        mBrokenRules.Clear()
        ClearHalo()
        ' An empty date control can give either DBNull or Nothing, and both count as missing; the
        ' ElseIf compares only a date that is present.
        If uccDateReceived.Value Is DBNull.Value OrElse uccDateReceived.Value Is Nothing Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10032).Replace("{Control Label}", lblDateReceived.Text), "", CStr(uccDateReceived.Tag))
        ElseIf CDate(uccDateReceived.Value) > Date.Today Then
            ' The date label replaces the message's generic wording, so the message names the
            ' field.
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10126).Replace("The date entered", "The " & lblDateReceived.Text), "", CStr(uccDateReceived.Tag))
        End If
        ' Counts only non-blank numbers. Blank rows are skipped rather than reported.
        Dim numbers As Integer = 0
        For Each row As DataGridViewRow In dgvChecks.Rows
            If row.IsNewRow Then Continue For
            Dim serialNo As String = ("" & CStr(row.Cells(BenefitNumberColumn).Value)).Trim
            If serialNo.Length = 0 Then Continue For
            numbers += 1
            ' Each number costs one service call; an id of 0 means no issued benefit has that
            ' serial number.
            If FoodInstrumentIdOf(serialNo) = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "The Benefit Number " & serialNo & " is invalid.", "", CStr(dgvChecks.Tag))
            End If
        Next
        ' If every row is blank, for example three blank rows, the count is 0 and the required
        ' message is added.
        If numbers = 0 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10032).Replace("{Control Label}", BenefitNumberColumn), "", CStr(dgvChecks.Tag))
        End If
        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If
    End Sub

    ''' <summary>The id of the issued benefit with this serial number, or 0.</summary>
    Private Function FoodInstrumentIdOf(ByVal serialNo As String) As Integer
        ' An empty or Nothing reply means no instrument was found for this serial number.
        Dim xml As String = ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodInstrument(serialNo)
        If String.IsNullOrEmpty(xml) Then Return 0
        Dim foodInstrument As New WIC.FoodInstruments.FoodInstrument
        Dim translator As New Translator
        translator.fromXML(xml, foodInstrument)
        Return foodInstrument.FoodinstrumentId
    End Function

    ''' <summary>
    ''' Gives the serial number to show for a saved check. The service is called by id only when the
    ''' check has no serial number but has a positive id.
    ''' </summary>
    Private Function SerialNumberOf(ByVal check As WIC.Vendor.ReturnedCheck) As String
        ' Serial "" with id 12 goes on to the lookup; serial "" with id 0 returns "" unchanged.
        If Not String.IsNullOrEmpty(check.SerialNumber) OrElse check.FoodIntrumentId <= 0 Then Return check.SerialNumber
        Dim foodInstrument As New WIC.FoodInstruments.FoodInstrument
        Dim translator As New Translator
        translator.fromXML(ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodInstrumentByID(CStr(check.FoodIntrumentId)), foodInstrument)
        Return foodInstrument.SerialNo
    End Function
#End Region

End Class
