' A Windows Forms dialog that shows or collects the serial numbers of compliance buy checks, plus
' an issue date, for a follow-up activity or a vendor event. The caller sets FollowupActivity,
' ParentId, IsEvent and ProgramMode before the form loads. Load then creates the translator and
' calls SetControls, which binds a one-column table to the grid. In View mode the checks come from
' the vendor service and the grid is read-only; in Add mode new rows and digit-only typing are
' allowed. OK runs Verify, packs every row into a list item, saves it through the service and
' keeps the returned activity on the form.
Imports System.Windows.Forms
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Windows.Common

Public Class frmComplianceBuyCheckList

#Region "Constants"

    Private Const Title As String = "Compliance Buy Benefits"
    Private Const CloseCaption As String = "Close"
    ''' <summary>
    ''' Held as text and converted with CDbl when compared with the character code of a key press,
    ''' so 13 matches the Enter key.
    ''' </summary>
    Private Const EnterKey As String = "13"
    ''' <summary>
    ''' The table name must equal the table style's MappingName, or the grid will not apply the
    ''' column style to the bound view.
    ''' </summary>
    Private Const TableMappingName As String = "ComplianceBuyListChecks"
    Private Const CheckColumnName As String = "SerialNo"
    Private Const CheckColumnHeading As String = "Check#"
    Private Const CheckColumnWidth As Integer = 180

#End Region

#Region "Private Data"

    ''' <summary>
    ''' In View mode its id selects the list to load. On save it supplies the update code and vendor
    ''' id when the parent is not an event, and it receives the saved result.
    ''' </summary>
    Private mFollowupActivity As FollowupActivity              ' required
    Private mParentId As Integer                ' required
    Private mIsEvent As Boolean                 ' required
    Private mProgramMode As FormModeTypeEnum
    Private mTranslator As Translator
    Private mDataTable As DataTable = New DataTable(TableMappingName)

#End Region

#Region "Constructor"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "Public Properties"

    Public Property FollowupActivity() As FollowupActivity
        Get
            Return mFollowupActivity
        End Get
        Set(ByVal Value As FollowupActivity)
            mFollowupActivity = Value
        End Set
    End Property

    Public Property ParentId() As Integer
        Get
            Return mParentId
        End Get
        Set(ByVal Value As Integer)
            mParentId = Value
        End Set
    End Property

    Public Property IsEvent() As Boolean
        Get
            Return mIsEvent
        End Get
        Set(ByVal Value As Boolean)
            mIsEvent = Value
        End Set
    End Property

    Public Property ProgramMode() As FormModeTypeEnum
        Get
            Return mProgramMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mProgramMode = Value
        End Set
    End Property

#End Region

#Region "Private Procedures"

    ''' <summary>
    ''' Must run after mTranslator is created, as the Load handler does, because the View path
    ''' translates the service reply with it.
    ''' </summary>
    Public Sub SetControls()

        Dim tableStyle As DataGridTableStyle = New DataGridTableStyle
        Try
            ' Create the check column, mapped to ComplianceBuyListChecks
            mDataTable.Columns.Add(New DataColumn(CheckColumnName, System.Type.GetType("System.String")))

            If (mProgramMode = FormModeTypeEnum.View) Then

                ' bind the check list to the data grid
                Dim listItem As New ComplianceBuyListItem
                ' The service returns XML, and the translator fills listItem from it.
                mTranslator.fromXML(ServiceAgents.ServiceInstance.VendorServices.GetComplianceBuyList(mFollowupActivity.FollowUpActivityId), listItem)
                Dim row As DataRow
                ' When the list has no checks, the grid is left empty and no row is added.
                If Not (listItem.Checks Is Nothing) Then
                    For Each check As ComplianceBuyListCheck In listItem.Checks
                        row = mDataTable.NewRow
                        row(0) = check.SerialNumber
                        mDataTable.Rows.Add(row)
                    Next
                End If
                ' Setup the view form
                btnOK.Visible = False
                btnCancel.Text = CloseCaption
            End If

            tableStyle.MappingName = TableMappingName
            ' Turn off RowHeaders
            tableStyle.RowHeadersVisible = False
            ' Editing is blocked only in View mode. Add mode and any other mode stay editable.
            tableStyle.ReadOnly = (mProgramMode = FormModeTypeEnum.View)
            dgdComplianceBuyChecks.AllowNavigation = False

            ' Add the check column
            WIC.Windows.Common.GuiUtils.AddTextboxColumnToTableStyle(tableStyle, CheckColumnName, CheckColumnHeading, CheckColumnWidth, 8, HorizontalAlignment.Left)

            ' Assign the table style to the grid control
            dgdComplianceBuyChecks.TableStyles.Add(tableStyle)

            ' Link the table to the grid control

            mDataTable.DefaultView.AllowNew = (mProgramMode = FormModeTypeEnum.Add)
            ' The grid is bound to DefaultView, so the AllowNew setting above decides whether the
            ' grid shows a blank line for entering a new check.
            dgdComplianceBuyChecks.DataSource = mDataTable.DefaultView

            If (mProgramMode = FormModeTypeEnum.Add) Then
                ' Column style 0 is the single text column added above. Its TextBox receives the
                ' keystrokes typed into a cell.
                Dim textColumns As DataGridTextBoxColumn = tableStyle.GridColumnStyles(0)
                If Not textColumns Is Nothing Then
                    AddHandler textColumns.TextBox.KeyPress, AddressOf dgdComplianceBuyChecks_KeyPress
                End If

                uccIssueDate.Value = Today.Date
            End If

        Catch ex As System.Exception
            ' The rethrown exception reaches the Load handler, which reports it through
            ' HandleException.
            Throw ex
        Finally
            tableStyle = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Gathers every failed rule instead of stopping at the first one, then throws
    ''' FormVerificationException from Finally. This lets btnOk_Click abort before saving and report
    ''' all problems at once. An unexpected error during the checks is recorded as one more rule
    ''' rather than propagated.
    ''' </summary>
    Private Sub Verify()

        Dim ruleList As Rules = New Rules
        Dim rm As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
        Try
            ClearHalo()
            If (uccIssueDate.Value Is System.DBNull.Value) Then
                ruleList.Add(Rule.LevelTypeEnum.Standard, rm.GetString(10032).Replace("{Control Label}", "Issue Date"), "", "IssueDate")
            End If
            ' A count of 1 or less is treated as no checks entered, on the basis that the blank
            ' new-row line is counted. For example, one typed check gives 2 and passes this test.
            If (dgdComplianceBuyChecks.VisibleRowCount <= 1) Then
                ruleList.Add(Rule.LevelTypeEnum.Standard, rm.GetString(10032).Replace("{Control Label}", Title), "", "CBChecks")
            Else
                ' Only the first cell is tested. Blank cells in later rows pass and are saved as
                ' empty serial numbers.
                If dgdComplianceBuyChecks(0, 0) Is System.DBNull.Value Then
                    ruleList.Add(Rule.LevelTypeEnum.Standard, rm.GetString(10032).Replace("{Control Label}", Title), "", "CBChecks")
                End If
            End If
        Catch ex As System.Exception
            ruleList.Add(Rule.LevelTypeEnum.Standard, ex.Message, "", "")
        Finally
            rm = Nothing
            ' Runs after any caught error, so both rule failures and exceptions end as a single
            ' verification exception.
            If ruleList.Count > 0 Then
                Throw New FormVerificationException(ruleList)
            End If
        End Try

    End Sub

