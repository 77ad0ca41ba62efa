' Dialog that prints compliance buy checks. The caller sets the compliance buy, food instrument
' set and month count through write-only properties before the user presses OK. Load records the
' current staff member's agency and clinic, and OK passes them to CheckProcess. That object stamps
' each instrument's delivery system type and then prints the chosen number of copies.
Option Explicit On
Imports System.Windows.Forms
Imports DRALENIA.BPDS.Windows.Forms.Form
Imports WIC.FoodInstruments
Imports WIC.Vendor
Imports WIC.Shared.Security
Imports WIC.Windows.FoodInstruments
Imports WIC.Common
Imports WIC.Windows

Public Class frmComplianceBuyPrinting

    ''' <summary>
    ''' These three values are set only by the caller through the properties below and are read only
    ''' in btnOK_Click.
    ''' </summary>
    Private mComplianceBuy As ComplianceBuy
    Private mFIS As FoodInstrumentSet
    Private mMonthCount As Integer
    Private mAgencyID As String
    Private mClinicID As String

    Public WriteOnly Property ComplianceBuy() As ComplianceBuy
        Set(ByVal Value As ComplianceBuy)
            mComplianceBuy = Value
        End Set
    End Property

    Public WriteOnly Property FoodInstrumentSet() As FoodInstrumentSet
        Set(ByVal Value As FoodInstrumentSet)
            mFIS = Value
        End Set
    End Property

    Public WriteOnly Property NumberOfMonths() As Integer
        Set(ByVal Value As Integer)
            mMonthCount = Value
        End Set
    End Property

    Private Sub frmComplianceBuyPrinting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Vendor)
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "22900")
        ' Captured at load so that OK builds CheckProcess for the location of the staff member who
        ' opened the dialog.
        mAgencyID = ApplicationManager.CurrentStaffMember.Location.AgencyId
        mClinicID = ApplicationManager.CurrentStaffMember.Location.ClinicId
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Dim vendor As New CheckProcess(mClinicID, mAgencyID)
            Dim i As FoodInstrument
            ' If the caller never set the set, this throws and the exception goes to the handler
            ' below.
            For Each i In mFIS.FoodInstruments
                i.DeliverySystemType = vendor.GetIssuanceTypeCode()
            Next
            ' The copy count is read from the spinner at the moment of printing.
            vendor.PrintComplianceBuyChecks(mComplianceBuy, mFIS, mMonthCount, Convert.ToInt32(spnCopies.Value))
            vendor = Nothing
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch exp As Exception
            ' On failure this handler sets no DialogResult, and the error is reported with the
            ' form's caption.
            Me.HandleException(exp, Text)
        End Try
    End Sub
End Class
