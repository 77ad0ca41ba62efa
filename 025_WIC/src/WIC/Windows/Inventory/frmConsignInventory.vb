' Consigns part of a stocked inventory list item to a chosen location. The caller sets
' BFInventoryListItem before showing the form. Loading fills the location combo from the inventory
' service and renames clinic locations with service site names from the local reference cache. On
' OK, Verify checks the inputs, a tracked item that is already issued or consigned asks for a
' second confirmation, and SaveData sends the item as XML with the location id and quantity to the
' service. Any error, including a failed check, goes through HandleException and leaves the form
' open.
Imports DRALENIA.BPDS.Windows.Forms

Imports WIC.Common
Imports WIC.Inventory
Imports WIC.Utilities
Imports WIC.ServiceAgents
Namespace WIC.Windows.Inventory
Public Class frmConsignInventory

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Constants"
    ''' <summary>
    ''' Status codes compared with BFInventoryListItem.Status to choose the warning shown before a
    ''' tracked item is consigned again.
    ''' </summary>
    Private Const StatusIssued As String = "I"
    Private Const StatusConsigned As String = "C"
#End Region

#Region "Member Variables"
    Private mInventoryLocations As New InventoryLocations
    Private mResourceManager As New ResourceManager
    Private mTranslator As DRALENIA.BPDS.DataAccess.Translator
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mBFInventoryListitem As BFInventoryListItem
#End Region

#Region "Properties"

    Public Property BFInventoryListItem() As BFInventoryListItem
        Get
            Return mBFInventoryListitem
        End Get
        Set(ByVal Value As BFInventoryListItem)
            mBFInventoryListitem = Value
        End Set
    End Property

#End Region

