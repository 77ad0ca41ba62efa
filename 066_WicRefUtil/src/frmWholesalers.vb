' Lets a user list, add, edit and delete wholesaler records, fetched from the vendor service as an
' XML string and shown in a read-only grid. When the form loads, it sets the title and help topic
' from WholeSalerType, builds the grid's column style and then calls DisplayData. DisplayData
' fills the shared mWholesalers collection, drops system-defined entries, formats phone and ZIP
' values, sorts the list by name and binds it to the grid. The button handlers first check the
' staff member's Update permission on vendor administration. They then either open the separate
' wholesaler dialog or send a delete request, and rebind or reload the grid afterwards.
Option Strict On
Option Explicit On

#Region " Imports "
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Vendor
Imports WIC.Security
Imports WIC.Shared.Security
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS
Imports System.Text
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
#End Region

Public Class frmWholesalers
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Constants "
    ''' <summary>
    ''' Window titles, one for each wholesaler type that Initialize recognises; AllAlertFormTitle
    ''' captions the delete prompt and the delete error handling.
    ''' </summary>
    Private Const GroceryFormTitle As String = "Maintain Primary Grocery Wholesalers"
    Private Const PharmacyFormTitle As String = "Maintain Pharmacy Wholesalers"
    Private Const MilkFormTitle As String = "Maintain Milk Wholesalers"
    Private Const LicensedFormTitle As String = "Maintain Licensed Formula Wholesalers"
    Private Const AllFormTitle As String = "Maintain Wholesalers"
    Private Const AllAlertFormTitle As String = "Maintain Wholesaler"
    Private Const NameColumnHeading As String = "Name"
    ''' <summary>
    ''' Each MappingName constant is the Wholesaler property that a grid column binds to, so
    ''' renaming that property breaks the column; the widths are in pixels.
    ''' </summary>
    Private Const NameMappingName As String = "Name"
    Private Const NameColumnWidth As Int32 = 195
    Private Const AddressColumnHeading As String = "Address"
    Private Const AddressMappingName As String = "Address1"
    Private Const AddressColumnWidth As Int32 = 90
    Private Const CityColumnHeading As String = "City"
    Private Const CityMappingName As String = "City"
    Private Const CityColumnWidth As Int32 = 60
    Private Const StateColumnHeading As String = "State"
    Private Const StateMappingName As String = "StateCode"
    Private Const StateColumnWidth As Int32 = 35
    Private Const ZipColumnHeading As String = "ZIP"
    Private Const ZipMappingName As String = "ZipCode"
    Private Const ZipColumnWidth As Int32 = 75
    Private Const TitleColumnHeading As String = "Title"
    Private Const TitleMappingName As String = "ContactTitle"
    Private Const TitleColumnWidth As Int32 = 75
    Private Const SalutationColumnHeading As String = "Salutation"
    Private Const SalutationMappingName As String = "ContactSalutation"
    Private Const SalutationColumnWidth As Int32 = 60
    Private Const FirstNameColumnHeading As String = "First Name"
    Private Const FirstNameMappingName As String = "ContactFirstName"
    Private Const FirstNameColumnWidth As Int32 = 60
    Private Const LastNameColumnHeading As String = "Last Name"
    Private Const LastNameMappingName As String = "ContactLastName"
    Private Const LastNameColumnWidth As Int32 = 60
    Private Const TelephoneColumnHeading As String = "Telephone"
    Private Const TelephoneMappingName As String = "Telephone"
    Private Const TelephoneColumnWidth As Int32 = 75
#End Region

