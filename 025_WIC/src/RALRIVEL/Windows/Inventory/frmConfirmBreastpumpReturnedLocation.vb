' Confirms that a loaned breast pump has come back and updates its inventory item. The caller sets
' the loan details and the item through the properties before showing the form. On load,
' Initialize copies them into read-only labels and defaults the return date to today. OK runs
' Verify, and only if it passes changes the item's status date, status and loaned location, then
' sets DialogResult to OK. A failed check throws an exception carrying the broken rules, which
' HandleException reports while the item stays unchanged.
Namespace WIC.Windows.Inventory
Public Class frmConfirmBreastpumpReturnedLocation
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Data Members "
    ''' <summary>
    ''' Status code given to the item once its return is confirmed.
    ''' </summary>
    Private Const InventoryItemStatusConsigned As String = "C"
    Private mDateLoaned As Date
    Private mConsignedTo As String
    Private mLoanedLocation As String
    Private mProduct As String
    ''' <summary>
    ''' Must be set before the form loads, since Initialize reads its SerialNumber and OK writes to
    ''' it.
    ''' </summary>
    Private mInventoryItem As WIC.Inventory.InventoryItem
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Shared by every Verify call and cleared at the start of each, so rules from an earlier
    ''' attempt don't pile up.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
#End Region

#Region " Properties "
    Public Property DateLoaned() As Date
        Get
            Return mDateLoaned
        End Get
        Set(ByVal Value As Date)
            mDateLoaned = Value
        End Set
    End Property

    Public Property ConsignedTo() As String
        Get
            Return mConsignedTo
        End Get
        Set(ByVal Value As String)
            mConsignedTo = Value
        End Set
    End Property

    Public Property LoanedLocation() As String
        Get
            Return mLoanedLocation
        End Get
        Set(ByVal Value As String)
            mLoanedLocation = Value
        End Set
    End Property


    Public Property Product() As String
        Get
            Return mProduct
        End Get
        Set(ByVal Value As String)
            mProduct = Value
        End Set
    End Property

    Public Property InventoryItem() As WIC.Inventory.InventoryItem
        Get
            Return mInventoryItem
        End Get
        Set(ByVal Value As WIC.Inventory.InventoryItem)
            mInventoryItem = Value
        End Set
    End Property

#End Region

#Region " Form Events "

    Private Sub frmConfirmBreastpumpReturnedLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = mResourceManager.GetIcon(4019D)
            Me.Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            ' Reached only when Verify didn't throw, so the text is a non-empty string that IsDate
            ' accepts.
            mInventoryItem.StatusDate = uccDateReturned.Text
            mInventoryItem.Status = InventoryItemStatusConsigned
            mInventoryItem.LoanedLocation = String.Empty
            ' Lets the caller tell a confirmed return apart from Cancel, which disposes the form
            ' without touching the item.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Initialize()
        Try
            lblDateLoanedData.Text = DateLoaned
            lblConsignedToData.Text = ConsignedTo
            lblLocationData.Text = LoanedLocation
            lbProductData.Text = Product
            lblSerialNumberData.Text = mInventoryItem.SerialNumber
            ' The return date defaults to today and the user can change it before pressing OK.
            uccDateReturned.Value = Date.Today()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region
    Protected Sub Verify()
        Try
            mBrokenRules.Clear()
            Me.ClearHalo()

            ' An empty date also fails the IsDate check below, so two rules are added for the same
            ' control.
            If (uccDateReturned.Text = "") Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Date Returned"), "", uccDateReturned.Tag)
                uccDateReturned.Focus()
            End If
            If Not IsDate(uccDateReturned.Text) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "Enter a Valid Date", "", uccDateReturned.Tag)
                uccDateReturned.Focus()
            End If


            ' Rules are gathered first and thrown together, so every message can be reported at
            ' once.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub lblConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblConfirm.Click

    End Sub
End Class
End Namespace
