' Shows breastfeeding peer counselor discussion topics from the participant service in a read-only
' grid, sorted by description, and lets the user add, edit and delete them. On load, Initialize
' sets the title, icon and grid style, then DisplayData fills mBFContactTopics from the service's
' XML and binds it to the grid. Add and Edit pass that same collection to frmUpdateBFContactTopic
' and, when the dialog returns OK, change the collection and rebind the grid. Delete sends the
' chosen topic as XML to the service and, on an empty reply, swaps in a copy of the collection
' without it. Edit and Delete buttons are switched on or off by EnableDisableButtons from the
' grid's visible row count.
Imports System.Windows
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Breastfeeding
Imports WIC.Windows.Common

Public Class frmBFContactTopics
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' Set by the delete handler just before the service call, then read by RemoveBFContactTopic,
    ''' which compares by object reference; add and edit never set it.
    ''' </summary>
    Private mSelectedBFContactTopic As BFContactTopic
    ''' <summary>
    ''' The grid's data source. RemoveBFContactTopic replaces it with a new collection, so the grid
    ''' must be rebound after each delete.
    ''' </summary>
    Private mBFContactTopics As New BFContactTopics
    Private mResourceManager As New ResourceManager
    Private mBrokenRules As New DRALENIA.BPDS.Rules()

#End Region
#Region "Constants"

    Const FormTitle As String = "Breastfeeding Peer Counselor Discussion Topics"

#End Region
#Region "DataGrid constants"

    Const BFContactTopicColumnHeading As String = "Breastfeeding Peer Counselor Discussion Topic"
    ''' <summary>
    ''' Serves as both the column's mapping and the sort key, so the column shows each topic's
    ''' Description and rows are ordered by it.
    ''' </summary>
    Const BFContactTopicMappingName As String = "Description"
    Const BFContactTopicColumnWidth As Integer = 368

#End Region

