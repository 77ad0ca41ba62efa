Imports System

Imports Microsoft.Office.Interop
Imports System.Collections.Generic
Imports System.Text.RegularExpressions
Imports WIC.Vendor
Imports WIC.HHF
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.Windows.Forms
Imports System.ComponentModel
Imports WIC.Base
Imports WIC.CaseloadMgmt
Imports WIC.LocalCache


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHiRisk_Analysis
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is always disposed, even if disposing the
        ' component container throws.
        Try
            ' Components are released only on an explicit Dispose call, where disposing is True,
            ' and never during finalization. The container stays Nothing when the designer added
            ' no components, so it is checked before use.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs last so the base form tears down its controls and window handle after this
            ' form's own resources are gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles clauses attach to these controls. Assigning a
    ''' new instance to one of these fields detaches those handlers from the old object and attaches
    ''' them to the new one.
    ''' </summary>
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents uccStartDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents cmnuDgv As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmnuDgv_ViewCriteria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents uccEndDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbPeerGroups As System.Windows.Forms.ComboBox
    Friend WithEvents cbVendor As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbArea As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnViewDetails As System.Windows.Forms.Button
    Friend WithEvents btnInvestigate As System.Windows.Forms.Button
    Friend WithEvents btnRandom As System.Windows.Forms.Button
    Friend WithEvents btnCalc As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblHiRiskNum As System.Windows.Forms.Label
    Friend WithEvents lblVendorsNum As System.Windows.Forms.Label
    Friend WithEvents lblHiRiskPerc As System.Windows.Forms.Label
    Friend WithEvents cmnuDgv_SetHighlightColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblRiskCalculations As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cbCorporateParent As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents grpFilter As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnSaveResults As System.Windows.Forms.Button
    ''' <summary>
    ''' The grid is declared with its own type rather than DataGridView, so its extra members can be
    ''' reached without a cast.
    ''' </summary>
    Friend WithEvents dgv As WIC.Windows.Common.ColorPickerDataGridView
    Friend WithEvents grpSource As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblFiscalYear As System.Windows.Forms.Label
    Friend WithEvents chkTIPAnalysis As System.Windows.Forms.CheckBox
    Friend WithEvents btnCriteria As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblTIPAnalysisFiscalYear As System.Windows.Forms.Label

    ''' <summary>
    ''' Field to store how to sort each column
    ''' </summary>
    Private mSortDirection As System.ComponentModel.ListSortDirection

    ''' <summary>
    ''' Store column to sort
    ''' </summary>
    Private mSortColumn As DataGridViewColumn

    ''' <summary>
    ''' Typed DataSet that holds vendor geographical areas data
    ''' </summary>
    Private mdsVendorGeographicalAreas As dsVendorGeographicalAreas

    ''' <summary>
    ''' First TIP test column header index in datagridview
    ''' </summary>
    Private mFirstTipColumn As Integer

    ''' <summary>
    ''' Store start date to reset form
    ''' </summary>
    Private mSvStartDate As String

    ''' <summary>
    ''' Store end date to reset form
    ''' </summary>
    Private mSvEndDate As String

    ''' <summary>
    ''' Stores the selected start date
    ''' </summary>
    Private mdtStart As Date

    ''' <summary>
    ''' Stores the selected end date
    ''' </summary>
    Private mdtEnd As Date

    ''' <summary>
    ''' Declare a thread pool variable to manage the threat calls within applications
    ''' </summary>
    Private mTPool As System.Threading.Semaphore

    Private mDetails As HighRiskAnalysisResultsDetails
    Private mVendorResults As Dictionary(Of String, HighRiskAnalysisResultsDetails)

    ''' <summary>
    ''' The just of this variable is to pass to the BPDS Credential Portal. 
    ''' </summary>
    Private mAnalysisDate As System.DateTime

    Private mMode As FormModeTypeEnum

    Private mCurrentFiscalYear As String

End Class
