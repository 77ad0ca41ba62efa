' Shows a read-only details window for one food benefit check, which the caller picks from a check
' set's history. The caller sets SelectedCheckSet and SelectedCheck before the form loads, because
' the Load handler reads both to fill every label. Load also looks up staff names and the service
' site's food list right, and it derives the check's status through GetFIStatus. The image and
' food list buttons then open further windows keyed by the selected check's serial number or food
' instrument ID.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.FoodInstruments
Imports WIC.LocalCache.BusinessRules
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Windows.Common

Public Class frmCheckDetails
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Class Declarations "
    ''' <summary>
    ''' Both selections stay Nothing until the caller assigns them; Load dereferences them inside
    ''' its Try, so a missing selection ends up in HandleException and leaves the labels partly
    ''' filled.
    ''' </summary>
    Private mSelectedCheckSet As FISetHistoryItem
    Private mSelectedCheck As FIHistoryItem

    ''' <summary>
    ''' Filled by GetStaffMemberName and then read back by Load to replace the creator ID label.
    ''' </summary>
    Private mStaffMemberName As String = String.Empty

    ''' <summary>
    ''' Texts shown in the status label; GetFIStatus returns one of them or an empty string.
    ''' </summary>
    Const PAID_STATUS = "Paid"
    Const REDEEMED_STATUS = "Redeemed"
    Const EXPIRED_STATUS = "Expired"
    Const VOIDED_STATUS = "Voided"
    Const LOST_STATUS = "Lost"
    Const STOLEN_STATUS = "Stolen"
    Const ISSUED_STATUS = "Issued"

#End Region

#Region " Class Properties "

    ''' <summary>
    ''' Must be assigned before Show, since Load reads the clinic, agency, dates and participation
    ''' date from it.
    ''' </summary>
    Public Property SelectedCheckSet() As FISetHistoryItem
        Get
            Return Me.mSelectedCheckSet
        End Get
        Set(ByVal Value As FISetHistoryItem)
            Me.mSelectedCheckSet = Value
        End Set
    End Property
    ''' <summary>
    ''' Must be assigned before Show; Load reads its dates, staff IDs, signature data and amounts.
    ''' </summary>
    Public Property SelectedCheck() As FIHistoryItem
        Get
            Return Me.mSelectedCheck
        End Get
        Set(ByVal Value As FIHistoryItem)
            Me.mSelectedCheck = Value
        End Set
    End Property

#End Region

