' Lists the alert messages that give the reasons a participant must see the CPA, in a DataGrid
' with one column and no headers. The caller sets Alerts before showing the form. Load chooses a
' help file by application mode, sets the caption, installs the table style, and then binds the
' alerts and selects the first row. A mouse-up on a column header sorts the grid through
' GuiUtils.SortDataGrid, using the sort column and direction that the form keeps in its fields.
Imports System.IO
Imports System.Data
Imports WIC.Participant
Imports DRALENIA.BPDS

''' ----------------------------------------------------------------------------
''' <summary>
'''     Shows the reasons the participant needs to see the CPA
''' </summary>
''' ----------------------------------------------------------------------------
Public Class frmCpaReview

#Region "Class Member Declarations "

    ''' <summary>
    ''' Alerts to display; Load reads it once, so it must be set before the form loads.
    ''' </summary>
    Private mAlerts As Alerts
    ''' <summary>
    ''' Sort state passed to the sort helper on each header click; it starts at its default value.
    ''' </summary>
    Private mSortDirection As DataAccess.SortDirection
    Private mSortColumn As String
    ''' <summary>
    ''' Must match the list name the grid gives the bound Alerts, or the grid ignores the table
    ''' style and shows default columns.
    ''' </summary>
    Private Const MappingTableName As String = "Alerts"
    Private Const MappingColumnName As String = "MessageText"
    ''' <summary>
    ''' Width in pixels of the only column.
    ''' </summary>
    Private Const ColumnWidth As Integer = 800
    Private Const FormCaption As String = "CPA Review"

#End Region

#Region "Properties "

''' <summary>
'''     Use this property to set the alerts shown on the form
''' </summary>
''' <value>Participant.Alerts</value>
Public Property Alerts() As Alerts
    Get
        Return mAlerts
    End Get
    Set(ByVal Value As Alerts)
        mAlerts = Value
    End Set

End Property


#End Region

#Region "Event Handlers "

Private Sub BindAlertsToGrid()
    Dim alertListStyle As New DataGridTableStyle

    ' Bind Data to grid
    alertListStyle.RowHeadersVisible = False
    alertListStyle.ColumnHeadersVisible = False
    alertListStyle.MappingName = MappingTableName
    Common.GuiUtils.AddColumnToTableStyle(alertListStyle, _
                                          MappingColumnName, _
                                          String.Empty, _
                                          ColumnWidth, _
                                          "", _
                                          HorizontalAlignment.Left, _
                                          False)
    ' The style is added before Load sets DataSource, so the grid lays out the alerts with it from
    ' the first binding.
    dgCpaReviewList.TableStyles.Add(alertListStyle)

    dgCpaReviewList.AllowSorting = True
    dgCpaReviewList.AllowNavigation = False
End Sub

Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Try
        Me.Close()
    Catch ex As Exception
        HandleException(ex, Me.Text)
    End Try
End Sub

''' <summary>
'''   TFS 15502 Fixed long file name display problem for Help
''' </summary>
Private Sub frmCpaReview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.Cursor = Cursors.WaitCursor
    ' Each mode points help at a different help path; any other mode leaves HelpNamespace as the
    ' designer set it.
    If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.UserCreation Then
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Clinic, WIC.Common.HelpIntegration.MainExecutableModeEnum.CPA)
    ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.PhoneCall Then
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Clinic, WIC.Common.HelpIntegration.MainExecutableModeEnum.CERT)
    ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Infrastructure Then
  Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Clinic, WIC.Common.HelpIntegration.MainExecutableModeEnum.System)
End If

    Try
        Me.Text = FormCaption
        BindAlertsToGrid()

        dgCpaReviewList.DataSource = Me.Alerts
        ' Highlights the first alert row after binding.
        dgCpaReviewList.Select(0)

    Catch ex As Exception
        HandleException(ex, Me.Text)
    Finally
        Me.Cursor = Cursors.Default
    End Try

End Sub

Private Sub SelectRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgCpaReviewList.MouseUp
    Dim p As Point

    Me.Cursor = Cursors.WaitCursor

    p = New Point(e.X, e.Y)

    Try
        Dim myHitTest As System.Windows.Forms.DataGrid.HitTestInfo = CType(sender, System.Windows.Forms.DataGrid).HitTest(p)
        ' Clicks on cells or elsewhere are ignored; only a column header starts a sort, keyed by
        ' that column's mapping name in the first table style.
        If myHitTest.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then
            Common.GuiUtils.SortDataGrid(dgCpaReviewList, _
                                  CType(dgCpaReviewList.TableStyles(0), DataGridTableStyle).GridColumnStyles(myHitTest.Column).MappingName, _
                                  mSortColumn, _
                                  mSortDirection)
        End If

    Catch ex As Exception
        HandleException(ex, Me.Text)
    Finally
        p = New Point
        Me.Cursor = Cursors.Default
    End Try

End Sub

#End Region

#Region "Methods "

#End Region

End Class
