' Shows the peer groups returned by the vendor service in a one-column grid. It lets a user with
' write access to peer group prices add or edit a group, open its average or food basket, and
' recalculate all peer prices. The Load handler sets up the grid style first and then calls
' LoadPeerGroups. LoadPeerGroups fills mPeerGroups, selects the row at mRowIndex, sets mPeerGroup
' and switches the buttons on or off. Changing the selection updates mRowIndex and mPeerGroup, and
' when the add, edit or average dialog returns OK the list is loaded again at the remembered row
' index.
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Vendor
Imports WIC.Shared.Security
Imports WIC.LocalCache
Imports WIC.Security
Imports WIC.Windows.Common

Partial Public Class frmPeerGroupPricing
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private Const Title As String = "Peer Group Pricing"
    ''' <summary>
    ''' The table style only applies when this matches the list name the grid reports for the bound
    ''' PeerGroups collection, so the column layout depends on this value.
    ''' </summary>
    Private Const TableMappingName As String = "PeerGroups"
    ''' <summary>
    ''' This names the PeerGroup property shown in the single column, and LoadPeerGroups also uses
    ''' it as the sort key.
    ''' </summary>
    Private Const PeerGroupColumnName As String = "Description"
    Private Const PeerGroupColumnHeading As String = "Description"
    Private Const PeerGroupColumnWidth As Integer = 310

    ''' <summary>
    ''' This holds the sorted collection bound to the grid, so a grid row number is also an index
    ''' into it.
    ''' </summary>
    Private mPeerGroups As PeerGroups
    ''' <summary>
    ''' This is the peer group the edit, food basket and average actions work on; it is Nothing when
    ''' the service returned no groups.
    ''' </summary>
    Private mPeerGroup As PeerGroup
    ''' <summary>
    ''' This starts at 0, so the first load selects the first sorted row; a reload selects the same
    ''' index again, which may now hold a different group after re-sorting.
    ''' </summary>
    Private mRowIndex As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Private Methods "

    ''' <summary>
    ''' This is called once from Load before LoadPeerGroups, so the style is in place when the
    ''' DataSource is first set.
    ''' </summary>
    Private Sub LoadGridLayout()

        Dim aTableStyle As DataGridTableStyle = New DataGridTableStyle

        Try
            aTableStyle.RowHeadersVisible = False
            aTableStyle.MappingName = TableMappingName

            GuiUtils.AddColumnToTableStyle(aTableStyle, PeerGroupColumnName, _
               PeerGroupColumnHeading, PeerGroupColumnWidth, "", HorizontalAlignment.Left, False)
            dgdPeerGroupPricing.TableStyles.Add(aTableStyle)
            dgdPeerGroupPricing.AllowSorting = True
            dgdPeerGroupPricing.AllowNavigation = False
            aTableStyle = Nothing

        Catch ex As Exception
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' This rebuilds the list from the service each time it runs, discarding the previous
    ''' collection, and then sets the selection and the button states for the result.
    ''' </summary>
    Private Sub LoadPeerGroups()

        Try
            Dim translator As New DRALENIA.BPDS.DataAccess.Translator

            mPeerGroups = New PeerGroups
            ' The service returns XML, and the translator copies it into the new, empty PeerGroups
            ' collection.
            translator.FromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.GetPeerGroups(
               ), mPeerGroups)

            ' With an empty result the grid is unbound and every action that needs a current group
            ' is disabled; Add stays available.
            If mPeerGroups.Count > 0 Then
                mPeerGroups.Sort(PeerGroupColumnName, DRALENIA.BPDS.DataAccess.SortDirection.fAscending)
                dgdPeerGroupPricing.DataSource = mPeerGroups
                Me.dgdPeerGroupPricing.Select(mRowIndex)

                mPeerGroup = mPeerGroups.Item(mRowIndex)

                ' A group whose code is 0 cannot be edited or given a food basket; the
                ' SelectionChanged handler applies the same rule.
                If mPeerGroup.PeerGroupCode = 0 Then
                    btnEdit.Enabled = False
                    btnFoodBasket.Enabled = False
                Else
                    btnEdit.Enabled = True
                    btnFoodBasket.Enabled = True
                End If

                btnPeerGroupAverage.Enabled = True
                ' Recalculation is enabled by a business rule rather than by the user's
                ' permission, which is checked again when the button is clicked.
                btnRecalculation.Enabled = BusinessRules.CanRecaluclatePeergroupPrices
            Else
                dgdPeerGroupPricing.DataSource = Nothing
                mPeerGroup = Nothing
                btnEdit.Enabled = False
                btnFoodBasket.Enabled = False
                btnPeerGroupAverage.Enabled = False
                btnRecalculation.Enabled = False
            End If

            dgdPeerGroupPricing.Refresh()

        Catch ex As Exception
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' This does nothing for a group with code 0, and it reloads the list only when the dialog
    ''' returns OK. It expects mPeerGroup to be set: the edit button is disabled when the list is
    ''' empty, and the double-click path checks that the grid is bound.
    ''' </summary>
    Private Sub ShowPeerGroupDialog()

        Using frm As New frmPeerGroup

            If mPeerGroup.PeerGroupCode <> 0 Then
                frm.PeerGroup = mPeerGroup
                frm.Icon = Me.Icon

                If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    LoadPeerGroups()
                End If
            End If
        End Using
    End Sub

#End Region

#Region " Form Events "

    ''' <summary>
    ''' The wait cursor is reset in Finally, so a service failure during the first load still shows
    ''' the error and leaves the form usable.
    ''' </summary>
    Private Sub frmPeerGroupPricing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cursor = Cursors.WaitCursor
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "39600")

        Try
            Me.Text = Title
            LoadGridLayout()
            LoadPeerGroups()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The confirmation defaults to No (DefaultButton2). The service signals success with an empty
    ''' string, and any other text is shown as a failure. The grid is not reloaded afterwards.
    ''' </summary>
    Private Sub btnRecalculation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecalculation.Click

        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.WRITE, FeatureTypeEnum.PEER_GROUP_PRICES) Then
            Cursor = Cursors.WaitCursor

            Try
                If MsgBox(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.CONFIRM_RECALCULATE_PEERPRICE), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                    Dim result As String = String.Empty
                    result = WIC.ServiceAgents.ServiceInstance.VendorServices.RecalculateAllPeerPrices()
                    'Check to see if something wrong happens while updating; in that case show the error message.
                    If Not result.Equals(String.Empty) Then
                        MsgBox("The recalculation failed.  No peer group pricing records were updated.  Please contact the Help Desk.", MsgBoxStyle.Information, Me.Text)
                    Else
                        MsgBox(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.PEER_PRICE_RECALCULATED), MsgBoxStyle.Information, Me.Text)
                    End If
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Cursor = Cursors.Default
            End Try
        Else
            MsgBox(String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.LACK_EDIT_PERMISSION_ERR_MSG),
               "recalculate", "Peer Group Prices"), MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' The food basket dialog gets the current group's code and description, and this form does not
    ''' reload the list when that dialog closes.
    ''' </summary>
    Private Sub btnFoodBasket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFoodBasket.Click

        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.WRITE, FeatureTypeEnum.PEER_GROUP_PRICES) Then

            Cursor = Cursors.WaitCursor
            Try
                Dim frm As New frmFoodBasket

                frm.Icon = Me.Icon
                frm.PeerGroupId = mPeerGroup.PeerGroupCode
                frm.PeerGroupDescription = mPeerGroup.Description
                frm.ShowDialog()
                frm.Dispose()
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Cursor = Cursors.Default
            End Try
        Else
            MsgBox(String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.LACK_EDIT_PERMISSION_ERR_MSG),
               "edit", "Food Basket"), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' No PeerGroup is assigned to the dialog, so it opens for a new group; on OK the list is
    ''' reloaded.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.WRITE, FeatureTypeEnum.PEER_GROUP_PRICES) Then
            Cursor = Cursors.WaitCursor

            Try
                Using frm As New frmPeerGroup
                    frm.Icon = Me.Icon
                    If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        LoadPeerGroups()
                    End If
                End Using
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Cursor = Cursors.Default
            End Try
        Else
            MsgBox(String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.LACK_EDIT_PERMISSION_ERR_MSG),
               "add", "Peer Group"), MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.WRITE, FeatureTypeEnum.PEER_GROUP_PRICES) Then

            Cursor = Cursors.WaitCursor
            Try
                ShowPeerGroupDialog()
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Cursor = Cursors.Default
            End Try
        Else
            MsgBox(String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.LACK_EDIT_PERMISSION_ERR_MSG),
               "edit", "Peer Group"), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' This button is enabled whenever the list is not empty, so the average dialog can receive a
    ''' group whose code is 0.
    ''' </summary>
    Private Sub btnPeerGroupAverage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeerGroupAverage.Click

        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.WRITE, FeatureTypeEnum.PEER_GROUP_PRICES) Then
            Cursor = Cursors.WaitCursor

            Try
                Using frm As New frmPeerGroupAverage

                    frm.Icon = Me.Icon
                    frm.PeerGroup = mPeerGroup
                    If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        LoadPeerGroups()
                    End If
                End Using
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Cursor = Cursors.Default
            End Try
        Else
            MsgBox(String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.LACK_EDIT_PERMISSION_ERR_MSG),
               "edit", "Peer Group Average"), MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' The current cell's row number is used directly as the collection index, which relies on the
    ''' grid showing mPeerGroups in its own sorted order.
    ''' </summary>
    Private Sub dgdPeerGroupPricing_SelectionChanged() Handles dgdPeerGroupPricing.SelectionChanged

        mRowIndex = Me.dgdPeerGroupPricing.CurrentCell.RowNumber
        mPeerGroup = mPeerGroups.Item(mRowIndex)

        If mPeerGroup.PeerGroupCode = 0 Then
            btnEdit.Enabled = False
            btnFoodBasket.Enabled = False
        Else
            btnEdit.Enabled = True
            btnFoodBasket.Enabled = True
        End If

    End Sub

    Private Sub dgdPeerGroupPricing_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgdPeerGroupPricing.MouseDown

        Cursor = Cursors.WaitCursor
        Try
            ' MouseDown with Clicks equal to 2 is treated as a double-click; the hit test then
            ' ignores double-clicks on headers or empty space.
            If e.Clicks = 2 Then
                Dim dg As System.Windows.Forms.DataGrid = CType(sender, System.Windows.Forms.DataGrid)
                Dim p As Point = New Point(e.X, e.Y)
                Dim ht As System.Windows.Forms.DataGrid.HitTestInfo = dg.HitTest(p)
                If ht.Type = System.Windows.Forms.DataGrid.HitTestType.Cell Then
                    ' This check keeps the edit dialog from opening while the grid is unbound
                    ' after an empty load.
                    If Me.dgdPeerGroupPricing.DataSource IsNot Nothing Then
                        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.WRITE, FeatureTypeEnum.PEER_GROUP_PRICES) Then
                            ShowPeerGroupDialog()
                        Else
                            MsgBox(String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.LACK_EDIT_PERMISSION_ERR_MSG),
                               "edit", "Peer Group"), MsgBoxStyle.Exclamation, Me.Text)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