#Region " EventHandlers "

    ''' <summary>
    ''' Fills every label from the two selections; each date that still holds DateTime.MinValue is
    ''' shown as "N/A".
    ''' </summary>
    Private Sub frmCheckDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim listReference As LocalReferenceData
        Dim listFilters As Filters
        Dim listServiceSites As ServiceSites

        Dim listSigGateway As SignatureDeviceController
        Dim strStaffMemberName As String
        Dim strStaffIDVoid As String
        Dim userProfile As WIC.Security.UserProfile

        Me.Cursor = Cursors.WaitCursor
        ' set me.helpprovider1.helpnamespace to the help file 
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Training Then
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Wic, WIC.Common.HelpIntegration.MainExecutableModeEnum.Training)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Demo Then
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Wic, WIC.Common.HelpIntegration.MainExecutableModeEnum.Demo)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Production Then
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Wic, WIC.Common.HelpIntegration.MainExecutableModeEnum.Production)
        End If
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Benefits_Details_SCREEN.htm")
        Dim resourceManager As New ResourceManager

        Try
            Dim sesSettings As SessionSettings


            Me.Icon = resourceManager.GetIcon(4137D)

            listFilters = New Filters
            listReference = New LocalReferenceData
            listServiceSites = New ServiceSites
            ' Both filters are joined with And, so only the site matching both the clinic ID and
            ' the agency ID of the check set is returned.
            listFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, Me.SelectedCheckSet.ClinicID), ComparerType.[And])
            listFilters.Add(New Filter("AgencyId", OperatorType.Equal, Me.SelectedCheckSet.AgencyID), ComparerType.[And])

            ' see if the service site grants spl rights to print the foodlist, then set the visible
            ' property
            listReference.GetData(LocalReferenceData.TableEnum.ServiceSite, Mapping.ServiceSiteMapping.GetMappings(), listServiceSites, listFilters, False)
            ' Only the first matching site decides; with no match the button keeps its designer
            ' visibility.
            If listServiceSites.Count > 0 Then
                btnDisplayFoodList.Visible = listServiceSites(0).CanIssueDistributionLists
            End If


            listSigGateway = New SignatureDeviceController

            strStaffMemberName = String.Empty
            strStaffIDVoid = String.Empty

            userProfile = New WIC.Security.UserProfile
            ' The lost or stolen staff name is looked up only when an ID is recorded; otherwise it
            ' stays empty for the lost/stolen label below.
            If mSelectedCheck.StaffIDVoidStolen <> "" Then
                userProfile = WIC.ServiceAgents.Instance.SystemServicesAgent().GetUserProfile(mSelectedCheck.StaffIDVoidStolen)
                strStaffMemberName = StrConv(userProfile.FirstName, VbStrConv.ProperCase) & " " & StrConv(userProfile.LastName, VbStrConv.ProperCase)
            End If

            ' Renders the stored electronic signature into a 147 by 51 image for the picture box.
            picSignature.Image = listSigGateway.GetSignatureImage(mSelectedCheck.ESignatureData, 147, 51)

            lblCheckNumberVal.Text = SelectedCheck.SerialNumber
            lblStatusVal.Text = GetFIStatus.ToString
            lblIssueDateVal.Text = SelectedCheckSet.IssuedDate.ToString("MM/dd/yyyy")
            lblFDTUVal.Text = SelectedCheckSet.FDTU.ToString("MM/dd/yyyy")

            ' A PFDTU of Nothing means DateTime.MinValue here, so unset printed dates show "N/A".
            If SelectedCheckSet.PFDTU <> Nothing Then
                lblPrintedFDTUVal.Text = FormatNULLDate(SelectedCheckSet.PFDTU.ToString("MM/dd/yyyy"))
            Else
                lblPrintedFDTUVal.Text = "N/A"
            End If

            ' Starts with the raw creator ID; GetStaffMemberName later swaps in a full name when
            ' one is found.
            If Me.mSelectedCheck.CreateUserID.Trim.Length > 0 Then
                lblStaffName.Text = Me.mSelectedCheck.CreateUserID
            Else
                lblStaffName.Text = ""
            End If

            ' #12:00:00 AM# is DateTime.MinValue, the same value as Nothing, so this test means a
            ' void date was recorded. The voiding staff name reuses StaffIDVoidStolen, the same
            ' field used for lost or stolen checks.
            If Me.mSelectedCheck.VoidDate <> #12:00:00 AM# Then
                lblVoidedDateVal.Text = mSelectedCheck.VoidDate.ToString("MM/dd/yyyy")
                userProfile = WIC.ServiceAgents.Instance.SystemServicesAgent().GetUserProfile(mSelectedCheck.StaffIDVoidStolen)
                strStaffIDVoid = StrConv(userProfile.FirstName, VbStrConv.ProperCase) & " " & StrConv(userProfile.LastName, VbStrConv.ProperCase)
                lblVoidedStaffIDVal.Text = strStaffIDVoid
            Else
                lblVoidedDateVal.Text = "N/A"
            End If

            lblLDTUVal.Text = SelectedCheckSet.LDTU.ToString("MM/dd/yyyy")

            'CLN-126 
            If Me.mSelectedCheck.PaidDate <> #12:00:00 AM# Then
                lblPaidDateVal.Text = mSelectedCheck.PaidDate.ToString("MM/dd/yyyy")
            Else
                lblPaidDateVal.Text = "N/A"
            End If
            ' Stolen takes precedence over lost; both show under the same label with the same
            ' staff name.
            If mSelectedCheck.StolenDate <> #12:00:00 AM# Then
                lblStolenDateVal.Text = mSelectedCheck.StolenDate.ToString("MM/dd/yyyy")
                lblLostStolenStaffIDVal.Text = strStaffMemberName
            ElseIf mSelectedCheck.LostDate <> #12:00:00 AM# Then
                lblStolenDateVal.Text = mSelectedCheck.LostDate.ToString("MM/dd/yyyy")
                lblLostStolenStaffIDVal.Text = strStaffMemberName
            Else
                lblStolenDateVal.Text = "N/A"
            End If

            Dim sLen As Int16
            ' The participation date is read as four year characters followed by a one- or
            ' two-character month. A six-character value shows its fifth and sixth characters, a
            ' slash, then its first four; a five-character value shows only the fifth character as
            ' the month.
            sLen = IIf(SelectedCheckSet.ParticipationDate.Length >= 6, 2, 1)
            lblParticipationDateVal.Text = SelectedCheckSet.ParticipationDate.Substring(4, sLen) & "/" & SelectedCheckSet.ParticipationDate.Substring(0, 4)
            ' A zero paid amount is treated as unpaid and shown as "N/A".
            If mSelectedCheck.PaidAmt <> 0 Then
                lblPaidAmountVal.Text = mSelectedCheck.PaidAmt
            Else
                lblPaidAmountVal.Text = "N/A"
            End If

            If Me.mSelectedCheck.VoidReason.Trim.Length > 0 Then
                lblVoidReasonVal.Text = Me.mSelectedCheck.VoidReason
            Else
                lblVoidReasonVal.Text = "N/A"
            End If

            ' The checkbox is only revealed for mailed sets and is always disabled, so it serves
            ' as a display flag.
            If SelectedCheckSet.IsMailed = True Then
                Me.chkMailed.Visible = True
                Me.chkMailed.Checked = True
            End If
            Me.chkMailed.Enabled = False

            'CLN-126 
            GetStaffMemberName() 'retrieve the staff member name
            If mStaffMemberName <> String.Empty Then
                Me.lblStaffName.Text = Me.mStaffMemberName
            End If

            sesSettings = New SessionSettings

            sesSettings = sesSettings.Load()

            ' Image preview needs the online session and the business rule switch, and is disabled
            ' again below when there is no paid date.
            Me.btnDisplayImage.Enabled = sesSettings.IsOnLine
            Me.btnDisplayImage.Visible = BusinessRules.IsCLN_EnableCheckImagePreview

            If Me.mSelectedCheck.PaidDate = Nothing Then Me.btnDisplayImage.Enabled = False


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Turns the text of DateTime.MinValue, as formatted by Load, into an empty string; any other
    ''' text passes through.
    ''' </summary>
    Private Function FormatNULLDate(ByVal dt As String) As String
        Try
            If dt = "01/01/0001" Then
                Return ""
            Else
                Return dt
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Picks one status by priority: paid, voided, stolen, lost, expired, issued. A check with both
    ''' a paid date and a void date reports "Paid". A check with an expiration date before today is
    ''' "Expired", one on or after today is "Issued", and one with none of these dates gets an empty
    ''' string. Each Exit Function still returns the chosen text because the Finally block assigns
    ''' returnStatus to the function result.
    ''' </summary>
    Private Function GetFIStatus() As String
        Dim returnStatus As String
        returnStatus = String.Empty
        Try
            ' Comparing with Nothing compares with DateTime.MinValue, so this is true for any
            ' recorded date.
            If mSelectedCheck.PaidDate > Nothing Then
                returnStatus = PAID_STATUS
                Exit Function
            End If
            'Benefit Expiration was removed, if the check has a VoidDate is voided
            If mSelectedCheck.VoidDate > Nothing Then
                returnStatus = VOIDED_STATUS
                Exit Function
            End If
            If mSelectedCheck.StolenDate > Nothing Then
                returnStatus = STOLEN_STATUS
                Exit Function
            End If
            If mSelectedCheck.LostDate > Nothing Then
                returnStatus = LOST_STATUS
                Exit Function
            End If
            'Check if the date on the system is greater than Expiration date
            If (mSelectedCheck.ExpirationDate > Nothing) Then
                If (System.DateTime.Today.Date > mSelectedCheck.ExpirationDate) Then
                    returnStatus = EXPIRED_STATUS
                    Exit Function
                End If
            End If
            'Check if it is still redeemable (not Expired), doesn't matter the AgencyId
            If (mSelectedCheck.ExpirationDate > Nothing) Then
                If (System.DateTime.Today.Date <= mSelectedCheck.ExpirationDate) Then
                    returnStatus = ISSUED_STATUS
                    Exit Function
                End If
            End If
            'Now set the return status to ""
            returnStatus = String.Empty
            Exit Function

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            GetFIStatus = returnStatus
        End Try
    End Function
    ''' <summary>
    ''' Resolves the staff ID recorded on the food instrument to a proper-cased "First Last" name.
    ''' It stores the name in mStaffMemberName and returns it. The ID lookup sits outside the Try,
    ''' so its errors reach the caller's handler, while profile errors are handled here and leave
    ''' the previous name in place.
    ''' </summary>
    Private Function GetStaffMemberName() As String
        Dim staffMemberID As String
        staffMemberID = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetStaffMemberIDOnFoodInstrument(Me.mSelectedCheck.SerialNumber)
        Dim userProfile As WIC.Security.UserProfile = New WIC.Security.UserProfile
        Try
            userProfile = WIC.ServiceAgents.Instance.SystemServicesAgent().GetUserProfile(staffMemberID)
            mStaffMemberName = StrConv(userProfile.FirstName, VbStrConv.ProperCase) & " " & StrConv(userProfile.LastName, VbStrConv.ProperCase)

        Catch expError As Exception
            HandleException(expError, Me.Text)
        Finally
            userProfile = Nothing
        End Try

        Return mStaffMemberName
    End Function

    ''' <summary>
    ''' Fetches the scanned front and back images of a paid check from the banking service by serial
    ''' number and paid date.
    ''' </summary>
    Private Sub btnDisplayImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDisplayImage.Click


        Dim sNumber As String
        Dim paidDate As DateTime
        Dim retStatus As Integer
        Dim errText As String
        Dim frontImage As Byte()
        Dim backImage As Byte()
        Dim errMsg As String

        Try
            ' Repeats the paid date check that also disables the button in Load.
            If Me.mSelectedCheck.PaidDate = Nothing Then
                MsgBox("Benefit has not been paid yet.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            sNumber = Me.mSelectedCheck.SerialNumber
            paidDate = Me.mSelectedCheck.PaidDate
            frontImage = Nothing
            backImage = Nothing
            errText = ""

            ' The status code selects the outcome: 0 means no image, 1 means both byte arrays were
            ' filled, Int32.MinValue is a server error described only by errText, and any other
            ' code is shown with its number.
            retStatus = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetWICBankingImage(sNumber, paidDate, frontImage, backImage, errText)

            Select Case retStatus
                Case 0
                    errMsg = "No image found for benefit number " + sNumber + " with paid date of  " + Format(paidDate, "MM/dd/yy") + "."
                    MsgBox(errMsg, MsgBoxStyle.Information, Me.Text)
                Case 1
                    ' Each byte array is wrapped in a MemoryStream and decoded as a Bitmap; the
                    ' viewer opens modeless so this window stays usable.
                    Dim frmDisplayImage As New frmDisplayBenefitImage(New System.Drawing.Bitmap(New System.IO.MemoryStream(frontImage)), New System.Drawing.Bitmap(New System.IO.MemoryStream(backImage)))
                    frmDisplayImage.Show()
                Case Int32.MinValue
                    MsgBox("Wic Banking Server Error: " + vbCrLf + errText, MsgBoxStyle.Critical, Me.Text)
                Case Else
                    MsgBox("Wic Banking Server Error  Number: " + CStr(retStatus) + vbCrLf + errText, MsgBoxStyle.Critical, Me.Text)
            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the food list for this check's food instrument modally and disposes the dialog once it
    ''' closes.
    ''' </summary>
    Private Sub btnDisplayFoodList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplayFoodList.Click
        Dim frmFL As New frmFoodList
        frmFL.FoodinstrumentId = mSelectedCheck.FoodInstrumentID
        frmFL.ShowDialog()
        frmFL.Dispose()

    End Sub

#End Region

End Class
