' Records the return of one inventory item to its manufacturer. The caller sets
' BFInventoryListItem before showing the form, and Load fills the product and ID labels from it.
' OK first runs Verify, which requires a return date and notes. For tracked items it then checks
' that the status is consigned or retired. SaveData then copies the entered values into an
' InventoryReturnedItem, converts it to XML and sends it, with the item's ids and status, to the
' inventory service. Exceptions from each step are passed to HandleException with the form's
' title.
Imports DRALENIA.BPDS.Events
Imports DRALENIA.BPDS.Extensions
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.ServiceAgents

Namespace WIC.Windows.Inventory

Public Class frmReturnToManufacturer : Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Constants "

  Private Const StatusConsigned As String = "C"
  Private Const StatusRetired As String = "X"
  ''' <summary>
  ''' Compared against the Integer from Asc, so VB converts this string to the number 13, the
  ''' carriage-return code that Enter produces.
  ''' </summary>
  Private Const EnterKey As String = "13"

#End Region

#Region " Member Variables "
  Private mBFInventoryListItem As WIC.Inventory.BFInventoryListItem
  Private mResourceManager As New WIC.Common.ResourceManager
  Private mBrokenRules As New DRALENIA.BPDS.Rules
  Private mInventoryReturnedItem As New WIC.Inventory.InventoryReturnedItem
#End Region

#Region " Methods "
#Region " Properties "
  ''' <summary>
  ''' Load, OK and SaveData all read this item, so it must be assigned before the form is shown.
  ''' </summary>
  Public Property BFInventoryListItem() As WIC.Inventory.BFInventoryListItem
    Get
      Return mBFInventoryListItem
    End Get
    Set(ByVal Value As WIC.Inventory.BFInventoryListItem)
      mBFInventoryListItem = Value
    End Set
  End Property
#End Region

#Region " Private "

  ''' <summary>
  ''' Every rule is collected before throwing, so one verification exception reports all missing
  ''' fields together, each tied to its control's Tag.
  ''' </summary>
  Private Sub Verify()
    Try
      'Reset the BrokenRules object (remove all rules).
      ' This ensures all problems from previous Save attempts are brought forward.
      mBrokenRules.Clear()
      ClearHalo()
      'Enter Date Returned
      If uccDateReturned.Text = "" Then
        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Date Returned"), "", uccDateReturned.Tag)
      End If

      'Notes
      If txtNotes.Text = "" Then
        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Notes"), "", txtNotes.Tag)
      End If

      If mBrokenRules.Count > 0 Then
        Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
      End If
    Catch ex As Exception

      Throw ex

    End Try
  End Sub

  Private Sub Initialize()

    'check Id type
    lblProductData.Text = BFInventoryListItem.ProductDescription

    ' Only tracked items get a value in lblIdData; untracked items change the caption and leave
    ' that label as designed.
    If BFInventoryListItem.IsTracked Then
      lblId.Text = "ID"
      lblIdData.Text = BFInventoryListItem.SerialNumber
    Else
      lblId.Text = "Serial Number"
    End If

  End Sub

  Private Sub SaveData()

    Dim Xml As String = String.Empty
    Dim Translator As New DRALENIA.BPDS.DataAccess.Translator
    Dim inventoryId As Integer
    Dim inventoryItemId As Integer
    Dim statusBF As String

    Dim tracking As Boolean
    Dim quantity As Integer
    Try
      'Save data object
      If txtQuantity.Text = "" Then
        quantity = 1
      Else
        quantity = txtQuantity.Text
      End If

      mInventoryReturnedItem.ProductId = BFInventoryListItem().ProductId
      mInventoryReturnedItem.SerialNbr = BFInventoryListItem().SerialNumber
      mInventoryReturnedItem.ReturnedDate = uccDateReturned.Text
      mInventoryReturnedItem.RManNumber = txtRMANumber.Text
      mInventoryReturnedItem.Notes = txtNotes.Text
      mInventoryReturnedItem.Quantity = quantity
      inventoryId = BFInventoryListItem().InventoryID
      tracking = BFInventoryListItem().IsTracked
      inventoryItemId = BFInventoryListItem().InventoryItemId
      statusBF = BFInventoryListItem().Status

      ' The XML from the populated returned item is what the service receives, together with the
      ' inventory id, tracking flag, item id and status.
      Translator.toXML(mInventoryReturnedItem, Xml)
      Xml = ServiceInstance.InventoryServices.ReturnToManufacturer(Xml, inventoryId, tracking, inventoryItemId, statusBF)
      ' DialogResult is set only after the service call returns without an exception, which closes
      ' a modal dialog with OK.
      DialogResult = System.Windows.Forms.DialogResult.OK

    Catch ex As Exception
      Throw ex

    Finally
      Translator = Nothing

    End Try
  End Sub

#End Region

#Region " Event Handlers "

  Private Sub frmReturnToManufacturer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Cursor = Cursors.WaitCursor
    HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Inventory, WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal)
    Try

      Icon = mResourceManager.GetIcon(4145D)

      Initialize()

    Catch ex As Exception
      HandleException(ex, Text)
    Finally
      Cursor = Cursors.Default
    End Try
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

    Me.Close()

  End Sub

  Private Sub txtRMANumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRMANumber.KeyPress

    ' Setting Handled to True discards the keystroke, so only characters accepted by
    ' IsAlphanumeric reach the RMA number.
    e.Handled = Not (WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar)))

  End Sub

  Private Sub txtQuantity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantity.KeyPress

    e.Handled = Not (WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar)))

  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

    Cursor = Cursors.WaitCursor

    Try
      'Verify current values
      Verify()
      If BFInventoryListItem().IsTracked() Then
        ' A tracked item whose status is neither "C" nor "X" stops here after the message; the
        ' Finally block still restores the cursor. Untracked items skip this check.
        If BFInventoryListItem().Status() <> StatusConsigned And BFInventoryListItem().Status() <> StatusRetired Then
          MsgBox(mResourceManager.GetString(10541D), MsgBoxStyle.Exclamation, Text)
          Exit Sub
        End If
      End If
      SaveData() ' Proceed to save the data

    Catch ex As Exception
      HandleException(ex, Text)
    Finally
      Cursor = Cursors.Default
    End Try
  End Sub

  Private Sub frmReturnToManufacturer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

    ' Enter runs the same validation and save as clicking OK.
    If Asc(e.KeyChar) = EnterKey Then
      btnOK_Click(sender, e)
    End If

  End Sub

  Private Sub txtNotes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNotes.KeyPress

    Select Case e.KeyChar

      ' Commas and periods are accepted in notes in addition to characters accepted by
      ' IsAlphanumeric; all other keystrokes are discarded.
      Case ","c, "."c
        e.Handled = False

      Case Else : e.Handled = Not (WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar)))

    End Select

  End Sub

#End Region

#End Region

End Class

End Namespace
