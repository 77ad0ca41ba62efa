' Records the loan of an inventory item through a dialog. The caller sets the clinic, product and
' item properties before showing the form, and Load copies them into labels. OK validates the loan
' date and location, then writes status "L", the date and the location onto that same item object
' and sets DialogResult.OK. Validation failures are collected into one rule list and thrown as a
' single FormVerificationException, which the OK handler passes to HandleException while
' DialogResult is left unset. Cancel disposes the form without changing the item.
Imports WIC.Inventory
Imports WIC.Common
Imports DRALENIA.BPDS
Imports Infragistics.Win.UltraWinSchedule

Namespace WIC.Windows.Inventory
Public Class frmLoanBreastpumpLocation
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Constants "
    ''' <summary>
    ''' Compared against the Integer from Asc, so VB converts "13" and the Enter key's code 13
    ''' matches.
    ''' </summary>
    Private Const EnterKey As String = "13"
    Private Const InventoryItemStatusLoaned As String = "L"
    Private Const InventoryItemStatusConsigned As String = "C"
#End Region

#Region " Fields "
    Private mInventoryLocationClinic As String
    Private mProduct As String
    Private mInventoryItem As WIC.Inventory.InventoryItem
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Reused for every Verify call and emptied at its start, so only the current attempt's errors
    ''' are reported.
    ''' </summary>
    Private mBrokenRules As New Rules
#End Region

#Region "Constructors"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

#Region " Public Properties "
    Public Property InventoryLocationClinic() As String
        Get
            InventoryLocationClinic = mInventoryLocationClinic
        End Get
        Set(ByVal Value As String)
            mInventoryLocationClinic = Value
        End Set
    End Property

    Public Property Product() As String
        Get
            Product = mProduct
        End Get
        Set(ByVal Value As String)
            mProduct = Value
        End Set
    End Property

    Public Property InventoryItem() As WIC.Inventory.InventoryItem
        Get
            InventoryItem = mInventoryItem
        End Get
        Set(ByVal Value As WIC.Inventory.InventoryItem)
            mInventoryItem = Value
        End Set
    End Property
#End Region

#Region " Event Procedures "
    Private Sub frmLoanBreastpumpLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor

        ' Joins the application's base directory with the path returned by HelpIntegration.
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.BPDSApp, HelpIntegration.MainExecutableModeEnum.None)

        Try
            Icon = mResourceManager.GetIcon(4019D)

            ' Initialize reads InventoryItem.SerialNumber, so the InventoryItem property must be
            ' set before the form loads; otherwise Initialize's own handler reports the error.
            Initialize()

        Catch theException As Exception
            HandleException(theException, Me.Text)

        End Try

        Cursor = Cursors.Default

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Cursor = Cursors.WaitCursor

        Try
            ' Verify throws on any broken rule, so the assignments below run only when both inputs
            ' pass; they change the caller's item object directly.
            Verify()

            ' Verify has already required IsDate to be true, so CDate here receives a parseable
            ' date.
            mInventoryItem.StatusDate = CDate(uccDateLoaned.Text)
            mInventoryItem.Status = InventoryItemStatusLoaned
            mInventoryItem.LoanedLocation = txtLocation.Text

            Me.DialogResult = DialogResult.OK

        Catch theException As Exception
            HandleException(theException, Me.Text)

        End Try

        Cursor = Cursors.Default

    End Sub

    Private Sub txtLocation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocation.KeyPress

        ' Setting Handled to True discards the keystroke whenever the helper rejects its character
        ' code.
        e.Handled = Not WIC.Common.Utilities.IsAlphaAndSpecialChar((AscW(e.KeyChar)))

    End Sub

    Private Sub frmLoanBreastpumpLocation_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Pressing Enter runs the same validation and save path as clicking OK.
        If Asc(e.KeyChar) = EnterKey Then
            btnOk_Click(sender, e)
        End If

    End Sub
#End Region

#Region " Private Procedures "
    Private Sub Initialize()

        Try
            lblConsignedToData.Text = InventoryLocationClinic
            lblProductData.Text = Product
            lblSerialNumberData.Text = InventoryItem.SerialNumber

        Catch theException As Exception
            HandleException(theException, Me.Text)

        End Try

    End Sub

    Protected Sub Verify()

        Try
            mBrokenRules.Clear()

            ClearHalo()

            ' An empty date also fails the IsDate check below, so it produces two errors for the
            ' same control.
            If CStr(uccDateLoaned.Text) = "" Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                                    mResourceManager.GetString(10032D).Replace("{Control Label}", "Date Loaned"), "", CStr(uccDateLoaned.Tag))
                ' The Focus calls run in order, so with several errors the focus ends on the last
                ' failing control, for example the location box when it is empty.
                uccDateLoaned.Focus()
            End If

            If Not IsDate(uccDateLoaned.Text) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                                    "Enter a Valid Date", "", CStr(uccDateLoaned.Tag))
                uccDateLoaned.Focus()
            End If

            If CStr(txtLocation.Text) = "" Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                                   mResourceManager.GetString(10032D).Replace("{Control Label}", "Location"), "", CStr(txtLocation.Tag))
                txtLocation.Focus()
            End If

            ' Every check runs before this throw, so the user sees all problems at once rather
            ' than only the first.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

        Catch theException As Exception
            ' Passes the verification exception up to btnOk_Click, whose handler displays it.
            Throw theException

        End Try

    End Sub
#End Region

End Class
End Namespace
