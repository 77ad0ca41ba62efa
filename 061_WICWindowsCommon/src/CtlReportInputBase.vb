' Partial user control that collects the input for a report: a month and year, a grantee, agency
' and clinic choice, WIC categories, a date range, and a report-by choice between clinic and
' agency. The constructor runs the designer setup first and only then reads child controls,
' because they exist only after InitializeComponent. It records the Excel destination radio
' button's text and width and derives wider widths for the two spreadsheet labels from that width.
' It then hides all layout rows, clears both calendars, and opens the date bounds to the full
' DateTime range.
Partial Public Class CtlReportInputBase
    Inherits WIC.Windows.Common.BaseUserControl

    ''' <summary>
    ''' Public WithEvents fields can be reached from outside the assembly, and their events can be
    ''' handled with Handles clauses in this class.
    ''' </summary>
    Public WithEvents tlpMonthYear As WIC.Windows.Common.TableLayoutPanelControl
    Public WithEvents lblYear As WIC.Windows.Common.LabelControl
    Public WithEvents nudYear As WIC.Windows.Common.SpinControl
    Public WithEvents lblMonth As WIC.Windows.Common.LabelControl
    Public WithEvents cboMonth As WIC.Windows.Common.ComboBoxControl
    Public WithEvents cboGrantee As WIC.Windows.Common.ComboBoxControl
    Public WithEvents cboAgency As WIC.Windows.Common.ComboBoxControl
    Public WithEvents lstClinic As WIC.Windows.Common.ListBoxControl
    Public WithEvents grpDateRange As WIC.Windows.Common.GroupBoxControl
    Public WithEvents tlpApplicationDateRange As WIC.Windows.Common.TableLayoutPanelControl
    Public WithEvents lblFromDate As WIC.Windows.Common.LabelControl
    Public WithEvents uccFromDate As WIC.Windows.Common.CalendarControl
    Public WithEvents lblToDate As WIC.Windows.Common.LabelControl
    Public WithEvents uccToDate As WIC.Windows.Common.CalendarControl
    Public WithEvents tlpLayout As WIC.Windows.Common.TableLayoutPanelControl
    ''' <summary>
    ''' The Friend fields below are visible only within this assembly.
    ''' </summary>
    Friend WithEvents grpReportBy As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents cboClinic As WIC.Windows.Common.ComboBoxControl
    Friend WithEvents lstWicCategory As WIC.Windows.Common.ListBoxControl
    Friend WithEvents grpIncludeMidCertifications As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents tlpGranteeDropDown As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents tlpClinicDropDown As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents tlpAgencyDropDown As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents lblClinicDropDown As WIC.Windows.Common.LabelControl
    Friend WithEvents lblAgencyDropDown As WIC.Windows.Common.LabelControl
    Friend WithEvents lblGranteeDropDown As WIC.Windows.Common.LabelControl
    Friend WithEvents tlpWicCategory As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents lblWICCategoryListBox As WIC.Windows.Common.LabelControl
    Friend WithEvents tlpClinicListBox As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents lblClinicListBox As WIC.Windows.Common.LabelControl
    Friend WithEvents rdoReportByClinic As System.Windows.Forms.RadioButton
    Friend WithEvents rdoReportByAgency As System.Windows.Forms.RadioButton

    Private components As System.ComponentModel.IContainer

    Private SaveAsExcel As String      ' Options for saving as Excel
    Private SaveAsExcelWidth As Integer
    ''' <summary>
    ''' The two constant labels are longer than the Excel label, so their widths are derived from
    ''' the Excel width rather than stored as fixed numbers.
    ''' </summary>
    Private Const SaveAsSpreadSheet As String = "Save as Spreadsheet"
    Private SaveAsSpreadSheetWidth As Integer
    Private Const SaveRawDataAsSpreadsheet As String = "Save Raw Data as Spreadsheet"
    Private SaveRawDataAsSpreadsheetWidth As Integer

    Private mDefaultRowHeight As List(Of Integer)
    Private mProcessControl As WIC.Utilities.ProcessControl
    Private mReportInvoker As ReportInvokerBase
    Private mReportType As WIC.Common.CrystalReportTypeEnum
    ''' <summary>
    ''' The date bounds start at the full DateTime range, so no date falls outside them until they
    ''' are narrowed.
    ''' </summary>
    Private mMinimumDate As DateTime
    Private mMaximumDate As DateTime
    Private mUseCurrentAgency As Boolean = False

    Public Sub New()

        ' The base control is constructed before any child controls are created.
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Calculate a default value for the height of each row in the layout table.
        CalculateDefaultRowHeights()

        ' This must follow InitializeComponent, because the radio button does not exist before
        ' then and reading it would throw a NullReferenceException.
        SaveAsExcel = rdoReportDesinationWithExcelToExcel.Text
        SaveAsExcelWidth = rdoReportDesinationWithExcelToExcel.Width
        ' For example, an Excel width of 100 gives 140 for the spreadsheet label and 190 for the
        ' raw data label.
        SaveAsSpreadSheetWidth = SaveAsExcelWidth + 40
        SaveRawDataAsSpreadsheetWidth = SaveAsExcelWidth + 90

        ' Rows are hidden only after CalculateDefaultRowHeights has already recorded the row
        ' heights.
        Me.HideAllRows()

        ' Set dates to Nothing rather than their default values (which are as yet unclear)
        uccFromDate.Value = Nothing
        uccToDate.Value = Nothing

        mMinimumDate = DateTime.MinValue
        mMaximumDate = DateTime.MaxValue

    End Sub

End Class
