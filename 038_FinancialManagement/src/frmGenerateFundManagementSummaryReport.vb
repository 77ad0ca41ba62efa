' Collects the parameters for a fund management summary report: a federal fiscal year, a natural
' account and an output destination, which callers read through the read-only properties once the
' dialog returns OK. On load the account list is fetched from the financial service and the year
' spinner is limited to the current and prior fiscal year. OK runs Verify first, so DialogResult
' is set only when an account has been chosen.
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text

Imports DRALENIA
Imports DRALENIA.BPDS

Imports WIC.Common
Imports WIC.Reporting
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents
Imports WIC.FinancialManagement

Partial Public Class frmGenerateFundManagementSummaryReport

#Region " Windows Form Designer generated code "

	Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub New( _
        ByVal caption As String _
        )

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Set after InitializeComponent so the caller's caption replaces the designer's text.
        Me.Text = caption

    End Sub

#End Region

#Region "Private Member Variables"
#End Region


#Region "Public Properties"

    Public ReadOnly Property SelectedFiscalYear() As String
        Get
            Return Convert.ToString(Me.nudFederalFiscalYear.Value)
        End Get
    End Property


    Public ReadOnly Property ReportDestination() As WIC.Reporting.OutputDestination
        Get
            Return Me.CtlReportDestination.OutputDestination
        End Get
    End Property


    Public ReadOnly Property SelectedNaturalAccountCode() As Integer
        Get
            ' With no selection SelectedValue is Nothing, which CType turns into 0, so callers
            ' should rely on Verify having passed.
            Return CType(Me.cboNaturalAccount.SelectedValue, Integer)
        End Get
    End Property


    Public ReadOnly Property SelectedNaturalAccountName() As String
        Get
            ' Holds the combined "code - name" text built in LoadNaturalAccounts, not the bare
            ' account name.
            Return Me.cboNaturalAccount.Text
        End Get
    End Property
#End Region


#Region "Private Methods"

    ''' <summary>
    ''' Gathers every problem as a rule and throws them together from Finally, so an unexpected
    ''' error surfaces as the same FormVerificationException as a failed check.
    ''' </summary>
    Private Sub Verify()
        Dim r As New BPDS.Rules
        Dim Resources As New WIC.Common.ResourceManager

        Try

            Me.ClearHalo()

            ' An index of -1 is the state LoadNaturalAccounts leaves the combo in, so the user
            ' must pick an account explicitly.
            If (Me.cboNaturalAccount.SelectedIndex = -1) Then
                r.Add( _
                    New BPDS.Rule( _
                        BPDS.Rule.LevelTypeEnum.Warning, _
                        Resources.GetString(10041D).Replace( _
                            "{Control Label}", _
                            lblNaturalAccount.Text _
                            ), _
                        , _
                        CType(Me.cboNaturalAccount.Tag, String)))
            End If

        Catch ex As Exception
            r.Add(BPDS.Rule.LevelTypeEnum.Exception, ex.Message, "", "")
        Finally
            If r.Count > 0 Then Throw New BPDS.FormVerificationException(r)
        End Try
    End Sub


    ''' <summary>
    ''' Translates the service's XML into a NaturalAccounts collection, sorts it by numeric code,
    ''' then rewrites each name as "code - name" for display while the code stays the bound value;
    ''' e.g. code 123 with name Food shows as "123 - Food".
    ''' </summary>
    Private Sub LoadNaturalAccounts()
        Dim objNaturalAccounts As New WIC.FinancialManagement.NaturalAccounts
        Dim objNaturalAccount As WIC.FinancialManagement.NaturalAccount
        Dim sbName As StringBuilder
        Dim tr As New BPDS.DataAccess.Translator

        Try

            tr.fromXML(ServiceInstance.FinancialServices.GetAllNaturalAccounts(), CType(objNaturalAccounts, BPDS.BusinessObjectCollection))

            ' An empty result leaves the combo unbound, so Verify rejects OK until accounts exist.
            If objNaturalAccounts.Count > 0 Then

                'Sort on the 9-digit code prior to formatting in order to prevent numbers being sorted as 
                '2/4-digit codes being sorted as strings.
                objNaturalAccounts.Sort("NaturalAccountCode", BPDS.DataAccess.SortDirection.Ascending)

                For Each objNaturalAccount In objNaturalAccounts
                    sbName = New StringBuilder
                    With sbName
                        .Append(objNaturalAccount.NaturalAccountCode)
                        .Append(" - ")
                        .Append(objNaturalAccount.NaturalAccountName)
                    End With
                    objNaturalAccount.NaturalAccountName = sbName.ToString()
                Next

                sbName = Nothing

                With cboNaturalAccount
                    ' A fresh BindingContext keeps this combo's position independent of any other
                    ' control bound to the same list.
                    .BindingContext = New BindingContext
                    .DataSource = objNaturalAccounts
                    .ValueMember = "NaturalAccountCode"
                    .DisplayMember = "NaturalAccountName"
                End With

                ' Binding selects the first item automatically; resetting to -1 stops an account
                ' from being submitted by default.
                cboNaturalAccount.SelectedIndex = -1

            End If

            objNaturalAccounts = Nothing

            tr = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region


#Region "Event Handlers"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            ' A failed check throws before DialogResult is set, so HandleException reports it and
            ' the form stays open.
            Verify()

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try

            Dispose()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmGenerateFundManagementSummaryReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.HelpProvider1.HelpNamespace = WIC.Common.HelpIntegration.GetHelpPath( _
        WIC.Common.HelpIntegration.MainExecutableEnum.WICWin, _
        WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal)

        Dim tr As New BPDS.DataAccess.Translator
        Dim currentFiscalYear As Integer = 0

        Try

            ' Load errors are reported, but the form still opens with whatever was loaded.
            LoadNaturalAccounts()

            'Set the maximum fiscal year based on the current fiscal year.
            currentFiscalYear = WIC.Common.Utilities.GetCurrentFiscalYear()

            ' When no positive fiscal year is returned the spinner keeps its designer limits;
            ' otherwise a current year of 2024 gives a range of 2023 to 2024 with 2023 selected.
            If currentFiscalYear > 0 Then
                'Do not allow reports of future fiscal yars.
                Me.nudFederalFiscalYear.Minimum = CType(currentFiscalYear - 1, Decimal)
                Me.nudFederalFiscalYear.Maximum = CType(currentFiscalYear, Decimal)
                'Default to the prior year as most reports are run in October.
                Me.nudFederalFiscalYear.Value = Me.nudFederalFiscalYear.Minimum
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            tr = Nothing
        End Try

    End Sub
#End Region

End Class
