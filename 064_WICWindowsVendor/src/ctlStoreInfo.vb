' Declares the controls and module-level state of a wizard-page user control that gathers store
' details: identification and tax numbers, kosher-food and food-stamp answers, bank contact and
' account data, daily opening and closing times, annual sales figures and store measurements. The
' Imports line brings the shared WIC enum types into scope by their short names. The constructor
' builds the broken-rules object, lets the designer create and lay out every control, then makes
' the annual-sales editor nullable. Dispose releases the designer's component container before
' handing off to the base class.
Imports WIC.Shared.WicEnums

Partial Public Class ctlStoreInfo
    Inherits AppWizUserControlBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is assigned inside InitializeComponent. Declaring them WithEvents lets
    ''' Handles clauses in the class bind to their events, and moves those handlers to the new
    ''' object whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents txtHealthID As System.Windows.Forms.TextBox
    Friend WithEvents lblStateSalesTaxNumber As System.Windows.Forms.Label
    Friend WithEvents grpKosherFoods As WIC.Windows.Common.GroupBox
    Friend WithEvents radKosherNo As System.Windows.Forms.RadioButton
    Friend WithEvents radKosherYesPrimarily As System.Windows.Forms.RadioButton
    Friend WithEvents radKosherYesSome As System.Windows.Forms.RadioButton
    Friend WithEvents grpFoodStampAuthorization As WIC.Windows.Common.GroupBox
    Friend WithEvents lblAuthorizationDate As System.Windows.Forms.Label
    Friend WithEvents txtFoodStampNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblFoodStampNumber As System.Windows.Forms.Label
    Friend WithEvents chkPending As System.Windows.Forms.CheckBox
    Friend WithEvents grpBankInformation As WIC.Windows.Common.GroupBox
    Friend WithEvents txtAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtBankTransitNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents lblAccountNumber As System.Windows.Forms.Label
    Friend WithEvents lblBankTransitNumber As System.Windows.Forms.Label
    Friend WithEvents lblBankName As System.Windows.Forms.Label
    Friend WithEvents grpBusinessHours As WIC.Windows.Common.GroupBox
    Friend WithEvents chkOpen8H6DPerWeek As System.Windows.Forms.CheckBox
    Friend WithEvents grpAnnualSales As WIC.Windows.Common.GroupBox
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the surrounding Friend fields, these two labels are Public, so code outside the
    ''' assembly can reach them.
    ''' </summary>
    Public WithEvents lblOtherFood As System.Windows.Forms.Label
    Public WithEvents lblFood As System.Windows.Forms.Label
    Friend WithEvents grpMeasurements As WIC.Windows.Common.GroupBox
    Friend WithEvents lblCashiers As System.Windows.Forms.Label
    Friend WithEvents lblCashRegisters As System.Windows.Forms.Label
    Friend WithEvents lblSquareFootage As System.Windows.Forms.Label
    Friend WithEvents chkScanForWICItems As System.Windows.Forms.CheckBox
    Friend WithEvents chkEBT As System.Windows.Forms.CheckBox
    Friend WithEvents chkScanners As System.Windows.Forms.CheckBox
    Friend WithEvents cboStoreType As System.Windows.Forms.ComboBox
    Friend WithEvents lblStoreType As System.Windows.Forms.Label
    Friend WithEvents lblFederalIDNumber As System.Windows.Forms.Label
    Friend WithEvents lblHealthID As System.Windows.Forms.Label
    Friend WithEvents umeSquare As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeCash As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeCashier As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtStateSalesTaxNumber As System.Windows.Forms.TextBox
    Friend WithEvents uccAuthorizationDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The time editors come in one closing and one opening editor for each day of the week, Sunday
    ''' through Saturday.
    ''' </summary>
    Friend WithEvents umeSatClosed As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeFriClosed As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeThursClosed As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeWedClosed As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeTuesClosed As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeMonClosed As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeSunClosed As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeSatOpen As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeFriOpen As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeThursOpen As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeWedOpen As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeTuesOpen As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeMonOpen As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeSunOpen As WIC.Windows.Common.UltraMaskedEditControl
    ''' <summary>
    ''' These sales editors use the numeric editor type rather than the masked editor used for the
    ''' times and counts.
    ''' </summary>
    Friend WithEvents umeFood As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents umeNonFood As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents umeAnnualSales As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents umeSnapSalesNew As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents umeBankTelephoneNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblBankTelephone As System.Windows.Forms.Label
    Friend WithEvents txtBankEmailAddress As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents lblBankEmailAddress As System.Windows.Forms.Label
    Friend WithEvents umeAlcohol As WIC.Windows.Common.UltraNumericEditorControl

#Region "Module Level Variables."
    Private mOwnershipStructure As WIC.Vendor.OwnershipStructureTypeEnum
    Private mBrokenRules As DRALENIA.BPDS.Rules
    Private mAfterCurrentCellChanged As Boolean
    ''' <summary>
    ''' The constructor does not create this object, so it is Nothing until something assigns it.
    ''' </summary>
    Private mUtil As WIC.Common.Utilities

    Private Const Percnt As String = "%"
    Private Const PadLength As Integer = 15

#End Region

    Public Sub New()
        ' Created before InitializeComponent so it is already non-null when the designer code
        ' assigns the WithEvents fields, since handlers bound to them can run while that setup
        ' changes control values.
        mBrokenRules = New DRALENIA.BPDS.Rules
        InitializeComponent()

        Dim ue_ As Infragistics.Win.UltraWinEditors.UltraNumericEditor

        ' This must follow InitializeComponent, because before that the field is Nothing and
        ' setting a property through it would throw. The cast reaches the editor through the
        ' Infragistics type whose Nullable property is set next.
        ue_ = CType(Me.umeAnnualSales, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        ' With Nullable on, annual sales can be left blank and hold no value instead of being
        ' forced to a number such as zero.
        ue_.Nullable = True
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container exists only if the designer created one. It is released only on an
        ' explicit Dispose, not during finalization, when disposing is False.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the control's own handle and resources are freed
        ' either way.
        MyBase.Dispose(disposing)
    End Sub

End Class
