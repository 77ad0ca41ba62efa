' Records when a batch food-instrument issue was received and attaches one scanned receipt
' document to it. The caller sets StateWicId, BatchID, FoodInstrumentSetID, IssuedBy and
' IssuedDate before showing the form. Load reads the batch issue detail and, if it has an added
' date, looks up an existing image to decide which of Scan, View and Delete are enabled. Scanning
' turns the document into a member image and saves it for the participant and for each other
' household member, then records its added date on the batch detail. That date, held in
' mAddedDate, is the key View and Delete use to fetch the images again, while OK writes only the
' received date.
Imports System.IO
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Security
Imports WIC.Shared.Security
Imports DRALENIA.BPDS.DataAccess
Imports System.Web

Public Class frmBatchIssueReceiptConfirmation

#Region "Private Constants"
    ''' <summary>
    ''' Replaces "#MSG#" in the permission message when the user lacks write access to scanning.
    ''' </summary>
    Private Const ScanDocumentMessage As String = " Scan a Document."
    ''' <summary>
    ''' Replaces "#MSG#" in the permission message when the user lacks read access for viewing
    ''' scans.
    ''' </summary>
    Private Const ViewScanDocumentMessage As String = " view Scanned Documents."
#End Region

    ''' <summary>
    ''' These fields back the public properties that Load reads, so they must be set before the form
    ''' is shown.
    ''' </summary>
    Private mStateWicId As String
    Private mBatchID As Integer
    Private mFoodInstrumentSetId As Integer
    Private mIssuedBy As String
    Private mIssuedDate As String

    ''' <summary>
    ''' DateTime cannot be Nothing, so these hold DateTime.MinValue until a date is known, and every
    ''' "&lt;&gt; Nothing" test on them compares against MinValue. mAddedDate is also the lookup
    ''' key, as text, passed to GetMemberImage.
    ''' </summary>
    Private mAddedDate As DateTime = Nothing
    Private mConfirmedDate As DateTime = Nothing
    Private mFileName As String
    ''' <summary>
    ''' Working image shared by the scan helpers; scan and view reset it to Nothing in their Finally
    ''' blocks.
    ''' </summary>
    Private mMemberImage As MemberImage
    Private mHouseholdMemberItems As HouseHoldMemberItems

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property BatchID() As Integer
        Get
            Return mBatchID
        End Get
        Set(ByVal Value As Integer)
            mBatchID = Value
        End Set
    End Property

    Public Property FoodInstrumentSetID() As Integer
        Get
            Return mFoodInstrumentSetId
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentSetId = Value
        End Set
    End Property

    Public Property IssuedBy() As String
        Get
            Return mIssuedBy
        End Get
        Set(ByVal Value As String)
            mIssuedBy = Value
        End Set
    End Property

    Public Property IssuedDate() As String
        Get
            Return mIssuedDate
        End Get
        Set(ByVal Value As String)
            mIssuedDate = Value
        End Set
    End Property

    Private Sub frmBatchIssueReceiptConfirmation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' RemoteClinic is not matched here, so in that mode the help namespace is left
            ' unchanged.
            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.LocalClinic Then
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICLocalClinicMain, HelpIntegration.MainExecutableModeEnum.LocalClinic)
            ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.LocalAgency Then
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICLocalClinicMain, HelpIntegration.MainExecutableModeEnum.LocalAgency)
            End If

            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "95700")

            Dim batchIssueDetail As WIC.FoodInstruments.BatchIssueDetail
            Dim uccSettings As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo

            ' Capping the calendar at today keeps a future received date from being picked.
            uccSettings = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
            uccSettings.MaxDate = Today()
            uccReceivedDate.CalendarInfo = uccSettings

            If mBatchID <> 0 Then
                lblBatchIssueID.Text = mBatchID.ToString
            End If
            ' In VB a Nothing string equals String.Empty, so an unset property leaves its label
            ' untouched.
            If mIssuedBy <> String.Empty Then
                lblIssuedBy.Text = mIssuedBy
            End If
            If mIssuedDate <> String.Empty Then
                lblIssueDate.Text = mIssuedDate
            End If

            batchIssueDetail = New WIC.FoodInstruments.BatchIssueDetail
            ' If no detail comes back, both dates stay at MinValue and no image lookup follows.
            batchIssueDetail = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetBatchIssueDetail(mBatchID, mFoodInstrumentSetId)

            If batchIssueDetail IsNot Nothing Then
                If batchIssueDetail.ReceivedDate <> Nothing Then

                    mConfirmedDate = batchIssueDetail.ReceivedDate
                    uccReceivedDate.Value = mConfirmedDate

                End If

                If batchIssueDetail.AddedDttm <> Nothing Then

                    mAddedDate = batchIssueDetail.AddedDttm

                End If

            End If

            ' An image is sought only with both a participant id and a real added date; if none is
            ' found the buttons are left as they are.
            If mStateWicId <> "" AndAlso mAddedDate <> Nothing Then
                mMemberImage = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMemberImage(mStateWicId, mAddedDate.ToString)
                If mMemberImage IsNot Nothing Then
                        btnScan.Enabled = False
                        btnView.Enabled = True
                        btnDelete.Enabled = True
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    Private Sub btnScan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScan.Click
        Try

            ' Scanning needs write (W) access to the ScanDocument feature; without it a message is
            ' shown and nothing is scanned.
            Dim authorization As Boolean = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.W, FeatureTypeEnum.ScanDocument)
            If authorization = False Then
                Dim message As String = ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.ScanningDocuments)
                message = message.Replace("#MSG#", ScanDocumentMessage)
                MsgBox(message, MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Same mode mapping as Load, but it also covers RemoteClinic and falls back to
            ' LocalClinic for any other mode.
            Dim applicationMode As HelpIntegration.MainExecutableModeEnum = HelpIntegration.MainExecutableModeEnum.LocalClinic

            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.LocalClinic Then
                applicationMode = HelpIntegration.MainExecutableModeEnum.LocalClinic
            ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.LocalAgency Then
                applicationMode = HelpIntegration.MainExecutableModeEnum.LocalAgency
            ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.RemoteClinic Then
                applicationMode = HelpIntegration.MainExecutableModeEnum.RemoteClinic
            End If

            mMemberImage = New WIC.Participant.MemberImage

            ' The last numeric argument is three quarters of GetMaxRequestLength; Base64 turns
            ' every 3 bytes into 4 characters, so with 4096 the value is 3072, and 3072 bytes
            ' encode to 4096 characters.
            Using scanDocument As frmScanDocument = New frmScanDocument(ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.ScanADocumentForm), _
                                                                        "Scan a Document", _
                                                                        HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICLocalClinicMain, applicationMode), _
                                                                        "Clinic\Scan_a_Document_SCREEN.htm", _
                                                                        WIC.ServiceAgents.Instance.SystemServicesAgent.GetMaxRequestLength * 0.75, False)

                scanDocument.rdoGrayScaleQuality.Checked = True
                scanDocument.UseSinglePageMode = True

                ' Nothing is saved or changed unless the scan dialog returns OK.
                If scanDocument.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                    Me.Cursor = Cursors.WaitCursor
                    mFileName = WIC.Common.Utilities.GetTemporaryFileName(".tif")
                    IO.File.WriteAllBytes(mFileName, scanDocument.DocumentData)

                    ' Order matters: CreateMemberImage fills the image and removes the temporary
                    ' file, SaveMemberImage stores it and sets mAddedDate, and
                    ' SaveAdditionalImageMembers then reuses the same object for the household.
                    CreateMemberImage()
                    SaveMemberImage()
                    SaveAdditionalImageMembers()

                    MsgBox("Receipt Confirmation document has been successfully scanned and indexed.", , "Scanning confirmation.")
                    btnScan.Enabled = False
                    btnView.Enabled = True
                    btnDelete.Enabled = True

                End If

            End Using

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            ' Cleared whether or not the scan succeeded; View and Delete fetch the image again by
            ' mAddedDate.
            mMemberImage = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills mMemberImage from the temporary file with the participant id, the current time and
    ''' type code "8", then stores the bytes as Base64 text passed through HtmlEncode.
    ''' </summary>
    Private Sub CreateMemberImage()
        Try
            mMemberImage.StateWicId = mStateWicId
            ' This timestamp becomes mAddedDate in SaveMemberImage and so the key for every later
            ' lookup.
            mMemberImage.AddedDate = Now
            mMemberImage.DocumentImageTypeCd = "8"

            Dim fileStream As FileStream = New FileStream(mFileName, FileMode.Open, FileAccess.Read)
            Dim binaryReader As BinaryReader = New BinaryReader(fileStream)
            Dim content() As Byte = Nothing
            content = binaryReader.ReadBytes(fileStream.Length)

            mMemberImage.Contents = System.Web.HttpUtility.HtmlEncode(Convert.ToBase64String(content))

            fileStream.Close()

            IO.File.Delete(mFileName)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Saves the image for the participant, then records its added date on the batch detail with
    ''' action code "S".
    ''' </summary>
    Private Sub SaveMemberImage()
        Try
            WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveMemberImage(mMemberImage)
            mAddedDate = mMemberImage.AddedDate

            WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.UpdateBatchIssueDetail(mBatchID, mFoodInstrumentSetId, ApplicationManager.CurrentStaffMember.Identity.Name, "S", Nothing, mAddedDate)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Saves the same object once per other household member, changing only StateWicId, so every
    ''' copy shares Contents and AddedDate; btnDelete_Click relies on that shared date to find them.
    ''' </summary>
    Private Sub SaveAdditionalImageMembers()
        Try
            Dim memberItem As WIC.Participant.HouseHoldMemberItem

            mHouseholdMemberItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetOtherHouseHoldMembers(mStateWicId, WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(mStateWicId).Household.HouseholdId, False)

            If mHouseholdMemberItems IsNot Nothing AndAlso mHouseholdMemberItems.Count > 0 Then
                For Each memberItem In mHouseholdMemberItems
                    mMemberImage.StateWicId = memberItem.StateWicId
                    WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveMemberImage(mMemberImage)
                Next
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the stored image by participant and added date and previews it with an extension
    ''' chosen from its content.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.Click
        Try


            Dim authorization As Boolean = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.R, FeatureTypeEnum.ScanDocument)
            If authorization = False Then
                Dim message As String = ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.ScanningDocuments)
                message = message.Replace("#MSG#", ViewScanDocumentMessage)
                MsgBox(message, MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            mMemberImage = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMemberImage(mStateWicId, mAddedDate.ToString)

            ' A missing or new image becomes an exception, which HandleException reports.
            If mMemberImage Is Nothing OrElse mMemberImage.IsNew() Then
                Throw New Exception(String.Format("Unable to load document: {0} - {1:yyyy-MM-dd HH:mm:sss}", mStateWicId, mAddedDate))
            End If

            Dim content As Byte() = Convert.FromBase64String(mMemberImage.Contents)
            Dim fileExtension As String = ".tif"
            ' The first six Base64 characters pick the extension: "/9j/4A" gives .jpg, "JVBERi"
            ' gives .pdf, and anything else keeps .tif.
            Dim startIndicator As String = mMemberImage.Contents.Substring(0, 6)
            If startIndicator = "/9j/4A" Then
                fileExtension = ".jpg"
            ElseIf startIndicator = "JVBERi" Then
                fileExtension = ".pdf"
            End If

            ImagingUtils.PreviewFile(content, fileExtension)
            btnScan.Enabled = False
            btnView.Enabled = True
            btnDelete.Enabled = True

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mMemberImage = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the participant's image and each household member's copy, then
    ''' updates the batch detail with action code "D".
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try

            Dim mesg As String
            Dim style As MsgBoxStyle
            Dim title As String
            Dim response As MsgBoxResult
            Dim memberItem As WIC.Participant.HouseHoldMemberItem

            Dim authorization As Boolean = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.W, FeatureTypeEnum.ScanDocument)
            If authorization = False Then
                MsgBox(WIC.Common.ResourceManager.GetString(5109D, "delete", "Document"), MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            mesg = "Do you want to delete the document?"
            style = MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question Or MsgBoxStyle.OkCancel
            title = "Delete Confirmation"
            ' DefaultButton2 makes Cancel the default button, so pressing Enter does not delete.
            response = MsgBox(mesg, style, title)

            If response = MsgBoxResult.Ok Then

                Me.Cursor = Cursors.WaitCursor

                mMemberImage = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMemberImage(mStateWicId, mAddedDate.ToString)

                If Not mMemberImage.IsNew() Then
                    WIC.ServiceAgents.Instance.ParticipantServicesAgent.DeleteBatchMemberImage(mMemberImage)
                End If

                mHouseholdMemberItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetOtherHouseHoldMembers(mStateWicId, WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(mStateWicId).Household.HouseholdId, False)
                If mHouseholdMemberItems IsNot Nothing AndAlso mHouseholdMemberItems.Count > 0 Then
                    For Each memberItem In mHouseholdMemberItems
                        ' Each copy is found by that member's id and the same added date; only
                        ' images that are not new are deleted.
                        mMemberImage = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMemberImage(memberItem.StateWicId, mAddedDate.ToString)
                        If Not mMemberImage.IsNew() Then
                            WIC.ServiceAgents.Instance.ParticipantServicesAgent.DeleteBatchMemberImage(mMemberImage)
                        End If
                    Next
                End If

                ' Reset first, so the value sent with code "D" is MinValue rather than the deleted
                ' image's date.
                mAddedDate = Nothing

                WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.UpdateBatchIssueDetail(mBatchID, mFoodInstrumentSetId, ApplicationManager.CurrentStaffMember.Identity.Name, "D", Nothing, mAddedDate)

                ' Returns the form to its no-document state: received date cleared and only Scan
                ' enabled.
                uccReceivedDate.Value = ""
                btnScan.Enabled = True
                btnView.Enabled = False
                btnDelete.Enabled = False

            Else
                Exit Sub
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sends the received date with action code "C" and Nothing for the added date, then closes the
    ''' dialog with OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' A null, DBNull or empty calendar value is sent as MinValue, so clearing the date is
            ' saved as well.
            If uccReceivedDate.Value IsNot Nothing AndAlso uccReceivedDate.Value IsNot DBNull.Value AndAlso uccReceivedDate.Value.ToString <> "" Then
                mConfirmedDate = CDate(uccReceivedDate.Value)
            Else
                mConfirmedDate = Nothing
            End If

            WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.UpdateBatchIssueDetail(mBatchID, mFoodInstrumentSetId, ApplicationManager.CurrentStaffMember.Identity.Name, "C", mConfirmedDate, Nothing)

            ' Setting DialogResult closes the modal form; after an exception the form stays open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Cancel drops an unsaved received date but not a scan or delete, which were already saved.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


End Class
