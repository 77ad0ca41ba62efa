' Shows a dialog that attaches a document to a vendor by handing the work to an embedded
' document-scanning control. The control is created lazily and configured with the occurrence
' type, vendor id and optional parent occurrence. The constructors set those values first and then
' force the control's creation and precondition check. The Scan and Upload buttons clear
' NewOccurence and programmatically click the control's matching button. If the control raises
' OnVendorInfoChange during that click in Add mode, the handler captures the control's occurrence,
' and the dialog publishes it through the inherited Occurence property and closes with OK.
Imports System.Drawing

Imports DRALENIA.BPDS.Security

Imports WIC.Common
Imports WIC.Participant
Imports WIC.Vendor
Imports WIC.Windows.Common

Public Class frmAttachDocument
   Inherits frmDialogBase

   Private mVendorID As String
   Private mOccurenceTypeID As Integer
   Private WithEvents mDocumentScanning As ctlDocumentScanning = Nothing
   Private mParentOccurence As Occurence = Nothing
   Private mNewOccurence As Occurence = Nothing

   ''' <summary>
   ''' Created on first access, so the control copies whatever the fields hold at that moment. The
   ''' constructors must set OccurenceTypeID, VendorID and ParentOccurence before touching this
   ''' property, or the control gets defaults. Later changes are forwarded only for OccurenceTypeID,
   ''' not for VendorID or ParentOccurence.
   ''' </summary>
   Private ReadOnly Property DocumentScanning() As ctlDocumentScanning
      Get
         If mDocumentScanning Is Nothing Then
            mDocumentScanning = New ctlDocumentScanning()
            Me.mDocumentScanning.OccurenceTypeID = Me.OccurenceTypeID
            Me.mDocumentScanning.VendorId = Me.VendorID
            Me.mDocumentScanning.ParentOccurence = Me.ParentOccurence
            mDocumentScanning.Mode = FormModeTypeEnum.Add
         End If
         Return Me.mDocumentScanning
      End Get

   End Property

   Private Property VendorID() As String
      Get
         Return mVendorID
      End Get
      Set(ByVal value As String)
         mVendorID = value
      End Set
   End Property

   Private Property NewOccurence() As Occurence
      Get
         Return mNewOccurence
      End Get

      Set(ByVal value As Occurence)
         mNewOccurence = value
      End Set
   End Property

   Private Property OccurenceTypeID() As Integer
      Get
         Return mOccurenceTypeID
      End Get
      Set(ByVal value As Integer)
         mOccurenceTypeID = value
         ' Keeps an already created control in sync. Before creation, the value is picked up by
         ' the DocumentScanning initializer instead.
         If Not mDocumentScanning Is Nothing Then
            mDocumentScanning.OccurenceTypeID = mOccurenceTypeID
         End If
      End Set
   End Property

   Private Property ParentOccurence() As Occurence
      Get
         Return mParentOccurence
      End Get
      Set(ByVal value As Occurence)
         mParentOccurence = value
      End Set
   End Property

   ''' <summary>
   ''' Used by the designer and chained from both public constructors so the controls exist before
   ''' any property is set.
   ''' </summary>
   Public Sub New()
      MyBase.New()
      ''This call is required by the Windows Form Designer.
      Me.InitializeComponent()
   End Sub

   ''' <summary>
   ''' VendorInfo.Vendor must not be Nothing, because its VendorId is read directly.
   ''' </summary>
   Public Sub New(ByVal FormIcon As System.Drawing.Icon, _
                  ByVal FormTitle As String, _
                  ByVal OccurenceTypeID As Integer, _
                  ByVal VendorInfo As VendorInfo, _
                  Optional ByVal ParentOccurence As Occurence = Nothing)


      ''This call is required by the Windows Form Designer.
      Me.New()
      ' The null-conditional clone turns a Nothing icon into Nothing instead of throwing.
      Me.Icon = CType(FormIcon?.Clone, Icon)
      Me.Text = FormTitle
      Me.OccurenceTypeID = OccurenceTypeID
      Me.VendorID = VendorInfo.Vendor.VendorId
      Me.ParentOccurence = ParentOccurence
      ' This first access creates the control with the values just assigned, then runs its
      ' precondition check.
      Me.DocumentScanning.CheckPreConditionsOK()
   End Sub

   ''' <summary>
   ''' Identical to the VendorInfo overload except that the vendor id comes straight from the list
   ''' item.
   ''' </summary>
   Public Sub New(ByVal FormIcon As System.Drawing.Icon, _
                  ByVal FormTitle As String, _
                  ByVal OccurenceTypeID As Integer, _
                  ByVal VendorListItem As VendorListItem, _
                  Optional ByVal ParentOccurence As Occurence = Nothing)

      ''This call is required by the Windows Form Designer.
      Me.New()
      Me.Icon = CType(FormIcon?.Clone, Icon)
      Me.Text = FormTitle
      Me.OccurenceTypeID = OccurenceTypeID
      Me.VendorID = VendorListItem.VendorId
      Me.ParentOccurence = ParentOccurence
      Me.DocumentScanning.CheckPreConditionsOK()
   End Sub

   Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
      Try
         ' When the Cancel button is clicked, we simply close the form, disguising the cancel reason as
         ' just bad coding practice.

         ' But wait, this is a documented violation of our coding standards, is it not? Answer yes, and
         ' you're 99% right.  That single % is reserved for the long-term code maintenance problem
         ' that confronts you when you later return to this code and discover that you do not know
         ' that it is just sloppy coding, and you incorrectly re-engineer a solution to the non-existent
         ' problem that you mistake this as.
         Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
         Me.Close()
      Catch ew As Exception
         HandleException(ew, Me.Text)
      End Try
   End Sub

   Public Sub btnScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan.Click
      Try
         Me.Cursor = Cursors.WaitCursor

         ' Reset so that an occurrence from an earlier attempt cannot be taken as the result of
         ' this one. Only the OnVendorInfoChange handler sets it while PerformClick runs.
         NewOccurence = Nothing
         Me.DocumentScanning.btnScanDocument.PerformClick()

         ' When nothing was captured, the dialog stays open so the user can try again or cancel.
         If Not NewOccurence Is Nothing Then
            ' Published on the inherited property so the caller can read it after ShowDialog
            ' returns OK.
            Me.Occurence = NewOccurence
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
         End If

      Catch ew As Exception
         HandleException(ew, Me.Text)

      Finally
         ' Runs after the exception is handled too, so the wait cursor is never left behind.
         Me.Cursor = Cursors.Default
      End Try
   End Sub

   Public Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
      Try
         Me.Cursor = Cursors.WaitCursor

         NewOccurence = Nothing
         Me.DocumentScanning.btnUploadDocument.PerformClick()

         If Not NewOccurence Is Nothing Then
            Me.Occurence = NewOccurence
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
         End If

      Catch ew As Exception
         HandleException(ew, Me.Text)

      Finally
         Me.Cursor = Cursors.Default
      End Try
   End Sub

   Private Sub mDocumentScanning_OnVendorInfoChange(ByVal infoTypeChanged As VendorInfoChangedEnum, ByVal changedVendorID As String) Handles mDocumentScanning.OnVendorInfoChange
      Try
         ' Capture happens only in Add mode, and both event arguments are ignored; the control's
         ' current Occurence is read instead.
         If Me.Mode = FormModeTypeEnum.Add Then
            NewOccurence = Me.DocumentScanning.Occurence
         End If
      Catch ew As Exception
         ' In Add mode a failed capture also sets the inherited Occurence to Nothing before the
         ' error is reported.
         If Me.Mode = FormModeTypeEnum.Add Then
            Me.Occurence = Nothing
         End If
         HandleException(ew, Me.Text)
      End Try
   End Sub

   Private Sub frmAttachDocument_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Try
         'setup help
         HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Regular)
         HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
         ' With TopicId navigation, this keyword is the topic opened when help is requested on
         ' this form.
         HelpProvider1.SetHelpKeyword(Me, "29800")

      Catch ew As Exception
         HandleException(ew, Me.Text)
      End Try
   End Sub
End Class
