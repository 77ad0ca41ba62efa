' Provides the contract approval step of a vendor wizard. It shows a fiscal year and the contract
' start and end dates, validates them, and writes the dates back to the shared vendor object.
' OnSetControlValues fills the controls from mVendorInfo, Verify collects rule violations, and
' OnGetControlValues copies the dates into mVendorInfo.Vendor. In View mode the shown dates come
' from the vendor service, looked up by Id, so Id must be set first. Two fiscal year controls are
' kept in step by their change handlers.
Option Explicit On
Option Strict Off

Imports WIC.Windows.Vendor
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.XSD.ShareConstTableAdapters
Imports WIC.ServiceAgents
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Vendor


Namespace Global.WIC.Windows.Vendor

    Partial Public Class ctlContractApproval


#Region " Variable Declaration "

        ''' <summary>
        ''' Vendor key passed to GetAppWizardVendorInfo when the control shows a vendor in View
        ''' mode.
        ''' </summary>
        Private mId As String

#End Region


#Region " Constructor "

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call

        End Sub

#End Region


#Region " Properties "

#Region " Id - used for Update mode "

        Public Property Id() As String
            Get
                Return mId
            End Get
            Set(ByVal Value As String)
                mId = Value
            End Set
        End Property

#End Region

#End Region


#Region " Methods "

#Region " GetControlValues "

        ''' <summary>
        ''' Set the instance of AppVendor object to the values from the form controls.
        ''' </summary>
        ''' <remarks></remarks>
        Protected Overrides Sub OnGetControlValues()
            Try
                ' An empty date control yields DBNull, which is mapped to Nothing, the type's
                ' default. A cleared date is therefore written back as that default and does not
                ' keep the old value.
                If uccStartDate.Value IsNot DBNull.Value Then
                    mVendorInfo.Vendor.ContractStartDate = CDate(uccStartDate.Value)
                Else
                    mVendorInfo.Vendor.ContractStartDate = Nothing
                End If

                If uccEndDate.Value IsNot DBNull.Value Then
                    mVendorInfo.Vendor.ContractEndDate = CDate(uccEndDate.Value)
                Else
                    mVendorInfo.Vendor.ContractEndDate = Nothing
                End If

            Catch ex As Exception
                Throw ex
            End Try

        End Sub

#End Region

#Region " SetControlValues "

        ''' <summary>
        ''' Set the control values from the AppVendor data.
        ''' </summary>
        ''' <remarks></remarks>
        Protected Overrides Sub OnSetControlValues()
            Dim formMode As FormModeTypeEnum = mWizardMode

            ' -- set years based on current month
            With nudFiscalYear
                ' The Integer array is the Decimal bit layout (low, mid, high, flags), so with
                ' zero flags this is just the year as a Decimal. The spinner allows two years back
                ' to one year ahead, for example 2022 to 2025 in 2024.
                .Maximum = New Decimal(New Integer() {System.DateTime.Today.Year + 1, 0, 0, 0})
                .Minimum = New Decimal(New Integer() {System.DateTime.Today.Year - 2, 0, 0, 0})

                ' November and December belong to the next fiscal year, so in November 2024 the
                ' default is 2025, while in October 2024 it is 2024.
                If System.DateTime.Today.Month > 10 Then
                    umeFiscalYear.Value = System.DateTime.Today.Year + 1
                Else
                    umeFiscalYear.Value = System.DateTime.Today.Year
                End If
            End With

            If Not mVendorInfo Is Nothing AndAlso Not mVendorInfo.Vendor Is Nothing Then
                ' Comparing a Date to Nothing tests for the default date, so this branch runs only
                ' when a fiscal year start date is set. The shown year is then taken from the
                ' fiscal year end date.
                If Not mVendorInfo.Vendor.FiscalYearStartDate = Nothing Then
                    umeFiscalYear.Value = mVendorInfo.Vendor.FiscalYearEndDate.Year
                    uccStartDate.Value = DateTime.Today

                    ' Insert and Update start the contract today, while View shows the stored
                    ' contract fetched from the service.
                    Select Case formMode
                        Case FormModeTypeEnum.Update, FormModeTypeEnum.Insert
                            uccStartDate.Value = DateTime.Today

                        Case FormModeTypeEnum.View
                            Dim trans As New Translator
                            Dim vendor As New AppVendor

                            ' The service returns XML that Translator loads into a new AppVendor,
                            ' and mVendorInfo is left unchanged.
                            Dim data As String = ServiceInstance.VendorServices.GetAppWizardVendorInfo(Id)
                            trans.fromXML(data, DirectCast(vendor, BusinessObject))
                            uccStartDate.Value = vendor.ContractStartDate

                    End Select
                End If

                If Not mVendorInfo.Vendor.FiscalYearEndDate = Nothing Then

                    Select Case formMode
                        Case FormModeTypeEnum.Update, FormModeTypeEnum.Insert
                            ' New or updated contracts start with an end date of DateTime.MinValue
                            ' rather than a stored one.
                            uccEndDate.Value = DateTime.MinValue

                        Case FormModeTypeEnum.View
                            Dim trans As New Translator
                            Dim vendor As New AppVendor

                            ' The vendor is fetched again here, so View mode makes two service
                            ' calls when both fiscal dates are set.
                            Dim data As String = ServiceInstance.VendorServices.GetAppWizardVendorInfo(Id)
                            trans.fromXML(data, DirectCast(vendor, BusinessObject))
                            uccEndDate.Value = vendor.ContractEndDate
                    End Select
                End If
            End If

        End Sub

