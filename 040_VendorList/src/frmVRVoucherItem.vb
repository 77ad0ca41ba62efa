' Dialog for changing the allowed quantity of one food distribution item. The caller sets the
' description, issued quantity and allowed quantity before showing it, and Load copies these into
' the controls. OK accepts only a non-blank value no larger than the issued quantity, stores it
' and returns DialogResult.OK. The caller then reads QuantityAllowed back. Key presses are
' filtered through IsNumericCharacter.
Imports DRALENIA.BPDS.Windows.Forms

''' <summary>
''' Shows the Edit Allowed Quantity Dialog.
''' </summary>
Public Class frmVRVoucherItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Private mFoodDistributionItemDesc As String
    ''' <summary>
    ''' Only displayed on the form; the OK check compares against the label's text.
    ''' </summary>
    Private mQuantityIssued As Integer
    Private mQuantityAllowed As Integer
    Private mUtil As WIC.Common.Utilities

    ''' <summary>
    ''' Sets the food distribution item description.
    ''' </summary>
    Public WriteOnly Property FoodDistributionItemDesc() As String
        Set(ByVal Value As String)
            mFoodDistributionItemDesc = Value
        End Set
    End Property

    ''' <summary>
    ''' Sets the quantity issued.
    ''' </summary>
    Public WriteOnly Property QuantityIssued() As Integer
        Set(ByVal Value As Integer)
            mQuantityIssued = Value
        End Set
    End Property

    ''' <summary>
    ''' Sets or Gets the quantity allowed.
    ''' </summary>
    Public Property QuantityAllowed() As Integer
        Get
            Return mQuantityAllowed
        End Get
        Set(ByVal Value As Integer)
            mQuantityAllowed = Value
        End Set
    End Property

    Private Sub frmVRVoucherItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblFoodDistributionItem.Text = mFoodDistributionItemDesc
        ' The integers are converted implicitly to text for display.
        lblQuantityIssued.Text = mQuantityIssued
        txtQuantityAllowed.Text = mQuantityAllowed

        txtQuantityAllowed.Focus()
        ' Selecting the existing value lets the user's typing replace it outright.
        txtQuantityAllowed.SelectAll()

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        ' When validation fails, DialogResult is left unset, so the dialog stays open for
        ' correction.
        If txtQuantityAllowed.Text.Trim() = "" Then
            MsgBox("Please enter the Quantity Allowed.", MsgBoxStyle.Exclamation, "Edit Quantity Allowed")
        ElseIf CInt(txtQuantityAllowed.Text) > CInt(lblQuantityIssued.Text) Then
            MsgBox("The Quantity Allowed cannot exceed the Quantity Issued.", MsgBoxStyle.Exclamation, "Edit Quantity Allowed")
        Else
            mQuantityAllowed = CInt(txtQuantityAllowed.Text)
            ' Setting DialogResult closes the modal dialog and hands the result to the caller.
            Me.DialogResult = DialogResult.OK
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub QuantityAllowedKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantityAllowed.KeyPress

        Try

            ' Handled = True discards any character that IsNumericCharacter rejects.
            e.Handled = (WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar)) = False)

        Catch ex As System.Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        End Try

    End Sub

End Class