#End Region

#Region "Event Procedures"

    Private Sub frmComplianceBuyCheckList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        ' The help file is located relative to the application's base directory, one folder up,
        ' under help.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
        Try
            Text = Title
            mTranslator = New Translator
            SetControls()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Try

            Verify()

            Dim listItem As New ComplianceBuyListItem
            Dim xmlStr As String = String.Empty
            Dim parentEvent As New VendorEvent

            ' For an event, the update code and vendor id come from the event fetched by ParentId.
            ' Otherwise they come from the follow-up activity supplied by the caller.
            If mIsEvent Then
                mTranslator.fromXML(ServiceAgents.ServiceInstance.VendorServices.GetEvent(mParentId), parentEvent)
                listItem.UpdateRecordCode = parentEvent.UpdateRecordCode
                listItem.VendorId = parentEvent.VendorId
            Else
                listItem.UpdateRecordCode = mFollowupActivity.UpdateRecordCode
                listItem.VendorId = mFollowupActivity.VendorId
            End If
            listItem.Checks = New ComplianceBuyListChecks
            ' Every row of the bound list is saved; the grid's blank new-row line is not in it. For
            ' example, three entered checks save rows 0 to 2.
            For rowindex As Integer = 0 To mDataTable.DefaultView.Count - 1
                Dim listCheck As New ComplianceBuyListCheck
                ' A DBNull cell becomes an empty string, because CStr cannot convert DBNull.
                listCheck.SerialNumber = If(dgdComplianceBuyChecks(rowindex, 0) Is System.DBNull.Value, String.Empty, CStr(dgdComplianceBuyChecks(rowindex, 0)))
                If mIsEvent Then
                    listCheck.UpdateRecordCode = parentEvent.UpdateRecordCode
                Else
                    listCheck.UpdateRecordCode = mFollowupActivity.UpdateRecordCode
                End If

                listItem.Checks.Add(listCheck)
            Next

            mTranslator.toXML(listItem, xmlStr)
            Dim savedActivity As New FollowupActivity
            ' The issue date, parent id, event flag and the checks' XML are saved together. The
            ' reply is XML for the saved follow-up activity.
            mTranslator.fromXML(ServiceAgents.ServiceInstance.VendorServices.SaveComplianceBuyList(uccIssueDate.Value, mParentId, mIsEvent, xmlStr), savedActivity)

            ' For an event, the saved activity replaces the form's activity. Otherwise it is
            ' appended as a child, and the child collection is created on first use.
            If mIsEvent Then
                mFollowupActivity = savedActivity
            Else
                If mFollowupActivity.FollowupActivities Is Nothing Then
                    mFollowupActivity.FollowupActivities = New FollowupActivities
                End If
                mFollowupActivity.FollowupActivities.Add(savedActivity)
            End If
            ' Setting DialogResult closes a modally shown dialog and reports OK to the caller.
            ' When an error occurs, this line is skipped and the form stays open.
            DialogResult = DialogResult.OK

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub dgdComplianceBuyChecks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Cursor = Cursors.WaitCursor
        Try

            ' Asc gives the character code, which the numeric test checks.
            Dim keyCode As Integer = Asc(e.KeyChar)

            If WIC.Common.Utilities.IsNumericCharacter(keyCode) Then
                e.Handled = False
            Else
                ' Marking the key handled discards it, so non-numeric characters never reach the
                ' cell.
                e.Handled = True
            End If

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmComplianceBuyCheckList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        ' Pressing Enter, when it reaches the form, runs the same verify-and-save path as the OK
        ' button.
        If (Asc(e.KeyChar) = CDbl(EnterKey)) Then
            btnOk_Click(sender, e)
        End If

    End Sub

#End Region

End Class
