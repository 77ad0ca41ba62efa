' Lets a user add or view a vendor document image, either scanned or uploaded, that is tied to an
' occurrence. In add mode, VendorImage must already be set before OK is pressed. The user then
' picks a document type and enters comments, and OK runs Verify and then SaveVendorImage, which
' saves the image and the occurrence together and reloads the occurrence. In view mode, the load
' handler fetches the stored image for the occurrence, shows its type and comments read-only, and
' hides OK. CheckPreConditionsOK gates access by checking the permission for the feature that
' FeatureTypeID derives from the occurrence type.
Imports DRALENIA.BPDS.Windows
Imports WIC.Vendor
Imports WIC.LocalCache
Imports DRALENIA.BPDS

Public Class frmDocument
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private mFileName As String
    Private mVendorID As String
    Private mVendorImage As WIC.Vendor.VendorImage
    Private mAdditionalIds As String
    Private mOccurenceTypeID As Integer
    ''' <summary>
    ''' Chooses only the wording of the success message shown after saving: uploaded versus scanned.
    ''' </summary>
    Private mIsFileUpload As Boolean

    ''' <summary>
    ''' Created on first use by the ResourceManager property; read through that property, never
    ''' directly.
    ''' </summary>
    Private mResourceManager As WIC.Common.ResourceManager = Nothing

    Public Property IsFileUpload() As Boolean
        Get
            Return mIsFileUpload
        End Get
        Set(ByVal value As Boolean)
            mIsFileUpload = value

        End Set
    End Property
    Public Property VendorImage() As WIC.Vendor.VendorImage
        Get
            Return mVendorImage
        End Get
        Set(ByVal Value As WIC.Vendor.VendorImage)
            mVendorImage = Value
        End Set
    End Property
    Public WriteOnly Property VendorID() As String
        Set(ByVal Value As String)
            mVendorID = Value
        End Set
    End Property

    Public Property OccurenceTypeID() As Integer
        Get
            ' A loaded occurrence's own type wins over the value passed to the constructor, so the
            ' setter has no visible effect once mOccurence is set.
            If mOccurence IsNot Nothing Then
                Return mOccurence.Type
            Else
                Return mOccurenceTypeID
            End If
        End Get
        Set(ByVal Value As Integer)
            mOccurenceTypeID = Value
        End Set
    End Property

    Private ReadOnly Property ResourceManager() As WIC.Common.ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New WIC.Common.ResourceManager
            End If
            Return mResourceManager
        End Get
    End Property

	Private ReadOnly Property CurrentStaffMember() As WIC.Security.IStaffMember
		Get
			Return WIC.[Shared].Security.ApplicationManager.CurrentStaffMember
		End Get
	End Property

	''' <summary>
	''' Maps the current type to the secured feature whose permission CheckPreConditionsOK tests.
	''' AssignInvoice and ScanDocument get their own features, and any other type yields 0.
	''' </summary>
	Public ReadOnly Property FeatureTypeID() As Integer
        Get
            Select Case If(Occurence Is Nothing, OccurenceTypeID, Occurence.Type)
                Case ImageTypeEnum.AssignInvoice
                    Return Security.FeatureTypeEnum.Vendor_AddImageAssignInvoiceEventSecured_Feature
                Case ImageTypeEnum.ScanDocument
                    Return Security.FeatureTypeEnum.Vendor_AddImageScanDocumentEventSecured_Feature
				Case Else
					Return 0
            End Select
        End Get
    End Property
    Public Sub New(ByVal OccurenceTypeID As EventsTypeEnum, ByVal FormMode As WIC.Windows.Common.FormModeTypeEnum)
        Me.New()
        ' The title always uses the ScanDocument description, whatever OccurenceTypeID is passed.
        Me.Text = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.VendorEventTypes, EventsTypeEnum.ScanDocument, True) & " Details"
        Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Vendor)
        Mode = FormMode
        Me.OccurenceTypeID = OccurenceTypeID
    End Sub
    Private Sub frmScannedDocumentInformation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.VENDOR, WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal)
            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "19600")

            ' Add and View both fill the type list first, so View can then select the stored code
            ' in it.
            If mFormMode = Windows.Common.FormModeTypeEnum.Add Then
                LoadDocumentImageTypes()
            ElseIf mFormMode = Windows.Common.FormModeTypeEnum.View Then
                LoadDocumentImageTypes()

                btnOK.Enabled = False
                btnOK.Visible = False
                btnCancel.Text = "Close"

                ' Needs Occurence to be set, since its VendorId and OccurenceID identify the
                ' stored image.
                mVendorImage = ServiceAgents.Instance.VendorServicesAgent.GetVendorScanEventImage(Occurence.VendorId, Occurence.OccurenceID)

                If mVendorImage IsNot Nothing Then
                    Try
                        ' The combo's ValueMember is ExternalID, so the stored code selects the
                        ' matching item. If the assignment throws, the selection is left empty
                        ' instead.
                        cboDocumentType.SelectedValue = mVendorImage.DocumentImageTypeCd
                    Catch ex As Exception
                        cboDocumentType.SelectedIndex = -1
                        cboDocumentType.SelectedIndex = -1
                    End Try
                    ' Turns every line break form into CRLF so the text box shows lines correctly.
                    ' For example, "a" LF "b" CRLF "c" becomes "a" CR "b" CR "c", and then "a"
                    ' CRLF "b" CRLF "c".
                    txtComments.Text = Replace(Replace(Replace(mVendorImage.Comments, vbCrLf, vbCr), vbLf, vbCr), vbCr, vbCrLf)
                End If
                txtComments.ReadOnly = True
                cboDocumentType.Enabled = False
                ' The image is dropped after display, so view mode keeps no image in the form.
                mVendorImage = Nothing
            End If
        Catch ex As System.Exception
            'Handle the exception.
            HandleException(ex, Text)
        End Try
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim hasException As Boolean = False

        Try
            Me.Cursor = Cursors.WaitCursor
            ' Verify throws when a rule fails, so SaveVendorImage, the message and the OK result
            ' are skipped, and the Catch shows the rules instead.
            Verify()
            SaveVendorImage()
            If mIsFileUpload Then
                MsgBox("The current document has been successfully uploaded and indexed.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("The current document has been successfully scanned and indexed.", MsgBoxStyle.Information, Me.Text)
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As System.Exception
            hasException = True
            'Handle the exception.
            HandleException(ex, Text)
        Finally
            ' Restores the cursor whether the save succeeded or failed.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Collects every failing rule before throwing, so the user sees all problems at once. It
    ''' returns True only when nothing failed and never returns False.
    ''' </summary>
    Protected Function Verify() As Boolean
        Dim rules As DRALENIA.BPDS.Rules = Nothing

        Try

            ' Clears the highlights from any earlier failed attempt before the fields are checked
            ' again.
            ClearHalo()

            rules = New DRALENIA.BPDS.Rules

            If cboDocumentType.SelectedIndex < 0 Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, String.Format(ResourceManager.GetString(10603D), lblDocumentType.Text), "", cboDocumentType.Tag))
            End If

            ' Comments made only of spaces count as empty because of the Trim.
            If txtComments.Text.Trim.Length = 0 Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, String.Format(ResourceManager.GetString(10604D), lblComments.Text), "", txtComments.Tag))
            End If

            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
        Finally
            rules = Nothing
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Fails if VendorImage or Occurence is Nothing. Both dates use today's date without time,
    ''' while AddedDate keeps the full current time.
    ''' </summary>
    Private Sub SaveVendorImage()
        Try

            Occurence.StartDate = Date.Today
            Occurence.ActionDate = Occurence.StartDate
            Occurence.SanctionPoints = 0


            VendorImage.AddedDate = Date.Now
            VendorImage.DocumentImageTypeCd = cboDocumentType.SelectedValue
            VendorImage.Comments = txtComments.Text

            ' The occurrence goes into the first argument slot when it is a VendorEvent and into
            ' the second otherwise. The other slot gets Nothing.
            If TypeOf Occurence Is VendorEvent Then
                VendorImage = ServiceAgents.Instance.VendorServicesAgent.SaveVendorImageAndOccurence(Occurence, Nothing, VendorImage, WIC.Common.Utilities.GetModifyUserID)
                ' Reloads the occurrence by the id on the returned image, so the form holds the
                ' server's saved version.
                Occurence = ServiceAgents.Instance.VendorServicesAgent.GetOccurenceAndActivities(VendorImage.OccurenceId)
            Else
                VendorImage = ServiceAgents.Instance.VendorServicesAgent.SaveVendorImageAndOccurence(Nothing, Occurence, VendorImage, WIC.Common.Utilities.GetModifyUserID)
                Occurence = ServiceAgents.Instance.VendorServicesAgent.GetOccurenceAndActivities(VendorImage.OccurenceId)
            End If


        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
    Private Sub LoadDocumentImageTypes()
        Dim documentImages As New WIC.LocalCache.DictionaryListItems

        ' View mode and the other modes ask the dictionary for the list with opposite flag pairs.
        If Mode = Windows.Common.FormModeTypeEnum.View Then
            documentImages = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.VendorDocumentImageTypes, False, True)
        Else
            documentImages = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.VendorDocumentImageTypes, True, False)
        End If

        ' Items appear in SortValue order, not in the order the dictionary returns them.
        documentImages.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

        'load the document Type 
        With cboDocumentType
            ' A fresh BindingContext keeps the combo's current position separate from any other
            ' control bound to the same list.
            .BindingContext = New BindingContext
            .DataSource = documentImages

            ' ExternalID is the value saved into DocumentImageTypeCd and matched against it in
            ' view mode.
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
            ' Starting with no selection makes Verify reject the form until the user picks a type.
            .SelectedIndex = -1
            .SelectedIndex = -1


        End With

    End Sub
    ' REQUIRED: SEE USER ACCESS METHODOLOGIES 
    Public Overrides Function CheckPreConditionsOK() As Boolean
        If Not CurrentStaffMember.HasPermission(RequestedAccess, FeatureTypeID) Then
            Dim message As String = Nothing

            ' A missing occurrence is treated like a VendorEvent when the message resource is
            ' chosen.
            If Occurence Is Nothing OrElse TypeOf Occurence Is VendorEvent Then
                message = String.Format(ResourceManager.GetString(5110D), RequestedAccessVerb, GetOccurenceDescription(EventsTypeEnum.ScanDocument))
            Else
                message = String.Format(ResourceManager.GetString(5111D), RequestedAccessVerb, GetOccurenceDescription(EventsTypeEnum.ScanDocument))
            End If
            ' Raises the denial as an error rule. The False return then tells the caller not to
            ' continue.
            RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, message, "", "")
            Return False
        End If
        Return True
    End Function
End Class
