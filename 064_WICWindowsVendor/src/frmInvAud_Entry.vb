' Declares the private state of the inventory audit entry form: the audit, vendor, occurrence,
' entry collections, staff profile, list fields and a stage counter, plus a designer component
' container. Dispose releases that container only on an explicit dispose and then always hands off
' to the base form's Dispose.
#Region " Imports "

Imports System.Collections.Generic
Imports System.Data.SqlTypes
Imports System.Data.SqlClient

Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.Rules
Imports DRALENIA.BPDS.Rules.CompareRuleTemplate.ComparisonOperators
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.BusinessObjects

Imports WIC.Common
Imports WIC.Common.BaseDate
Imports WIC.Security
Imports WIC.FoodInstruments
Imports WIC.Windows.Common
Imports WIC.Windows.Common.FormHelper
Imports WIC.Windows.Common.ControlHelper
Imports WIC.Vendor
Imports WIC.ServiceAgents

#End Region

#Region " Form "

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInvAud_Entry
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Inherits "

#Region " Declarations "

    ''' <summary>
    ''' Holds components added through the designer; it is released only in Dispose below.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Private FirstAudit As Boolean
    'Vars needed for Monthly Audit Entry.
    Private mPrimaryInvAuditID As Integer
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    Private mParentOccurence As WIC.Vendor.Occurence
    Private mAudit As WIC.Vendor.InvAudit
    Private mVendorInfo As WIC.Vendor.VendorInfo
    Private mInvAuditFIs As WIC.Vendor.InvAuditFis
    Private mInvAuditEntries As WIC.Vendor.InvAuditEntries
    Private mInvAuditEntries1 As WIC.Vendor.InvAuditEntries
    Private mCurrentVisitingStaffMember As WIC.Security.UserProfile
    Private maskedTextBox As System.Windows.Forms.MaskedTextBox
    Private mListOfInitialUPC As List(Of String)
    Private mListOfInitialID As List(Of Int64)
    Private mStage As Integer
    Private mListOfAcceptableUPC As List(Of String)
    Private mListOfAcceptableID As List(Of Int64)

    Private AllowedLength As Integer

#End Region

#Region " Control Declarations "


#End Region

#End Region

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's cleanup run even if disposing the container throws.
        Try
            ' Managed components are touched only when disposing is True, because a finalizer call
            ' passes False; the Nothing check covers forms with no designer components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

#End Region