#Region "Event Handlers"
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmConsignInventory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Set help path
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FoodServices, HelpIntegration.MainExecutableModeEnum.NotApplicable)
        Try
            Me.Icon = mResourceManager.GetIcon(4146D)
            ' Initialize reads ProductDescription, so BFInventoryListItem must already be set when
            ' the form loads.
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim strMessage As String = ""
        Try
            ' A failed check throws FormVerificationException, which skips both the prompt and the
            ' save and goes to HandleException.
            Verify()
            If BFInventoryListItem.IsTracked Then
                If BFInventoryListItem.Status = StatusIssued Then
                    strMessage = mResourceManager.GetString(10539D)
                ElseIf BFInventoryListItem.Status = StatusConsigned Then
                    strMessage = mResourceManager.GetString(10540D)
                End If
                ' In Visual Basic a string compared with Nothing is compared with the empty
                ' string, so this is true only when one of the two statuses matched; other
                ' statuses and untracked items save without asking.
                If strMessage <> Nothing Then
                    ' DefaultButton2 makes No the default answer; answering No leaves the form
                    ' open without saving, and Finally still restores the cursor.
                    If MsgBox(strMessage, MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            SaveData()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub txtQuantity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantity.KeyPress
        ' Characters that IsNumericCharacter rejects are marked handled so they never reach the
        ' text box.
        e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
    End Sub

#End Region

#Region "Methods"

    Private Sub LoadLocation()
        Dim strData As String
        Dim inventoryLocation As InventoryLocation
        Try
            strData = ServiceInstance.InventoryServices.GetInventoryLocations()

            ' Instantiate Translator.
            mTranslator = New DRALENIA.BPDS.DataAccess.Translator

            ' convert the XML data
            mTranslator.fromXML(strData, mInventoryLocations)

            ' if a collection of data items returned
            If mInventoryLocations.Count > 0 Then
                ' Iterate through the collection
                For Each inventoryLocation In mInventoryLocations
                    ' Clinic locations take their display name from the service site lookup, which
                    ' returns an empty name when no single match is found.
                    If inventoryLocation.LocationIsClinic Then
                        inventoryLocation.Name = GetLocationName(inventoryLocation.LocationId)
                    End If
                Next inventoryLocation

                ' Sort the collection
                mInventoryLocations.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                With cboLocation
                    .DataSource = mInventoryLocations           'set the combobox properties to the collection
                    .ValueMember = "InventoryLocationId"
                    .DisplayMember = "Name"
                    ' Starting with no selection makes Verify require an explicit choice of
                    ' location.
                    .SelectedIndex = -1

                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Clearing the field does not unbind the combo, which keeps its own reference to the
            ' sorted collection as its DataSource.
            mInventoryLocations = Nothing
            mTranslator = Nothing
        End Try
    End Sub

    Private Sub Verify()
        Try
            ' Rules and halos from an earlier OK press are cleared so that only the current
            ' problems are reported.
            mBrokenRules.Clear()
            ClearHalo()

            If cboLocation.SelectedIndex = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10122D).Replace("{Control Label}", lblLocation.Text), String.Empty, cboLocation.Tag)
            End If
            If txtQuantity.Text.Trim = "" Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Quantity"), String.Empty, txtQuantity.Tag)
            Else
                If CInt(txtQuantity.Text.Trim) = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10348D), String.Empty, txtQuantity.Tag)
                End If
            End If
            ' The stock check runs apart from the blank and zero checks; for example, with 5 in
            ' stock, 7 fails only this check and 0 fails only the zero check.
            If txtQuantity.Text.Trim <> "" Then
                If CInt(txtQuantity.Text) > Me.BFInventoryListItem.Quantity Then
                    Dim message As String = "The quantity to consign can not be greater than the quantity in stock."
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, message, String.Empty, txtQuantity.Tag)

                End If
            End If
            ' All broken rules are collected before the throw, so every problem is reported at
            ' once.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub Initialize()
        ' load locations into location combo
        LoadLocation()

        ' load product list item into product label
        lblProductData.Text = BFInventoryListItem.ProductDescription

    End Sub

    Private Sub SaveData()
        Dim strData As String = String.Empty
        Try
            ' Verify has already made sure a location is selected and the quantity is a non-zero
            ' number no larger than the stock.
            Dim locationId As Integer = CInt(cboLocation.SelectedValue)
            Dim quantity As Integer = CInt(txtQuantity.Text)

            mTranslator = New DRALENIA.BPDS.DataAccess.Translator

            ' The whole list item is serialized into strData, which the service receives together
            ' with the location and quantity.
            mTranslator.toXML(BFInventoryListItem, strData)

            ServiceInstance.InventoryServices.ConsignBFInventory(strData, locationId, quantity)
            ' This is reached only after the service call returns without error; setting
            ' DialogResult then closes the form when it is shown as a dialog.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Function GetLocationName(ByVal locationId As Integer) As String
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Dim locationListItems As New Wic.Security.LocationListItems
        Dim referenceData As New LocalCache.LocalReferenceData
        Dim serviceSites As New Utilities.ServiceSites

        Try
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("LocationId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, locationId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            ' The location record is read from the local reference cache, filtered by its id.
            referenceData.GetData(LocalCache.LocalReferenceData.TableEnum.Location, Security.Mapping.LocationListItemMapping.GetMappings, locationListItems, filters, False)

            Dim name As String = String.Empty
            'returns only one location record
            If locationListItems.Count = 1 Then
                ' The same filter set is reused: it is cleared and then rebuilt to find the
                ' service site matching the location's clinic and agency.
                filters.Clear()
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ServiceSiteId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, locationListItems(0).ClinicId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, locationListItems(0).AgencyId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                referenceData.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSite, Utilities.Mapping.ServiceSiteMapping.GetMappings, serviceSites, filters, False)
                ' If several sites match, the first site's name is used.
                If serviceSites.Count > 0 Then
                    name = serviceSites(0).Name
                End If
            End If

            ' Empty when the location is not found exactly once or when no service site matches.
            Return name


        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            locationListItems = Nothing
            serviceSites = Nothing
            referenceData = Nothing
        End Try
    End Function

#End Region

End Class
End Namespace