#Region " Private Members "

    ''' <summary>
    ''' Supplies the form icon and the icon given to the add and edit dialogs.
    ''' </summary>
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' The wholesaler picked for deletion; RemoveWholesaler matches on this exact object reference.
    ''' </summary>
    Private mWholesaler As Wholesaler
    ''' <summary>
    ''' The list bound to the grid. Grid row numbers are used directly as indexes into it, so it
    ''' must stay in the same order as the grid shows.
    ''' </summary>
    Private mWholesalers As New Wholesalers
    ''' <summary>
    ''' Drives the title, help topic and table style mapping name. It must be set before the form
    ''' loads, because Initialize reads it only in the Load handler.
    ''' </summary>
    Private mWholeSalerType As WholesalerTypeEnum
    ''' <summary>
    ''' Collects rule violations during a delete; a non-empty set is thrown as a
    ''' FormVerificationException.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules

#End Region

#Region " Constructors "

#End Region

#Region " Destructors "

#End Region

#Region " Public Methods "

#End Region


#Region " Private Methods "
    Public Property WholeSalerType() As WholesalerTypeEnum
        Get
            Return Me.mWholeSalerType
        End Get
        Set(ByVal Value As WholesalerTypeEnum)
            Me.mWholeSalerType = Value
        End Set
    End Property


    Private Sub Initialize()
        Try
            ' The help file path is the executable's base directory joined with the RefUtil
            ' administration help path.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & _
                                          HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.RefUtil, _
                                          HelpIntegration.MainExecutableModeEnum.Administration)
            Me.Icon = mResourceManager.GetIcon(4127D)

            ' Only these five type values set a title and help keyword; any other value keeps
            ' whatever title and help keyword were set before.
            If Me.WholeSalerType = WholesalerTypeEnum.PrimaryGroceryWholesaler Then
                Me.Text = GroceryFormTitle
                HelpProvider1.SetHelpKeyword(Me, "RefUtil\Maintain_Primary_Grocery_Wholesalers_SCREEN.htm")
            ElseIf Me.WholeSalerType = WholesalerTypeEnum.LicensedFormulaWholesaler Then
                Me.Text = LicensedFormTitle
                HelpProvider1.SetHelpKeyword(Me, "RefUtil\Maintain_Licensed_Formula_Wholesalers_SCREEN.htm")
            ElseIf Me.WholeSalerType = WholesalerTypeEnum.MilkWholesaler Then
                Me.Text = MilkFormTitle
                HelpProvider1.SetHelpKeyword(Me, "RefUtil\Maintain_Milk_Wholesalers_SCREEN.htm")
            ElseIf Me.WholeSalerType = WholesalerTypeEnum.PharmacyWholesaler Then
                Me.Text = PharmacyFormTitle
                HelpProvider1.SetHelpKeyword(Me, "RefUtil\Maintain_Pharmacy_Wholesalers_SCREEN.htm")
            ElseIf Me.WholeSalerType = WholesalerTypeEnum.Undefined Then
                Me.Text = AllFormTitle
                HelpProvider1.SetHelpKeyword(Me, "RefUtil\PL_Maintain_Wholesalers.htm")
            End If

            ' The column style is built before the data is bound, and both depend on
            ' WholeSalerType.
            SetDataGridTableStyle()
            DisplayData()

        Catch ex As Exception
            ' Rethrows so that the Load handler reports the error through HandleException.
            Throw ex
        End Try
    End Sub


    Private Sub SetDataGridTableStyle()
        Dim aTableStyle As New DataGridTableStyle
        'Set View Properties For Supplier Grid
        If Me.WholeSalerType = WholesalerTypeEnum.PrimaryGroceryWholesaler Then
            ' A DataGrid applies this style only when its MappingName equals the list name the
            ' grid reports for its data source; milk, pharmacy and undefined types all share
            ' "Wholesalers".
            aTableStyle.MappingName = "GrocerySuppliers"
        ElseIf Me.WholeSalerType = WholesalerTypeEnum.LicensedFormulaWholesaler Then
            aTableStyle.MappingName = "FormulaWholesalers"
        Else
            aTableStyle.MappingName = "Wholesalers"
        End If
        aTableStyle.RowHeadersVisible = True
        aTableStyle.ReadOnly = True

        aTableStyle.RowHeadersVisible = False
        ' Columns appear in the order they are added: name, address, city, state, ZIP, telephone,
        ' then the contact fields. Each is left-aligned, with an empty format string.
        AddColumnToTableStyle(aTableStyle, NameMappingName, NameColumnHeading, NameColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(aTableStyle, AddressMappingName, AddressColumnHeading, AddressColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(aTableStyle, CityMappingName, CityColumnHeading, CityColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(aTableStyle, StateMappingName, StateColumnHeading, StateColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(aTableStyle, ZipMappingName, ZipColumnHeading, ZipColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(aTableStyle, TelephoneMappingName, TelephoneColumnHeading, TelephoneColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(aTableStyle, TitleMappingName, TitleColumnHeading, TitleColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(aTableStyle, SalutationMappingName, SalutationColumnHeading, SalutationColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(aTableStyle, FirstNameMappingName, FirstNameColumnHeading, FirstNameColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(aTableStyle, LastNameMappingName, LastNameColumnHeading, LastNameColumnWidth, "", HorizontalAlignment.Left, False)

        aTableStyle.AllowSorting = True
        aTableStyle.ReadOnly = True
        ' The style is added to the grid's TableStyles collection and is not cleared first.
        dgWholesaler.TableStyles.Add(aTableStyle)
        ' Turning navigation off keeps the grid on the top-level list, so no child-relation links
        ' are followed.
        dgWholesaler.AllowNavigation = False
    End Sub

    Private Sub DisplayData()
        Dim aTranslator As Translator
        Try
            aTranslator = New Translator
            Dim aXFerString As String

            ' The collection is cleared before the translator fills it, so each call replaces the
            ' list with the service's current data rather than appending to it.
            mWholesalers.Clear()
            aXFerString = WIC.ServiceAgents.ServiceInstance.VendorServices().GetWholesalers(0)
            'Translate the string to the business object collection
            aTranslator.fromXML(aXFerString, CType(mWholesalers, Object))
            ' System-defined wholesalers are gathered first and removed after the loop, so the
            ' collection is never changed while it is being enumerated.
            Dim localWholesalersToRemoveList As New System.Collections.Generic.List(Of Wholesaler)

            Dim localWholesaler As Wholesaler
            For Each localWholesaler In mWholesalers
                If localWholesaler.IsSystemDefined = True Then
                    localWholesalersToRemoveList.Add(localWholesaler)
                Else
                    ' Only entries that will be shown get formatted; stored digits become display
                    ' strings on the object itself.
                    localWholesaler.Telephone = FormatTelephone(localWholesaler.Telephone)
                    localWholesaler.ZipCode = FormatZip(localWholesaler.ZipCode)
                End If

            Next
            Dim localWholesalerToRemove As Wholesaler
            For Each localWholesalerToRemove In localWholesalersToRemoveList
                mWholesalers.Remove(localWholesalerToRemove)
            Next
            ' Sorting by name fixes the order that row numbers in the delete and edit handlers
            ' rely on.
            mWholesalers.Sort("Name", SortDirection.Ascending)
            dgWholesaler.DataSource = mWholesalers
            dgWholesaler.Refresh()
            ' The first row is selected after binding.
            dgWholesaler.Select(0)
        Catch ex As Exception
            Throw ex
        Finally
            aTranslator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new collection that holds every entry except the one that is the same object as
    ''' mWholesaler, then swaps it in. Callers must rebind the grid, because mWholesalers now points
    ''' to a different instance.
    ''' </summary>
    Private Sub RemoveWholesaler()
        Try
            Dim lWholesalers As New Wholesalers
            Dim lclysupc As Wholesaler
            For Each lclysupc In mWholesalers
                If lclysupc IsNot mWholesaler Then
                    lWholesalers.Add(lclysupc)
                End If
            Next
            mWholesalers = Nothing
            mWholesalers = lWholesalers
            lWholesalers = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Inserts hyphens by position. For example, "5551234567" gives "555" + "-123" (length at least
    ''' 6) + "-4567" (length at least 10), which is "555-123-4567". An empty input returns an empty
    ''' string.
    ''' </summary>
    Private Function FormatTelephone(ByVal telephone As String) As String
        Try
            Dim sb As New StringBuilder
            If (telephone.Length > 0) Then
                sb.Append(telephone.Substring(0, 3))
                If telephone.Length >= 6 Then
                    sb.Append("-")
                    sb.Append(telephone.Substring(3, 3))
                End If
                If telephone.Length >= 10 Then
                    sb.Append("-")
                    sb.Append(telephone.Substring(6, 4))
                End If
            End If

            Return sb.ToString()
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Keeps the first five characters and, if more follow, adds a hyphen and the next four, so
    ''' "123456789" becomes "12345-6789" and "12345" stays as it is. An empty input returns an empty
    ''' string.
    ''' </summary>
    Private Function FormatZip(ByVal zip As String) As String
        Try
            Dim sb As New StringBuilder
            If (zip.Length > 0) Then
                sb.Append(zip.Substring(0, 5))
                If zip.Length > 5 Then
                    sb.Append("-")
                    sb.Append(zip.Substring(5, 4))
                End If

            End If

            Return sb.ToString()
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "Event Handlers"

    Private Sub frmWholesalers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Gives the grid its own BindingContext, so its current-row tracking is kept apart
            ' from the form's.
            Me.dgWholesaler.BindingContext = New System.Windows.Forms.BindingContext
            Initialize()
        Catch ex As Exception
            ' Load failures, including those rethrown from Initialize and DisplayData, are
            ' reported here with the form title.
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Disposing the form closes it.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Deleting needs Update access on the vendor administration feature; otherwise a
            ' resource message naming the action is shown.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.VendorAdministration) = True Then

                ' Clears rules from an earlier delete attempt, so only this attempt's result
                ' decides whether an exception is thrown.
                mBrokenRules.Clear()

                Dim aTranslator As New Translator
                Dim xferString As String = String.Empty
                ' With no visible rows, no wholesaler is picked, and nothing is sent to the
                ' service.
                If Me.dgWholesaler.VisibleRowCount > 0 Then
                    ' Maps the grid's current row to the collection by index.
                    Me.mWholesaler = Me.mWholesalers(Me.dgWholesaler.CurrentCell.RowNumber)

                    'Get xml string of the business objects
                    aTranslator.toXML(Me.mWholesaler, xferString)

                    ' The prompt defaults to No, so pressing Enter does not delete.
                    If MsgBox("Do you want to delete this Wholesaler?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, AllAlertFormTitle) = MsgBoxResult.Yes Then
                        xferString = ""
                        aTranslator.toXML(Me.mWholesaler, xferString)
                        ' The service returns an empty string on success. Any other reply is
                        ' treated as the wholesaler still being linked to a vendor.
                        xferString = WIC.ServiceAgents.ServiceInstance.VendorServices().DeleteWholesaler(xferString)
                        If xferString = "" Then
                            RemoveWholesaler()
                            ' The data source is cleared before rebinding so that the grid takes
                            ' up the new collection instance made by RemoveWholesaler.
                            Me.dgWholesaler.DataSource = Nothing
                            Me.dgWholesaler.DataSource = Me.mWholesalers
                        Else
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Warning, "Unable to delete.  This Wholesaler is associated with at least one vendor.", "", "")
                        End If
                    End If
                End If

                If Me.mBrokenRules.Count > 0 Then
                    ' The warning reaches the user through HandleException in the catch block
                    ' below.
                    Throw New FormVerificationException(Me.mBrokenRules)
                Else
                    ' After a successful delete, or after the user declines, the first row is
                    ' reselected if any rows remain.
                    If Me.dgWholesaler.VisibleRowCount > 0 Then
                        Me.dgWholesaler.Select(0)
                    End If
                End If

            Else
                MsgBox(ResourceManager.GetString(5109D, "delete", "Wholesaler"), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, AllAlertFormTitle)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Adding needs the same Update permission on vendor administration as deleting.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.VendorAdministration) = True Then
                Dim frmWhol As New WIC.Windows.Vendor.frmWholesaler
                frmWhol.Icon = mResourceManager.GetIcon(4127D)
                ' The dialog opens in add mode, and the new wholesaler is read back from its
                ' Wholesaler property.
                frmWhol.ProgramMode = FormModeTypeEnum.Add
                frmWhol.ExecutableName = "RefUtil"

                If frmWhol.ShowDialog() = DialogResult.OK Then
                    'Add the Wholesaler to the collection
                    Me.mWholesalers.Add(frmWhol.Wholesaler)

                    'Refresh diplayed data
                    Me.dgWholesaler.DataSource = Nothing
                    ' DisplayData clears mWholesalers and reloads it from the service, so the grid
                    ' ends up showing the service's list.
                    DisplayData()
                End If
                ' The dialog is disposed whichever result it returns; an exception thrown before
                ' this point skips the disposal.
                frmWhol.Dispose()
            Else
                MsgBox(ResourceManager.GetString(5109D, "add", "Wholesaler"), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.VendorAdministration) = True Then
                Dim frmWhol As New WIC.Windows.Vendor.frmWholesaler
                frmWhol.Icon = mResourceManager.GetIcon(4127D)
                ' In edit mode the dialog works on the wholesaler at the current grid row.
                frmWhol.ProgramMode = FormModeTypeEnum.Edit
                frmWhol.ExecutableName = "RefUtil"

                If Me.dgWholesaler.VisibleRowCount > 0 Then
                    Dim intCurrentRow As Integer = Me.dgWholesaler.CurrentCell.RowNumber

                    ' The row index is saved before the dialog opens, so the same collection
                    ' position can be updated and reselected afterwards.
                    frmWhol.Wholesaler = Me.mWholesalers.Item(intCurrentRow)

                    If frmWhol.ShowDialog() = DialogResult.OK Then
                        'Replace old Wholesaler with new Wholesaler
                        Me.mWholesalers.Item(intCurrentRow) = frmWhol.Wholesaler

                        'Refresh diplayed data
                        DisplayData()
                        ' After the reload and re-sort, the grid reselects the row at the saved
                        ' index, which may now hold a different wholesaler if the edit changed its
                        ' name.
                        Me.dgWholesaler.SelectRow(intCurrentRow)
                    End If
                End If
                ' As in the add handler, the dialog is disposed whether or not the edit was
                ' confirmed.
                frmWhol.Dispose()
            Else
                MsgBox(ResourceManager.GetString(5109D, "edit", "Wholesaler"), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
