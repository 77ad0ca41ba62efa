' Collects or edits inventory item serial numbers in a modal dialog whose behaviour depends on
' FormMode, which the caller sets along with Quantity, ProductId, InventoryId and the list
' properties before showing it. Load calls Initialize, which in MODIFY mode fills the item from
' the inventory service and in AddNew mode starts an empty collection. Each Add or OK click reads
' the text box into an InventoryItem, validates it with Verify, and then either appends it to
' InventoryItems or, in MODIFY mode, saves it through the service. mCount and mQuantity drive the
' counter label and decide which of Add and OK is enabled.
Imports WIC.Inventory
Imports DRALENIA.BPDS
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.Common


Namespace WIC.Windows.Inventory
''' <summary>
''' Dialog that records serial numbers for received items: AddNew mode (Manage Inventory's Add) collects one ID per item up to
''' Quantity, and MODIFY mode edits and saves one existing item through the inventory service.
''' </summary>
Public Class frmInventoryItem

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Private variables"

    Private mFormMode As FormModeTypeEnum
    ''' <summary>
    ''' Number of the entry being typed, shown as the first figure of the counter; it starts at 1,
    ''' so with Quantity 3 the label opens as 1 of 3.
    ''' </summary>
    Private mCount As Integer = 1
    Private mBrokenRules As New Rules
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Items collected in this AddNew session, which callers read back through InventoryItems after
    ''' an OK result; in MODIFY mode Initialize leaves it unset and Verify creates it on demand.
    ''' </summary>
    Private mInventoryItems As InventoryItems
    Private mProductDescription As String
    Private mProductId As Integer
    Private mInventoryId As Integer
    Private mInventoryLocationId As Integer
    Private mQuantity As Integer


    ''' <summary>
    ''' Caller's existing list, which Verify checks for a serial already used on the same product;
    ''' if it is unset, the resulting exception is reported by Verify as a broken rule.
    ''' </summary>
    Private mInventoryListItems As BFInventoryListItems
    Private mInventoryListItem As BFInventoryListItem
    ''' <summary>
    ''' Item currently built from the text box; it is replaced for each entry in AddNew mode and
    ''' loaded once in MODIFY mode.
    ''' </summary>
    Private mInventoryItem As InventoryItem

#End Region

#Region "Public Properties"

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Public Property ProductDescription() As String
        Get
            Return mProductDescription
        End Get
        Set(ByVal Value As String)
            mProductDescription = Value
        End Set
    End Property

    Public Property InventoryId() As Integer
        Get
            Return mInventoryId
        End Get
        Set(ByVal Value As Integer)
            mInventoryId = Value
        End Set
    End Property

    Public Property Quantity() As Integer
        Get
            Return mQuantity
        End Get
        Set(ByVal Value As Integer)
            mQuantity = Value
        End Set
    End Property

    Public Property Count() As Integer
        Get
            Return mCount
        End Get
        Set(ByVal Value As Integer)
            mCount = Value
        End Set
    End Property

    Public Property InventoryItems() As InventoryItems
        Get
            Return mInventoryItems
        End Get
        Set(ByVal Value As InventoryItems)
            mInventoryItems = Value
        End Set
    End Property

    Public Property BFInventoryListItems() As BFInventoryListItems
        Get
            Return mInventoryListItems
        End Get
        Set(ByVal Value As BFInventoryListItems)
            mInventoryListItems = Value
        End Set
    End Property

    Public Property BFInventoryListItem() As BFInventoryListItem
        Get
            Return mInventoryListItem
        End Get
        Set(ByVal Value As BFInventoryListItem)
            mInventoryListItem = Value
        End Set
    End Property

    Public Property ProductId() As Integer
        Get
            Return mProductId
        End Get
        Set(ByVal Value As Integer)
            mProductId = Value
        End Set
    End Property


#End Region

#Region "Event Handlers"

    Private Sub frmInventoryItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        'Set help file
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WFS, HelpIntegration.MainExecutableModeEnum.APPLICATION)
        ' Initialize catches its own exceptions, so this handler mainly reports failures from
        ' loading the icon.
        Try
            Me.Icon = mResourceManager.GetIcon(4143D)
            Initialize()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        ' Setting Handled swallows any key that IsAlphanumeric rejects, so only accepted
        ' characters reach the text box.
        e.Handled = Not WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Verify throws FormVerificationException on any broken rule, so a rejected ID is
            ' never added and the counter does not advance.
            GetValuesFromControls()
            Verify()
            mInventoryItems.Add(mInventoryItem)
            mCount += 1
            ClearData()
            EnableDisableControl()
            SetCounter()

            ' Add is only clickable while mCount is below Quantity; once the counter reaches the
            ' last entry, that ID is submitted with OK instead. For Quantity 3, two Add clicks
            ' move the label to 3 of 3 and switch to OK.
            If mCount = mQuantity Then
                btnAdd.Enabled = False
                btnOk.Enabled = True
            End If
            txtID.Select(1, 0)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor
        Dim strObject As String
        Dim tr As New Translator
        Try
            GetValuesFromControls()
            Verify()
            ' In AddNew mode the final entry is appended here, which brings the collection to
            ' Quantity items.
            If (mFormMode = FormModeTypeEnum.AddNew) Then
                mInventoryItems.Add(mInventoryItem)

            ElseIf (mFormMode = FormModeTypeEnum.MODIFY) Then
                'ServiceAgent Call
                strObject = ""
                ' The item is sent as XML and the service's XML reply is read back into the same
                ' object, so values returned by the save replace the local ones; the serial is
                ' then copied onto the caller's list row so its display reflects the edit.
                tr.toXML(mInventoryItem, strObject)
                strObject = WIC.ServiceAgents.ServiceInstance.InventoryServices.SaveInventoryItem(strObject, mInventoryListItem.ProductId)
                tr = New Translator
                tr.fromXML(strObject, CObj(mInventoryItem))
                mInventoryListItem.SerialNumber = mInventoryItem.SerialNumber
            End If

            ' Reached only without an exception, so a failed validation or save leaves the dialog
            ' open with the entry intact.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            tr = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmInventoryItem_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Closing an AddNew session with Cancel or the close box asks for confirmation; answering No
        ' keeps the dialog open and the entered IDs intact.
        If ((mFormMode = FormModeTypeEnum.AddNew) And (Me.DialogResult = DialogResult.Cancel) And (mCount <= mQuantity)) Then
            If MsgBox(mResourceManager.GetString(10538D), MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If

    End Sub


#End Region

#Region "Private methods"

    Private Sub Initialize()
        Dim strObject As String
        Dim tr As New Translator


        Try
            ' MODIFY requires BFInventoryListItem to be set beforehand, and Quantity is taken from
            ' that row rather than from the Quantity property.
            If mFormMode = FormModeTypeEnum.MODIFY Then
                mInventoryItem = New InventoryItem
                ' A positive id means a stored item, which is fetched and shown; otherwise a fresh
                ' item is tied to the row's inventory.
                If mInventoryListItem.InventoryItemId > 0 Then
                    'ServiceAgentCall to get item
                    strObject = ""
                    strObject = WIC.ServiceAgents.ServiceInstance.InventoryServices.GetInventoryItem(mInventoryListItem.InventoryItemId)
                    tr = New Translator
                    tr.fromXML(strObject, mInventoryItem)
                    txtID.Text = mInventoryItem.SerialNumber
                Else
                    mInventoryItem.InventoryId = mInventoryListItem.InventoryID
                End If


                lblProductData.Text = mInventoryListItem.ProductDescription
                mQuantity = mInventoryListItem.Quantity

            Else
                lblProductData.Text = mProductDescription
                mInventoryItems = New InventoryItems
            End If
            ' Counter and buttons are set only after mQuantity is final, since both read it.
            SetCounter()
            EnableDisableControl()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub Verify()
        Try
            'Clear the collection of broken rules
            mBrokenRules.Clear()
            'Clear the halo for all the fields that are required and halo
            ClearHalo()

            ' The required check applies only while the box is enabled; EnableDisableControl
            ' disables it once all entries are taken.
            If txtID.Enabled And txtID.Text = "" Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Halo, mResourceManager.GetString(10032D).Replace _
                                                                            ("{Control Label}", "ID"), _
                                                                              "", CStr(txtID.Tag))
            End If

            Dim filters As Filters = New Filters
            Dim senarioMFilters As Filters = New Filters

            ' Two filter sets are built: the caller's list is matched on serial and product
            ' together, while this session's items, all for one product, are matched on serial
            ' alone.
            filters.Add(New Filter("SerialNumber", OperatorType.EQUAL, txtID.Text.Trim), ComparerType.AND_)
            senarioMFilters.Add(New Filter("SerialNumber", OperatorType.EQUAL, txtID.Text.Trim), ComparerType.AND_)
            filters.Add(New Filter("ProductId", OperatorType.EQUAL, ProductId), ComparerType.AND_)

            If mInventoryItems Is Nothing Then mInventoryItems = New InventoryItems

            ' Or evaluates both Contains calls even when the first one already matches.
            If (mInventoryListItems.Contains(filters) Or mInventoryItems.Contains(senarioMFilters)) Then
               mBrokenRules.Add(Rule.LevelTypeEnum.Halo, mResourceManager.GetString(10537D), _
                                                                    "", CStr(txtID.Tag))
            End If

            filters = Nothing
        Catch ex As Exception
            ' Any exception while checking, such as an unset list, is turned into a broken rule so
            ' the Finally step reports it like a validation failure.
            mBrokenRules.Add(Rule.LevelTypeEnum.Halo, ex.Message, _
                                                             "", "")
        Finally
            If mBrokenRules.Count > 0 Then Throw New FormVerificationException(mBrokenRules)
        End Try
    End Sub

    Private Sub EnableDisableControl()

        If mFormMode = FormModeTypeEnum.MODIFY Then
            btnAdd.Enabled = False
            btnOk.Enabled = True
        ElseIf mFormMode = FormModeTypeEnum.AddNew Then
            ' A single item needs no Add step, so OK is the only action.
            If mQuantity = 1 Then
                btnAdd.Enabled = False
                btnOk.Enabled = True
            Else
                ' If the counter has run past Quantity, it is pulled back to the last entry and
                ' input is locked, leaving only OK.
                If mCount > mQuantity Then
                    mCount -= 1
                    txtID.Enabled = False
                    btnAdd.Enabled = False
                    btnOk.Enabled = True
                Else
                    btnAdd.Enabled = True
                    btnOk.Enabled = False
                End If
            End If
        End If


        ' Enter triggers Add while more entries remain and OK otherwise.
        AcceptButton = IIf(btnAdd.Enabled AndAlso (mCount < mQuantity), btnAdd, btnOk)
    End Sub

    Private Sub SetCounter()
        ' Produces text such as 2 of 3 from mCount and mQuantity.
        lblCount.Text = mCount.ToString + " of " + mQuantity.ToString
    End Sub

    Private Sub ClearData()
        txtID.Text = ""

        ' Focus returns to the box so the next ID can be typed straight away.
        txtID.Focus()
    End Sub

    Private Sub GetValuesFromControls()
        If mFormMode = FormModeTypeEnum.AddNew Then
            ' In AddNew mode each entry needs its own object, because earlier ones are already in
            ' the collection. MODIFY reuses the item loaded in Initialize so its other fields are
            ' kept.
            mInventoryItem = New InventoryItem
        End If

        ' InventoryId comes from the form's InventoryId property in both modes, replacing the
        ' value Initialize copied from the list row in MODIFY mode.
        With mInventoryItem
            .SerialNumber = txtID.Text.Trim
            .InventoryId = Me.InventoryId
        End With
    End Sub

#End Region
End Class
End Namespace
