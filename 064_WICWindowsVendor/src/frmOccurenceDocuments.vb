' A dialog that hosts the document scanning control for one occurrence and drives its delete,
' reassign, scan, upload and view actions through the form's own buttons instead of the control's.
' The constructor stores the vendor id, parent occurrence and occurrence type. Load then calls
' InitializeScanning, which copies these values and FormMode into the control and hides the
' control's buttons. It also subscribes to their EnabledChanged events so each form button mirrors
' its twin. When the control reports a document change, the form refreshes the parent occurrence's
' follow-up activities, and closing returns OK only if such a change happened.
Imports WIC.Common
Imports WIC.Vendor


Public Class frmOccurenceDocuments
    ''' <summary>
    ''' Set only when the control reports a VendorOccDoc change, and read at closing time to choose
    ''' the dialog result.
    ''' </summary>
    Private mHasChanges As Boolean = False
    Private mVendorId As String
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    Private mParentOccurence As Occurence
    Private mOccurenceTypeID As EventsTypeEnum
    Private mResourceManager As WIC.Common.ResourceManager

    '---------------------------------------------------------------------------------------
    'Function: New
    'Purpose: Constructor for the frmOccurenceDocuments Form
    'Inputs: 
    'Returns: nothing
    Public Sub New(ByVal newVendorId As String, ByRef ParentOccurence As Occurence, ByVal OccurenceTypeID As EventsTypeEnum)

        ' This Call Is Required By The Windows Form Designer.
        InitializeComponent()

        ' InitializeScanning copies these into the control during Load. FormMode is not a
        ' constructor argument, so a caller must set it between construction and showing the form.
        VendorId = newVendorId
        ' The reference is stored, so the follow-up activities refreshed later are written onto
        ' the caller's own occurrence object.
        Me.ParentOccurence = ParentOccurence
        Me.OccurenceTypeID = OccurenceTypeID

        ' Add Any Initialization After The InitializeComponent() Call.

    End Sub

    Public Sub InitializeScanning()
        Dim scrollHeight As Integer = SystemInformation.HorizontalScrollBarHeight
        Dim scrollWidth As Integer = SystemInformation.VerticalScrollBarWidth

        With ctlDocumentScanning
            ' Handlers are attached before Initialize runs, so any Enabled change the control
            ' makes while initializing is already mirrored onto the form's buttons.
            AddHandler .btnDeleteDocuments.EnabledChanged, AddressOf Button_EnabledChanged
            AddHandler .btnReassignDocuments.EnabledChanged, AddressOf Button_EnabledChanged
            AddHandler .btnScanDocument.EnabledChanged, AddressOf Button_EnabledChanged
            AddHandler .btnUploadDocument.EnabledChanged, AddressOf Button_EnabledChanged
            AddHandler .btnViewDocument.EnabledChanged, AddressOf Button_EnabledChanged

            .VendorId = VendorId
            .OccurenceTypeID = OccurenceTypeID
            .ParentOccurence = Me.ParentOccurence
            .Mode = FormMode
            .Initialize()

            ' hide the control's buttons as the form's buttons are used
            .btnDeleteDocuments.Visible = False
            .btnReassignDocuments.Visible = False
            .btnScanDocument.Visible = False
            .btnUploadDocument.Visible = False
            .btnViewDocument.Visible = False
            ' Insets the grid by one scrollbar thickness on every side. For example, with both
            ' metrics at 17 and a 400 by 300 control, the grid sits at 17,17 and measures 366 by
            ' 266.
            .dgScannedDocuments.Top = scrollWidth
            .dgScannedDocuments.Left = scrollHeight
            .dgScannedDocuments.Height = .Height - (2 * scrollWidth)
            .dgScannedDocuments.Width = .Width - (2 * scrollHeight)
        End With
    End Sub
    '---------------------------------------------------------------------------------------
    Private Sub Button_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            ' The sender is matched by reference against the control's buttons, so an event from
            ' any other object falls through without effect.
            If sender Is ctlDocumentScanning.btnDeleteDocuments Then
                ' In View mode each mirrored button except View Document stays disabled, whatever
                ' state the control gives it. View Document always follows the control.
                If FormMode <> WIC.Windows.Common.FormModeTypeEnum.View Then
                    btnDeleteDocuments.Enabled = ctlDocumentScanning.btnDeleteDocuments.Enabled
                Else
                    btnDeleteDocuments.Enabled = False
                End If

            ElseIf sender Is ctlDocumentScanning.btnReassignDocuments Then
                If FormMode <> WIC.Windows.Common.FormModeTypeEnum.View Then
                    btnReassignDocuments.Enabled = ctlDocumentScanning.btnReassignDocuments.Enabled
                Else
                    btnReassignDocuments.Enabled = False
                End If

            ElseIf sender Is ctlDocumentScanning.btnScanDocument Then
                If FormMode <> WIC.Windows.Common.FormModeTypeEnum.View Then
                    btnScanDocument.Enabled = ctlDocumentScanning.btnScanDocument.Enabled
                Else
                    btnScanDocument.Enabled = False
                End If

            ElseIf sender Is ctlDocumentScanning.btnUploadDocument Then
                If FormMode <> WIC.Windows.Common.FormModeTypeEnum.View Then
                    btnUploadDocument.Enabled = ctlDocumentScanning.btnUploadDocument.Enabled
                Else
                    btnUploadDocument.Enabled = False
                End If

            ElseIf sender Is ctlDocumentScanning.btnViewDocument Then
                btnViewDocument.Enabled = ctlDocumentScanning.btnViewDocument.Enabled

            End If
        Catch ex As Exception
            ' As in every handler here, errors are reported through HandleException with the form
            ' caption as context rather than propagated.
            HandleException(ex, Me.Text)
        End Try
    End Sub
    '---------------------------------------------------------------------------------------

    Private Sub frmOccurenceDocuments_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The result reflects only whether documents changed, not which button or action closed
        ' the form: OK if the control reported a document change, Cancel otherwise.
        DialogResult = If(mHasChanges, System.Windows.Forms.DialogResult.OK, System.Windows.Forms.DialogResult.Cancel)
    End Sub

    Private Sub frmOccurenceDocuments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Cursor = Cursors.WaitCursor
            ' Equivalent To F1 Functionality For This Form
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            ' With the TopicId navigator, the keyword set next is treated as a topic id inside
            ' that help file.
            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "24700")

            ' Uses the lazily created ResourceManager property, which builds its instance on first
            ' access.
            Me.Icon = ResourceManager.GetIcon(4156)

            ' This will be used for all docs
            InitializeScanning()

            ' Needed in addition to the mirroring handler, which only runs when a control button's
            ' state actually changes. Without this, a button whose state never changes would keep
            ' its designer state in View mode.
            If FormMode = WIC.Windows.Common.FormModeTypeEnum.View Then
                btnScanDocument.Enabled = False
                btnUploadDocument.Enabled = False
                btnReassignDocuments.Enabled = False
                btnDeleteDocuments.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which sets the final dialog result from mHasChanges.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    Private Sub ctlDocumentScanning_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ctlDocumentScanning.MouseUp

    End Sub
    '---------------------------------------------------------------------------------------
    Private Sub ctlDocumentScanning_OnVendorInfoChange(ByVal infoTypeChanged As VendorInfoChangedEnum, ByVal changedVendorID As String) Handles ctlDocumentScanning.OnVendorInfoChange
        ' Stays Nothing unless a VendorOccDoc change arrives with a parent occurrence present.
        Dim updatedOccurence As Occurence = Nothing
        Try

            Select Case infoTypeChanged
                Case VendorInfoChangedEnum.VendorOccDoc
                    ' Set before the service call, so a failed refresh still makes the form report
                    ' OK on close.
                    mHasChanges = True

                    ' refresh the follow-up activities of ParentOccurence
                    If ParentOccurence IsNot Nothing Then

                        ' Only FollowupActivities is copied from the reloaded occurrence; the rest
                        ' of the caller's object is left as it was.
                        updatedOccurence = ServiceAgents.Instance.VendorServicesAgent.GetOccurenceAndActivities(ParentOccurence.OccurenceID)
                        ParentOccurence.FollowupActivities = updatedOccurence.FollowupActivities

                    End If
            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    Private Sub btnDeleteDocuments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteDocuments.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Calls the control's own click handler with the control's hidden button as sender, so
            ' the control sees the same sender as for a direct click on its button.
            ctlDocumentScanning.btnDeleteDocuments_Click(ctlDocumentScanning.btnDeleteDocuments, e)
            ' Resetting to None keeps a modally shown form open after the action, whatever result
            ' the click may have produced.
            DialogResult = System.Windows.Forms.DialogResult.None

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    Private Sub btnReassignDocuments_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnReassignDocuments.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Same forwarding and DialogResult reset as for delete, here for reassigning
            ' documents.
            ctlDocumentScanning.btnReassignDocuments_Click(ctlDocumentScanning.btnReassignDocuments, e)
            DialogResult = System.Windows.Forms.DialogResult.None

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    '---------------------------------------------------------------------------------------
    Private Sub btnScanDocument_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScanDocument.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Forwards scanning to the control; the wait cursor stays until the control's handler
            ' returns.
            Me.ctlDocumentScanning.btnScanDocument_Click(Me.ctlDocumentScanning.btnScanDocument, e)
            DialogResult = System.Windows.Forms.DialogResult.None

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    Private Sub btnUploadDocument_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUploadDocument.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Forwards uploading to the control, passing its hidden upload button as sender.
            Me.ctlDocumentScanning.btnUploadDocument_Click(ctlDocumentScanning.btnUploadDocument, e)
            DialogResult = System.Windows.Forms.DialogResult.None

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    Private Sub btnViewDocument_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnViewDocument.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Viewing is forwarded the same way and is the one action the mirroring handler leaves
            ' to the control's state in View mode.
            Me.ctlDocumentScanning.btnViewDocument_Click(Me.ctlDocumentScanning.btnViewDocument, e)
            DialogResult = System.Windows.Forms.DialogResult.None

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
#Region "Properties"


    ''' <summary>
    ''' Read at Load and in every EnabledChanged event. Changing it after Load alters the mirroring
    ''' but does not pass the new mode to the control.
    ''' </summary>
    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = value
        End Set
    End Property

    Public Property OccurenceTypeID() As WIC.Vendor.EventsTypeEnum
        Get
            Return mOccurenceTypeID
        End Get
        Set(ByVal value As WIC.Vendor.EventsTypeEnum)
            mOccurenceTypeID = value
        End Set
    End Property

    Public Property ParentOccurence() As WIC.Vendor.Occurence
        Get
            Return mParentOccurence
        End Get
        Set(ByVal value As WIC.Vendor.Occurence)
            mParentOccurence = value
        End Set
    End Property

    ''' <summary>
    ''' Created on first access and then reused for the life of the form.
    ''' </summary>
    Private ReadOnly Property ResourceManager() As WIC.Common.ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New WIC.Common.ResourceManager()
            End If
            Return mResourceManager
        End Get
    End Property
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal value As String)
            mVendorId = value
        End Set
    End Property

#End Region
End Class
