' Shows one accounting period's number, name and start and end dates, and lets the user change
' only whether it is open for adjustment. The caller must set AccountingPeriod, and IsEditMode,
' before the form loads, because Load reads the period straight away. On OK, the checkbox value is
' written into the period and verified. The period is then turned into XML, saved through the
' financial service, and refreshed from the XML the service returns. When IsEditMode is false, the
' form is read-only and offers only a Close button.
Option Strict On
Option Explicit On 

Imports WIC.FinancialManagement
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents.ServiceInstance
Imports Wic.Common
Imports Wic.ServiceAgents
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common.HelpIntegration

Partial Public Class frmUpdateAccountingSchedule

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ' PROPERTIES
    Public Property IsEditMode() As Boolean
        Get
            Return mIsEditMode
        End Get
        Set(ByVal Value As Boolean)
            mIsEditMode = Value
        End Set
    End Property
    Public Property AccountingPeriod() As WIC.FinancialManagement.AccountingPeriod
        Get
            Return mAccountingPeriod

        End Get
        Set(ByVal Value As WIC.FinancialManagement.AccountingPeriod)
            mAccountingPeriod = Value
        End Set
    End Property
    Private mIsEditMode As Boolean
    Private mAccountingPeriod As WIC.FinancialManagement.AccountingPeriod
    ''' <summary>
    ''' The same Translator does both halves of the save round trip, object to XML and XML back to
    ''' object.
    ''' </summary>
    Private Translator As New Translator() ' Translate business object to/from XML

#Region "OK button"
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Dim xmlString As String = String.Empty
        Me.Cursor = Cursors.WaitCursor

        Try
            ' The checkbox is the only value this form writes back; every other field is shown as
            ' a label.
            AccountingPeriod.IsAcocuntingPeriodOpen = (chkOpenForAdjustment.Checked)
            ' Verify if the data is valid
            AccountingPeriod.Verify()
            ' Step 1 - Translate Business Object to XML
            Translator.toXML(CType(AccountingPeriod, DRALENIA.BPDS.BusinessObject), xmlString)
            ' Step 2 - Save to database & retrieve saved version from database
            Translator.fromXML(FinancialServices().SaveAccountingPeriod(xmlString), CType(AccountingPeriod, DRALENIA.BPDS.BusinessObject))
            ' This line is reached only when all steps succeed, so a failure leaves the dialog
            ' open with its result unset.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region
#Region "Cancel button"

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Try
            ' Disposing closes the form without setting DialogResult to OK, so the caller's period
            ' is left unsaved.
            Me.Dispose()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region
#Region "Close button"
    Private Const CloseCaption As String = "Close"
#End Region
#Region "Form Load/ Form Closing EVent"
    Private Sub frmUpdateAccountingSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' The help file path is the application's base directory followed by the path returned for
        ' the financial management executable.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(MainExecutableEnum.WICFinancialManagement, MainExecutableModeEnum.Unspecified)

        Try
            lblPeriodValue.Text = CStr(AccountingPeriod.AccountingPeriodValue)
            lblPeriodNameValue.Text = AccountingPeriod.AccountingPeriodDescription
            lblEndDateValue.Text = CStr(AccountingPeriod.EndDate)
            lblSTartDateValue.Text = CStr(AccountingPeriod.StartDate)
            chkOpenForAdjustment.Checked = CType(AccountingPeriod.IsAcocuntingPeriodOpen, Boolean)

            ' the form is always opened in Edit mode, so we have to see if the user has the permission to update the form
            If IsEditMode Then
                btnOK.Visible = True
                btnCancel.Visible = True
            Else
                ' User does not have permission to update. Hence close button should be shown
                btnOK.Visible = False
                btnCancel.Visible = True
                ' In read-only mode the Cancel button is relabelled as Close and dismisses the
                ' form.
                btnCancel.Text = CloseCaption
                chkOpenForAdjustment.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs)

        Try
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmUpdateAccountingSchedule_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Clearing Translator here means it must not be used after closing begins.
        Translator = Nothing
    End Sub

#End Region

End Class
