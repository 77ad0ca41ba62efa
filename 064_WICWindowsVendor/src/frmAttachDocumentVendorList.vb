Imports WIC.Windows.Common
Imports WIC.Common

Public Class frmAttachDocumentVendorList
    Inherits WIC.Windows.Vendor.frmDialogBase


#Region "Member Variables"

    Private WithEvents mAttachDocument As frmAttachDocument

#End Region


#Region "Properties"
    ''' <summary>
    ''' Gives callers the inner form so they can read its state after this dialog closes.
    ''' </summary>
    Public ReadOnly Property AttachDocument() As frmAttachDocument
        Get
            AttachDocument = Me.mAttachDocument
        End Get
    End Property

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Initializes a new instance of the <see cref="frmAttachDocumentVendorList"/> class.
    ''' </summary>
    Private Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Initializes a new instance of the <see cref="frmAttachDocumentVendorList"/> class.
    ''' </summary>
    ''' <param name="FormIcon">The icon image.</param>
    ''' <param name="FormTitle">The form title.</param>
    ''' <param name="OccurenceTypeID">The Occurence Type ID.</param>
    Public Sub New( _
         ByVal FormIcon As System.Drawing.Icon _
       , ByVal FormTitle As String _
       , ByVal OccurenceTypeID As Integer _
       , ByVal VendorInfo As WIC.Vendor.VendorInfo _
       , Optional ByVal ParentOccurence As WIC.Vendor.Occurence = Nothing _
                  )
        Me.New()
        ' The icon is cloned so that disposing this form leaves the caller's icon intact. A
        ' Nothing FormIcon gives Nothing rather than an exception.
        Me.Icon = CType(FormIcon?.Clone, Global.System.Drawing.Icon)
        Me.Text = FormTitle

        ' VendorInfo and its Vendor must not be Nothing, because the labels below read from them.
        Me.mAttachDocument = New frmAttachDocument(FormIcon, FormTitle, OccurenceTypeID, VendorInfo, ParentOccurence)

        'Set data fixments to this particular instance of the vendor info object
        Me.lblStampNumberData.Text = VendorInfo.Vendor.StampNumber
        Me.lblVendorIDData.Text = VendorInfo.Vendor.VendorId
        Me.lblVendorNameData.Text = VendorInfo.Vendor.TradeName

    End Sub

    ''' <summary>
    ''' Initializes a new instance of the <see cref="frmAttachDocumentVendorList"/> class.
    ''' </summary>
    ''' <param name="FormIcon">The icon image.</param>
    ''' <param name="FormTitle">The form title.</param>
    ''' <param name="OccurenceTypeID">The Occurence Type ID.</param>
    Public Sub New( _
        ByVal FormIcon As System.Drawing.Icon _
      , ByVal FormTitle As String _
      , ByVal OccurenceTypeID As Integer _
      , ByVal VendorListItem As WIC.Vendor.VendorListItem _
      , Optional ByVal ParentOccurence As WIC.Vendor.Occurence = Nothing _
                 )
        Me.New()
        Me.Icon = CType(FormIcon?.Clone, Global.System.Drawing.Icon)
        Me.Text = FormTitle

        ' VendorListItem must not be Nothing, because the labels below read from it.
        Me.mAttachDocument = New frmAttachDocument(FormIcon, FormTitle, OccurenceTypeID, VendorListItem, ParentOccurence)

        'Set data fixments to this particular instance of the vendor info object
        Me.lblStampNumberData.Text = VendorListItem.StampNumber
        Me.lblVendorIDData.Text = VendorListItem.VendorId
        Me.lblVendorNameData.Text = VendorListItem.TradeName

    End Sub
#End Region

#Region "Events"

    ''' <summary>
    ''' Handles the Click event of the btnScan control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs"/> instance containing 
    ''' the event data.</param>
    Private Sub btnScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Setting a non-None DialogResult on a modal form closes it, so it is cleared here and
            ' the dialog stays open after a scan.
            Me.DialogResult = System.Windows.Forms.DialogResult.None

            ' The scan itself runs in the inner frmAttachDocument, which this dialog never shows.
            ' The sender passed on is this form's button.
            Me.AttachDocument.btnScan_Click(sender, e)

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            ' The cursor is restored even when the scan throws.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Handles the Click event of the btnUpload control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs"/> instance containing 
    ''' the event data.</param>
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' This keeps the dialog open after an upload, as in btnScan_Click.
            Me.DialogResult = System.Windows.Forms.DialogResult.None

            Me.AttachDocument.btnUpload_Click(sender, e)

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Handles the Click event of the btnCancel control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs"/> instance containing 
    ''' the event data.</param>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try

            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            ' Escape also ends up here, because btnCancel is the form's CancelButton.
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub


#End Region

    Private Sub frmAttachDocumentVendorList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' The path is joined by plain concatenation, so GetHelpPath's result is treated as
            ' relative to the executable's folder.
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.VendorMaintenance, WIC.Common.HelpIntegration.MainExecutableModeEnum.Default_Help)
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            ' With the TopicId navigator, F1 on this form opens the topic whose ID is this
            ' keyword.
            Me.HelpProvider1.SetHelpKeyword(Me, "19700")

        Catch ex As Exception
            ' If help setup fails, the error is reported and the form still opens, without F1
            ' help.
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub
End Class
