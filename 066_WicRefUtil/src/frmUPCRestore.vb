' Lists the saved versions of the authorized UPC data, as dates read from the food instrument
' service, and asks the service to restore the one picked. The dialog closes with OK only after a
' confirmed restore whose reply passed the error check. If the restore fails, DialogResult is
' never set and the dialog stays open.
#Region "Imports"

Imports WIC.Common
Imports DRALENIA.BPDS.Windows.Forms

#End Region

''' <summary>
''' Lists the times the authorized UPC data was saved before an import, newest first, and restores
''' the chosen version. DialogResult is OK once the data was restored.
''' </summary>
Public Class frmUPCRestore
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constructor"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Declarations"

    Private mResourceManager As New ResourceManager
    Private Const FormTitle As String = "Restore Previous UPC Data"

#End Region

#Region "Form Event Procedures"

    Private Sub frmUPCRestore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"
        Try
            Text = FormTitle
            Me.Icon = mResourceManager.GetIcon(4127D)
            Dim versions As DataSet = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().GetEbtAuthorizedUpcHistoryDates()
            lstVersions.Items.Clear()
            ' A missing dataset, or one with no tables, yields an empty list. Only the first
            ' column of the first table is read, in the order returned, and null dates are
            ' skipped.
            If versions IsNot Nothing AndAlso versions.Tables.Count > 0 Then
                For Each row As DataRow In versions.Tables(0).Rows
                    If Not IsDBNull(row(0)) Then lstVersions.Items.Add(CDate(row(0)))
                Next
            End If
            If lstVersions.Items.Count > 0 Then
                ' The first date is preselected. OK stays disabled when there is nothing to
                ' restore.
                lstVersions.SelectedIndex = 0
            End If
            btnOK.Enabled = lstVersions.Items.Count > 0
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Control Event Procedures"

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Try
            ' With nothing selected there is nothing to restore, so the handler returns silently.
            If lstVersions.SelectedIndex = -1 Then Exit Sub
            Dim restoreDate As Date = CDate(lstVersions.SelectedItem)
            ' DefaultButton2 makes No the default answer, so pressing Enter does not replace the
            ' data.
            If MsgBox("The UPC data will be replaced by the version saved on " & restoreDate.ToString() & ". Continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
            Dim xml As String = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().RestoreNationalUPCFile(restoreDate)
            ' An empty reply counts as success. Otherwise CheckForException raises any error the
            ' reply carries, which skips the OK result below.
            If Not String.IsNullOrEmpty(xml) Then
                Dim dsTranslator As New DataSetTranslator
                dsTranslator.CheckForException(xml)
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub lstVersions_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstVersions.DoubleClick
        ' Double clicking an item runs the same confirmation and restore as the OK button.
        If lstVersions.SelectedIndex >= 0 Then btnOK.PerformClick()
    End Sub

#End Region

End Class
