' Collects a cancellation reason for an OrderRequest that the caller supplies through the
' OrderRequest property. Load binds the reason combo to cached dictionary entries sorted by
' description, with nothing selected. OK validates that a reason was chosen, then writes the
' cancel status, today's date, the reason's ExternalID, the current principal's name and a zero
' amount onto that same object before returning DialogResult.OK.
Imports WIC.Common
Imports WIC.Inventory

Namespace WIC.Windows.Inventory
Public Class frmCancelOrder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private mResourceManager As New ResourceManager

    ''' <summary>
    ''' This value is assigned to StatusCode; the reason code itself comes from cboReason.
    ''' </summary>
    Const CancelReasonCode As String = "03"
    Const OrderAmount As Integer = 0

    ''' <summary>
    ''' Reused on every OK click and emptied at the start of Verify.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mOrderRequest As OrderRequest

#Region "Public properties"

    Public Property OrderRequest() As OrderRequest
        Get
            Return mOrderRequest
        End Get
        Set(ByVal Value As OrderRequest)
            mOrderRequest = Value
        End Set
    End Property

#End Region

#Region "Event Handlers"

    Private Sub frmCancelOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor

        ' Set NameSpace for the HelpProvider Object
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(HelpIntegration.MainExecutableEnum.WICWin, HelpIntegration.MainExecutableModeEnum.NA)

        Try
            Icon = mResourceManager.GetIcon(ImageName.CreateOrderIcon)

            LoadReason()

        Catch eX As Exception
            HandleException(eX, Me.Text)
        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' If Verify throws, HandleException reports the error and DialogResult is never set, so the
    ''' dialog stays open and the request is left unchanged.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Cursor = Cursors.WaitCursor
        Try

            Verify()

            ' The caller must set OrderRequest first; if it is Nothing, this assignment fails and
            ' the error goes to HandleException.
            mOrderRequest.StatusCode = CancelReasonCode
            mOrderRequest.CancelDate = Today
            ' SelectedValue is the ExternalID because LoadReason sets that as the ValueMember.
            mOrderRequest.CancelReasonCode = cboReason.SelectedValue
            mOrderRequest.OrderedBy = Threading.Thread.CurrentPrincipal.Identity.Name
            mOrderRequest.OrderAmount = OrderAmount
            DialogResult = DialogResult.OK

        Catch eX As Exception
            HandleException(eX, Me.Text)
        End Try
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Closes the form without setting DialogResult.OK, so the request is left untouched.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dispose()
    End Sub


#End Region

#Region "Private methods"

    Private Sub LoadReason()
        Dim theList As DRALENIA.BPDS.BusinessObjectCollection

        Try

            theList = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.ReasonCategory, False, False)
            ' With an empty list the combo stays unbound, so Verify can never pass.
            If theList.Count > 0 Then
                theList.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                With cboReason
                    .DataSource = theList
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    ' Clears the item that binding selects automatically, which forces an explicit
                    ' choice that Verify checks.
                    .SelectedIndex = -1
                End With
            End If

        Catch eX As Exception
            Throw eX
        Finally
            theList = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Clears earlier rules and highlights, adds one rule for a missing reason, and throws
    ''' FormVerificationException carrying the rules so the caller aborts.
    ''' </summary>
    Private Sub Verify()

        Try
            mBrokenRules.Clear()

            ClearHalo()

            If cboReason.SelectedIndex = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.User, mResourceManager.GetString(ResourceKey.SelectValueNeeded).Replace("{Control Label}", "Reason"), "", cboReason.Tag)
            End If
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

        Catch eX As Exception
            Throw eX
        End Try


    End Sub


#End Region

End Class
End Namespace