#End Region

#Region " Verify "

        ''' <summary>
        ''' Verify the values of the controls.
        ''' </summary>
        ''' <remarks>
        ''' </remarks>
        Public Overrides Sub Verify()

            ' -- setup data
            Dim resMgr As New WIC.Common.ResourceManager
            ' Each failed check adds an Error rule keyed by a field name, and no check stops the
            ' later ones.
            Dim rules As New Rules

            Try
                ' -- check required fields
                If umeFiscalYear.Value Is DBNull.Value Then _
                 rules.Add(Rule.LevelTypeEnum.Error, _
                 resMgr.GetString(10032D).Replace("{Control Label}", lblFiscalYear.Text), _
                  "", "FiscalYear")

                ' The same message template is reused for every required field, with its
                ' placeholder replaced by the field's label text.
                If uccStartDate.Value Is DBNull.Value Then _
                 rules.Add(Rule.LevelTypeEnum.Error, _
                 resMgr.GetString(10032D).Replace("{Control Label}", lblStartDate.Text), _
                  "", "StartDate")

                If uccEndDate.Value Is DBNull.Value Then _
                rules.Add(Rule.LevelTypeEnum.Error, _
                resMgr.GetString(10032D).Replace("{Control Label}", lblEndDate.Text), _
                 "", "EndDate")


                ' verify date range is 3 years
                If Not uccStartDate.Value Is DBNull.Value And Not uccEndDate.Value Is DBNull.Value Then
                    ' With Option Strict Off, the two Object values are compared late-bound.
                    If uccStartDate.Value > uccEndDate.Value Then
                        rules.Add(Rule.LevelTypeEnum.Error, resMgr.GetString(10316D), "", "StartDate")
                    End If

                    ' DateDiff by year counts calendar year boundaries, not full years. 31 Dec
                    ' 2024 to 1 Jan 2028 gives 4 and fails, while 1 Jan 2024 to 31 Dec 2027 gives
                    ' 3 and passes.
                    If DateDiff(DateInterval.Year, CDate(uccStartDate.Value), CDate(uccEndDate.Value)) > 3 Then
                        rules.Add(Rule.LevelTypeEnum.Error, resMgr.GetString(10317D), "", "StartDate")
                    End If

                    ' The start date must not be earlier than the contract start currently held in
                    ' mVendorInfo.Vendor.
                    If uccStartDate.Value < mVendorInfo.Vendor.ContractStartDate Then
                        rules.Add(Rule.LevelTypeEnum.Error, "Start Date must be greater than previous Contract's Start Date", "", "StartDate")
                    End If
                End If

            Catch ex As Exception
                ' Any unexpected error becomes one more rule, so callers see it as a verification
                ' failure.
                rules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")

            Finally
                resMgr = Nothing

                ' if there are any rules then throw a FormVerificationException
                If CType(rules, ArrayList).Count > 0 Then
                    ' Throwing from Finally reports all collected rules in a single exception,
                    ' after focusing this control.
                    Me.Focus()
                    Throw New FormVerificationException(rules)
                End If
                rules = Nothing
            End Try

        End Sub

#End Region

#Region " LoadYears "

        Private Sub LoadYears()
            Dim iCurrentYear As Integer

            Try
                ' Same fiscal-year rule as OnSetControlValues: November and December count as the
                ' next year.
                If System.DateTime.Today.Month < 11 Then
                    iCurrentYear = System.DateTime.Today.Year
                Else
                    iCurrentYear = System.DateTime.Today.Year + 1
                End If

            Catch ex As Exception
                ' Errors are handed to the hosting form, which must be a
                ' DRALENIA.BPDS.Windows.Forms.Form for this cast to succeed.
                DirectCast(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            End Try

        End Sub

#End Region

#Region " Event Handlers "

#Region " nudFiscalYear_ValueChanged "

        Private Sub nudFiscalYear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudFiscalYear.ValueChanged
            Try
                ' The spinner and the masked field mirror each other through their Text, so a
                ' change in either shows in both.
                umeFiscalYear.Text = nudFiscalYear.Value.ToString
            Catch ex As Exception
                DirectCast(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            End Try
        End Sub

#End Region

#Region " umeFiscalYear_ValueChanged "

        Private Sub umeFiscalYear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeFiscalYear.ValueChanged
            Try
                ' Counterpart of nudFiscalYear_ValueChanged: it copies the typed year back into
                ' the spinner.
                nudFiscalYear.Text = umeFiscalYear.Text
            Catch ex As Exception
                DirectCast(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            End Try
        End Sub

#End Region

#End Region

#End Region

    End Class

End Namespace
