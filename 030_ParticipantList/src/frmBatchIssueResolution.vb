' Declares the controls and private state of a form that lists participants in a grid with a
' checkbox column, and disposes its component container when the form is disposed. The grid
' columns, the check and uncheck menu items, the timer, the buttons and the count labels are
' WithEvents fields, so handlers can attach to them through Handles clauses. The mLastSearch
' fields keep the criteria of the previous search as strings. mBoundTable and mParticipantListItem
' hold a PARTICIPANTSFORBATCH table and one of its rows, and mNumberOfCheckedRows keeps a count of
' checked rows.
Imports DRALENIA.BPDS.Security

''' <summary>
''' Context: Renamed from "Quick Issue" screen, to "Batch Issue" screen to be consistent with the CPA UI
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBatchIssueResolution
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try and Finally make sure the base Dispose still runs if disposing the component
        ' container throws, so the form's own resources are released either way.
        Try
            ' The container is disposed only when disposing is True, meaning Dispose was called
            ' directly rather than from finalization, and it can be Nothing if no component was
            ' ever added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new object to it moves any Handles-bound
    ''' handlers to that object and detaches them from the old one.
    ''' </summary>
    Friend WithEvents tmrRefresh As System.Windows.Forms.Timer
    Friend WithEvents lblRecordsCount As System.Windows.Forms.Label
    Friend WithEvents lblRecordsCountValue As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblRecordsCheckedValue As System.Windows.Forms.Label
    Friend WithEvents Label7 As Label
    Friend WithEvents DataGridViewComboBoxColumn6 As DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn7 As DataGridViewComboBoxColumn
    Friend WithEvents cmnuDGV As ContextMenuStrip
    Friend WithEvents cmnuDGV_CheckAbove As ToolStripMenuItem
    Friend WithEvents cmnuDGV_UncheckAbove As ToolStripMenuItem
    Friend WithEvents cmnuDGV_CheckBelow As ToolStripMenuItem
    Friend WithEvents cmnuDGV_UncheckBelow As ToolStripMenuItem
    Friend WithEvents btnRecalculate As Button
    Friend WithEvents DataGridViewTextBoxColumn21 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As DataGridViewTextBoxColumn
    Friend WithEvents colRowNumber As DataGridViewTextBoxColumn
    Friend WithEvents colIsSelected As DataGridViewCheckBoxColumn
    Friend WithEvents colStateWicId As DataGridViewTextBoxColumn
    Friend WithEvents colHouseHoldId As DataGridViewTextBoxColumn
    Friend WithEvents colLastName As DataGridViewTextBoxColumn
    Friend WithEvents colFirstName As DataGridViewTextBoxColumn
    Friend WithEvents colMiddleInitial As DataGridViewTextBoxColumn
    Friend WithEvents ColIsBatch As DataGridViewComboBoxColumn
    Friend WithEvents colAgencyID As DataGridViewComboBoxColumn
    Friend WithEvents colClinic As DataGridViewTextBoxColumn
    Friend WithEvents colCity As DataGridViewTextBoxColumn
    Friend WithEvents colDOB As DataGridViewTextBoxColumn
    Friend WithEvents colLastLdtu As DataGridViewTextBoxColumn
    Friend WithEvents colCategory As DataGridViewComboBoxColumn
    Friend WithEvents colCertEndDate As DataGridViewTextBoxColumn
    Friend WithEvents colMidCertDueDate As DataGridViewTextBoxColumn
    Friend WithEvents colIssuanceFrequency As DataGridViewComboBoxColumn
    Friend WithEvents colLastNutEdu As DataGridViewTextBoxColumn
    Friend WithEvents colLastAnthrop As DataGridViewTextBoxColumn
    Friend WithEvents colLastBloodWork As DataGridViewTextBoxColumn
    Friend WithEvents colIsTermed As DataGridViewComboBoxColumn
    Friend WithEvents colReady As DataGridViewComboBoxColumn
    Friend WithEvents colIssues As DataGridViewTextBoxColumn
    Friend WithEvents colIssues2 As DataGridViewTextBoxColumn
    Friend WithEvents colCertStartDate As DataGridViewTextBoxColumn
    Friend WithEvents colClinicID As DataGridViewTextBoxColumn
    Friend WithEvents colCertificationID As DataGridViewTextBoxColumn
    Friend WithEvents colCertTermReason As DataGridViewTextBoxColumn
    Friend WithEvents colTermReasonText As DataGridViewTextBoxColumn

    'search criteria and results 
    Private mLastSearch_TermIds As String
    ''' <summary>
    ''' These criteria are plain strings, so any that were never assigned stay Nothing, and code
    ''' that reads them has to allow for that.
    ''' </summary>
    Private mLastSearch_AgencyID As String
    Private mLastSearch_ClinicId As String
    Private mLastSearch_City As String
    Private mLastSearch_LdtuBefore As String
    Private mLastSearch_ReadyStatus As String

    Private mACC As WIC.Windows.Common.AgencyClinicComboBoxController

    Private mBoundTable As WIC.Participant.ds_ParticipantsForBatchDisplay.PARTICIPANTSFORBATCHDataTable

    Private mParticipantListItem As WIC.Participant.ds_ParticipantsForBatchDisplay.PARTICIPANTSFORBATCHRow

    Private mSettings As WIC.Common.SessionSettings
    ''' <summary>
    ''' A class-level Dim declares a Private field, so like the m fields above it is visible only
    ''' inside this class, and it starts at 0 until something assigns it.
    ''' </summary>
    Dim mNumberOfCheckedRows As Integer '# of checked clients returns by xsearch

End Class
