' Lists the event log sub-tab groupings from the vendor service and opens an editor for the one
' selected. Load binds the list. The Edit button, a double-click and the Enter key all run the
' same edit handler. That handler passes this form's Mode and the selected row's tab id and name
' to the edit form. Every failure goes to HandleException along with the form caption.
Imports Wic.Windows.Common
Imports Wic.Common
Imports Wic.ServiceAgents

Public Class frmMaintainEventFollowupGroupings
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mResourceManager As New ResourceManager()
    ''' <summary>
    ''' Only stored here and copied onto each edit form this one opens.
    ''' </summary>
    Private mMode As FormModeTypeEnum

    Public Sub New(ByVal icon As Icon)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Icon = icon

    End Sub

    Property Mode() As FormModeTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal value As FormModeTypeEnum)
            mMode = value
        End Set
    End Property

    Private Sub frmMaintainGroupings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Initialize HelpProvider
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "29000")

            Dim ds As DataSet = Wic.ServiceAgents.Instance.VendorServicesAgent.GetEventLogSubTabs
            ' If the table is missing or empty, the list stays unbound. Its SelectedIndex then
            ' stays -1, so Edit reports the selection message.
            If ds.Tables.Contains("EventLogSubTab") _
                    AndAlso ds.Tables("EventLogSubTab").Rows.Count > 0 Then
                lstGroupings.DataSource = ds.Tables("EventLogSubTab")
                DBUtil.SetColumnText(dgvGroupings)
                lstGroupings.DisplayMember = "NAME"
                lstGroupings.ValueMember = "TABID"
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Runs on success and on failure, so the wait cursor never stays set.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        Try
            Me.Cursor = Cursors.WaitCursor

            If lstGroupings.SelectedIndex <> -1 Then
                Dim edit As New frmMaintainEventFollowupGroupings_Edit(Me.Icon)
                edit.Mode = Mode
                Dim drv As DataRowView = TryCast(lstGroupings.SelectedItem, DataRowView)
                ' A DBNull in either column makes the conversion throw, and the Catch below
                ' reports that error.
                edit.Initialize(Convert.ToInt32(drv("tabid")), CType(drv("Name"), String))
                ' The edit form is disposed as soon as Initialize returns.
                edit.Dispose()
            Else
                ' Throwing sends this message through the same HandleException call as every other
                ' failure.
                Throw New Exception("A " & GroupBox1.Text & " must be selected before the Event/Follow-up Grouping can be edited.")
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub lstGroupings_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstGroupings.DoubleClick
        ' The handler ignores sender, so passing the list instead of the button is harmless.
        btnEdit_Click(sender, e)
    End Sub

    Private Sub lstGroupings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstGroupings.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnEdit_Click(sender, e)
        End If
    End Sub

End Class
