#Region " Imports "
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
#End Region

Namespace WIC.Windows.Inventory
''' <summary>
''' Form that displays and edits the inventory quantity of a product.
''' </summary>
Public Class frmInventoryLevel
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Variables "
    Private mBrokenRules As New Rules
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mProductId As Integer
    Private mProductDescription As String
    Private mInventoryId As String
    Private mQuantity As Int32
#End Region

#Region "Methods"

    ''' <summary>
    '''     Handles the control’s Load event.
    ''' </summary>
    ''' <param name="sender">Refers to the control that fired the event.</param>
    ''' <param name="e">Holds the event argument, which is passed from the object that initiates the event.</param>
    ''' <remarks>
    ''' <example>
    ''' <b> e is always passed by value.</b> 
    ''' </example>
    ''' </remarks>
    Private Sub frmInventoryLevel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.AdminMain, WIC.Common.HelpIntegration.MainExecutableModeEnum.None)
        Try
            Me.Icon = mResourceManager.GetIcon(4143D)
            Call Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' The cursor is restored even if loading the icon or initializing fails.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    '''     Handles the control’s Click event.
    ''' </summary>
    ''' <param name="sender">Refers to the control that fired the event.</param>
    ''' <param name="e">Holds the event argument, which is passed from the object that initiates the event.</param>
    ''' <remarks>
    ''' <example>
    ''' <b> e is always passed by value.</b> 
    ''' </example>
    ''' </remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The KeyPress event is raised when a character, space, or backspace is entered while the control has focus.
    ''' </summary>
    ''' <param name="sender">Refers to the control that fired the event.</param>
    ''' <param name="e">Holds the event argument, passed by reference.</param>
    ''' <remarks> By setting the Handled property of KeyPressEventArgs from True to False, the key is passed to the text control.</remarks>
    Private Sub txtQuantity_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantity.KeyPress
        ' Setting Handled to True drops any character that IsNumericCharacter rejects.
        e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
    End Sub

    ''' <summary>
    '''     Handles the control’s Click event.
    ''' </summary>
    ''' <param name="sender">Refers to the control that fired the event.</param>
    ''' <param name="e">Holds the event argument, which is passed from the object that initiates the event.</param>
    ''' <remarks>
    ''' <example>
    ''' <b> e is always passed by value.</b> 
    ''' </example>
    ''' </remarks>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Verify()
            ' Verify runs first so the text is never empty when it is converted to Int32.
            ' Digits-only typing and a MaxLength of 9 keep typed values at or below 999,999,999,
            ' inside the Int32 range.
            Quantity = txtQuantity.Text
            ' DialogResult is set only when verification passes. On an error it stays None and the
            ' dialog stays open for correction.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    '''     Initiliazes the fields on the page.
    ''' </summary>
    Private Sub Initialize()
        ' ProductDescription and Quantity are read once on Load, so the caller must set them
        ' before showing the dialog.
        lblProductData.Text = mProductDescription
        ' If the caller never sets Quantity, the box shows "0".
        txtQuantity.Text = mQuantity
    End Sub

    ''' <summary>
    '''     Verifies the fields on the page.
    ''' </summary>
    Private Sub Verify()
        Try
            ' Rules and highlights from an earlier OK click are cleared so they don't carry over
            ' to this check.
            mBrokenRules.Clear()
            ClearHalo()

            ' Only an empty box is rejected, so "0" is accepted as a quantity.
            If txtQuantity.Text = "" Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Quantity"), "", CType(txtQuantity.Tag, String))
            End If

            If mBrokenRules.Count > 0 Then
                ' The exception carries every broken rule. btnOk_Click catches it and reports it
                ' through HandleException.
                Throw New FormVerificationException(mBrokenRules)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region


#Region "Properties"

    ''' <summary>
    ''' Gets or sets Product description.
    ''' </summary>
    Public Property ProductDescription() As String
        Get
            ProductDescription = mProductDescription
        End Get
        Set(ByVal Value As String)
            mProductDescription = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets Quantity.
    ''' </summary>
    Public Property Quantity() As Int32
        Get
            Quantity = mQuantity
        End Get
        Set(ByVal Value As Int32)
            mQuantity = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets Product Identifier .
    ''' </summary>
    Public Property ProductId() As Integer
        Get
            ProductId = mProductId
        End Get
        Set(ByVal Value As Integer)
            mProductId = Value
        End Set
    End Property

#End Region

End Class
End Namespace