#Region "Methods"
#Region "Private"

    Private Sub DisplayData()

        Dim responseXML As String
        Dim translator As New Translator

        ' Call service to bring back all BF contact topics
        responseXML = ServiceInstance.ParticipantServices.GetBFContactTopics
        ' The translator loads the service XML straight into the existing collection.
        translator.fromXML(responseXML, DirectCast(mBFContactTopics, DRALENIA.BPDS.BusinessObjectCollection))
        ' Sort the BF contact topics
        mBFContactTopics.Sort(BFContactTopicMappingName, SortDirection.Ascending)

        ' Bound after sorting, so grid row numbers match collection indexes; the edit and delete
        ' handlers depend on this when they index mBFContactTopics by CurrentCell.RowNumber.
        dgBFContactTopics.DataSource = mBFContactTopics
        dgBFContactTopics.Refresh()
        EnableDisableButtons()
        dgBFContactTopics.Select(0)

    End Sub

    Private Sub Initialize()

        Me.Text = FormTitle

        ' Loads the form icon from the shared resource manager by its numeric id.
        Me.Icon = mResourceManager.GetIcon(4127D)

        SetDataGridTableStyle()
        DisplayData()
    End Sub

    Private Sub SetDataGridTableStyle()

        Dim tableStyle As DataGridTableStyle

        ' DataGrid collection of contact BF contact topics
        tableStyle = New DataGridTableStyle
        ' A DataGrid applies a table style only when its MappingName matches the bound list's type
        ' name, so this must stay equal to the collection class name.
        tableStyle.MappingName = "BFContactTopics"
        tableStyle.RowHeadersVisible = False
        GuiUtils.AddColumnToTableStyle(tableStyle, BFContactTopicMappingName, BFContactTopicColumnHeading, BFContactTopicColumnWidth, "", HorizontalAlignment.Left, False)

        tableStyle.AllowSorting = True
        tableStyle.ReadOnly = True
        dgBFContactTopics.TableStyles.Add(tableStyle)
        dgBFContactTopics.AllowNavigation = False

    End Sub

    ''' <summary>
    ''' Builds a new collection holding every topic except the one that is the same object as
    ''' mSelectedBFContactTopic, keeping order; for example [A, B, C] with B selected becomes [A,
    ''' C]. An equal but distinct object would not be removed.
    ''' </summary>
    Private Sub RemoveBFContactTopic()

        Dim breastfeedingContactTopics As New BFContactTopics
        Dim bfContactTopic As BFContactTopic

        ' Loop through each topic in the BF contact topics collection.
        For Each bfContactTopic In mBFContactTopics

            ' If the topic on this iteration is NOT the one to be removed,
            ' add it to the new collection.
            If Not (bfContactTopic Is mSelectedBFContactTopic) Then

                breastfeedingContactTopics.Add(bfContactTopic)

            End If

        Next

        mBFContactTopics = Nothing

        mBFContactTopics = breastfeedingContactTopics

    End Sub

    Private Sub EnableDisableButtons()


        ' VisibleRowCount counts rows currently on screen, so an empty list disables Edit and
        ' Delete.
        If (dgBFContactTopics.VisibleRowCount > 0) Then

            btnEditBFContactTopic.Enabled = True
            btnDeleteBFContactTopic.Enabled = True

        Else

            btnEditBFContactTopic.Enabled = False
            btnDeleteBFContactTopic.Enabled = False

        End If

    End Sub
#End Region
#Region "Events"
    Private Sub frmBFContactTopics_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        ' The help file is looked up one folder above the application's base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"

        Try

            ' This is done to ensure a filled Datagrid is displayed
            Me.dgBFContactTopics.BindingContext = New BindingContext

            Me.Initialize()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try


    End Sub


#End Region

    Private Sub btnAddBFContactTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBFContactTopic.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim selectBFContactTopicDiscussionTopic As New frmUpdateBFContactTopic
            With selectBFContactTopicDiscussionTopic
                .FormMode = FormModeTypeEnum.Add
                ' The dialog receives the live collection, not a copy.
                .BFContactTopics = mBFContactTopics

                If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                    ' The new topic is appended, then the list is re-sorted so it takes its
                    ' alphabetical place. Setting DataSource to Nothing first forces the grid to
                    ' rebind rather than keep its old view of the same object.
                    mBFContactTopics.Add(.SelectedBFContactTopic)
                    mBFContactTopics.Sort(BFContactTopicMappingName, SortDirection.Ascending)
                    dgBFContactTopics.DataSource = Nothing
                    dgBFContactTopics.DataSource = mBFContactTopics
                    dgBFContactTopics.Refresh()
                    EnableDisableButtons()
                    dgBFContactTopics.Select(0)

                End If

            End With

        Catch exp As Exception

            HandleException(exp, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnEditBFContactTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditBFContactTopic.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim bfContactTopic As BFContactTopic

            Dim selectedBFContactTopic As Integer

            Try

                If (dgBFContactTopics.VisibleRowCount > 0) Then

                    ' The current row number indexes the collection directly, which relies on the
                    ' grid showing the collection in its own order.
                    bfContactTopic = mBFContactTopics.Item(dgBFContactTopics.CurrentCell.RowNumber)

                    selectedBFContactTopic = dgBFContactTopics.CurrentCell.RowNumber

                    Dim selectBFContactTopicDiscussionTopic As New frmUpdateBFContactTopic
                    With selectBFContactTopicDiscussionTopic

                        .FormMode = FormModeTypeEnum.Update
                        .SelectedBFContactTopic = bfContactTopic
                        .BFContactTopics = mBFContactTopics
                        If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                            ' The cast to ArrayList gives an assignable indexer, so the edited
                            ' topic replaces the old one in place at the same index; the list is
                            ' not re-sorted here.
                            CType(mBFContactTopics, ArrayList)(dgBFContactTopics.CurrentCell.RowNumber) = .SelectedBFContactTopic
                            .Dispose()
                            dgBFContactTopics.DataSource = Nothing
                            dgBFContactTopics.DataSource = mBFContactTopics
                            dgBFContactTopics.Refresh()
                            ' Re-selects the row index saved before the dialog opened, because
                            ' rebinding resets the grid's position.
                            dgBFContactTopics.Select(selectedBFContactTopic)

                        End If

                    End With

                End If

            Catch ex As Exception

                HandleException(ex, Me.Text)

            End Try

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnDeleteBFContactTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteBFContactTopic.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim toXMLString As String
            Dim translator As Translator


            Try

                If (dgBFContactTopics.VisibleRowCount > 0) Then

                    translator = New Translator

                    ' Convert BFContactTopic object into a string that can be sent to middle-tier
                    toXMLString = String.Empty
                    translator.toXML(DirectCast(mBFContactTopics.Item(dgBFContactTopics.CurrentCell.RowNumber), DRALENIA.BPDS.BusinessObject), toXMLString)

                    ' Asks for confirmation with a resource message; DefaultButton2 makes No the
                    ' default, so pressing Enter cancels.
                    If MsgBox(mResourceManager.GetString(10663D), _
                                MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2 _
                                , Me.Text) = MsgBoxResult.Yes Then

                        toXMLString = ""

                        mSelectedBFContactTopic = mBFContactTopics.Item(dgBFContactTopics.CurrentCell.RowNumber)

                        translator.toXML(mSelectedBFContactTopic, toXMLString)

                        ' The service returns an empty string on success. Any other reply leaves
                        ' the collection and grid unchanged, with no message shown.
                        toXMLString = ServiceInstance.ParticipantServices.DeleteBFContactTopic(toXMLString)

                        If toXMLString = "" Then
                            ' Removes the deleted BF contact topic from the collection
                            RemoveBFContactTopic()
                            dgBFContactTopics.DataSource = Nothing


                            dgBFContactTopics.DataSource = mBFContactTopics

                            ' The first row is selected only when a row is still visible.
                            If (dgBFContactTopics.VisibleRowCount > 0) Then

                                dgBFContactTopics.Select(0)

                            End If

                            EnableDisableButtons()

                        End If

                    End If

                End If

            Catch ex As Exception

                HandleException(ex, Me.Text)

            End Try

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Double-clicking a row runs the same code as the Edit button, including its row-count guard.
    ''' </summary>
    Private Sub dgBFContactTopics_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgBFContactTopics.DoubleClick

        Call btnEditBFContactTopic_Click(sender, e)

    End Sub

#End Region

End Class
