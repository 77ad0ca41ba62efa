' Collects the options for a supplier rebate report and hands them back to the caller through
' read-only properties once OK succeeds. On load it fills the month list, picks the combined
' checks-and-EBT option, and binds the supplier list. The supplier list comes from the financial
' service as XML, which is translated into a rebate supplier collection. The checks/EBT option
' group is visible only when the form is built with isEbt set to True. OK runs Verify first and
' sets DialogResult to OK only if no rule fails.
#Region " Imports "

Imports System.Data.SqlClient
Imports System.Windows.Forms.Control
Imports WIC.Windows.Reporting
Imports WIC.BusinessObjects
Imports WIC.DataAccess
Imports DRALENIA.BPDS.DataAccess
Imports System.IO
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.FinancialManagement
Imports WIC.ServiceAgents
Imports WIC.Common.HelpIntegration
Imports WIC.Common.HelpIntegration.MainExecutableEnum
Imports WIC.Common.HelpIntegration.MainExecutableModeEnum
Imports WIC.Reporting


#End Region

Public Class frmGenerateSupplierRebateReport
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " New "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Me.New runs InitializeComponent first, so mIsEbt is already set when Load reads it to show
    ''' or hide grpOptions.
    ''' </summary>
    Public Sub New(ByVal isEbt As Boolean)
        Me.New()
        mIsEbt = isEbt
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Returns a label only for the two exclusive choices, so the combined choice (the default from
    ''' Load) yields an empty string.
    ''' </summary>
    Public ReadOnly Property ChecksEbtOnlyText() As String
        Get
            If radChecks.Checked Then
                Return "Checks Only"
            ElseIf radEbt.Checked Then
                Return "EBT Only"
            End If

            Return String.Empty
        End Get
    End Property

    ''' <summary>
    ''' Both IncludeChecks and IncludeEbt are True when neither exclusive radio is checked, which is
    ''' the state Load leaves even when grpOptions is hidden.
    ''' </summary>
    Public ReadOnly Property IncludeChecks() As Boolean
        Get
            Return Not radEbt.Checked
        End Get
    End Property

    Public ReadOnly Property IncludeEbt() As Boolean
        Get
            Return Not radChecks.Checked
        End Get
    End Property

    Public ReadOnly Property MonthOf() As String
        Get
            Return cboMonthOf.Text.Trim
        End Get
    End Property

    Public ReadOnly Property ReportDestination() As WIC.Reporting.OutputDestination
        Get
            If rdoSaveAsPDF.Checked Then
                Return OutputDestination.File
            ElseIf rdoSendToPrinter.Checked Then
                Return OutputDestination.Printer
            ElseIf rdoExportasExcel.Checked Then
                Return OutputDestination.SpreadSheet
            Else
                ' Display on Screen falls through to here, so it maps to the viewer.
                Return OutputDestination.Viewer
            End If

        End Get
    End Property

    ''' <summary>
    ''' Reads the SupplierId member of the bound item that is selected in cboSupplier.
    ''' </summary>
    Public ReadOnly Property SupplierID() As Integer
        Get
            Return cboSupplier.SelectedValue
        End Get
    End Property

#End Region

#Region " Methods "


    ''' <summary>
    ''' Starts at the current month and steps back one month per pass, giving 13 entries. Month 3 is
    ''' padded to "03" and becomes "03/" plus the year, so the last entry is the same month one year
    ''' earlier.
    ''' </summary>
    Private Sub LoadMonthOf()
        Dim mDate As DateTime = Today.Date
        For i As Integer = 1 To 13
            cboMonthOf.Items.Add(mDate.Month.ToString.PadLeft(2, "0"c) & "/" & mDate.Year.ToString)
            mDate = mDate.AddMonths(-1)
        Next
    End Sub

    Private Sub LoadSupplier()
        Dim mRebateSuppliersCol As New RebateSuppliers
        Dim mTranslator As New Translator
        Try
            ' Fills mRebateSuppliersCol from the XML the service returns.
            mTranslator.fromXML(ServiceInstance.FinancialServices().GetAllRebateSuppliers, CType(mRebateSuppliersCol, BusinessObjectCollection))

            If mRebateSuppliersCol.Count > 0 Then
                With cboSupplier
                    ' A fresh BindingContext gives the combo its own currency manager for this
                    ' collection.
                    .BindingContext = New BindingContext
                    .DataSource = mRebateSuppliersCol
                    .ValueMember = "SupplierId"
                    .DisplayMember = "SupplierName"
                End With
                ' Clearing the selection after binding leaves no supplier chosen, so Verify
                ' requires the user to pick one.
                cboSupplier.SelectedIndex = -1
            End If

        Catch ex As Exception
            Throw ex
        Finally
            mRebateSuppliersCol = Nothing
            mTranslator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds a list of failed rules and throws it as one FormVerificationException from Finally.
    ''' Any unexpected exception is also turned into a rule, so callers only ever see that exception
    ''' type. ClearHalo runs first so earlier highlights do not linger.
    ''' </summary>
    Private Sub Verify()
        Dim mResourceManager As New WIC.Common.ResourceManager
        Dim mRules As New Rules
        Try
            mRules.Clear()
            ClearHalo()

            If cboMonthOf.SelectedIndex = -1 Then
                mRules.Add(Rule.LevelTypeEnum.Error, "A selection is required for the Month of.", "", cboMonthOf.Tag)
            End If

            ' A disabled supplier combo is exempt from the selection rule.
            If cboSupplier.Enabled And cboSupplier.SelectedIndex = -1 Then
                mRules.Add(Rule.LevelTypeEnum.Error, "A selection is required for the Supplier.", "", cboSupplier.Tag)
            End If

        Catch ex As Exception
            mRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            mResourceManager = Nothing
            If mRules.Count > 0 Then
                Throw New FormVerificationException(mRules)
            End If
        End Try
    End Sub

#End Region

#Region " Control Events "

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmGenerateSupplierRebateReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(FinancialProcessing, Help)
        Try
            grpOptions.Visible = mIsEbt
            radChecksAndEbt.Checked = True
            LoadMonthOf()
            LoadSupplier()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Dim mFilters As New Filters

        Try
            ' If Verify throws, DialogResult is never set and the error goes to HandleException.
            Verify()
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mFilters = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region " Variables "
    ''' <summary>
    ''' Set only by the Boolean constructor and read in Load.
    ''' </summary>
    Private mIsEbt As Boolean = False
#End Region


    Private mMonthOf As String

    Private mSupplierID As Integer
    Private Const DebugOnly As String = " (Debug Only)"
End Class
